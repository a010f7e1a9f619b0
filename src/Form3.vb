''' <summary>
''' Hidden helper form: Timer1 brings the bar back to the front after the settings window closes,
''' and SetDefaults restores every setting.
''' </summary>
Public Class Form3

    Private Sub Timer1_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer1.Tick
        ' One shot: Form1 starts the timer each time it closes the settings window.
        Timer1.Enabled = False
        Form1.Activate()
    End Sub

    ''' <summary>
    ''' Saves the default of every setting and applies them to the bar the way Form2's handlers do.
    ''' </summary>
    Sub SetDefaults()
        My.Settings.Reset()
        My.Settings.Save()
        Form1.SetBGColor()
        Form1.PlaceWindow()
        Form1.Opacity = My.Settings.Trans
        Form1.RedoList(Application.StartupPath & "\links")
    End Sub
End Class

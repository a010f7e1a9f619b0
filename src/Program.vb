''' <summary>
''' Prints the taskbar's edge, always-on-top and auto-hide flags and bounds, then waits for Enter
''' before it exits.
''' </summary>
Class Program

    Public Shared Sub Main(ByVal args() As String)
        Dim tb As New Taskbar()
        System.Console.WriteLine("Position: {0}, AlwaysOnTop: {1}; AutoHide: {2}; Bounds: {3}", tb.Position, tb.AlwaysOnTop, tb.AutoHide, tb.Bounds)
        System.Console.ReadLine()
    End Sub

End Class

Namespace CompanyUtils.Forms
    ''' <summary>
    ''' Scrolls a panel by the mouse wheel while the pointer is over it, whichever control has the
    ''' focus. Registered with Application.AddMessageFilter.
    ''' </summary>
    Public Class ScrollPanelMessageFilter
        Implements IMessageFilter

        Private Const WM_MOUSEWHEEL As Integer = &H20A
        Private m_Panel As Panel

        Public Sub New(ByVal panel As Panel)
            m_Panel = panel
        End Sub

        Public Function PreFilterMessage(ByRef m As Message) As Boolean Implements IMessageFilter.PreFilterMessage
            If m.Msg <> WM_MOUSEWHEEL OrElse m_Panel.IsDisposed OrElse Not m_Panel.Visible Then Return False
            If Not m_Panel.RectangleToScreen(m_Panel.ClientRectangle).Contains(Control.MousePosition) Then Return False

            ' The high word of wParam is the signed wheel distance, 120 a notch away from the user;
            ' the panel moves that many pixels, up for a turn away.
            Dim delta As Integer = (m.WParam.ToInt64() >> 16) And &HFFFF
            If delta > &H7FFF Then delta -= &H10000
            Dim position As Point = m_Panel.AutoScrollPosition
            m_Panel.AutoScrollPosition = New Point(-position.X, -position.Y - delta)
            Return True
        End Function
    End Class
End Namespace

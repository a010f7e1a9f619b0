' Stand-in for MRG.Controls.UI.LoadingCircle, a third-party spinner control that no package registry
' serves, written from the members the bar sets: it draws NumberSpoke spokes from InnerCircleRadius
' to OuterCircleRadius around its centre and turns them every RotationSpeed milliseconds while
' Active, the newest spoke in full Color and the ones behind it fading out.
Imports System.Drawing
Imports System.Drawing.Drawing2D
Imports System.Windows.Forms

Namespace MRG.Controls.UI
    Public Class LoadingCircle
        Inherits Control

        Public Enum StylePresets
            IE7
        End Enum

        Private WithEvents m_Timer As New Timer()
        Private m_Color As System.Drawing.Color = System.Drawing.Color.DarkGray
        Private m_StylePreset As StylePresets
        Private m_Head As Integer

        Public Property InnerCircleRadius As Integer = 8
        Public Property OuterCircleRadius As Integer = 9
        Public Property NumberSpoke As Integer = 24
        Public Property SpokeThickness As Integer = 4

        Public Sub New()
            SetStyle(ControlStyles.SupportsTransparentBackColor Or ControlStyles.UserPaint Or ControlStyles.AllPaintingInWmPaint Or ControlStyles.OptimizedDoubleBuffer, True)
            RotationSpeed = 100
        End Sub

        Public Property Active As Boolean
            Get
                Return m_Timer.Enabled
            End Get
            Set(ByVal value As Boolean)
                m_Timer.Enabled = value
                Invalidate()
            End Set
        End Property

        Public Property Color As System.Drawing.Color
            Get
                Return m_Color
            End Get
            Set(ByVal value As System.Drawing.Color)
                m_Color = value
                Invalidate()
            End Set
        End Property

        Public Property RotationSpeed As Integer
            Get
                Return m_Timer.Interval
            End Get
            Set(ByVal value As Integer)
                m_Timer.Interval = value
            End Set
        End Property

        ''' <summary>
        ''' IE7 is the small round spinner: 24 thick spokes from radius 8 to 9, a step each 100 ms.
        ''' </summary>
        Public Property StylePreset As StylePresets
            Get
                Return m_StylePreset
            End Get
            Set(ByVal value As StylePresets)
                m_StylePreset = value
                ' The value is ignored and the IE7 shape is always applied; this stub's enum has
                ' only IE7, while the real control also has MacOSX, Firefox and Custom presets,
                ' each setting its own spokes.
                NumberSpoke = 24
                SpokeThickness = 4
                InnerCircleRadius = 8
                OuterCircleRadius = 9
                RotationSpeed = 100
                Invalidate()
            End Set
        End Property

        Private Sub m_Timer_Tick(ByVal sender As Object, ByVal e As EventArgs) Handles m_Timer.Tick
            m_Head = (m_Head + 1) Mod Math.Max(1, NumberSpoke)
            Invalidate()
        End Sub

        Protected Overrides Sub OnPaint(ByVal e As PaintEventArgs)
            MyBase.OnPaint(e)
            If Not Active OrElse NumberSpoke < 1 Then Exit Sub
            Dim centreX As Single = Width / 2.0F
            Dim centreY As Single = Height / 2.0F
            e.Graphics.SmoothingMode = SmoothingMode.AntiAlias
            For i As Integer = 0 To NumberSpoke - 1
                Dim angle As Double = 2 * Math.PI * ((m_Head + i) Mod NumberSpoke) / NumberSpoke
                Using spoke As New Pen(System.Drawing.Color.FromArgb(255 * (i + 1) \ NumberSpoke, m_Color), SpokeThickness)
                    spoke.StartCap = LineCap.Round
                    spoke.EndCap = LineCap.Round
                    e.Graphics.DrawLine(spoke, centreX + CSng(InnerCircleRadius * Math.Cos(angle)), centreY + CSng(InnerCircleRadius * Math.Sin(angle)), _
                                        centreX + CSng(OuterCircleRadius * Math.Cos(angle)), centreY + CSng(OuterCircleRadius * Math.Sin(angle)))
                End Using
            Next
        End Sub

        Protected Overrides Sub Dispose(ByVal disposing As Boolean)
            If disposing Then m_Timer.Dispose()
            MyBase.Dispose(disposing)
        End Sub
    End Class
End Namespace

' Stand-in for the Flash player ActiveX control (a renderer, not rebuilt here: there is no COM
' under Mono). It is a plain control with only what Form1 uses; it plays nothing, and shows the
' address of the movie that would play as its text.
Namespace AxShockwaveFlashObjects
    Public Class AxShockwaveFlash
        Inherits Control
        Implements ISupportInitialize

        Public Property OcxState As AxHost.State

        Public Property Movie As String
            Get
                Return Text
            End Get
            Set(value As String)
                Text = value
                Invalidate()
            End Set
        End Property

        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub

        Public Sub EndInit() Implements ISupportInitialize.EndInit
        End Sub

        Protected Overrides Sub OnPaint(e As PaintEventArgs)
            MyBase.OnPaint(e)
            TextRenderer.DrawText(e.Graphics, Text, Font, ClientRectangle, ForeColor, TextFormatFlags.NoPrefix Or TextFormatFlags.HorizontalCenter Or TextFormatFlags.VerticalCenter)
        End Sub
    End Class
End Namespace

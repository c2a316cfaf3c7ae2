' Stand-in for the Wildgrape Aqua button, which no package registry serves: a Windows Forms button
' whose Pulse makes its back colour alternate until it is set False again.
Namespace Wildgrape.Aqua.Controls
    Public Class Button
        Inherits System.Windows.Forms.Button

        Private WithEvents _timer As New System.Windows.Forms.Timer With {.Interval = 500}
        Private _color As Color

        Public Property Pulse As Boolean
            Get
                Return _timer.Enabled
            End Get
            Set(ByVal value As Boolean)
                If value = _timer.Enabled Then Return
                If value Then _color = BackColor Else BackColor = _color
                _timer.Enabled = value
            End Set
        End Property

        Private Sub _timer_Tick(ByVal sender As Object, ByVal e As EventArgs) Handles _timer.Tick
            BackColor = If(BackColor = _color, Color.LightSkyBlue, _color)
        End Sub

        Protected Overrides Sub Dispose(ByVal disposing As Boolean)
            If disposing Then _timer.Dispose()
            MyBase.Dispose(disposing)
        End Sub
    End Class
End Namespace

Partial Public NotInheritable Class Callout

    Private m_Context As Form
    Private m_Target As Control
    Private m_dx As Integer
    Private m_dy As Integer

    Public Sub New(ByVal objSource As Form, ByVal ctlTarget As Object, ByVal Message As String)
        MyBase.New()
        ' This call is required by the Windows Form Designer.
        InitializeComponent()
        'copy control
        Me.CopyControl(objSource)
        ' ctlTarget must be a Control or Nothing. Any other type makes CType throw
        ' InvalidCastException.
        Me.m_Target = CType(ctlTarget, Control)
        Me.MessageLabel.Text = Message
        Me.InitializeDragDrop()

    End Sub

    ' The callout belongs to the source form, so it stays above it and closes with it.
    Private Sub CopyControl(ByVal objSource As Form)
        Me.m_Context = objSource
        Me.Owner = objSource
        Me.Font = objSource.Font
    End Sub

    Private Sub InitializeDragDrop()
        AddHandler Me.MouseDown, AddressOf CalloutMouseDown
        AddHandler Me.MouseMove, AddressOf CalloutMouseMove
        AddHandler Me.MessageLabel.MouseDown, AddressOf CalloutMouseDown
        AddHandler Me.MessageLabel.MouseMove, AddressOf CalloutMouseMove
    End Sub

    Private Sub CalloutMouseDown(ByVal sender As Object, ByVal e As MouseEventArgs)
        m_dx = e.X
        m_dy = e.Y
    End Sub

    Private Sub CalloutMouseMove(ByVal sender As Object, ByVal e As MouseEventArgs)
        If e.Button = MouseButtons.Left Then
            Me.Location = New Point(Me.Left + e.X - m_dx, Me.Top + e.Y - m_dy)
        End If
    End Sub

    ' Shown without taking the focus from the source form.
    Protected Overrides ReadOnly Property ShowWithoutActivation() As Boolean
        Get
            Return True
        End Get
    End Property

    ' Sizes the balloon to the text, cuts the form to the balloon and its pointer, and puts the
    ' pointer's tip (10 px in, 40 px below the balloon) on the top middle of the target control.
    Protected Overrides Sub OnLoad(ByVal e As EventArgs)
        MyBase.OnLoad(e)
        Dim style As New TabRenderer.TabStyle
        style.Text = String.Empty
        style.Width = Me.MessageLabel.Width + 20
        Me.MessageLabel.Height = TextRenderer.MeasureText(Me.MessageLabel.Text, Me.MessageLabel.Font, New Size(Me.MessageLabel.Width, 0), TextFormatFlags.WordBreak).Height
        style.Height = Me.MessageLabel.Height + 20
        Me.Size = New Size(style.Width, style.Height + 40)
        Me.Region = New Region(TabRenderer.CreateTabPath(style))
        Me.Location = m_Target.PointToScreen(New Point(m_Target.Width \ 2, 0)) - New Size(10, style.Height + 40)
    End Sub

End Class

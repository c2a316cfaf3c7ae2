Partial Public NotInheritable Class MessageDialog

    Private m_Context As Form
    Private m_currentObj As Control
    Private m_dx As Integer
    Private m_dy As Integer

    Public Sub New(ByVal objSource As Form, ByVal frmDestination As Object, ByVal Title As String)
        MyBase.New()
        ' This call is required by the Windows Form Designer.
        InitializeComponent()
        'copy control
        Me.CopyControl(objSource)
        ' frmDestination must be a Control or Nothing. Any other type makes CType throw
        ' InvalidCastException.
        Me.m_currentObj = CType(frmDestination, Control)
        Me.MessageLabel.Text = Title
        Me.InitializeDragDrop()

    End Sub

End Class

Partial Class CategorySelectForm
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (Me.components Is Nothing) Then
                Me.components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Private HelpProvider1 As System.Windows.Forms.HelpProvider
    Private GroupBox1 As System.Windows.Forms.GroupBox
    Private GroupBox2 As System.Windows.Forms.GroupBox
    Private GroupBox3 As System.Windows.Forms.GroupBox
    Friend _okButton As Wildgrape.Aqua.Controls.Button
    Private btnAddField As Wildgrape.Aqua.Controls.Button
    Private btnUpField As Wildgrape.Aqua.Controls.Button
    Private btnDowField As Wildgrape.Aqua.Controls.Button
    Private lstField As System.Windows.Forms.ListBox
    Private lstOutputField As System.Windows.Forms.ListBox
    Private lstCondition1 As System.Windows.Forms.ListBox
    Friend WithEvents btnSelectAll As Wildgrape.Aqua.Controls.Button
    Friend WithEvents btnDeSelectAll As Wildgrape.Aqua.Controls.Button
    Friend WithEvents ImageList1 As System.Windows.Forms.ImageList
    Friend WithEvents btnHelp As Wildgrape.Aqua.Controls.Button

End Class

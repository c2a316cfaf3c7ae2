Option Strict On
Option Explicit On
Namespace BudgetSwift.Startup
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class UserPreferences
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents btnCancel As Wildgrape.Aqua.Controls.Button
    Friend WithEvents btnOK As Wildgrape.Aqua.Controls.Button
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents dtpPayMilestone As System.Windows.Forms.DateTimePicker
    Friend WithEvents ImageList1 As System.Windows.Forms.ImageList
    Private WithEvents btnHelp As Wildgrape.Aqua.Controls.Button
    Friend WithEvents txtPayPeriod As System.Windows.Forms.TextBox
    Private txtUserName As System.Windows.Forms.TextBox
    Private lblUsername As System.Windows.Forms.Label
    Private GroupBox2 As System.Windows.Forms.GroupBox
    Private txtPassword As System.Windows.Forms.TextBox
    Private btnChangePassword As Wildgrape.Aqua.Controls.Button
    Private Label3 As System.Windows.Forms.Label
    Private Label2 As System.Windows.Forms.Label
    Private txtConfirmNewtextBox As System.Windows.Forms.TextBox
    Private txtNewPassword As System.Windows.Forms.TextBox
    Private Label1 As System.Windows.Forms.Label
    Private GroupBox4 As System.Windows.Forms.GroupBox
    Friend _amountTextBox As System.Windows.Forms.TextBox
    Private lblCurrencySymbol As System.Windows.Forms.Label
    Friend _amountLabel As System.Windows.Forms.Label
    Private GroupBox6 As System.Windows.Forms.GroupBox
    Private GroupBox5 As System.Windows.Forms.GroupBox
    Private GroupBox3 As System.Windows.Forms.GroupBox


    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(UserPreferences))
        Me.Label4 = New System.Windows.Forms.Label
        Me.Label5 = New System.Windows.Forms.Label
        Me.txtPayPeriod = New System.Windows.Forms.TextBox
        Me.Label6 = New System.Windows.Forms.Label
        Me.btnCancel = New Wildgrape.Aqua.Controls.Button
        Me.ImageList1 = New System.Windows.Forms.ImageList(Me.components)
        Me.btnOK = New Wildgrape.Aqua.Controls.Button
        Me.Label7 = New System.Windows.Forms.Label
        Me.dtpPayMilestone = New System.Windows.Forms.DateTimePicker
        Me.GroupBox2 = New System.Windows.Forms.GroupBox
        Me.GroupBox6 = New System.Windows.Forms.GroupBox
        Me.GroupBox5 = New System.Windows.Forms.GroupBox
        Me.lblCurrencySymbol = New System.Windows.Forms.Label
        Me._amountTextBox = New System.Windows.Forms.TextBox
        Me._amountLabel = New System.Windows.Forms.Label
        Me.GroupBox4 = New System.Windows.Forms.GroupBox
        Me.txtPassword = New System.Windows.Forms.TextBox
        Me.Label3 = New System.Windows.Forms.Label
        Me.btnChangePassword = New Wildgrape.Aqua.Controls.Button
        Me.txtConfirmNewtextBox = New System.Windows.Forms.TextBox
        Me.txtNewPassword = New System.Windows.Forms.TextBox
        Me.Label2 = New System.Windows.Forms.Label
        Me.Label1 = New System.Windows.Forms.Label
        Me.GroupBox3 = New System.Windows.Forms.GroupBox
        Me.txtUserName = New System.Windows.Forms.TextBox
        Me.lblUsername = New System.Windows.Forms.Label
        Me.btnHelp = New Wildgrape.Aqua.Controls.Button
        Me.GroupBox2.SuspendLayout()
        Me.GroupBox6.SuspendLayout()
        Me.GroupBox5.SuspendLayout()
        Me.GroupBox4.SuspendLayout()
        Me.GroupBox3.SuspendLayout()
        Me.SuspendLayout()
        '
        'Label4
        '
        Me.Label4.Location = New System.Drawing.Point(3, 17)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(281, 56)
        Me.Label4.TabIndex = 7
        Me.Label4.Text = "The Pay Period indicates the length of time between made with respect to credits." & _
            ""
        '
        'Label5
        '
        Me.Label5.Location = New System.Drawing.Point(3, 76)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(115, 18)
        Me.Label5.TabIndex = 8
        Me.Label5.Text = "Pay Period"
        '
        'txtPayPeriod
        '
        Me.txtPayPeriod.Location = New System.Drawing.Point(110, 73)
        Me.txtPayPeriod.MaxLength = 4
        Me.txtPayPeriod.Name = "txtPayPeriod"
        Me.txtPayPeriod.Size = New System.Drawing.Size(32, 20)
        Me.txtPayPeriod.TabIndex = 1
        '
        'Label6
        '
        Me.Label6.Location = New System.Drawing.Point(148, 76)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(48, 16)
        Me.Label6.TabIndex = 10
        Me.Label6.Text = "months"
        '
        'btnCancel
        '
        Me.btnCancel.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnCancel.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnCancel.ImageIndex = 1
        Me.btnCancel.ImageList = Me.ImageList1
        Me.btnCancel.Location = New System.Drawing.Point(131, 244)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(72, 30)
        Me.btnCancel.TabIndex = 9
        Me.btnCancel.Text = "Cancel"
        '
        'ImageList1
        '
        Me.ImageList1.ImageStream = CType(resources.GetObject("ImageList1.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.ImageList1.TransparentColor = System.Drawing.Color.Transparent
        Me.ImageList1.Images.SetKeyName(0, "")
        Me.ImageList1.Images.SetKeyName(1, "")
        Me.ImageList1.Images.SetKeyName(2, "")
        Me.ImageList1.Images.SetKeyName(3, "")
        '
        'btnOK
        '
        Me.btnOK.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnOK.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnOK.ImageIndex = 0
        Me.btnOK.ImageList = Me.ImageList1
        Me.btnOK.Location = New System.Drawing.Point(4, 244)
        Me.btnOK.Name = "btnOK"
        Me.btnOK.Size = New System.Drawing.Size(54, 30)
        Me.btnOK.TabIndex = 8
        Me.btnOK.Text = "OK"
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(3, 17)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(182, 13)
        Me.Label7.TabIndex = 13
        Me.Label7.Text = "Related to the above. Must be correct"
        '
        'dtpPayMilestone
        '
        Me.dtpPayMilestone.Location = New System.Drawing.Point(28, 37)
        Me.dtpPayMilestone.Name = "dtpPayMilestone"
        Me.dtpPayMilestone.Size = New System.Drawing.Size(200, 20)
        Me.dtpPayMilestone.TabIndex = 2
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.Label4)
        Me.GroupBox2.Controls.Add(Me.txtPayPeriod)
        Me.GroupBox2.Controls.Add(Me.Label6)
        Me.GroupBox2.Controls.Add(Me.Label5)
        Me.GroupBox2.Location = New System.Drawing.Point(4, 61)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(287, 102)
        Me.GroupBox2.TabIndex = 1
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "Pay Period"
        '
        'GroupBox6
        '
        Me.GroupBox6.Controls.Add(Me.Label7)
        Me.GroupBox6.Controls.Add(Me.dtpPayMilestone)
        Me.GroupBox6.Location = New System.Drawing.Point(4, 169)
        Me.GroupBox6.Name = "GroupBox6"
        Me.GroupBox6.Size = New System.Drawing.Size(287, 69)
        Me.GroupBox6.TabIndex = 2
        Me.GroupBox6.TabStop = False
        Me.GroupBox6.Text = "Next Payment Due (The first for a specific year)"
        '
        'GroupBox5
        '
        Me.GroupBox5.Controls.Add(Me.lblCurrencySymbol)
        Me.GroupBox5.Controls.Add(Me._amountTextBox)
        Me.GroupBox5.Controls.Add(Me._amountLabel)
        Me.GroupBox5.Location = New System.Drawing.Point(294, 61)
        Me.GroupBox5.Name = "GroupBox5"
        Me.GroupBox5.Size = New System.Drawing.Size(300, 58)
        Me.GroupBox5.TabIndex = 3
        Me.GroupBox5.TabStop = False
        Me.GroupBox5.Text = "Minimum Balance"
        '
        'lblCurrencySymbol
        '
        Me.lblCurrencySymbol.Location = New System.Drawing.Point(196, 25)
        Me.lblCurrencySymbol.Name = "lblCurrencySymbol"
        Me.lblCurrencySymbol.Size = New System.Drawing.Size(26, 23)
        Me.lblCurrencySymbol.TabIndex = 12
        Me.lblCurrencySymbol.Text = "$"
        Me.lblCurrencySymbol.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        '_amountTextBox
        '
        Me._amountTextBox.Location = New System.Drawing.Point(223, 22)
        Me._amountTextBox.MaxLength = 10
        Me._amountTextBox.Name = "txtMinAmount"
        Me._amountTextBox.Size = New System.Drawing.Size(69, 20)
        Me._amountTextBox.TabIndex = 3
        '
        '_amountLabel
        '
        Me._amountLabel.Location = New System.Drawing.Point(6, 25)
        Me._amountLabel.Name = "Label8"
        Me._amountLabel.Size = New System.Drawing.Size(195, 23)
        Me._amountLabel.TabIndex = 10
        Me._amountLabel.Text = "Minimum Balance to maintain:"
        '
        'GroupBox4
        '
        Me.GroupBox4.Controls.Add(Me.txtPassword)
        Me.GroupBox4.Controls.Add(Me.Label3)
        Me.GroupBox4.Controls.Add(Me.btnChangePassword)
        Me.GroupBox4.Controls.Add(Me.txtConfirmNewtextBox)
        Me.GroupBox4.Controls.Add(Me.txtNewPassword)
        Me.GroupBox4.Controls.Add(Me.Label2)
        Me.GroupBox4.Controls.Add(Me.Label1)
        Me.GroupBox4.Location = New System.Drawing.Point(294, 125)
        Me.GroupBox4.Name = "GroupBox4"
        Me.GroupBox4.Size = New System.Drawing.Size(300, 113)
        Me.GroupBox4.TabIndex = 4
        Me.GroupBox4.TabStop = False
        Me.GroupBox4.Text = "Change Password"
        '
        'txtPassword
        '
        Me.txtPassword.Location = New System.Drawing.Point(109, 18)
        Me.txtPassword.MaxLength = 50
        Me.txtPassword.Name = "txtPassword"
        Me.txtPassword.PasswordChar = Global.Microsoft.VisualBasic.ChrW(42)
        Me.txtPassword.Size = New System.Drawing.Size(100, 20)
        Me.txtPassword.TabIndex = 4
        '
        'Label3
        '
        Me.Label3.Location = New System.Drawing.Point(3, 21)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(100, 20)
        Me.Label3.TabIndex = 6
        Me.Label3.Text = "Current Password"
        '
        'btnChangePassword
        '
        Me.btnChangePassword.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnChangePassword.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnChangePassword.ImageIndex = 2
        Me.btnChangePassword.ImageList = Me.ImageList1
        Me.btnChangePassword.Location = New System.Drawing.Point(215, 72)
        Me.btnChangePassword.Name = "btnChangePassword"
        Me.btnChangePassword.Size = New System.Drawing.Size(77, 30)
        Me.btnChangePassword.TabIndex = 7
        Me.btnChangePassword.Text = "Change"
        '
        'txtConfirmNewtextBox
        '
        Me.txtConfirmNewtextBox.Location = New System.Drawing.Point(109, 72)
        Me.txtConfirmNewtextBox.MaxLength = 50
        Me.txtConfirmNewtextBox.Name = "txtConfirmNewtextBox"
        Me.txtConfirmNewtextBox.PasswordChar = Global.Microsoft.VisualBasic.ChrW(42)
        Me.txtConfirmNewtextBox.Size = New System.Drawing.Size(100, 20)
        Me.txtConfirmNewtextBox.TabIndex = 6
        '
        'txtNewPassword
        '
        Me.txtNewPassword.Location = New System.Drawing.Point(109, 45)
        Me.txtNewPassword.MaxLength = 50
        Me.txtNewPassword.Name = "txtNewPassword"
        Me.txtNewPassword.PasswordChar = Global.Microsoft.VisualBasic.ChrW(42)
        Me.txtNewPassword.Size = New System.Drawing.Size(100, 20)
        Me.txtNewPassword.TabIndex = 5
        '
        'Label2
        '
        Me.Label2.Location = New System.Drawing.Point(3, 75)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(100, 20)
        Me.Label2.TabIndex = 2
        Me.Label2.Text = "Confirm New"
        '
        'Label1
        '
        Me.Label1.Location = New System.Drawing.Point(3, 48)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(100, 20)
        Me.Label1.TabIndex = 1
        Me.Label1.Text = "New Password"
        '
        'GroupBox3
        '
        Me.GroupBox3.Controls.Add(Me.txtUserName)
        Me.GroupBox3.Controls.Add(Me.lblUsername)
        Me.GroupBox3.Location = New System.Drawing.Point(4, 3)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(590, 52)
        Me.GroupBox3.TabIndex = 0
        Me.GroupBox3.TabStop = False
        Me.GroupBox3.Text = "Use Your Name"
        '
        'txtUserName
        '
        Me.txtUserName.Location = New System.Drawing.Point(110, 14)
        Me.txtUserName.MaxLength = 200
        Me.txtUserName.Name = "txtUserName"
        Me.txtUserName.Size = New System.Drawing.Size(472, 20)
        Me.txtUserName.TabIndex = 0
        '
        'lblUsername
        '
        Me.lblUsername.Location = New System.Drawing.Point(6, 17)
        Me.lblUsername.Name = "lblUsername"
        Me.lblUsername.Size = New System.Drawing.Size(100, 23)
        Me.lblUsername.TabIndex = 20
        Me.lblUsername.Text = "User Name"
        '
        'btnHelp
        '
        Me.btnHelp.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnHelp.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnHelp.ImageIndex = 3
        Me.btnHelp.ImageList = Me.ImageList1
        Me.btnHelp.Location = New System.Drawing.Point(64, 244)
        Me.btnHelp.Name = "btnHelp"
        Me.btnHelp.Size = New System.Drawing.Size(61, 30)
        Me.btnHelp.TabIndex = 17
        Me.btnHelp.Text = "Help"
        '
        'UserPreferences
        '
        Me.AcceptButton = Me.btnOK
        Me.CancelButton = Me.btnCancel
        Me.ClientSize = New System.Drawing.Size(599, 279)
        Me.Controls.Add(Me.btnHelp)
        Me.Controls.Add(Me.GroupBox3)
        Me.Controls.Add(Me.GroupBox4)
        Me.Controls.Add(Me.GroupBox5)
        Me.Controls.Add(Me.GroupBox6)
        Me.Controls.Add(Me.GroupBox2)
        Me.Controls.Add(Me.btnOK)
        Me.Controls.Add(Me.btnCancel)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "UserPreferences"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Preferences"
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        Me.GroupBox6.ResumeLayout(False)
        Me.GroupBox6.PerformLayout()
        Me.GroupBox5.ResumeLayout(False)
        Me.GroupBox5.PerformLayout()
        Me.GroupBox4.ResumeLayout(False)
        Me.GroupBox4.PerformLayout()
        Me.GroupBox3.ResumeLayout(False)
        Me.GroupBox3.PerformLayout()
        Me.ResumeLayout(False)

    End Sub

End Class
End Namespace

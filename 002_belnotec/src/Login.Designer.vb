Partial Class Login
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Login))
        Me.lblUserName = New System.Windows.Forms.Label()
        Me.txtUserName = New System.Windows.Forms.TextBox()
        Me.lblPassword = New System.Windows.Forms.Label()
        Me.txtPassword = New System.Windows.Forms.TextBox()
        Me.btnAddNew = New Wildgrape.Aqua.Controls.Button()
        Me.ButtonImageList = New System.Windows.Forms.ImageList(Me.components)
        Me.btnDelete = New Wildgrape.Aqua.Controls.Button()
        Me.btnOK = New Wildgrape.Aqua.Controls.Button()
        Me.btnCancel = New Wildgrape.Aqua.Controls.Button()
        Me.txtNewPassword = New System.Windows.Forms.TextBox()
        Me.lblNewPassword = New System.Windows.Forms.Label()
        Me.lblMatchWarning = New System.Windows.Forms.Label()
        Me.lblNewPasswordInstructions = New System.Windows.Forms.Label()
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.helpProvider1 = New System.Windows.Forms.HelpProvider()
        Me.btnHelp = New Wildgrape.Aqua.Controls.Button()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'lblUserName
        '
        Me.lblUserName.Location = New System.Drawing.Point(12, 12)
        Me.lblUserName.Name = "lblUserName"
        Me.lblUserName.Size = New System.Drawing.Size(100, 23)
        Me.lblUserName.TabIndex = 0
        Me.lblUserName.Text = "User Name"
        '
        'txtUserName
        '
        Me.txtUserName.Location = New System.Drawing.Point(83, 9)
        Me.txtUserName.Name = "txtUserName"
        Me.txtUserName.Size = New System.Drawing.Size(109, 20)
        Me.txtUserName.TabIndex = 1
        '
        'lblPassword
        '
        Me.lblPassword.Location = New System.Drawing.Point(12, 39)
        Me.lblPassword.Name = "lblPassword"
        Me.lblPassword.Size = New System.Drawing.Size(100, 23)
        Me.lblPassword.TabIndex = 2
        Me.lblPassword.Text = "Password"
        '
        'txtPassword
        '
        Me.txtPassword.Location = New System.Drawing.Point(83, 36)
        Me.txtPassword.Name = "txtPassword"
        Me.txtPassword.PasswordChar = Global.Microsoft.VisualBasic.ChrW(42)
        Me.txtPassword.Size = New System.Drawing.Size(109, 20)
        Me.txtPassword.TabIndex = 2
        '
        'btnAddNew
        '
        Me.btnAddNew.Cursor = System.Windows.Forms.Cursors.Hand
        Me.helpProvider1.SetHelpKeyword(Me.btnAddNew, "html\new_user.html")
        Me.helpProvider1.SetHelpNavigator(Me.btnAddNew, System.Windows.Forms.HelpNavigator.Topic)
        Me.btnAddNew.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnAddNew.ImageIndex = 1
        Me.btnAddNew.ImageList = Me.ButtonImageList
        Me.btnAddNew.Location = New System.Drawing.Point(198, 5)
        Me.btnAddNew.Name = "btnAddNew"
        Me.helpProvider1.SetShowHelp(Me.btnAddNew, True)
        Me.btnAddNew.Size = New System.Drawing.Size(126, 30)
        Me.btnAddNew.TabIndex = 4
        Me.btnAddNew.Text = "Create New User"
        '
        'ButtonImageList
        '
        Me.ButtonImageList.ImageStream = CType(resources.GetObject("ImageList1.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.ButtonImageList.TransparentColor = System.Drawing.Color.Transparent
        Me.ButtonImageList.Images.SetKeyName(0, "")
        Me.ButtonImageList.Images.SetKeyName(1, "")
        Me.ButtonImageList.Images.SetKeyName(2, "")
        Me.ButtonImageList.Images.SetKeyName(3, "")
        Me.ButtonImageList.Images.SetKeyName(4, "")
        '
        'btnDelete
        '
        Me.btnDelete.Cursor = System.Windows.Forms.Cursors.Hand
        Me.helpProvider1.SetHelpKeyword(Me.btnDelete, "html\deleting_a_user.html")
        Me.helpProvider1.SetHelpNavigator(Me.btnDelete, System.Windows.Forms.HelpNavigator.Topic)
        Me.btnDelete.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnDelete.ImageIndex = 3
        Me.btnDelete.ImageList = Me.ButtonImageList
        Me.btnDelete.Location = New System.Drawing.Point(327, 5)
        Me.btnDelete.Name = "btnDelete"
        Me.helpProvider1.SetShowHelp(Me.btnDelete, True)
        Me.btnDelete.Size = New System.Drawing.Size(97, 30)
        Me.btnDelete.TabIndex = 5
        Me.btnDelete.Text = "Delete User"
        '
        'btnOK
        '
        Me.btnOK.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnOK.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnOK.ImageIndex = 0
        Me.btnOK.ImageList = Me.ButtonImageList
        Me.btnOK.Location = New System.Drawing.Point(12, 154)
        Me.btnOK.Name = "btnOK"
        Me.btnOK.Size = New System.Drawing.Size(54, 30)
        Me.btnOK.TabIndex = 6
        Me.btnOK.Text = "OK"
        '
        'btnCancel
        '
        Me.btnCancel.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnCancel.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnCancel.ImageIndex = 2
        Me.btnCancel.ImageList = Me.ButtonImageList
        Me.btnCancel.Location = New System.Drawing.Point(72, 154)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(72, 30)
        Me.btnCancel.TabIndex = 7
        Me.btnCancel.Text = "Cancel"
        '
        'txtNewPassword
        '
        Me.txtNewPassword.Location = New System.Drawing.Point(83, 63)
        Me.txtNewPassword.Name = "txtNewPassword"
        Me.txtNewPassword.PasswordChar = Global.Microsoft.VisualBasic.ChrW(42)
        Me.txtNewPassword.Size = New System.Drawing.Size(109, 20)
        Me.txtNewPassword.TabIndex = 3
        '
        'lblNewPassword
        '
        Me.lblNewPassword.Location = New System.Drawing.Point(12, 68)
        Me.lblNewPassword.Name = "lblNewPassword"
        Me.lblNewPassword.Size = New System.Drawing.Size(100, 23)
        Me.lblNewPassword.TabIndex = 11
        Me.lblNewPassword.Text = "New Password"
        '
        'lblMatchWarning
        '
        Me.lblMatchWarning.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.0!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.World)
        Me.lblMatchWarning.Location = New System.Drawing.Point(198, 60)
        Me.lblMatchWarning.Name = "lblMatchWarning"
        Me.lblMatchWarning.Size = New System.Drawing.Size(226, 28)
        Me.lblMatchWarning.TabIndex = 12
        Me.lblMatchWarning.Text = "*Passwords do not match*"
        Me.lblMatchWarning.Visible = False
        '
        'lblNewPasswordInstructions
        '
        Me.lblNewPasswordInstructions.Location = New System.Drawing.Point(12, 89)
        Me.lblNewPasswordInstructions.Name = "lblNewPasswordInstructions"
        Me.lblNewPasswordInstructions.Size = New System.Drawing.Size(440, 53)
        Me.lblNewPasswordInstructions.TabIndex = 13
        Me.lblNewPasswordInstructions.Text = resources.GetString("lblNewPasswordInstructions.Text")
        '
        'PictureBox1
        '
        Me.PictureBox1.Image = CType(resources.GetObject("PictureBox1.Image"), System.Drawing.Image)
        Me.PictureBox1.Location = New System.Drawing.Point(439, 145)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(31, 39)
        Me.PictureBox1.TabIndex = 14
        Me.PictureBox1.TabStop = False
        '
        'helpProvider1
        '
        Me.helpProvider1.HelpNamespace = "eBookkeeper"
        '
        'btnHelp
        '
        Me.btnHelp.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnHelp.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnHelp.ImageIndex = 4
        Me.btnHelp.ImageList = Me.ButtonImageList
        Me.btnHelp.Location = New System.Drawing.Point(150, 154)
        Me.btnHelp.Name = "btnHelp"
        Me.btnHelp.Size = New System.Drawing.Size(61, 30)
        Me.btnHelp.TabIndex = 15
        Me.btnHelp.Text = "Help"
        '
        'Login
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(473, 187)
        Me.Controls.Add(Me.btnHelp)
        Me.Controls.Add(Me.PictureBox1)
        Me.Controls.Add(Me.lblNewPasswordInstructions)
        Me.Controls.Add(Me.lblMatchWarning)
        Me.Controls.Add(Me.txtNewPassword)
        Me.Controls.Add(Me.lblNewPassword)
        Me.Controls.Add(Me.btnCancel)
        Me.Controls.Add(Me.btnOK)
        Me.Controls.Add(Me.btnDelete)
        Me.Controls.Add(Me.btnAddNew)
        Me.Controls.Add(Me.txtPassword)
        Me.Controls.Add(Me.lblPassword)
        Me.Controls.Add(Me.txtUserName)
        Me.Controls.Add(Me.lblUserName)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.HelpButton = True
        Me.helpProvider1.SetHelpKeyword(Me, "html\login.html")
        Me.helpProvider1.SetHelpNavigator(Me, System.Windows.Forms.HelpNavigator.Topic)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "Login"
        Me.helpProvider1.SetShowHelp(Me, True)
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Login"
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Private btnOK As Wildgrape.Aqua.Controls.Button
    Private helpProvider1 As System.Windows.Forms.HelpProvider
    Private PictureBox1 As System.Windows.Forms.PictureBox
    Private lblPassword As System.Windows.Forms.Label
    Private lblUserName As System.Windows.Forms.Label
    Private lblNewPassword As System.Windows.Forms.Label
    Private txtPassword As System.Windows.Forms.TextBox
    Private txtNewPassword As System.Windows.Forms.TextBox
    Private btnCancel As Wildgrape.Aqua.Controls.Button
    Private btnAddNew As Wildgrape.Aqua.Controls.Button
    Private btnDelete As Wildgrape.Aqua.Controls.Button
    Private lblMatchWarning As System.Windows.Forms.Label
    Private lblNewPasswordInstructions As System.Windows.Forms.Label
    Private txtUserName As System.Windows.Forms.TextBox
    Private btnHelp As Wildgrape.Aqua.Controls.Button
    Friend WithEvents ButtonImageList As System.Windows.Forms.ImageList
End Class

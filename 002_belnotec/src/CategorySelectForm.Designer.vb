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

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Me.HelpProvider1 = New System.Windows.Forms.HelpProvider()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.lstCategories = New System.Windows.Forms.ListBox()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.lstBudgetItems = New System.Windows.Forms.ListBox()
        Me.btnSelectAll = New Wildgrape.Aqua.Controls.Button()
        Me.btnDeSelectAll = New Wildgrape.Aqua.Controls.Button()
        Me.GroupBox3 = New System.Windows.Forms.GroupBox()
        Me.lstCategoryItems = New System.Windows.Forms.ListBox()
        Me.btnAddField = New Wildgrape.Aqua.Controls.Button()
        Me.btnUpField = New Wildgrape.Aqua.Controls.Button()
        Me.btnDowField = New Wildgrape.Aqua.Controls.Button()
        Me.ImageList1 = New System.Windows.Forms.ImageList(Me.components)
        Me._okButton = New Wildgrape.Aqua.Controls.Button()
        Me.btnHelp = New Wildgrape.Aqua.Controls.Button()
        Me.GroupBox1.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.GroupBox3.SuspendLayout()
        Me.SuspendLayout()
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.lstCategories)
        Me.GroupBox1.Location = New System.Drawing.Point(8, 8)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(180, 270)
        Me.GroupBox1.TabIndex = 0
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Categories"
        '
        'lstCategories
        '
        Me.lstCategories.Location = New System.Drawing.Point(8, 20)
        Me.lstCategories.Name = "lstCategories"
        Me.lstCategories.Size = New System.Drawing.Size(164, 238)
        Me.lstCategories.TabIndex = 0
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.lstBudgetItems)
        Me.GroupBox2.Controls.Add(Me.btnSelectAll)
        Me.GroupBox2.Controls.Add(Me.btnDeSelectAll)
        Me.GroupBox2.Location = New System.Drawing.Point(196, 8)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(200, 270)
        Me.GroupBox2.TabIndex = 1
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "Budget Items"
        '
        'lstBudgetItems
        '
        Me.lstBudgetItems.Location = New System.Drawing.Point(8, 20)
        Me.lstBudgetItems.Name = "lstBudgetItems"
        Me.lstBudgetItems.SelectionMode = System.Windows.Forms.SelectionMode.MultiExtended
        Me.lstBudgetItems.Size = New System.Drawing.Size(184, 199)
        Me.lstBudgetItems.TabIndex = 0
        '
        'btnSelectAll
        '
        Me.btnSelectAll.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnSelectAll.Location = New System.Drawing.Point(8, 230)
        Me.btnSelectAll.Name = "btnSelectAll"
        Me.btnSelectAll.Size = New System.Drawing.Size(88, 30)
        Me.btnSelectAll.TabIndex = 1
        Me.btnSelectAll.Text = "Select All"
        '
        'btnDeSelectAll
        '
        Me.btnDeSelectAll.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnDeSelectAll.Location = New System.Drawing.Point(104, 230)
        Me.btnDeSelectAll.Name = "btnDeSelectAll"
        Me.btnDeSelectAll.Size = New System.Drawing.Size(88, 30)
        Me.btnDeSelectAll.TabIndex = 2
        Me.btnDeSelectAll.Text = "Deselect All"
        '
        'GroupBox3
        '
        Me.GroupBox3.Controls.Add(Me.lstCategoryItems)
        Me.GroupBox3.Controls.Add(Me.btnAddField)
        Me.GroupBox3.Controls.Add(Me.btnUpField)
        Me.GroupBox3.Controls.Add(Me.btnDowField)
        Me.GroupBox3.Location = New System.Drawing.Point(404, 8)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(188, 270)
        Me.GroupBox3.TabIndex = 2
        Me.GroupBox3.TabStop = False
        Me.GroupBox3.Text = "Saved in Category"
        '
        'lstCategoryItems
        '
        Me.lstCategoryItems.Location = New System.Drawing.Point(8, 20)
        Me.lstCategoryItems.Name = "lstCategoryItems"
        Me.lstCategoryItems.Size = New System.Drawing.Size(172, 199)
        Me.lstCategoryItems.TabIndex = 0
        '
        'btnAddField
        '
        Me.btnAddField.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnAddField.Enabled = False
        Me.btnAddField.Location = New System.Drawing.Point(8, 230)
        Me.btnAddField.Name = "btnAddField"
        Me.btnAddField.Size = New System.Drawing.Size(52, 30)
        Me.btnAddField.TabIndex = 1
        Me.btnAddField.Text = "Add"
        '
        'btnUpField
        '
        Me.btnUpField.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnUpField.Enabled = False
        Me.btnUpField.Location = New System.Drawing.Point(64, 230)
        Me.btnUpField.Name = "btnUpField"
        Me.btnUpField.Size = New System.Drawing.Size(52, 30)
        Me.btnUpField.TabIndex = 2
        Me.btnUpField.Text = "Up"
        '
        'btnDowField
        '
        Me.btnDowField.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnDowField.Enabled = False
        Me.btnDowField.Location = New System.Drawing.Point(120, 230)
        Me.btnDowField.Name = "btnDowField"
        Me.btnDowField.Size = New System.Drawing.Size(60, 30)
        Me.btnDowField.TabIndex = 3
        Me.btnDowField.Text = "Down"
        '
        'ImageList1
        '
        Me.ImageList1.TransparentColor = System.Drawing.Color.Transparent
        '
        '_okButton
        '
        Me._okButton.Cursor = System.Windows.Forms.Cursors.Hand
        Me._okButton.Location = New System.Drawing.Point(531, 288)
        Me._okButton.Name = "_okButton"
        Me._okButton.Size = New System.Drawing.Size(61, 30)
        Me._okButton.TabIndex = 4
        Me._okButton.Text = "OK"
        '
        'btnHelp
        '
        Me.btnHelp.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnHelp.Location = New System.Drawing.Point(8, 288)
        Me.btnHelp.Name = "btnHelp"
        Me.btnHelp.Size = New System.Drawing.Size(61, 30)
        Me.btnHelp.TabIndex = 3
        Me.btnHelp.Text = "Help"
        '
        'CategorySelectForm
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(600, 326)
        Me.Controls.Add(Me.btnHelp)
        Me.Controls.Add(Me._okButton)
        Me.Controls.Add(Me.GroupBox3)
        Me.Controls.Add(Me.GroupBox2)
        Me.Controls.Add(Me.GroupBox1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "CategorySelectForm"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Categories"
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox3.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

    Private HelpProvider1 As System.Windows.Forms.HelpProvider
    Private GroupBox1 As System.Windows.Forms.GroupBox
    Private GroupBox2 As System.Windows.Forms.GroupBox
    Private GroupBox3 As System.Windows.Forms.GroupBox
    Friend _okButton As Wildgrape.Aqua.Controls.Button
    Private btnAddField As Wildgrape.Aqua.Controls.Button
    Private btnUpField As Wildgrape.Aqua.Controls.Button
    Private btnDowField As Wildgrape.Aqua.Controls.Button
    Private lstBudgetItems As System.Windows.Forms.ListBox
    Private lstCategoryItems As System.Windows.Forms.ListBox
    Private lstCategories As System.Windows.Forms.ListBox
    Friend WithEvents btnSelectAll As Wildgrape.Aqua.Controls.Button
    Friend WithEvents btnDeSelectAll As Wildgrape.Aqua.Controls.Button
    Friend WithEvents ImageList1 As System.Windows.Forms.ImageList
    Friend WithEvents btnHelp As Wildgrape.Aqua.Controls.Button

End Class

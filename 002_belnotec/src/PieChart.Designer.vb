Partial Class PieChart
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(PieChart))
        Me.picChart = New System.Windows.Forms.PictureBox()
        Me.btnSavePic_ = New Wildgrape.Aqua.Controls.Button()
        Me._imageList = New System.Windows.Forms.ImageList(Me.components)
        Me.btnClose_ = New Wildgrape.Aqua.Controls.Button()
        Me._grpCategories = New System.Windows.Forms.GroupBox()
        Me._lstCategories = New System.Windows.Forms.CheckedListBox()
        Me._chkShowLabels = New System.Windows.Forms.CheckBox()
        Me._btnOptions = New Wildgrape.Aqua.Controls.Button()
        CType(Me.picChart, System.ComponentModel.ISupportInitialize).BeginInit()
        Me._grpCategories.SuspendLayout()
        Me.SuspendLayout()
        '
        'picChart
        '
        Me.picChart.BackColor = System.Drawing.Color.White
        Me.picChart.Location = New System.Drawing.Point(-3, -3)
        Me.picChart.Name = "picChart"
        Me.picChart.Size = New System.Drawing.Size(322, 313)
        Me.picChart.TabIndex = 0
        Me.picChart.TabStop = False
        '
        'btnSavePic_
        '
        Me.btnSavePic_.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnSavePic_.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnSavePic_.ImageIndex = 12
        Me.btnSavePic_.ImageList = Me._imageList
        Me.btnSavePic_.Location = New System.Drawing.Point(75, 322)
        Me.btnSavePic_.Name = "btnSavePic_"
        Me.btnSavePic_.Size = New System.Drawing.Size(61, 30)
        Me.btnSavePic_.TabIndex = 18
        Me.btnSavePic_.Text = "Save"
        '
        '_imageList
        '
        Me._imageList.ImageStream = CType(resources.GetObject("ImageList1.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me._imageList.TransparentColor = System.Drawing.Color.Transparent
        Me._imageList.Images.SetKeyName(0, "")
        Me._imageList.Images.SetKeyName(1, "")
        Me._imageList.Images.SetKeyName(2, "")
        Me._imageList.Images.SetKeyName(3, "")
        Me._imageList.Images.SetKeyName(4, "")
        Me._imageList.Images.SetKeyName(5, "")
        Me._imageList.Images.SetKeyName(6, "")
        Me._imageList.Images.SetKeyName(7, "")
        Me._imageList.Images.SetKeyName(8, "")
        Me._imageList.Images.SetKeyName(9, "")
        Me._imageList.Images.SetKeyName(10, "")
        Me._imageList.Images.SetKeyName(11, "")
        Me._imageList.Images.SetKeyName(12, "")
        Me._imageList.Images.SetKeyName(13, "Report.bmp")
        '
        'btnClose_
        '
        Me.btnClose_.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnClose_.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnClose_.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnClose_.ImageIndex = 7
        Me.btnClose_.ImageList = Me._imageList
        Me.btnClose_.Location = New System.Drawing.Point(3, 322)
        Me.btnClose_.Name = "btnClose_"
        Me.btnClose_.Size = New System.Drawing.Size(66, 30)
        Me.btnClose_.TabIndex = 19
        Me.btnClose_.Text = "Close"
        '
        '_grpCategories
        '
        Me._grpCategories.BackColor = System.Drawing.SystemColors.ControlLight
        Me._grpCategories.Controls.Add(Me._lstCategories)
        Me._grpCategories.Controls.Add(Me._chkShowLabels)
        Me._grpCategories.Controls.Add(Me._btnOptions)
        Me._grpCategories.Location = New System.Drawing.Point(325, 9)
        Me._grpCategories.Name = "GroupBox4"
        Me._grpCategories.Size = New System.Drawing.Size(141, 301)
        Me._grpCategories.TabIndex = 20
        Me._grpCategories.TabStop = False
        Me._grpCategories.Text = "Chart Options"
        '
        '_lstCategories
        '
        Me._lstCategories.BackColor = System.Drawing.Color.White
        Me._lstCategories.CheckOnClick = True
        Me._lstCategories.FormattingEnabled = True
        Me._lstCategories.HorizontalScrollbar = True
        Me._lstCategories.Location = New System.Drawing.Point(4, 53)
        Me._lstCategories.Name = "lstLegendList"
        Me._lstCategories.Size = New System.Drawing.Size(133, 199)
        Me._lstCategories.TabIndex = 10
        '
        '_chkShowLabels
        '
        Me._chkShowLabels.ForeColor = System.Drawing.SystemColors.ControlText
        Me._chkShowLabels.Location = New System.Drawing.Point(6, 19)
        Me._chkShowLabels.Name = "chkIsLegendList"
        Me._chkShowLabels.Size = New System.Drawing.Size(131, 24)
        Me._chkShowLabels.TabIndex = 6
        Me._chkShowLabels.Text = "Show Totals"
        Me._chkShowLabels.UseVisualStyleBackColor = True
        '
        '_btnOptions
        '
        Me._btnOptions.Cursor = System.Windows.Forms.Cursors.Hand
        Me._btnOptions.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me._btnOptions.ImageIndex = 5
        Me._btnOptions.ImageList = Me._imageList
        Me._btnOptions.Location = New System.Drawing.Point(6, 265)
        Me._btnOptions.Name = "btnAddToLegend"
        Me._btnOptions.Size = New System.Drawing.Size(88, 30)
        Me._btnOptions.TabIndex = 9
        Me._btnOptions.Text = "View Legend"
        '
        'PieChart
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(473, 358)
        Me.Controls.Add(Me._grpCategories)
        Me.Controls.Add(Me.btnClose_)
        Me.Controls.Add(Me.btnSavePic_)
        Me.Controls.Add(Me.picChart)
        Me.Name = "PieChart"
        Me.Text = "Pie Chart"
        CType(Me.picChart, System.ComponentModel.ISupportInitialize).EndInit()
        Me._grpCategories.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

    Friend _btnOptions As Wildgrape.Aqua.Controls.Button
    Friend _chkShowLabels As System.Windows.Forms.CheckBox
    Friend _lstCategories As System.Windows.Forms.CheckedListBox
    Friend _grpCategories As System.Windows.Forms.GroupBox
    Private btnClose_ As Wildgrape.Aqua.Controls.Button
    Friend _imageList As System.Windows.Forms.ImageList
    Private btnSavePic_ As Wildgrape.Aqua.Controls.Button
    Private picChart As System.Windows.Forms.PictureBox
End Class

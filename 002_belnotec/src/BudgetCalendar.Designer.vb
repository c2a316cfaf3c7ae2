Partial Public Class BudgetCalendar
  Inherits System.Windows.Forms.Form

#Region "Dispose"

  Protected Overrides Sub Dispose(ByVal disposing As Boolean)
    If disposing AndAlso components IsNot Nothing Then
      components.Dispose()
    End If
    MyBase.Dispose(disposing)
  End Sub
	
	Private components As System.ComponentModel.IContainer
	Friend WithEvents ImageList1 As System.Windows.Forms.ImageList
  Friend WithEvents btnPrint As Wildgrape.Aqua.Controls.Button
  Private btnCancel As Wildgrape.Aqua.Controls.Button
  Private mcEZ As Pabo.Calendar.MonthCalendar

  <System.Diagnostics.DebuggerStepThrough()> _
  Private Sub InitializeComponent()
    Me.components = New System.ComponentModel.Container
    Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(BudgetCalendar))
    Me.ImageList1 = New System.Windows.Forms.ImageList(Me.components)
    Me.btnPrint = New Wildgrape.Aqua.Controls.Button
    Me.btnCancel = New Wildgrape.Aqua.Controls.Button
    Me.mcEZ = New Pabo.Calendar.MonthCalendar
    Me.hpMain = New System.Windows.Forms.HelpProvider
    Me.btnHelp = New Wildgrape.Aqua.Controls.Button
    Me.SuspendLayout()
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
    'btnPrint
    '
    Me.btnPrint.Cursor = System.Windows.Forms.Cursors.Hand
    Me.btnPrint.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
    Me.btnPrint.ImageIndex = 1
    Me.btnPrint.ImageList = Me.ImageList1
    Me.btnPrint.Location = New System.Drawing.Point(12, 341)
    Me.btnPrint.Name = "btnPrint"
    Me.btnPrint.Size = New System.Drawing.Size(61, 30)
    Me.btnPrint.TabIndex = 3
    Me.btnPrint.Text = "Print"
    '
    'btnCancel
    '
    Me.btnCancel.Cursor = System.Windows.Forms.Cursors.Hand
    Me.btnCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
    Me.btnCancel.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
    Me.btnCancel.ImageIndex = 2
    Me.btnCancel.ImageList = Me.ImageList1
    Me.btnCancel.Location = New System.Drawing.Point(490, 341)
    Me.btnCancel.Name = "btnCancel"
    Me.btnCancel.Size = New System.Drawing.Size(66, 30)
    Me.btnCancel.TabIndex = 4
    Me.btnCancel.Text = "Close"
    '
    'mcEZ
    '
    Me.mcEZ.ActiveMonth.Month = 9
    Me.mcEZ.ActiveMonth.Year = 2006
    Me.mcEZ.BorderColor = System.Drawing.Color.DarkGray
    Me.mcEZ.Culture = New System.Globalization.CultureInfo("en-US")
    Me.mcEZ.Footer.Align = Pabo.Calendar.mcTextAlign.Center
    Me.mcEZ.Footer.BackColor2 = System.Drawing.Color.SkyBlue
    Me.mcEZ.Footer.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.mcEZ.Footer.GradientMode = Pabo.Calendar.mcGradientMode.Horizontal
    Me.mcEZ.Footer.ShowToday = False
    Me.mcEZ.Footer.Text = "Here comes the footer. The footer is formated like a month, so from here you "& _
        "just type what ever you want or leave this empty"
    Me.mcEZ.Footer.TextColor = System.Drawing.Color.Red
    Me.mcEZ.Header.Font = New System.Drawing.Font("Verdana", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.mcEZ.Header.GradientMode = Pabo.Calendar.mcGradientMode.Horizontal
    Me.mcEZ.Header.TextColor = System.Drawing.Color.White
    Me.mcEZ.ImageList = Me.ImageList1
    Me.mcEZ.Location = New System.Drawing.Point(12, 12)
    Me.mcEZ.MaxDate = New Date(2050, 1, 3, 0, 0, 0, 0)
    Me.mcEZ.MinDate = New Date(1990, 1, 1, 0, 0, 0, 0)
    Me.mcEZ.Month.BackgroundImage = Nothing
    Me.mcEZ.Month.Colors.Days.Date = System.Drawing.Color.CornflowerBlue
    Me.mcEZ.Month.Colors.Weekend.Date = System.Drawing.Color.PowderBlue
    Me.mcEZ.Month.DateFont = New System.Drawing.Font("Verdana", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.mcEZ.Month.TextFont = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.mcEZ.Name = "mcEZ"
    Me.mcEZ.SelectionMode = Pabo.Calendar.mcSelectionMode.None
    Me.mcEZ.SelectTrailingDates = False
    Me.mcEZ.Size = New System.Drawing.Size(544, 323)
    Me.mcEZ.TabIndex = 5
    Me.mcEZ.TodayColor = System.Drawing.Color.Transparent
    Me.mcEZ.Weekdays.Font = New System.Drawing.Font("Verdana", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.mcEZ.Weeknumbers.Font = New System.Drawing.Font("Verdana", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.mcEZ.Weeknumbers.GradientMode = Pabo.Calendar.mcGradientMode.Vertical
    '
    'hpMain
    '
    Me.hpMain.HelpNamespace = "BudgetSwift.chm"
    '
    'btnHelp
    '
    Me.btnHelp.Anchor = System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left
    Me.btnHelp.Cursor = System.Windows.Forms.Cursors.Hand
    Me.btnHelp.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
    Me.btnHelp.ImageIndex = 3
    Me.btnHelp.ImageList = Me.ImageList1
    Me.btnHelp.Location = New System.Drawing.Point(79, 341)
    Me.btnHelp.Name = "btnHelp"
    Me.btnHelp.Size = New System.Drawing.Size(61, 30)
    Me.btnHelp.TabIndex = 16
    Me.btnHelp.Text = "&Help"
    '
    'BudgetCalendar
    '
    Me.CancelButton = Me.btnCancel
    Me.ClientSize = New System.Drawing.Size(568, 374)
    Me.Controls.Add(Me.btnHelp)
    Me.Controls.Add(Me.mcEZ)
    Me.Controls.Add(Me.btnCancel)
    Me.Controls.Add(Me.btnPrint)
    Me.HelpButton = True
    Me.hpMain.SetHelpKeyword(Me, "help/HowDoesTheBudgeTOOLWork.htm")
    Me.hpMain.SetHelpNavigator(Me, System.Windows.Forms.HelpNavigator.Topic)
    Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
    Me.Name = "BudgetCalendar"
    Me.hpMain.SetShowHelp(Me, True)
    Me.ShowInTaskbar = False
    Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
    Me.Text = "Calendar of Bills Paid/Due"
    Me.ResumeLayout(False)

  End Sub

  Private hpMain As System.Windows.Forms.HelpProvider
  Private btnHelp As Wildgrape.Aqua.Controls.Button
#End Region

End Class

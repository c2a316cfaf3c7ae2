Partial Class BudgetItemWiz
    Inherits Crownwood.Magic.Forms.WizardDialog
    Friend WithEvents splan60 As Crownwood.Magic.Controls.WizardPage
    Friend WithEvents dtGoal As System.Windows.Forms.DateTimePicker
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents ImageList1 As System.Windows.Forms.ImageList
    Private WithEvents btnHelp As Wildgrape.Aqua.Controls.Button
    Private components As System.ComponentModel.IContainer
    Friend WithEvents RadioButton1 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton2 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton3 As System.Windows.Forms.RadioButton
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents txtShortDescription As System.Windows.Forms.TextBox
    Friend WithEvents txtLongDescription As System.Windows.Forms.TextBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents txtMaxAmount As System.Windows.Forms.TextBox
    Friend WithEvents billsplan0 As Crownwood.Magic.Controls.WizardPage
    Friend WithEvents RadioButton4 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton5 As System.Windows.Forms.RadioButton
    Friend WithEvents Main As Crownwood.Magic.Controls.WizardPage
    Friend WithEvents billsplan10 As Crownwood.Magic.Controls.WizardPage
    Friend WithEvents bill20 As Crownwood.Magic.Controls.WizardPage
    Friend WithEvents lblDaysMonths As System.Windows.Forms.Label
    Friend WithEvents txtPaymentInterval As System.Windows.Forms.TextBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents bill30_1 As Crownwood.Magic.Controls.WizardPage
    Friend WithEvents bill50_1 As Crownwood.Magic.Controls.WizardPage
    Friend WithEvents txtPreviousIssueDate As System.Windows.Forms.DateTimePicker
    Private hp As System.Windows.Forms.HelpProvider

    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Do not modify or move the following procedure
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(BudgetItemWiz))
        Me.Main = New Crownwood.Magic.Controls.WizardPage
        Me.RadioButton3 = New System.Windows.Forms.RadioButton
        Me.RadioButton2 = New System.Windows.Forms.RadioButton
        Me.RadioButton1 = New System.Windows.Forms.RadioButton
        Me.billsplan0 = New Crownwood.Magic.Controls.WizardPage
        Me.txtLongDescription = New System.Windows.Forms.TextBox
        Me.Label2 = New System.Windows.Forms.Label
        Me.Label1 = New System.Windows.Forms.Label
        Me.txtShortDescription = New System.Windows.Forms.TextBox
        Me.billsplan10 = New Crownwood.Magic.Controls.WizardPage
        Me.Label9 = New System.Windows.Forms.Label
        Me.txtMaxAmount = New System.Windows.Forms.TextBox
        Me.Label3 = New System.Windows.Forms.Label
        Me.bill20 = New Crownwood.Magic.Controls.WizardPage
        Me.RadioButton4 = New System.Windows.Forms.RadioButton
        Me.RadioButton5 = New System.Windows.Forms.RadioButton
        Me.bill30_1 = New Crownwood.Magic.Controls.WizardPage
        Me.txtPaymentInterval = New System.Windows.Forms.TextBox
        Me.lblDaysMonths = New System.Windows.Forms.Label
        Me.bill50_1 = New Crownwood.Magic.Controls.WizardPage
        Me.Label4 = New System.Windows.Forms.Label
        Me.txtPreviousIssueDate = New System.Windows.Forms.DateTimePicker
        Me.Label6 = New System.Windows.Forms.Label
        Me.splan60 = New Crownwood.Magic.Controls.WizardPage
        Me.dtGoal = New System.Windows.Forms.DateTimePicker
        Me.Label7 = New System.Windows.Forms.Label
        Me.ImageList1 = New System.Windows.Forms.ImageList(Me.components)
        Me.hp = New System.Windows.Forms.HelpProvider
        Me.btnHelp = New Wildgrape.Aqua.Controls.Button
        Me.WizardControl.SuspendLayout()
        Me.Main.SuspendLayout()
        Me.billsplan0.SuspendLayout()
        Me.billsplan10.SuspendLayout()
        Me.bill20.SuspendLayout()
        Me.bill30_1.SuspendLayout()
        Me.bill50_1.SuspendLayout()
        Me.splan60.SuspendLayout()
        Me.SuspendLayout()
        '
        'WizardControl
        '
        Me.WizardControl.Controls.Add(Me.btnHelp)
        Me.WizardControl.SelectedIndex = 0
        Me.WizardControl.ShowFinishButton = Crownwood.Magic.Controls.Status.No
        Me.hp.SetShowHelp(Me.WizardControl, True)
        Me.WizardControl.Title = "Add Transaction"
        Me.WizardControl.WizardPages.AddRange(New Crownwood.Magic.Controls.WizardPage() {Me.Main, Me.billsplan0, Me.billsplan10, Me.bill20, Me.bill30_1, Me.bill50_1, Me.splan60})
        '
        'Main
        '
        Me.Main.CaptionTitle = "Ad Hoc"
        Me.Main.Controls.Add(Me.RadioButton3)
        Me.Main.Controls.Add(Me.RadioButton2)
        Me.Main.Controls.Add(Me.RadioButton1)
        Me.Main.FullPage = False
        Me.Main.Location = New System.Drawing.Point(0, 0)
        Me.Main.Name = "Main"
        Me.Main.Size = New System.Drawing.Size(416, 156)
        Me.Main.SubTitle = "Choose the kind of transaction you need:"
        Me.Main.TabIndex = 3
        '
        'RadioButton3
        '
        Me.RadioButton3.Location = New System.Drawing.Point(38, 63)
        Me.RadioButton3.Name = "RadioButton3"
        Me.RadioButton3.Size = New System.Drawing.Size(300, 41)
        Me.RadioButton3.TabIndex = 2
        Me.RadioButton3.Text = "I need to set up a budget item which will recur weekly (or the same period), but s" & _
            "how one fixed entry for the whole period"
        '
        'RadioButton2
        '
        Me.RadioButton2.Location = New System.Drawing.Point(31, 129)
        Me.RadioButton2.Name = "RadioButton2"
        Me.RadioButton2.Size = New System.Drawing.Size(373, 24)
        Me.RadioButton2.TabIndex = 1
        Me.RadioButton2.Text = "I want to set a daily amount budget item "
        Me.RadioButton2.Visible = False
        '
        'RadioButton1
        '
        Me.RadioButton1.Location = New System.Drawing.Point(38, 33)
        Me.RadioButton1.Name = "RadioButton1"
        Me.RadioButton1.Size = New System.Drawing.Size(370, 24)
        Me.RadioButton1.TabIndex = 0
        Me.RadioButton1.Text = "I want to set a item which is a fixed entry an item either one off, or reoccuring" & _
            "."
        '
        'billsplan0
        '
        Me.billsplan0.CaptionTitle = "Day/Month to day/month"
        Me.billsplan0.Controls.Add(Me.txtLongDescription)
        Me.billsplan0.Controls.Add(Me.Label2)
        Me.billsplan0.Controls.Add(Me.Label1)
        Me.billsplan0.Controls.Add(Me.txtShortDescription)
        Me.billsplan0.FullPage = False
        Me.billsplan0.Location = New System.Drawing.Point(0, 0)
        Me.billsplan0.Name = "billsplan0"
        Me.billsplan0.Selected = False
        Me.billsplan0.Size = New System.Drawing.Size(416, 156)
        Me.billsplan0.SubTitle = "Please enter some details and click next"
        Me.billsplan0.TabIndex = 4
        '
        'txtLongDescription
        '
        Me.txtLongDescription.Location = New System.Drawing.Point(152, 72)
        Me.txtLongDescription.Multiline = True
        Me.txtLongDescription.Name = "txtLongDescription"
        Me.txtLongDescription.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtLongDescription.Size = New System.Drawing.Size(200, 56)
        Me.txtLongDescription.TabIndex = 3
        '
        'Label2
        '
        Me.Label2.Location = New System.Drawing.Point(16, 72)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(100, 23)
        Me.Label2.TabIndex = 2
        Me.Label2.Text = "Long Description"
        '
        'Label1
        '
        Me.Label1.Location = New System.Drawing.Point(16, 32)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(100, 23)
        Me.Label1.TabIndex = 1
        Me.Label1.Text = "Amount"
        '
        'txtShortDescription
        '
        Me.txtShortDescription.Location = New System.Drawing.Point(216, 32)
        Me.txtShortDescription.MaxLength = 50
        Me.txtShortDescription.Name = "txtShortDescription"
        Me.txtShortDescription.Size = New System.Drawing.Size(136, 21)
        Me.txtShortDescription.TabIndex = 0
        '
        'billsplan10
        '
        Me.billsplan10.CaptionTitle = "Amount"
        Me.billsplan10.Controls.Add(Me.Label9)
        Me.billsplan10.Controls.Add(Me.txtMaxAmount)
        Me.billsplan10.Controls.Add(Me.Label3)
        Me.billsplan10.FullPage = False
        Me.billsplan10.Location = New System.Drawing.Point(0, 0)
        Me.billsplan10.Name = "billsplan10"
        Me.billsplan10.Selected = False
        Me.billsplan10.Size = New System.Drawing.Size(416, 156)
        Me.billsplan10.SubTitle = "Amount input"
        Me.billsplan10.TabIndex = 5
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.0!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.World)
        Me.Label9.Location = New System.Drawing.Point(27, 70)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(361, 52)
        Me.Label9.TabIndex = 5
        Me.Label9.Text = resources.GetString("Label9.Text")
        Me.Label9.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'txtMaxAmount
        '
        Me.txtMaxAmount.Location = New System.Drawing.Point(209, 28)
        Me.txtMaxAmount.Name = "txtMaxAmount"
        Me.txtMaxAmount.Size = New System.Drawing.Size(100, 21)
        Me.txtMaxAmount.TabIndex = 1
        Me.txtMaxAmount.Text = "Every 60 days"
        '
        'Label3
        '
        Me.Label3.Location = New System.Drawing.Point(89, 28)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(100, 23)
        Me.Label3.TabIndex = 0
        Me.Label3.Text = "Every"
        '
        'bill20
        '
        Me.bill20.CaptionTitle = "Welcome to Budget Swift"
        Me.bill20.Controls.Add(Me.RadioButton4)
        Me.bill20.Controls.Add(Me.RadioButton5)
        Me.bill20.FullPage = False
        Me.bill20.Location = New System.Drawing.Point(0, 0)
        Me.bill20.Name = "bill20"
        Me.bill20.Selected = False
        Me.bill20.Size = New System.Drawing.Size(416, 156)
        Me.bill20.SubTitle = "Please pick a budget item type from below"
        Me.bill20.TabIndex = 6
        '
        'RadioButton4
        '
        Me.RadioButton4.Location = New System.Drawing.Point(128, 69)
        Me.RadioButton4.Name = "RadioButton4"
        Me.RadioButton4.Size = New System.Drawing.Size(136, 24)
        Me.RadioButton4.TabIndex = 3
        Me.RadioButton4.Text = "Goal to Goal"
        '
        'RadioButton5
        '
        Me.RadioButton5.Location = New System.Drawing.Point(128, 48)
        Me.RadioButton5.Name = "RadioButton5"
        Me.RadioButton5.Size = New System.Drawing.Size(160, 24)
        Me.RadioButton5.TabIndex = 2
        Me.RadioButton5.Text = "Day to day"
        '
        'bill30_1
        '
        Me.bill30_1.CaptionTitle = "Daily Amounts"
        Me.bill30_1.Controls.Add(Me.txtPaymentInterval)
        Me.bill30_1.Controls.Add(Me.lblDaysMonths)
        Me.bill30_1.FullPage = False
        Me.bill30_1.Location = New System.Drawing.Point(0, 0)
        Me.bill30_1.Name = "bill30_1"
        Me.bill30_1.Selected = False
        Me.bill30_1.Size = New System.Drawing.Size(416, 156)
        Me.bill30_1.SubTitle = "Periodic amounts"
        Me.bill30_1.TabIndex = 7
        '
        'txtPaymentInterval
        '
        Me.txtPaymentInterval.Location = New System.Drawing.Point(232, 56)
        Me.txtPaymentInterval.Name = "txtPaymentInterval"
        Me.txtPaymentInterval.Size = New System.Drawing.Size(100, 21)
        Me.txtPaymentInterval.TabIndex = 1
        '
        'lblDaysMonths
        '
        Me.lblDaysMonths.Location = New System.Drawing.Point(48, 56)
        Me.lblDaysMonths.Name = "lblDaysMonths"
        Me.lblDaysMonths.Size = New System.Drawing.Size(176, 23)
        Me.lblDaysMonths.TabIndex = 0
        Me.lblDaysMonths.Text = "Amount per day"
        '
        'bill50_1
        '
        Me.bill50_1.CaptionTitle = "Date Input"
        Me.bill50_1.Controls.Add(Me.Label4)
        Me.bill50_1.Controls.Add(Me.txtPreviousIssueDate)
        Me.bill50_1.Controls.Add(Me.Label6)
        Me.bill50_1.FullPage = False
        Me.bill50_1.Location = New System.Drawing.Point(0, 0)
        Me.bill50_1.Name = "bill50_1"
        Me.bill50_1.Selected = False
        Me.bill50_1.Size = New System.Drawing.Size(416, 156)
        Me.bill50_1.SubTitle = "Duration periods"
        Me.bill50_1.TabIndex = 9
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(52, 39)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(322, 13)
        Me.Label4.TabIndex = 7
        Me.Label4.Text = "No of days from today:"
        '
        'txtPreviousIssueDate
        '
        Me.txtPreviousIssueDate.Location = New System.Drawing.Point(170, 78)
        Me.txtPreviousIssueDate.Name = "txtPreviousIssueDate"
        Me.txtPreviousIssueDate.Size = New System.Drawing.Size(200, 21)
        Me.txtPreviousIssueDate.TabIndex = 5
        '
        'Label6
        '
        Me.Label6.Location = New System.Drawing.Point(53, 78)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(99, 23)
        Me.Label6.TabIndex = 4
        Me.Label6.Text = "Recurrence"
        '
        'splan60
        '
        Me.splan60.CaptionTitle = "Setting a budget lifetime"
        Me.splan60.Controls.Add(Me.dtGoal)
        Me.splan60.Controls.Add(Me.Label7)
        Me.splan60.FullPage = False
        Me.splan60.Location = New System.Drawing.Point(0, 0)
        Me.splan60.Name = "splan60"
        Me.splan60.Selected = False
        Me.splan60.Size = New System.Drawing.Size(416, 156)
        Me.splan60.SubTitle = "Input the date that you want to be returned to the fields when expanded "
        Me.splan60.TabIndex = 10
        '
        'dtGoal
        '
        Me.dtGoal.Location = New System.Drawing.Point(157, 64)
        Me.dtGoal.Name = "dtGoal"
        Me.dtGoal.Size = New System.Drawing.Size(200, 21)
        Me.dtGoal.TabIndex = 8
        '
        'Label7
        '
        Me.Label7.Location = New System.Drawing.Point(60, 64)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(81, 23)
        Me.Label7.TabIndex = 7
        Me.Label7.Text = "Goal date"
        Me.Label7.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'ImageList1
        '
        Me.ImageList1.ImageStream = CType(resources.GetObject("ImageList1.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.ImageList1.TransparentColor = System.Drawing.Color.Transparent
        Me.ImageList1.Images.SetKeyName(0, "")
        Me.ImageList1.Images.SetKeyName(1, "")
        Me.ImageList1.Images.SetKeyName(2, "")
        Me.ImageList1.Images.SetKeyName(3, "")
        Me.ImageList1.Images.SetKeyName(4, "")
        '
        'hp
        '
        Me.hp.HelpNamespace = "Budget Swift.chm"
        '
        'btnHelp
        '
        Me.btnHelp.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnHelp.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnHelp.ImageIndex = 4
        Me.btnHelp.ImageList = Me.ImageList1
        Me.btnHelp.Location = New System.Drawing.Point(3, 252)
        Me.btnHelp.Name = "btnHelp"
        Me.btnHelp.Size = New System.Drawing.Size(61, 30)
        Me.btnHelp.TabIndex = 17
        Me.btnHelp.Text = "Help"
        '
        'BudgetItemWiz
        '
        Me.ClientSize = New System.Drawing.Size(416, 285)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.HelpButton = True
        Me.hp.SetHelpKeyword(Me, "Creating_A_Bill.htm")
        Me.hp.SetHelpNavigator(Me, System.Windows.Forms.HelpNavigator.Topic)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "BudgetItemWiz"
        Me.hp.SetShowHelp(Me, True)
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Add Budget Item"
        Me.WizardControl.ResumeLayout(False)
        Me.Main.ResumeLayout(False)
        Me.billsplan0.ResumeLayout(False)
        Me.billsplan0.PerformLayout()
        Me.billsplan10.ResumeLayout(False)
        Me.billsplan10.PerformLayout()
        Me.bill20.ResumeLayout(False)
        Me.bill30_1.ResumeLayout(False)
        Me.bill30_1.PerformLayout()
        Me.bill50_1.ResumeLayout(False)
        Me.bill50_1.PerformLayout()
        Me.splan60.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
End Class

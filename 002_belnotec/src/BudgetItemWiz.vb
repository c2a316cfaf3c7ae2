' Drives a multi-page wizard dialog that collects one budget item and saves it through the owning
' BudgetSwift object held in m_parent. The three Main choices pick a path: the bill path
' (RadioButton1) and the goal path (RadioButton3). Pages are enabled or disabled by matching their
' names against the chosen path. On each page entry, OnWizardPageEnter resets the buttons and
' hands the page to that path's Process method, which checks the fields and sets Next or Finish.
' Finish builds a DataRow from the fields, adds it to the parent's BudgetItem table, pushes it
' through the parent's update routine, closes the dialog and refreshes the parent's item list.
Partial Public Class BudgetItemWiz
    Inherits Crownwood.Magic.Forms.WizardDialog
    ''' <summary>
    ''' Must be set before Finish is clicked, because OnFinishClick and both write methods
    ''' dereference it to reach the dataset, adapter, user id and save flag.
    ''' </summary>
    Public m_parent As belnotec.BudgetSwift.Startup.BudgetSwift

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

    End Sub

    ''' <summary>
    ''' One handler for all three Main choices. Only Main and the pages whose names contain the
    ''' chosen part stay enabled. If none is checked, toEnable stays empty and InStr with an empty
    ''' search string returns 1, so every page is enabled.
    ''' </summary>
    Private Sub RadioButton1_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles RadioButton1.CheckedChanged, RadioButton2.CheckedChanged, RadioButton3.CheckedChanged
        ' Any change among the Main choices means one of them can now be checked, so Next is
        ' opened before the page filter runs.
        Me.WizardControl.EnableNextButton = Crownwood.Magic.Controls.Status.Yes
        Dim toEnable As String = String.Empty
        If Me.RadioButton1.Checked = True Then
            toEnable = "bill"
        ElseIf Me.RadioButton2.Checked = True Then
            toEnable = "billsplan0"
        ElseIf Me.RadioButton3.Checked = True Then
            toEnable = "splan"

        End If

        Dim page As Crownwood.Magic.Controls.WizardPage
        For Each page In Me.WizardControl.WizardPages
            ' InStr returns the 1-based match position or 0, and Or with the Boolean gives a
            ' nonzero value when either holds. With toEnable "bill", "bill20" gives 1 and stays
            ' enabled, while "splan60" gives 0, is not "Main", and is disabled.
            If InStr(page.Name, toEnable) Or page.Name = "Main" Then
                page.Enabled = True


            Else
                page.Enabled = False
            End If
        Next
    End Sub

    ''' <summary>
    ''' Runs on every page entry. Finish is hidden and Next shown first, so only the last page of a
    ''' path, whose handler turns them around, offers Finish. EnableNextButton is not reset here, so
    ''' a page its handler does not list keeps the last state set.
    ''' </summary>
    Protected Overrides Sub OnWizardPageEnter(ByVal wp As Crownwood.Magic.Controls.WizardPage, ByVal wc As Crownwood.Magic.Controls.WizardControl)
        Me.WizardControl.ShowFinishButton = Crownwood.Magic.Controls.Status.No
        Me.WizardControl.ShowNextButton = Crownwood.Magic.Controls.Status.Yes
        Me.WizardControl.ShowHelpButton = Crownwood.Magic.Controls.Status.Yes


        ' Past Main, the Main choice picks the handler for the pages of its path.
        If wp.Name = "Main" Then
            ProcessMain(wp, wc)
        ElseIf RadioButton1.Checked Then
            ProcessBillPages(wp, wc)
        ElseIf RadioButton2.Checked Then
            ProcessBillsPlan0(wp, wc)
        ElseIf RadioButton3.Checked Then
            ProcessGoalPages(wp, wc)
        End If

    End Sub

    ''' <summary>
    ''' Both listed names enable Next, so Next is always open on Main; any other page name leaves
    ''' the button unchanged.
    ''' </summary>
    Private Sub ProcessMain(ByVal wp As Crownwood.Magic.Controls.WizardPage, ByVal wc As Crownwood.Magic.Controls.WizardControl)

        Select Case wp.Name
            Case String.Empty
                wc.EnableNextButton = Crownwood.Magic.Controls.Status.Yes
            Case "Main"

                wc.EnableNextButton = Crownwood.Magic.Controls.Status.Yes
        End Select

    End Sub


    Private Sub ProcessBillPages(ByVal wp As Crownwood.Magic.Controls.WizardPage, ByVal wc As Crownwood.Magic.Controls.WizardControl)

        ' Each case repeats the check that the matching TextChanged or CheckedChanged handler
        ' makes, so the button is right both on entry and while the user edits.
        Select Case wp.Name
            Case String.Empty
                If txtShortDescription.Text <> String.Empty And txtLongDescription.Text <> String.Empty Then
                    wc.EnableNextButton = Crownwood.Magic.Controls.Status.Yes
                Else
                    wc.EnableNextButton = Crownwood.Magic.Controls.Status.No
                End If
            Case "billsplan0"
                If txtShortDescription.Text <> String.Empty And txtLongDescription.Text <> String.Empty Then
                    wc.EnableNextButton = Crownwood.Magic.Controls.Status.Yes
                Else
                    wc.EnableNextButton = Crownwood.Magic.Controls.Status.No
                End If
            Case "billsplan10"
                Try
                    ' And does not short-circuit, so CDbl also runs on empty text; CDbl("") and
                    ' text such as "abc" throw and land in the Catch. "0" gives No, and "12.5"
                    ' gives Yes.
                    If txtMaxAmount.Text <> String.Empty And CDbl(txtMaxAmount.Text) <> 0 Then
                        wc.EnableNextButton = Crownwood.Magic.Controls.Status.Yes
                    Else
                        wc.EnableNextButton = Crownwood.Magic.Controls.Status.No
                    End If
                Catch
                    WizardControl.EnableNextButton = Crownwood.Magic.Controls.Status.No
                End Try
            Case "bill20"
                ' The bill20 page needs one of its two choices before the user can move on.
                If RadioButton5.Checked = True Or RadioButton4.Checked = True Then
                    wc.EnableNextButton = Crownwood.Magic.Controls.Status.Yes
                Else
                    wc.EnableNextButton = Crownwood.Magic.Controls.Status.No
                End If

            Case "bill30_1"
                Try
                    If txtPaymentInterval.Text <> String.Empty And CDbl(txtPaymentInterval.Text) <> 0 Then
                        WizardControl.EnableNextButton = Crownwood.Magic.Controls.Status.Yes
                        ' FindIndex returns 0 for a name it cannot find, so this line relies on a
                        ' page named exactly "bill50_1" existing.
                        wc.WizardPages.Item(FindIndex("bill50_1")).Enabled = True

                    Else
                        WizardControl.EnableNextButton = Crownwood.Magic.Controls.Status.No
                    End If
                Catch
                    WizardControl.EnableNextButton = Crownwood.Magic.Controls.Status.No
                End Try

            ' Last page of the bill path: Finish replaces Next. The date picker is enabled because
            ' WriteDayToDay reads its value as LastInstalmentDate.
            Case "bill50_1"
                WizardControl.ShowFinishButton = Crownwood.Magic.Controls.Status.Yes
                WizardControl.EnableFinishButton = Crownwood.Magic.Controls.Status.Yes
                WizardControl.ShowNextButton = Crownwood.Magic.Controls.Status.No
                Me.txtPreviousIssueDate.Enabled = True
        End Select

    End Sub

    Private Sub RadioButton4_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub

    ''' <summary>
    ''' Handles both bill20 choices and also fires for the one being unchecked. Both branches open
    ''' the same pages; only the label differs. WriteDayToDay stores Day for RadioButton5 and Month
    ''' otherwise.
    ''' </summary>
    Private Sub RadioButton4_CheckedChanged1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton4.CheckedChanged, RadioButton5.CheckedChanged
        WizardControl.EnableNextButton = Crownwood.Magic.Controls.Status.Yes

        If RadioButton5.Checked = True Then
            WizardControl.WizardPages.Item(FindIndex("bill30_1")).Enabled = True
            WizardControl.WizardPages.Item(FindIndex("billsplan10")).Enabled = False
            WizardControl.WizardPages.Item(FindIndex("bill50_1")).Enabled = True

            lblDaysMonths.Text = "Recurrence: "

        Else
            WizardControl.WizardPages.Item(FindIndex("bill30_1")).Enabled = True
            WizardControl.WizardPages.Item(FindIndex("billsplan10")).Enabled = False
            WizardControl.WizardPages.Item(FindIndex("bill50_1")).Enabled = True


            lblDaysMonths.Text = "Pay this every: "
        End If


    End Sub

    ''' <summary>
    ''' Shares its test with txtLongDescription_TextChanged, so the result is the same whichever box
    ''' is edited last; both must be non-empty.
    ''' </summary>
    Private Sub txtShortDescription_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtShortDescription.TextChanged
        If txtShortDescription.Text <> String.Empty And txtLongDescription.Text <> String.Empty Then
            WizardControl.EnableNextButton = Crownwood.Magic.Controls.Status.Yes
        Else
            WizardControl.EnableNextButton = Crownwood.Magic.Controls.Status.No
        End If
    End Sub

    Private Sub txtLongDescription_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtLongDescription.TextChanged
        If txtShortDescription.Text <> String.Empty And txtLongDescription.Text <> String.Empty Then
            WizardControl.EnableNextButton = Crownwood.Magic.Controls.Status.Yes
        Else
            WizardControl.EnableNextButton = Crownwood.Magic.Controls.Status.No
        End If
    End Sub

    ''' <summary>
    ''' Same rule as the billsplan10 check: empty or non-numeric text throws in CDbl and disables
    ''' Next, zero disables it, and any other number enables it.
    ''' </summary>
    Private Sub txtMaxAmount_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtMaxAmount.TextChanged
        Try
            If txtMaxAmount.Text <> String.Empty And CDbl(txtMaxAmount.Text) <> 0 Then
                WizardControl.EnableNextButton = Crownwood.Magic.Controls.Status.Yes
            Else
                WizardControl.EnableNextButton = Crownwood.Magic.Controls.Status.No
            End If
        Catch
            WizardControl.EnableNextButton = Crownwood.Magic.Controls.Status.No
        End Try
    End Sub

    ''' <summary>
    ''' Mirrors the bill30_1 check while typing but does not enable the bill50_1 page; that happens
    ''' only when bill30_1 is entered with a valid interval.
    ''' </summary>
    Private Sub txtPaymentInterval_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtPaymentInterval.TextChanged
        Try
            If txtPaymentInterval.Text <> String.Empty And CDbl(txtPaymentInterval.Text) <> 0 Then
                WizardControl.EnableNextButton = Crownwood.Magic.Controls.Status.Yes
            Else
                WizardControl.EnableNextButton = Crownwood.Magic.Controls.Status.No
            End If
        Catch
            WizardControl.EnableNextButton = Crownwood.Magic.Controls.Status.No
        End Try

    End Sub


    Private Sub WriteDayToDay()
        Try
            Console.WriteLine("Writing Day to Day Document Root")

            ' NewRow only creates a detached row, so an exception before Rows.Add leaves the table
            ' unchanged.
            Dim newRow As DataRow = m_parent.pDsBudgetItem1.GetBudgetItemTable().NewRow
            newRow("UserID") = m_parent.m_userid


            newRow("ShortDescription") = txtShortDescription.Text
            newRow("LongDescription") = txtLongDescription.Text


            ' The text boxes are stored as strings and the DataRow converts them to the column
            ' type; text that will not convert makes the assignment throw, and the Catch shows the
            ' message.
            newRow("InstalmentAmount") = txtMaxAmount.Text


            newRow("InstalmentFrequency") = txtPaymentInterval.Text

            ' .Date drops the time part, so only the calendar day is stored.
            newRow("LastInstalmentDate") = txtPreviousIssueDate.Value.Date

            If RadioButton5.Checked = True Then

                ' The DateInterval value records whether InstalmentFrequency counts days or
                ' months, e.g. interval 2 with Month means every two months.
                newRow("InstalmentPeriodType") = DateInterval.Day
            Else
                newRow("InstalmentPeriodType") = DateInterval.Month
            End If


            newRow("Active") = True

            ' Bills are saved as repeating items, unlike goals, which store Recurs = False.
            newRow("Recurs") = True


            ' UpdateTransactionRow shows a failed update itself and returns; if Rows.Add throws,
            ' the Catch resets the flag.
            m_parent.m_SavingBudgetItem = True
            m_parent.pDsBudgetItem1.GetBudgetItemTable().Rows.Add(newRow)

            m_parent.UpdateTransactionRow(m_parent.pDaBudgetItem, m_parent.pDsBudgetItem1, "BudgetItem")

            m_parent.m_SavingBudgetItem = False
            ' The dialog closes only when every step succeeded; on an error it stays open after
            ' the message so the user can correct the fields.
            Me.Close()

        Catch ex As Exception
            MessageBox.Show(ex.Message)
            m_parent.m_SavingBudgetItem = False
        End Try
    End Sub

    Private Sub dtGoal_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)
        ' sender is late-bound as Object, so ShowCheckBox is resolved at run time; while the
        ' sender shows its check box, the issue-date picker is disabled.
        If CBool(sender.ShowCheckBox) Then
            txtPreviousIssueDate.Enabled = False
        Else
            txtPreviousIssueDate.Enabled = True
        End If
    End Sub

    Private Sub ProcessBillsPlan0(ByVal wp As Crownwood.Magic.Controls.WizardPage, ByVal wc As Crownwood.Magic.Controls.WizardControl)

        Select Case (wp.Name)

        End Select


    End Sub

    Private Sub WriteGoalToGoal()
        Try
            ' Builds the same row shape as WriteDayToDay but derives the schedule from the goal
            ' date. For a goal 30 days ahead, InstalmentFrequency is 30, LastInstalmentDate is
            ' today and the period is Day.
            Dim newRow As DataRow = m_parent.pDsBudgetItem1.GetBudgetItemTable().NewRow
            newRow("UserID") = m_parent.m_userid


            newRow("ShortDescription") = txtShortDescription.Text
            newRow("LongDescription") = txtLongDescription.Text


            newRow("InstalmentAmount") = txtMaxAmount.Text

            ' Whole days from today to the goal date; a goal already past gives a negative interval.
            newRow("InstalmentFrequency") = DateDiff(DateInterval.Day, Today, dtGoal.Value.Date)

            ' Start is today and the period is Day, so start plus the frequency lands on the goal.
            newRow("LastInstalmentDate") = Today

            newRow("InstalmentPeriodType") = DateInterval.Day


            newRow("Active") = True

            ' A goal is a single target date, so it is saved as not repeating.
            newRow("Recurs") = False


            m_parent.m_SavingBudgetItem = True
            m_parent.pDsBudgetItem1.GetBudgetItemTable().Rows.Add(newRow)

            m_parent.UpdateTransactionRow(m_parent.pDaBudgetItem, m_parent.pDsBudgetItem1, "BudgetItem")

            m_parent.m_SavingBudgetItem = False
            Me.Close()
        Catch ex As Exception
            MessageBox.Show(ex.Message)
            m_parent.m_SavingBudgetItem = False
        End Try
    End Sub

    ''' <summary>
    ''' Returns the zero-based position of the first page with that exact name. A missing name also
    ''' yields 0, the first page's index, so callers get no sign of a miss.
    ''' </summary>
    Private Function FindIndex(ByVal name As String) As Integer
        Dim page As Crownwood.Magic.Controls.WizardPage
        Dim index As Integer = 0
        For Each page In Me.WizardControl.WizardPages
            If page.Name = name Then
                Return index
            End If
            index += 1

        Next
        Return 0

    End Function

    Protected Overrides Sub OnHelpClick(ByVal sender As Object, ByVal e As System.EventArgs)
        ' Opens the bill-creation topic of the compiled help file named here, with this dialog as
        ' the parent window.
        System.Windows.Forms.Help.ShowHelp(Me, "Budget Swift.chm", HelpNavigator.Topic, "Creating_A_Bill.htm")

    End Sub


    ''' <summary>
    ''' Chooses the writer from the Main choice that is checked when Finish is clicked; both writers
    ''' report their own errors instead of throwing.
    ''' </summary>
    Protected Overrides Sub OnFinishClick(ByVal sender As Object, ByVal e As System.EventArgs)

        Console.WriteLine("entered finish")

        If RadioButton1.Checked = True Then
            WriteDayToDay()
        ElseIf RadioButton2.Checked = True Then
        ElseIf RadioButton3.Checked = True Then
            WriteGoalToGoal()
        End If


        ' Runs after either write, even when the write caught an error, so the parent's list is
        ' refreshed in both cases.
        m_parent.UpdateBudgetItems()

    End Sub

    Private Sub ProcessGoalPages(ByVal wp As Crownwood.Magic.Controls.WizardPage, ByVal wc As Crownwood.Magic.Controls.WizardControl)

        ' The goal path reuses the bill path's description and amount checks for the first pages.
        Select Case wp.Name
            Case String.Empty
                If txtShortDescription.Text <> String.Empty And txtLongDescription.Text <> String.Empty Then
                    wc.EnableNextButton = Crownwood.Magic.Controls.Status.Yes
                Else
                    wc.EnableNextButton = Crownwood.Magic.Controls.Status.No
                End If

            Case "billsplan0"
                If txtShortDescription.Text <> String.Empty And txtLongDescription.Text <> String.Empty Then
                    wc.EnableNextButton = Crownwood.Magic.Controls.Status.Yes
                Else
                    wc.EnableNextButton = Crownwood.Magic.Controls.Status.No
                End If
            Case "billsplan10"
                Try
                    If txtMaxAmount.Text <> String.Empty And CDbl(txtMaxAmount.Text) <> 0 Then
                        wc.EnableNextButton = Crownwood.Magic.Controls.Status.Yes
                    Else
                        wc.EnableNextButton = Crownwood.Magic.Controls.Status.No
                    End If
                Catch
                    WizardControl.EnableNextButton = Crownwood.Magic.Controls.Status.No
                End Try

            ' Last page of the goal path, where Finish replaces Next just as bill50_1 does on the
            ' bill path.
            Case "splan60"
                WizardControl.ShowFinishButton = Crownwood.Magic.Controls.Status.Yes
                WizardControl.ShowNextButton = Crownwood.Magic.Controls.Status.No
                WizardControl.EnableFinishButton = Crownwood.Magic.Controls.Status.Yes
        End Select

    End Sub


End Class

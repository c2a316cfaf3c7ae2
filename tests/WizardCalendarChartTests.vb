Imports belnotec
Imports belnotec.BudgetSwift.Startup
Imports Crownwood.Magic.Controls
Imports Pabo.Calendar

' Budget item wizard, budget calendar and pie chart, each opened on a main form of user 7.
Public Class WizardCalendarChartTests

    Private Shared Function NewOwner() As BudgetSwift
        Dim main As BudgetSwift = NewMainForm()
        main.m_userid = 7
        ' The reload after Finish recalculates totals through hidden column names; the main form's
        ' own guard stops it there.
        main.m_UpdatingTotals = True
        Return main
    End Function

    Private Shared Function Pages(ByVal wiz As BudgetItemWiz) As WizardControl
        Return wiz.Controls.OfType(Of WizardControl)().Single()
    End Function

    Private Shared Sub Press(ByVal wiz As BudgetItemWiz, ByVal text As String)
        Pages(wiz).Controls.OfType(Of Button)().First(Function(b) b.Text = text).PerformClick()
    End Sub

    ' The adapter's write is blocked (its parameters are hidden strings) and the message box
    ' UpdateTransactionRow shows for it is closed by a timer.
    Private Shared Sub Finish(ByVal wiz As BudgetItemWiz)
        Answered(Sub() Press(wiz, "Finish"))
    End Sub

    Private Shared Function Values(ByVal row As DataRow) As Object()
        Return {"UserID", "ShortDescription", "LongDescription", "InstalmentAmount", "InstalmentFrequency", "LastInstalmentDate", "InstalmentPeriodType", "Active", "Recurs"}.Select(Function(c) row(c)).ToArray()
    End Function

    <Fact> Public Sub WizardChoicesAndEntriesSetPagesAndButtons()
        Dim main As BudgetSwift = NewOwner()
        Dim wiz As New BudgetItemWiz With {.m_parent = main}
        wiz.Show()
        Dim wc As WizardControl = Pages(wiz)
        Dim enabled = Function() String.Join(" ", wc.WizardPages.Where(Function(p) p.Enabled).Select(Function(p) p.Name))
        Dim nextOn = Function() wc.EnableNextButton = Status.Yes
        wiz.RadioButton3.Checked = True
        Assert.Equal("Main billsplan0 billsplan10 splan60", enabled())
        wiz.RadioButton1.Checked = True
        Assert.Equal("Main billsplan0 billsplan10 bill20 bill30_1 bill50_1", enabled())
        Press(wiz, "Next >")
        Assert.False(nextOn())
        wiz.txtShortDescription.Text = "Rent"
        Assert.False(nextOn())
        wiz.txtLongDescription.Text = "Flat"
        Assert.True(nextOn())
        Press(wiz, "Next >")
        Assert.False(nextOn()) ' the amount box starts with text that is no number
        wiz.txtMaxAmount.Text = "abc"
        Assert.False(nextOn())
        wiz.txtMaxAmount.Text = "0"
        Assert.False(nextOn())
        wiz.txtMaxAmount.Text = "25"
        Assert.True(nextOn())
        Press(wiz, "Next >")
        Assert.False(nextOn()) ' no bill kind picked yet
        wiz.RadioButton4.Checked = True
        Assert.True(nextOn())
        Press(wiz, "Next >")
        wiz.txtPaymentInterval.Text = "0"
        Assert.False(nextOn())
        wiz.txtPaymentInterval.Text = "14"
        Assert.True(nextOn())
        Press(wiz, "Next >")
        Assert.Same(wiz.bill50_1, wc.WizardPages(wc.SelectedIndex))
        Assert.Equal({Status.Yes, Status.Yes, Status.No}, {wc.ShowFinishButton, wc.EnableFinishButton, wc.ShowNextButton})
        Press(wiz, "< Back")
        Assert.Equal({Status.No, Status.Yes}, {wc.ShowFinishButton, wc.ShowNextButton})
        wiz.Close()
        main.Dispose()
    End Sub

    ' Day to day repeats in days, the other kind in months.
    <Fact> Public Sub FinishingABillAddsOneRowWithTheEntries()
        Dim main As BudgetSwift = NewOwner()
        For Each dayToDay As Boolean In {True, False}
            Dim wiz As New BudgetItemWiz With {.m_parent = main}
            wiz.Show()
            wiz.RadioButton1.Checked = True
            Press(wiz, "Next >")
            wiz.txtShortDescription.Text = "Rent"
            wiz.txtLongDescription.Text = "Flat rent"
            Press(wiz, "Next >")
            wiz.txtMaxAmount.Text = "250"
            Press(wiz, "Next >")
            If dayToDay Then wiz.RadioButton5.Checked = True Else wiz.RadioButton4.Checked = True
            Press(wiz, "Next >")
            wiz.txtPaymentInterval.Text = "14"
            Press(wiz, "Next >")
            wiz.txtPreviousIssueDate.Value = #3/15/2030#
            Finish(wiz)
            Assert.True(wiz.IsDisposed)
        Next
        Dim rows As DataRowCollection = main.pDsBudgetItem1.GetBudgetItemTable().Rows
        Assert.Equal(2, rows.Count)
        Assert.Equal(New Object() {7, "Rent", "Flat rent", 250D, 14, #3/15/2030#, 4, True, True}, Values(rows(0)))
        Assert.Equal(2, rows(1)("InstalmentPeriodType"))
        main.Dispose()
    End Sub

    ' A goal skips the bill pages; it is due once, in days from today to the goal date.
    <Fact> Public Sub FinishingAGoalAddsOneRowDueOnTheGoalDate()
        Dim main As BudgetSwift = NewOwner()
        Dim wiz As New BudgetItemWiz With {.m_parent = main}
        wiz.Show()
        wiz.RadioButton3.Checked = True
        Press(wiz, "Next >")
        wiz.txtShortDescription.Text = "Car"
        wiz.txtLongDescription.Text = "New car"
        Press(wiz, "Next >")
        wiz.txtMaxAmount.Text = "600"
        Press(wiz, "Next >")
        Assert.Same(wiz.splan60, Pages(wiz).WizardPages(Pages(wiz).SelectedIndex))
        wiz.dtGoal.Value = Today.AddDays(30)
        Finish(wiz)
        Dim rows As DataRowCollection = main.pDsBudgetItem1.GetBudgetItemTable().Rows
        Assert.Equal(1, rows.Count)
        Assert.Equal(New Object() {7, "Car", "New car", 600D, 30, Today, 4, True, False}, Values(rows(0)))
        main.Dispose()
    End Sub

    ' Rent monthly from 15 Jan 2030 and a gym fortnightly from 1 Mar 2030: in March on the 1st,
    ' 15th and 29th, in April on the 12th, 15th and 26th.
    <Fact> Public Sub CalendarShowsTheMonthsItemsOnTheirDays()
        Dim main As BudgetSwift = NewOwner()
        Const insert As String = "INSERT INTO BUDGET_ITEM (PeriodID, ShortDescription, InstalmentAmount, InstalmentPeriodType, InstalmentFrequency, LastInstalmentDate) VALUES (7, @p0, 10, @p1, @p2, @p3)"
        Scalar(main, insert, "Rent", 2, 1, #1/15/2030#)
        Scalar(main, insert, "Gym", 4, 14, #3/1/2030#)
        Scalar(main, insert.Replace("(7,", "(8,"), "Other user's", 2, 1, #1/15/2030#)
        main._allDataAdapter.SelectCommand.Parameters.Add(New VistaDB.Provider.VistaDBParameter("@Period", 7))
        main._allDataAdapter.Fill(main.pDsAll1.GetPeriodicTransactionTable())
        Dim cal As New BudgetCalendar With {.m_Parent = main}
        cal.Show()
        Dim mc As MonthCalendar = cal.Controls.OfType(Of MonthCalendar)().Single()
        Dim items = CType(GetType(MonthCalendar).GetField("_items", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).GetValue(mc), Dictionary(Of Date, DateItem))
        Dim shown = Function() String.Join(" ", items.OrderBy(Function(i) i.Key).Select(Function(i) i.Key.Month & "/" & i.Key.Day & "=" & i.Value.Text))
        mc.ActiveMonth.Year = 2030
        mc.ActiveMonth.Month = 3
        Assert.Equal("3/1=Gym 3/15=Rent" & vbLf & "Gym 3/29=Gym", shown())
        mc.ActiveMonth.Month = 4
        Assert.Equal("4/12=Gym 4/15=Rent 4/26=Gym", shown())
        cal.Close()
        main.Dispose()
    End Sub

    ' Amounts 1 and 3 split the circle at 0 and 90 degrees (clockwise from 3 o'clock): the first
    ' slice is blue, the second green. An entry of Type -1 (no budget item) and another user's item get none.
    <Fact> Public Sub PieChartDrawsOneSlicePerItemSizedByAmount()
        Dim main As BudgetSwift = NewOwner()
        Const insert As String = "INSERT INTO BUDGET_ITEM (PeriodID, ShortDescription, InstalmentAmount, InstalmentFrequency, Type) VALUES (@p0, @p1, @p2, 1, @p3)"
        Scalar(main, insert, 7, "Rent", 1, 0)
        Scalar(main, insert, 7, "Gym", 3, 0)
        Scalar(main, insert, 7, "Entry", 4, -1)
        Scalar(main, insert, 8, "Other", 4, 0)
        ' After sign-in the main form's budget item adapter selects the user's rows.
        main.pDaBudgetItem.SelectCommand.Parameters.Add(New VistaDB.Provider.VistaDBParameter("@Period", 7))
        Dim pie As New PieChart With {.m_Parent = main}
        pie.Show()
        Dim file As String = IO.Path.GetTempFileName()
        pie.SavePicture(file)
        Using bmp As New Bitmap(file)
            ' Halfway out from the pie's centre at the given angle.
            Dim at = Function(degrees As Double) bmp.GetPixel(CInt(bmp.Width * (0.5 + 0.15 * Math.Cos(degrees * Math.PI / 180))), CInt(bmp.Height * (0.5 + 0.12 * Math.Sin(degrees * Math.PI / 180))) - 10).ToArgb()
            Assert.Equal({Color.Blue.ToArgb(), Color.Green.ToArgb(), Color.Green.ToArgb()}, {at(60), at(120), at(300)})
        End Using
        IO.File.Delete(file)
        ' A hover over a slice redraws the picture; the image it replaces is released.
        Dim pic As PictureBox = pie.Controls.OfType(Of PictureBox)().Single()
        Dim drawn As Image = pic.Image
        GetType(Control).GetMethod("OnMouseMove", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(pic, {New MouseEventArgs(MouseButtons.None, 0, pic.Width \ 2 + 30, pic.Height \ 2, 0)})
        Assert.NotSame(drawn, pic.Image)
        Assert.Throws(Of ArgumentException)(Function() drawn.Width)
        pie.Close()
        main.Dispose()
    End Sub

End Class

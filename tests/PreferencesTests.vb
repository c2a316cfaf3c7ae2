Imports System.IO
Imports belnotec
Imports belnotec.BudgetSwift.Startup

''' <summary>
''' Each test builds its own main form and database, ties a UserPreferences dialog to it through
''' m_Parent, and disposes both itself.
''' </summary>
Public Class PreferencesTests

    ''' <summary>
    ''' Throws if no control has that name or if the control found is not a TextBox.
    ''' </summary>
    Private Shared Function Box(ByVal prefs As Form, ByVal name As String) As TextBox
        Return CType(prefs.Controls.Find(name, True)(0), TextBox)
    End Function

    ''' <summary>
    ''' The amount box is reached through the _amountTextBox field, while the other two boxes are
    ''' found by name; the validation test shows that the amount box is named txtMinAmount.
    ''' </summary>
    Private Shared Sub Enter(ByVal prefs As UserPreferences, ByVal name As String, ByVal period As String, ByVal amount As String)
        Box(prefs, "txtUserName").Text = name
        Box(prefs, "txtPayPeriod").Text = period
        prefs._amountTextBox.Text = amount
    End Sub

    <Fact> Public Sub FirstSaveAddsTheSettingsRowWithTheValuesEntered()
        Dim main = NewMainForm()
        ' 7 is the key that the saved row carries as UserID and the id_autokey that the aaeuser
        ' row is read by.
        main.m_userid = 7
        ' The totals recalculated after a save read columns by hidden names; this flag skips them.
        main.m_UpdatingTotals = True
        ' The program names the insert's parameters with hidden strings; here they carry its own names.
        main._userSpecificInsertCommand.Parameters.AddRange({"UserID", "usrName", "PayPeriod", "NetIncome", "PayMilestone"}.Select(Function(c) New VistaDB.Provider.VistaDBParameter("@" & c, VistaDB.VistaDBType.NVarChar, 0, c)).ToArray())
        Dim prefs As New UserPreferences With {.m_Parent = main}
        prefs.Show()
        Enter(prefs, "Ann", "14", "$1,234.50")
        ' A time of 13:30 is given on purpose: the assert on PayMilestone expects the date alone,
        ' so the save drops the time of day.
        prefs.dtpPayMilestone.Value = New Date(2024, 3, 5, 13, 30, 0)
        ' Answered returning 0 means a valid save shows no message box.
        Assert.Equal(0, Answered(Sub() prefs.btnOK.PerformClick()))

        Dim row As DataRow = main.pDsUserSpecific1.GetUserSpecificTable().Rows(0)
        Assert.Equal(7, row("UserID"))
        Assert.Equal("Ann", row("usrName"))
        Assert.Equal(14, row("PayPeriod"))
        Assert.Equal(New Date(2024, 3, 5), row("PayMilestone"))
        ' "$1,234.50" is accepted with its currency sign and thousands separator and stored as
        ' 1234.5.
        Assert.Equal(1234.5D, CDec(row("NetIncome")))
        ' The same values also reach the aaeuser table under other column names (UserName,
        ' payperiod, minimumamount); || joins them into one string so a single query checks all
        ' three.
        Assert.Equal("Ann 14 1234.5", Scalar(main, "SELECT UserName || ' ' || payperiod || ' ' || minimumamount FROM aaeuser WHERE id_autokey = 7"))
        Assert.Equal(DialogResult.OK, prefs.DialogResult)
        prefs.Dispose()
        main.Dispose()
    End Sub

    <Fact> Public Sub LaterSaveUpdatesTheStoredRow()
        Dim main = NewMainForm()
        main.m_userid = 7
        main.m_UpdatingTotals = True
        ' Two stored users; Bob's row (id 8) shows that the later update touches only id 7.
        Scalar(main, "INSERT INTO aaeuser (id_autokey, UserName, payperiod, paymilestone, minimumamount) VALUES (7, 'Ann', 14, @p0, 100)", New Date(2024, 1, 1))
        Scalar(main, "INSERT INTO aaeuser (id_autokey, UserName, payperiod, paymilestone, minimumamount) VALUES (8, 'Bob', 30, @p0, 50)", New Date(2024, 1, 1))
        ' Loading the stored rows into the dataset lets the dialog show Ann's existing values and
        ' take the update path instead of adding a row.
        main.pDaUserSpecific.Fill(main.pDsUserSpecific1.GetUserSpecificTable())
        Dim prefs As New UserPreferences With {.m_Parent = main}
        prefs.Show()
        Assert.Equal("Ann", Box(prefs, "txtUserName").Text)
        ' "2,000" has a thousands separator and no currency sign; it is stored as 2000.
        Enter(prefs, "Ann B", "7", "2,000")
        prefs.dtpPayMilestone.Value = New Date(2024, 2, 10, 9, 0, 0)

        Assert.Equal(0, Answered(Sub() prefs.btnOK.PerformClick()))
        Assert.Equal("Ann B", Scalar(main, "SELECT UserName FROM aaeuser WHERE id_autokey = 7"))
        Assert.Equal("Bob", Scalar(main, "SELECT UserName FROM aaeuser WHERE id_autokey = 8"))
        ' Selected by UserID, since the table holds both users' rows.
        Dim row As DataRow = main.pDsUserSpecific1.GetUserSpecificTable().Select("UserID = 7")(0)
        Assert.Equal(7, row("PayPeriod"))
        Assert.Equal(New Date(2024, 2, 10), row("PayMilestone"))
        Assert.Equal(2000D, CDec(row("NetIncome")))
        Assert.Equal(DialogResult.OK, prefs.DialogResult)
        prefs.Dispose()
        main.Dispose()
    End Sub

    ''' <summary>
    ''' Each bad entry shows exactly one message box and moves focus to the box at fault; nothing is
    ''' saved and DialogResult stays None.
    ''' </summary>
    <Fact> Public Sub SaveStopsAtEachMissingOrNonNumericEntry()
        Dim main = NewMainForm()
        Dim prefs As New UserPreferences With {.m_Parent = main}
        prefs.Show()
        ' name, pay period, amount entered -> the box focused after the message
        For Each entry As String() In New String()() {New String() {"", "14", "10", "txtUserName"}, New String() {"Ann", "", "10", "txtPayPeriod"},
                New String() {"Ann", "x", "10", "txtPayPeriod"}, New String() {"Ann", "14", "$,", "txtMinAmount"}, New String() {"Ann", "14", "1x", "txtMinAmount"}}
            ' All three boxes are refilled on every round, so only one entry is wrong at a time.
            Enter(prefs, entry(0), entry(1), entry(2))
            Assert.Equal(1, Answered(Sub() prefs.btnOK.PerformClick()))
            ' entry(3) doubles as the failure message, naming which case failed.
            Assert.True(Box(prefs, entry(3)).Focused, entry(3))
        Next
        Assert.Equal(0, main.pDsUserSpecific1.GetUserSpecificTable().Rows.Count)
        Assert.Equal(0L, Scalar(main, "SELECT COUNT(*) FROM aaeuser"))
        Assert.Equal(DialogResult.None, prefs.DialogResult)
        prefs.Dispose()
        main.Dispose()
    End Sub

    ''' <summary>
    ''' Trace: a wrong old password leaves Ann's stored bytes unchanged; a correct old password with
    ''' mismatched new ones leaves them unchanged and clears both new boxes; a full match stores
    ''' "new" for Ann only. Every attempt shows exactly one message box.
    ''' </summary>
    <Fact> Public Sub ChangePasswordNeedsTheOldPasswordAndMatchingNewOnes()
        Dim main = NewMainForm()
        Dim cipher As New TripleDesCipher
        ' Bob is added first and shares Ann's old password, so a change applied to the wrong row
        ' would show up in his stored bytes.
        Scalar(main, "INSERT INTO BUDGETSWIFT_USERS (USERNAME, PASSWORD) VALUES ('bob', @p0)", cipher.Encrypt("old"))
        Scalar(main, "INSERT INTO BUDGETSWIFT_USERS (USERNAME, PASSWORD) VALUES ('ann', @p0)", cipher.Encrypt("old"))
        main.m_userid = CInt(Scalar(main, "SELECT USERID FROM BUDGETSWIFT_USERS WHERE USERNAME = 'ann'"))
        Dim stored = Function(user As String) CType(Scalar(main, "SELECT PASSWORD FROM BUDGETSWIFT_USERS WHERE USERNAME = @p0", user), Byte())
        Dim prefs As New UserPreferences With {.m_Parent = main}
        prefs.Show()
        Dim change = Sub(old As String, newOne As String, confirm As String)
                         Box(prefs, "txtPassword").Text = old
                         Box(prefs, "txtNewPassword").Text = newOne
                         Box(prefs, "txtConfirmNewtextBox").Text = confirm
                         Assert.Equal(1, Answered(Sub() prefs.BtnChangePasswordClick(Nothing, Nothing)))
                     End Sub

        change("wrong", "new", "new")
        ' Comparing with a fresh Encrypt works because the cipher gives the same bytes for the
        ' same text.
        Assert.Equal(cipher.Encrypt("old"), stored("ann"))
        change("old", "new", "other")
        Assert.Equal(cipher.Encrypt("old"), stored("ann"))
        Assert.Equal("", Box(prefs, "txtNewPassword").Text & Box(prefs, "txtConfirmNewtextBox").Text)
        change("old", "new", "new")
        Assert.Equal(cipher.Encrypt("new"), stored("ann"))
        Assert.Equal(cipher.Encrypt("old"), stored("bob"))
        prefs.Dispose()
        main.Dispose()
    End Sub

    ''' <summary>
    ''' Both filters set are joined with AND; if either is empty the other stands alone, and if both
    ''' are empty the result is empty.
    ''' </summary>
    <Fact> Public Sub RowFilterJoinsCategoryAndActiveFiltersWithAnd()
        Dim saved As String = AppConstants.filter_TransactionListActive
        Try
            AppConstants.filter_TransactionListActive = "Active = True"
            AppConstants.filter_TransactionListCategory = "Category IN(1,2)"
            Assert.Equal("Category IN(1,2) AND Active = True", AppConstants.SQL_budgetitem_filter_transactionlistdata)
            AppConstants.filter_TransactionListActive = String.Empty
            Assert.Equal("Category IN(1,2)", AppConstants.SQL_budgetitem_filter_transactionlistdata)
            AppConstants.filter_TransactionListCategory = String.Empty
            Assert.Equal("", AppConstants.SQL_budgetitem_filter_transactionlistdata)
            AppConstants.filter_TransactionListActive = "Active = True"
            Assert.Equal("Active = True", AppConstants.SQL_budgetitem_filter_transactionlistdata)
        Finally
            ' These are shared values, so they are reset here or they would leak into other tests.
            AppConstants.filter_TransactionListActive = saved
            AppConstants.filter_TransactionListCategory = String.Empty
        End Try
    End Sub

    <Fact> Public Sub ExporterRoundTripsListViewListBoxAndTable()
        Dim exporter As New DataExporter
        ' A unique temporary folder keeps runs from reading each other's files.
        Dim folder As String = Directory.CreateDirectory(Path.Combine(Path.GetTempPath(), Guid.NewGuid().ToString("N"))).FullName
        Dim view As New ListView
        view.Columns.Add("a")
        view.Columns.Add("b")
        view.Items.Add("x").SubItems.Add("1")
        view.Items.Add("y").SubItems.Add("2")
        exporter.SaveListViewToXml(view, Path.Combine(folder, "view.xml"))
        Dim list As New ListBox
        list.Items.AddRange(New Object() {"p", "q"})
        exporter.SaveListBoxToXml(list, Path.Combine(folder, "list.xml"))

        Dim loadedView As New ListView
        ' The "old" entries check that loading replaces what a control held instead of adding to
        ' it.
        loadedView.Items.Add("old")
        exporter.LoadListViewFromXml(loadedView, Path.Combine(folder, "view.xml"))
        Assert.Equal({"x", "1", "y", "2"}, loadedView.Items.Cast(Of ListViewItem)().SelectMany(Function(i) i.SubItems.Cast(Of ListViewItem.ListViewSubItem)().Select(Function(s) s.Text)))
        Dim loadedList As New ListBox
        loadedList.Items.Add("old")
        exporter.LoadListBoxFromXml(loadedList, Path.Combine(folder, "list.xml"))
        Assert.Equal({"p", "q"}, loadedList.Items.Cast(Of String)())
        ' A combo lists the first column of each row.
        Dim combo As New ComboBox
        ' Answered returning 0 means loading the combo shows no message box.
        Assert.Equal(0, Answered(Sub() exporter.LoadComboBoxFromXml(combo, Path.Combine(folder, "view.xml"), "datainfo")))
        Assert.Equal({"x", "y"}, combo.Items.Cast(Of String)())
        Dim table As DataTable = Nothing
        ' table starts as Nothing and comes back filled, so LoadTableFromXml assigns its table
        ' argument.
        exporter.LoadTableFromXml(Path.Combine(folder, "view.xml"), table)
        ' Row 1 is the second saved item, "y" with its sub-item "2"; the cells read back as
        ' strings.
        Assert.Equal({"y", "2"}, table.Rows(1).ItemArray.Cast(Of String)())
    End Sub

    ''' <summary>
    ''' A missing file leaves each control's items and the table reference unchanged, and raises no
    ''' error.
    ''' </summary>
    <Fact> Public Sub ExporterLeavesTargetsAsTheyWereWhenTheFileIsMissing()
        Dim exporter As New DataExporter
        Dim missing As String = Path.Combine(Path.GetTempPath(), Guid.NewGuid().ToString("N") & ".xml")
        Dim view As New ListView
        view.Items.Add("keep")
        Dim list As New ListBox
        list.Items.Add("keep")
        Dim kept As New DataTable
        Dim table As DataTable = kept
        exporter.LoadListViewFromXml(view, missing)
        exporter.LoadListBoxFromXml(list, missing)
        exporter.LoadTableFromXml(missing, table)
        Assert.Equal("keep", view.Items(0).Text)
        Assert.Equal(1, view.Items.Count)
        Assert.Equal({"keep"}, list.Items.Cast(Of String)())
        Assert.Same(kept, table)
    End Sub

    <Fact> Public Sub CalendarColumnCommitsThePickedDate()
        Dim table As New DataTable
        table.Columns.Add("Due", GetType(Date))
        table.Rows.Add(New Date(2024, 1, 15))
        table.Rows.Add(New Date(2024, 2, 1))
        Dim form As New Form
        Dim grid As New DataGridView With {.AutoGenerateColumns = False, .Dock = DockStyle.Fill}
        grid.Columns.Add(New CalendarColumn With {.DataPropertyName = "Due"})
        form.Controls.Add(grid)
        form.Show()
        grid.DataSource = table
        ' Column 0 of row 0, which holds 15 Jan 2024.
        grid.CurrentCell = grid(0, 0)
        grid.BeginEdit(True)
        ' The column's editing control is a DateTimePicker that starts at the cell's date with its
        ' changed flag clear.
        Dim picker = CType(grid.EditingControl, DateTimePicker)
        Dim edited = Function() CType(grid.EditingControl, IDataGridViewEditingControl).EditingControlValueChanged
        Assert.Equal(New Date(2024, 1, 15), picker.Value.Date)
        Assert.False(edited())
        ' As an arrow key in the picker does: the date changes with no drop-down opened.
        picker.Focus()
        picker.Value = New Date(2024, 3, 9)
        ' The assert on the table's Due value relies on this flag: it shows that the grid was told
        ' of the change, and EndEdit then writes 9 Mar 2024 to the bound row.
        Assert.True(edited())
        grid.EndEdit()
        Assert.Equal(New Date(2024, 3, 9), table.Rows(0)("Due"))
        grid.CurrentCell = grid(0, 1)
        grid.BeginEdit(True)
        ' A new edit on the second row starts with the flag clear again, so a change in one edit
        ' does not carry over to the next.
        Assert.False(edited())
        form.Dispose()
    End Sub

End Class

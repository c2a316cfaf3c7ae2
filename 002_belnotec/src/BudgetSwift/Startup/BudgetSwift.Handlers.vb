Imports System.Data.DataSet
Imports System.Data.DataTable
Imports System.Data.DataRow
Imports System.Data.DataColumn
Imports belnotec.Utilities
Imports Wildgrape.Aqua.Controls
Imports System.ComponentModel
Imports VistaDB.Provider
Imports System.Data.SqlClient
Imports belnotec.BudgetSwift.Startup
Imports SharpReportCore
Imports System.Text

Namespace BudgetSwift.Startup
Partial Public Class BudgetSwift
    Inherits System.Windows.Forms.Form

#Region "ItemCheckTrap"
    ''' <summary>
    ''' Handles ItemCheck for the category filter list. ItemCheck is raised before the list records
    ''' the new state, so the handler applies e.NewValue itself with SetItemChecked. That call
    ''' raises ItemCheck again, and _isCheckingItem turns the nested call away. Once the state is
    ''' set, CheckedItems already includes the click when the filter is recomputed. While the apply
    ''' box is off, clicks get only the list's own handling and the filter is not recomputed.
    ''' </summary>
    Public Sub ChklstCategoryFilterItemCheck(ByVal sender As Object, ByVal e As System.Windows.Forms.ItemCheckEventArgs)
        'ignore item checks when the app.
        'code is doing it, allow only the
        'user's check actions
        If _applyCategoryFilterCheckBox.Checked = False Then
            Return
        End If
        If _isCheckingItem Then
            Return
        End If
        _isCheckingItem = True
        ' Indeterminate counts as checked here, as well as Checked.
        _categoryFilterList.SetItemChecked(e.Index, Not (e.NewValue = CheckState.Unchecked))
        _isCheckingItem = False
        ' Both arguments are Nothing; the filter handler does not read them.
        Call ChkApplyCategoryFilterCheckedChanged(Nothing, Nothing)
    End Sub
#End Region
    ''' <summary>
    ''' Returns the shared array itself, so changing an element changes it for every reader.
    ''' </summary>
    Public Shared ReadOnly Property CommandLineArgs() As String()
        Get
            Return _commandLineArgs
        End Get
    End Property

    ''' <summary>
    ''' These read-only properties give other forms the same dataset and adapter objects this form
    ''' binds to, so fills or edits made through them show up in this form's views and grids.
    ''' </summary>
    Public ReadOnly Property pDsBudgetItem1() As dsBudgetItem
        Get
            Return _budgetItemData
        End Get
    End Property
    Public ReadOnly Property pDsUserSpecific1() As dsUserSpecific
        Get
            Return _userSettings

        End Get
    End Property
    Public ReadOnly Property pDaUserSpecific() As VistaDBDataAdapter
        Get

            Return _userSpecificDataAdapter
        End Get
    End Property

    Public ReadOnly Property pDaBudgetItem() As VistaDBDataAdapter
        Get

            Return _budgetItemDataAdapter
        End Get
    End Property
    Public ReadOnly Property pDsControl1() As DataSet
        Get
            Return _controlData
        End Get
    End Property
    Public ReadOnly Property pDaControl() As VistaDBDataAdapter
        Get

            Return _controlDataAdapter
        End Get
    End Property
    Public ReadOnly Property pDsAll1() As dsAll
        Get
            Return _allData
        End Get
    End Property
    Public ReadOnly Property pDsCategoryManage1() As DataSet
        Get
            Return _categoryManageData
        End Get
    End Property
    Public ReadOnly Property pDaCategoryManage() As VistaDBDataAdapter
        Get
            Return _categoryManageDataAdapter
        End Get
    End Property
    ''' <summary>
    ''' Rebuilt from the executable's folder on each read; a program started from folder X gets
    ''' X\Data.
    ''' </summary>
    Public ReadOnly Property Data_Path() As String
        Get
            Return System.Windows.Forms.Application.StartupPath & "\Data"
        End Get
    End Property

    ''' <summary>
    ''' The component container is disposed only on an explicit Dispose, not from a finalizer; the
    ''' base form is disposed in both cases.
    ''' </summary>
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (_components Is Nothing) Then
                _components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub

    ''' <summary>
    ''' Layout fires many times. FinishStartup sets _formLoaded, so centering and closing the splash
    ''' happen only on the first pass.
    ''' </summary>
    Private Sub OnFormLayout(ByVal sender As Object, ByVal e As System.Windows.Forms.LayoutEventArgs) Handles Me.Layout
        If Not _formLoaded Then
            CenterToScreen()
            FinishStartup(False)
        End If
    End Sub

    ''' <summary>
    ''' Also reached from ShowFatalError with immediate True. The splash is made owned by this form
    ''' before it is asked to close, and only if it still exists. Activate then brings the main form
    ''' forward.
    ''' </summary>
    Private Sub FinishStartup(ByVal immediate As Boolean)
        _formLoaded = True
        _lastRefreshTime = DateTime.Now
        If Global.belnotec.BudgetSwift.Gui.Dialogs.SplashScreen.SplashForm IsNot Nothing Then
            Global.belnotec.BudgetSwift.Gui.Dialogs.SplashScreen.SplashForm.Owner = Me
            Global.belnotec.BudgetSwift.Gui.Dialogs.SplashScreen.CloseForm(immediate)
        End If
        Activate()
    End Sub

    ''' <summary>
    ''' Shows the value of a property, named by a looked-up string, read late-bound from the sender;
    ''' a sender without that property makes CallByName throw.
    ''' </summary>
    Private Sub BeginBusy(ByVal sender As Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs)
        System.Windows.Forms.MessageBox.Show(CStr(CallByName(sender, StringResources.LookupString(-1892270248), CallType.Get)))
    End Sub

    ''' <summary>
    ''' Shows the same late-bound property of the clicked link as BeginBusy.
    ''' </summary>
    Private Sub ShowHelpLink(ByVal sender As Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs)
        System.Windows.Forms.MessageBox.Show(CStr(CallByName(sender, StringResources.LookupString(-1892270248), CallType.Get)))
    End Sub

    ''' <summary>
    ''' The callout is closed first so it does not stay over the modal wizard, which gets this form
    ''' as m_parent.
    ''' </summary>
    Private Sub BtnAddBudgetItemClick(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim wizard As New BudgetItemWiz
        wizard.m_parent = Me
        Call CloseNotice()
        Call wizard.ShowDialog()
    End Sub

#Region "Report Printing"

    ''' <summary>
    ''' Previews a stored report layout found under the program folder. The report engine gets its
    ''' own connection object for the data file in Data_Path rather than DbConnection.
    ''' </summary>
    Public Sub BtnBudgetListReportClick(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Dim re As New SharpReportCore.SharpReportEngine
        Dim op As New ReportParameters

        Call CloseNotice()

        op.ConnectionObject = New ConnectionObject("Vistadb;DATA Source=" & Data_Path & "/Administrivia.vdb3")

        re.PreviewStandartReport(System.Windows.Forms.Application.StartupPath & StringResources.LookupString(-1892270145), op)

    End Sub

#End Region

    ''' <summary>
    ''' After the modal category dialog closes, the filter list is rebound to the first table of
    ''' _categories, showing descriptions and using the category id as each item's value, so added,
    ''' renamed or removed categories appear. The control table, which links categories to budget
    ''' items, is then reloaded so the filter logic sees current links.
    ''' </summary>
    Public Sub BtnManageCategoriesClick(ByVal sender As Object, ByVal e As System.EventArgs)

        Dim mgrForm As New CategorySelectForm(Me)
        Call CloseNotice()

        mgrForm.Budget = Me
        Call mgrForm.ShowDialog()
        ' Removes any property bindings on the list so only the DataSource binding set below
        ' drives it.
        Call _categoryFilterList.DataBindings.Clear()
        _categoryFilterList.DataSource = _categories.GetTableCollection()(0)
        _categoryFilterList.DisplayMember = _categories.GetCategoryTable().DESCRColumn.ColumnName
        _categoryFilterList.ValueMember = COLNAME_CATEGORY_ID
        Call _categoryFilterList.Refresh()

        ' Tables(0) is the only table added to _controlData, the one named TBLNAME_CONTROL, so
        ' emptying it first stops old link rows from surviving the refill.
        Call _controlData.Tables(0).Clear()

        ' BeginLoadData turns off notifications, index upkeep and constraints during Fill;
        ' EndLoadData turns them back on and checks the constraints.
        Call _controlData.Tables(TBLNAME_CONTROL).BeginLoadData()
        Call _controlDataAdapter.Fill(_controlData, TBLNAME_CONTROL)
        Call _controlData.Tables(TBLNAME_CONTROL).EndLoadData()

    End Sub

    ''' <summary>
    ''' Rebuilds the budget item list for the category filter. With no category checked, or the
    ''' apply box off, the category part of the shared filter is emptied and all items are reloaded.
    ''' Otherwise the checked category ids are turned, through the control table, into the ids of
    ''' budget items in those categories, and that list becomes filter_TransactionListCategory. A
    ''' Loading window stays up during the work. m_UpdatingTotals stops adapter row events from
    ''' starting their own refresh.
    ''' </summary>
    Public Sub ChkApplyCategoryFilterCheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)

        m_UpdatingTotals = True

        Dim updateload As New Loading
        updateload.Show()
        updateload.Refresh()

        ' Red with white text marks the filter as switched on; system colours mark it off.
        If _applyCategoryFilterCheckBox.Checked Then
            _applyCategoryFilterCheckBox.BackColor = Color.Red
            _applyCategoryFilterCheckBox.ForeColor = Color.White

        Else
            _applyCategoryFilterCheckBox.BackColor = SystemColors.ControlLight
            _applyCategoryFilterCheckBox.ForeColor = SystemColors.ControlText

        End If

        ' With nothing checked the category filter is dropped, even when the apply box is on.
        If _categoryFilterList.CheckedItems.Count = 0 Then
            AppConstants.filter_TransactionListCategory = String.Empty
            _budgetItemData.GetBudgetItemTable().DefaultView.RowFilter = AppConstants.SQL_budgetitem_filter_transactionlistdata

            ' Fill with no table name goes through the adapter's mapping. With OverwriteChanges
            ' set at startup, rows with matching keys take the database values.
            Call _budgetItemDataAdapter.Fill(_budgetItemData)

            Call UpdateBudgetItems()
            updateload.Close()
            updateload = Nothing
            Call RecalculateTotals()
            Return
        End If
        If _applyCategoryFilterCheckBox.Checked = False Then

            AppConstants.filter_TransactionListCategory = String.Empty
            _budgetItemData.GetBudgetItemTable().DefaultView.RowFilter = AppConstants.SQL_budgetitem_filter_transactionlistdata
            Call _budgetItemDataAdapter.Fill(_budgetItemData)

            Call UpdateBudgetItems()
            updateload.Close()
            updateload = Nothing
            Call RecalculateTotals()
            Return
        End If

        ' Each checked item is a DataRowView, and its ValueMember column, the category id, is
        ' appended followed by the separator. For example, categories 3 and 7 give 3 and 7, each
        ' followed by the separator, and the final character is then dropped.
        Dim strFilter As String = String.Empty
        Dim drCategory_Control As DataRow
        Dim drvCategory_Control As DataRowView
        For intCount As Integer = 0 To _categoryFilterList.CheckedItems.Count - 1
            drvCategory_Control = CType(_categoryFilterList.CheckedItems.Item(intCount), DataRowView)
            drCategory_Control = drvCategory_Control.Row
            strFilter = strFilter & drCategory_Control.Item(_categoryFilterList.ValueMember).ToString & Comma
        Next
        ' CheckedItems.Count is above zero on this path, so the string is not empty and Len - 1 is
        ' not negative.
        strFilter = Mid(strFilter, 1, Len(strFilter) - 1)

        Dim strInFilter As String = String.Empty
        ' The whole control dataset is refilled so the category-to-item links are current before
        ' they are filtered.
        Call _controlData.Clear()

        Call _controlData.Tables(TBLNAME_CONTROL).BeginLoadData()
        Call _controlDataAdapter.Fill(_controlData, TBLNAME_CONTROL)
        Call _controlData.Tables(TBLNAME_CONTROL).EndLoadData()
        ' Limits the view to link rows of the checked categories, e.g. the category id column
        ' IN(3,7).
        _controlData.Tables(TBLNAME_CONTROL).DefaultView.RowFilter = COLNAME_CATEGORY_ID & " IN(" & strFilter & ")"


        Dim drCategory_Control1 As DataRow
        Dim drvCategory_Control1 As DataRowView
        ' Collects the budget item id of each visible link row, one per item in a checked
        ' category; items 10 and 12 give 10,12 once the last separator is cut off.
        For Each drvCategory_Control1 In _controlData.Tables(TBLNAME_CONTROL).DefaultView
            drCategory_Control1 = drvCategory_Control1.Row
            strInFilter += drCategory_Control1.Item(COLNAME_CONTROL_ID) & Comma
        Next

        ' When no item belongs to any checked category the list becomes IN(NULL). That matches no
        ' row, so the grid shows nothing rather than everything.
        If strInFilter = String.Empty Then

            strInFilter = "NULL"
        Else
            strInFilter = Mid(strInFilter, 1, Len(strInFilter) - 1)

        End If
        ' The view filter is cleared again so other readers of the control table see all rows.
        _controlData.Tables(TBLNAME_CONTROL).DefaultView.RowFilter = String.Empty
        ' The category part of the item filter is kept in AppConstants next to
        ' filter_TransactionListActive, which ChkNonActiveFilterCheckedChanged writes.
        ' BtnPrintItemsClick uses this value directly as its report filter.
        AppConstants.filter_TransactionListCategory = COLNAME_CONTROL_ID & " IN(" & strInFilter & ")"

        ' Reloads items, then reassigns the view filter from AppConstants so the new category
        ' condition takes effect.
        Call _budgetItemDataAdapter.Fill(_budgetItemData)

        _budgetItemData.GetBudgetItemTable().DefaultView.RowFilter = AppConstants.SQL_budgetitem_filter_transactionlistdata

        Call UpdateBudgetItems()
        Call RecalculateTotals()
        updateload.Close()
        updateload = Nothing
        m_UpdatingTotals = False
    End Sub

    Public Sub BtnPersonalOpsClick(ByVal sender As System.Object, ByVal e As System.EventArgs)


        Dim userprefs As New UserPreferences

        userprefs.m_Parent = Me
        Call userprefs.ShowDialog()

        Call UpdateBudgetItems()

    End Sub
    ''' <summary>
    ''' Sums one looked-up column over the Report table's default view, so only rows that pass the
    ''' print filter count. The sum is stored in TotalAmount and then formatted with a looked-up
    ''' format string. Rows of 20 and 30.5 give 50.5; an empty view gives 0. Each read recomputes
    ''' the sum.
    ''' </summary>
    Public ReadOnly Property ReportTotal() As String
        Get


            Dim dtCurrentValueTotal As DataTable = _budgetDataSet.Tables(0).DefaultView.ToTable
            Dim total As Decimal

            Dim drCurrentValue As DataRow

            total = 0
            For Each drCurrentValue In dtCurrentValueTotal.Rows

                total = total + drCurrentValue.Item(StringResources.LookupString(-1892271626))

            Next
            TotalAmount = total
            Return Format(TotalAmount, StringResources.LookupString(-1892276398))
        End Get
    End Property
    Public Sub BtnReportBudgetCalendarClick(ByVal sender As Object, ByVal e As EventArgs)

        Dim budgetCal As New BudgetCalendar
        Call CloseNotice()
        budgetCal.m_Parent = Me

        Call budgetCal.ShowDialog()
    End Sub

    ''' <summary>
    ''' Enables and pulses the save button only while the text differs from the notes stored in the
    ''' first row of this user's settings view. Typing the stored text back turns the button off
    ''' again. The view is copied to a table on every change.
    ''' </summary>
    Public Sub TxtNotesTextChanged(ByVal sender As Object, ByVal e As EventArgs)
        If _notesTextBox.Text <> _userSettings.GetUserSpecificTable().DefaultView.ToTable().Rows(0).Item(StringResources.LookupString(-1892277308)) Then
            _btnSaveNotes.Enabled = True
            _btnSaveNotes.Pulse = True
        Else
            _btnSaveNotes.Pulse = False
            _btnSaveNotes.Enabled = False
        End If
    End Sub

    ''' <summary>
    ''' Unchecked means inactive items are hidden, so the active part of the shared filter gets a
    ''' looked-up condition; checked clears it so inactive items show too. The category part is left
    ''' as it is.
    ''' </summary>
    Public Sub ChkNonActiveFilterCheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)
        m_UpdatingTotals = True
        Dim updateload As New Loading
        updateload.Show()
        updateload.Refresh()
        If Not _chkNonActiveFilter.Checked Then
            AppConstants.filter_TransactionListActive = StringResources.LookupString(-1892271675)
        Else
            AppConstants.filter_TransactionListActive = String.Empty
        End If
        _budgetItemData.GetBudgetItemTable().DefaultView.RowFilter = AppConstants.SQL_budgetitem_filter_transactionlistdata
        Call _budgetItemDataAdapter.Fill(_budgetItemData)
        Call UpdateBudgetItems()
        updateload.Close()
        updateload = Nothing
        m_UpdatingTotals = False
    End Sub

    ''' <summary>
    ''' Reloads the Report table through _allDataAdapter, applies the current category filter and
    ''' orders by service date, then passes a copy to the report engine. ToTable copies only the
    ''' rows that pass the filter, in view order, so the report gets them sorted. Any exception is
    ''' shown as a message.
    ''' </summary>
    Public Sub BtnPrintItemsClick(ByVal sender As Object, ByVal e As EventArgs)
        Try
            Call CloseNotice()

            _budgetDataSet.Clear()
            Call _allDataAdapter.Fill(_budgetDataSet.Tables(0))




            _budgetDataSet.Tables(0).DefaultView.RowFilter = AppConstants.filter_TransactionListCategory
            ' The sort string is the service date column name, a space and ASC, so rows run from
            ' earliest to latest.
            _budgetDataSet.Tables(0).DefaultView.Sort = COLNAME_SERVICEDATE & SPACE & "ASC"

            ' Returns before an engine is created when the filter leaves no rows.
            If _budgetDataSet.Tables(0).DefaultView.Count = 0 Then
                Call System.Windows.Forms.MessageBox.Show("There is no data to display in this report")
                Return
            End If

            Dim re As New SharpReportEngine

            Dim dtOrderedReportData As DataTable = _budgetDataSet.Tables(0).DefaultView.ToTable

            ' Each print creates a new engine, so the handler is attached once per engine.
            AddHandler re.SectionRendering, AddressOf OnSectionRender

            re.PreviewPushDataReport(System.Windows.Forms.Application.StartupPath & StringResources.LookupString(-1892272034), dtOrderedReportData)


        Catch ex As Exception

            Call System.Windows.Forms.MessageBox.Show(ex.Message)


        End Try

    End Sub

    ''' <summary>
    ''' Called by the report engine as each section renders. The report header gets the company name
    ''' from this user's settings. The page header has its filter text and report name items moved.
    ''' The report footer gets the total from ReportTotal, which sums the same filtered view the
    ''' print used. Other sections only write to the console.
    ''' </summary>
    Friend Sub OnSectionRender(ByVal sender As Object, ByVal e As SharpReportCore.SectionRenderEventArgs)

        Select Case e.CurrentSection

            Case SharpReportCore.GlobalEnums.enmSection.ReportHeader

                Console.WriteLine("pageheader ok")


                ' Find returns Nothing when the layout has no item with that name, so each item is
                ' set only if it exists.
                Dim dataItem As SharpReportCore.BaseDataItem = CType(CType(e, SharpReportCore.SectionEventArgs).Section.Items.Find("COMPANYNAMEDB"), SharpReportCore.BaseDataItem)

                If Not dataItem Is Nothing Then

                    dataItem.DbValue = CStr(pDsUserSpecific1.GetUserSpecificTable().DefaultView.ToTable.Rows(0).Item(COLNAME_COMPANY_NAME))

                End If

            Case SharpReportCore.GlobalEnums.enmSection.ReportPageHeader
                Dim dataItem As SharpReportCore.BaseTextItem = CType(CType(e, SharpReportCore.SectionEventArgs).Section.Items.Find("FILTERTEXT"), SharpReportCore.BaseTextItem)

                If Not dataItem Is Nothing Then
                    dataItem.Location = New System.Drawing.Point(80, 5)
                End If
                Dim reportNameItem As SharpReportCore.BaseDataItem = CType(CType(e, SharpReportCore.SectionEventArgs).Section.Items.Find("REPORTNAME"), SharpReportCore.BaseDataItem)
                If Not reportNameItem Is Nothing Then
                    reportNameItem.DrawBorder = True
                    reportNameItem.Location = New System.Drawing.Point(200, 5)
                    reportNameItem.DbValue = "REPORT NAME GOES HERE"
                End If
                Console.WriteLine("title ok")
            Case SharpReportCore.GlobalEnums.enmSection.ReportDetail
                Console.WriteLine("gheader ok")
            Case SharpReportCore.GlobalEnums.enmSection.ReportPageFooter
                Console.WriteLine("gfooter  ok")
            Case SharpReportCore.GlobalEnums.enmSection.ReportFooter
                Console.WriteLine("report footer  ok")
                Dim totalItem As SharpReportCore.BaseDataItem = CType(CType(e, SharpReportCore.SectionEventArgs).Section.Items.Find("totalCalced"), SharpReportCore.BaseDataItem)
                If Not totalItem Is Nothing Then
                    totalItem.DbValue = ReportTotal
                End If

        End Select

    End Sub

    ''' <summary>
    ''' Redraws the spent-amount bar. The amount label's text, without its last character, is read
    ''' as a percentage. For example, 75 with the 400-pixel track gives 0.75 and a 300-pixel black
    ''' bar, while 150 is over 1 and fills the whole track in red. The amount label is then moved so
    ''' its left edge sits one pixel inside the bar's end: a bar at X 8 and width 300 puts it at
    ''' 307.
    ''' </summary>
    Public Sub BudgetSwiftResize(ByVal sender As Object, ByVal e As System.EventArgs)

        ' The track keeps its designer text "-" until figures are shown, and until then the amount
        ' text cannot be parsed.
        If _lblProgressTrack.Text = "-" Then Return

        Dim percentValue As Decimal = CDec(Mid(_lblSpentAmount.Text, 1, _lblSpentAmount.Text.Length - 1))
        Dim actualFraction As Decimal = percentValue / 100
        If actualFraction > 1 Then
            _lblProgressBar.BackColor = Color.Red
            _lblProgressBar.Width = _lblProgressTrack.Width
        Else
            _lblProgressBar.BackColor = Color.Black
            _lblProgressBar.Width = System.Convert.ToInt32(_lblProgressTrack.Width * actualFraction)
        End If

        Dim newpos As Point = _lblSpentAmount.Location

        newpos.X = (_lblProgressBar.Location.X + _lblProgressBar.Width) - 1
        _lblSpentAmount.Location = newpos

    End Sub

    ''' <summary>
    ''' Writes the current user's notes with one command on the shared connection. The command text
    ''' is built from looked-up pieces, with the notes passed through Replace and m_userid appended.
    ''' The connection is opened only if needed and is left open. The settings table is not reloaded
    ''' here.
    ''' </summary>
    Public Sub btnSaveNotesClick(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim cmd As New VistaDBCommand
        cmd.Connection = DbConnection
        cmd.CommandText = StringResources.LookupString(-1892271697) & Replace(_notesTextBox.Text, StringResources.LookupString(-1892271737), StringResources.LookupString(-1892271713)) & StringResources.LookupString(-1892271722) & m_userid
        If DbConnection.State <> ConnectionState.Open Then
            DbConnection.Open()
        End If
        cmd.ExecuteNonQuery()
        cmd.Dispose()
        ' Disabled after the write; TxtNotesTextChanged enables it again on the next edit.
        _btnSaveNotes.Enabled = False
    End Sub


    ''' <summary>
    ''' Shows the state of a saved row in the left status panel. Unchanged has no case, so the text
    ''' stays as it was.
    ''' </summary>
    Public Sub DataUpdated(ByVal drs As DataRowState)

        Select Case drs

            Case DataRowState.Added


                StatusPanelLeft.Text = "Added"

            Case DataRowState.Deleted

                StatusPanelLeft.Text = "Deleted"
            Case DataRowState.Detached

                StatusPanelLeft.Text = "Detached"
            Case DataRowState.Modified

                StatusPanelLeft.Text = "Modified"

        End Select


    End Sub


#Region "InitMainTranView"

    ''' <summary>
    ''' Builds the item grid's columns by hand, clearing first so a second run adds no duplicates.
    ''' DataPropertyName binds each column to a table column. Name is what ShowCellDataError matches
    ''' to pick its message.
    ''' </summary>
    Private Sub BuildItemGridColumns()

        Call BudgetItemGrid.Columns.Clear()

        Dim transactionColumn As DataGridViewTextBoxColumn = New DataGridViewTextBoxColumn
        transactionColumn.HeaderText = "Transaction"
        transactionColumn.ToolTipText = dataentrytip_transactionname
        transactionColumn.DataPropertyName = COLNAME_TRANSACTION_NAME
        ' A frozen column, and any to its left, stays in place when the grid scrolls sideways.
        transactionColumn.Frozen = True
        transactionColumn.Width = 120
        transactionColumn.MaxInputLength = 50
        transactionColumn.Name = COLNAME_TRANSACTION_NAME
        Call BudgetItemGrid.Columns.Add(transactionColumn)


        Dim annualColumn As DataGridViewCheckBoxColumn = New DataGridViewCheckBoxColumn
        annualColumn.HeaderText = "Annual"
        annualColumn.ToolTipText = dataentrytip_annual
        annualColumn.DataPropertyName = COLNAME_ANNUAL
        ' A DBNull annual value draws as an unchecked box.
        annualColumn.DefaultCellStyle.NullValue = False
        annualColumn.DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
        annualColumn.Width = 45
        annualColumn.Name = COLNAME_ANNUAL
        Call BudgetItemGrid.Columns.Add(annualColumn)

        Dim activeColumn As DataGridViewCheckBoxColumn = New DataGridViewCheckBoxColumn
        activeColumn.HeaderText = "Active"
        activeColumn.ToolTipText = dataentrytip_active
        activeColumn.DataPropertyName = COLNAME_ACTIVITYCODE
        activeColumn.DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
        activeColumn.Width = 48
        activeColumn.Name = COLNAME_ACTIVITYCODE
        Call BudgetItemGrid.Columns.Add(activeColumn)


        Dim targetColumn As DataGridViewTextBoxColumn = New DataGridViewTextBoxColumn
        targetColumn.HeaderText = "Target"
        targetColumn.ToolTipText = dataentrytip_initialcost
        targetColumn.DataPropertyName = COLNAME_INITIAL_COST
        targetColumn.DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
        targetColumn.DefaultCellStyle.Format = StringResources.LookupString(-1892271351)
        targetColumn.Width = 106
        targetColumn.Name = COLHEADER_ACTUALCOST
        Call BudgetItemGrid.Columns.Add(targetColumn)

        Dim actualColumn As DataGridViewTextBoxColumn = New DataGridViewTextBoxColumn
        actualColumn.HeaderText = "Actual"
        actualColumn.ToolTipText = dataentrytip_totalcurrentvalue
        actualColumn.DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
        actualColumn.DefaultCellStyle.Format = StringResources.LookupString(-1892271351)
        ' The actual and variance columns are read-only and drawn in red; users cannot type into
        ' them.
        actualColumn.ReadOnly = True
        actualColumn.DataPropertyName = StringResources.LookupString(-1892276590)
        actualColumn.Width = 134
        actualColumn.DefaultCellStyle.ForeColor = Color.Red
        actualColumn.Name = StringResources.LookupString(-1892271143)
        Call BudgetItemGrid.Columns.Add(actualColumn)

        Dim varianceColumn As DataGridViewTextBoxColumn = New DataGridViewTextBoxColumn
        varianceColumn.HeaderText = COLNAME_COST_VARIANCE
        varianceColumn.ToolTipText = "The difference between the budget target and actual costs"
        varianceColumn.DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
        varianceColumn.DefaultCellStyle.Format = StringResources.LookupString(-1892271351)
        varianceColumn.ReadOnly = True
        varianceColumn.DataPropertyName = StringResources.LookupString(-1892276593)
        varianceColumn.Width = 106
        varianceColumn.DefaultCellStyle.ForeColor = Color.Red
        varianceColumn.Name = StringResources.LookupString(-1892273026)
        Call BudgetItemGrid.Columns.Add(varianceColumn)



        Dim paymentMethodColumn As DataGridViewTextBoxColumn = New DataGridViewTextBoxColumn
        paymentMethodColumn.HeaderText = StringResources.LookupString(-1892273085)
        paymentMethodColumn.ToolTipText = dataentrytip_paymentmethod
        paymentMethodColumn.DataPropertyName = StringResources.LookupString(-1892276642)

        paymentMethodColumn.Width = 140
        paymentMethodColumn.Name = StringResources.LookupString(-1892276642)
        Call BudgetItemGrid.Columns.Add(paymentMethodColumn)


        ' A combo column bound to _periodTypeData: each cell shows the display name but stores the
        ' ValueMember key. DgvBudgetItemCellValueChanged maps an edited name back to its key. The
        ' period type table is filled in AddAdapterParameters before this runs.
        Dim periodTypeColumn As DataGridViewComboBoxColumn = New DataGridViewComboBoxColumn
        periodTypeColumn.HeaderText = "Category"
        periodTypeColumn.ToolTipText = dataentrytip_category

        periodTypeColumn.Resizable = DataGridViewTriState.True
        periodTypeColumn.SortMode = DataGridViewColumnSortMode.Automatic

        periodTypeColumn.DataPropertyName = StringResources.LookupString(-1892274519)

        periodTypeColumn.DataSource = Me._periodTypeData
        periodTypeColumn.DisplayMember = TBLFIELD_PERIOD_TYPE_NAME
        periodTypeColumn.ValueMember = StringResources.LookupString(-1892273023)
        periodTypeColumn.Width = 120
        periodTypeColumn.Name = StringResources.LookupString(-1892270634)
        Call BudgetItemGrid.Columns.Add(periodTypeColumn)


        Dim serviceDateColumn As DataGridViewTextBoxColumn = New DataGridViewTextBoxColumn

        serviceDateColumn.HeaderText = "Service Date (d)"

        serviceDateColumn.DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
        serviceDateColumn.ToolTipText = dataentrytip_todostartfinish
        serviceDateColumn.DataPropertyName = COLNAME_SERVICEDATE
        serviceDateColumn.Width = 100
        serviceDateColumn.Name = COLNAME_SERVICEDATE
        Call BudgetItemGrid.Columns.Add(serviceDateColumn)

        ' Cells of this column, like check box cells, are committed as soon as they change,
        ' through DgvBudgetItemCellValueChanged.
        Dim dueDateColumn As CalendarColumn = New CalendarColumn

        dueDateColumn.HeaderText = "Due Date"
        dueDateColumn.ToolTipText = dataentrytip_duedate
        dueDateColumn.DataPropertyName = StringResources.LookupString(-1892274460)
        dueDateColumn.Width = 130
        dueDateColumn.Name = StringResources.LookupString(-1892270358)
        Call BudgetItemGrid.Columns.Add(dueDateColumn)

    End Sub

#End Region

End Class
End Namespace

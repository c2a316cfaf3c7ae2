' Drives the main budget window. The constructor points the VistaDB connection at Data_Path,
' anchors the controls, binds the budget item grid, category grid and category filter list to
' their tables' default views, and wires the button, checkbox and text handlers. Budget item edits
' and deletions go through SaveBudgetItem, then UpdateBudgetItems reloads the periodic transaction
' data and RecalculateTotals recomputes each row, the status panels and the progress bar. The
' flags m_SavingBudgetItem and m_UpdatingTotals stop these steps from re-entering one another, so
' values that RecalculateTotals writes into rows do not start another save. RecalculateTotals
' needs the user settings table to hold at least one row.
Option Explicit On

Imports System.Data.SqlClient
Imports SharpReportCore
Imports VistaDB
Imports VistaDB.Diagnostic
Imports VistaDB.Provider
Imports VistaDB.VistaDBTypes
Imports Wildgrape.Aqua.Controls
Imports BudgetCalc

Namespace BudgetSwift.Startup

''' <summary>
''' Receives the state a saved row had before the save.
''' </summary>
Public Delegate Sub BudgetUpdatedHandler(ByVal drs As DataRowState)

Partial Public Class BudgetSwift
    Inherits Form

    ''' <summary>
    ''' Set while SaveBudgetItem or BudgetItem_RowChanged is saving. The row change, row removal,
    ''' user delete and category change handlers all check it and do nothing while it is True.
    ''' </summary>
    Public m_SavingBudgetItem As Boolean = False

#Region "Events"
    Dim _isRefreshing As Boolean = False

    ''' <summary>
    ''' Checked by CategoryRowChanged, which saves no category edits while this is True.
    ''' </summary>
    Dim _refreshingCategories As Boolean = False

    ''' <summary>
    ''' True only while DgvBudgetItemRowsRemoved is forwarding a removal to BudgetItem_RowChanged.
    ''' </summary>
    Dim _rowsRemoving As Boolean = False

    ''' <summary>
    ''' Raised through _rowSaveCallback. The constructor subscribes DataUpdated, so each raise
    ''' reaches that handler with the row state.
    ''' </summary>
    Public Event UpdatedEvent As BudgetUpdatedHandler

#End Region

    Private _isCheckingItem As Boolean = False
    Private _callout As Callout
    Public Shared dwCookie2 As Integer

    ''' <summary>
    ''' Set for the whole of UpdateBudgetItems and RecalculateTotals. While it is True,
    ''' UpdateBudgetItems returns at once, and BudgetItem_RowChanged, DgvBudgetItemUserDeletedRow
    ''' and CategoryRowChanged skip their saves.
    ''' </summary>
    Public m_UpdatingTotals As Boolean = False

    Friend TotalAmount As Decimal = 0

    Public m_data_Path As String
    Public m_userid As Integer

    Dim _formLoaded As Boolean = False
    Dim _lastRefreshTime As Date
    Private Shared LaunchTime As Date

    Dim _isFiltering As Boolean = False
    Dim _notesBuffer As String = String.Empty
    Private _filterText As String
    Dim _selectedIndex As Integer

    Private _lastCategory As String
    Private _pendingNote As String = String.Empty

    Friend MainStatusBar As StatusBar
    Friend StatusPanelLeft As StatusBarPanel
    Friend StatusPanelRight As StatusBarPanel

    ''' <summary>
    ''' The constructor builds its connection string around Data_Path.
    ''' </summary>
    Friend DbConnection As VistaDB.Provider.VistaDBConnection

    Private _transactionSelectCommand As SqlCommand
    Private _transactionInsertCommand As SqlCommand
    Private _transactionAdapter As SqlDataAdapter
    Private _transactionUpdateCommand As SqlCommand
    Private _categoryAdapter As SqlDataAdapter
    Private _categorySelectCommand As SqlCommand
    Private _categoryInsertCommand As SqlCommand
    Private _categoryDeleteCommand As SqlCommand
    Private _budgetItemAdapter As SqlDataAdapter
    Private _budgetItemSelectCommand As SqlCommand
    Private _budgetItemInsertCommand As SqlCommand
    Private _budgetItemUpdateCommand As SqlCommand
    Private _budgetItemDeleteCommand As SqlCommand

    Friend _refreshTimer As System.Windows.Forms.Timer
    Private _periodAdapter As SqlDataAdapter
    Private _periodSelectCommand As SqlCommand
    Private _periodInsertCommand As SqlCommand
    Private _periodUpdateCommand As SqlCommand
    Private _periodDeleteCommand As SqlCommand
    Private _userSpecificAdapter As SqlDataAdapter
    Private _userSpecificSelectCommand As SqlCommand
    Private _userSpecificUpdateCommand As SqlCommand

    Private _transactionLogDataSet As dsTransactionLog

    ''' <summary>
    ''' RecalculateTotals reads row 0 of this table's default view for arguments to every BudgetCalc
    ''' call and for the annual budget. An empty table makes that row lookup fail.
    ''' </summary>
    Private _userSettings As dsUserSpecific

    Private _userSpecificFillAdapter As SqlDataAdapter

    Private _userSpecificCommand As SqlCommand

    Private _periodTypeData As dsPeriodType

    Friend _budgetItemBindingManager As BindingManagerBase

    Friend _categoryBindingManager As BindingManagerBase

    Friend _mainTabControl As TabControl

    Friend _budgetItemsTabPage As TabPage

    Friend _tasksTabControl As TabControl

    Friend _tasksTab As TabPage

    Private _categoryManageAdapter As SqlDataAdapter

    Private _categoryManageCommand As SqlCommand

    ''' <summary>
    ''' Its table's default view feeds BudgetItemGrid. RecalculateTotals rewrites computed columns
    ''' in it, and SaveBudgetItem passes it to UpdateTransactionRow with _budgetItemDataAdapter.
    ''' </summary>
    Private _budgetItemData As dsBudgetItem

    ''' <summary>
    ''' Its table's default view feeds both _categoryGrid and _categoryFilterList.
    ''' </summary>
    Private _categories As dsCategory

    Friend _budgetItemBindingSource As BindingSource

    Friend _categoryBindingSource As BindingSource

    Friend _periodBindingSource As BindingSource

    Friend _itemReportBindingSource As BindingSource

    Friend _allBindingSource As BindingSource

    Friend _colItemName As DataGridViewTextBoxColumn

    Friend BudgetItemGrid As DataGridView

    Friend _colPeriod As DataGridViewTextBoxColumn

    Friend _colCategory As DataGridViewComboBoxColumn

    Friend _colAmount As DataGridViewTextBoxColumn

    Friend _colStartDate As DataGridViewTextBoxColumn

    Friend _colEndDate As DataGridViewTextBoxColumn

    Friend _colNotes As DataGridViewTextBoxColumn

    Friend _colPeriodType As DataGridViewComboBoxColumn

    Friend _colStatus As DataGridViewComboBoxColumn

    Friend _colBudgetAmount As DataGridViewTextBoxColumn

    Friend _colSpent As DataGridViewTextBoxColumn

    Friend _colRemaining As DataGridViewTextBoxColumn

    Friend _btnAddBudgetItem As Wildgrape.Aqua.Controls.Button

    Friend WithEvents _reportBudgetCalendarButton As Wildgrape.Aqua.Controls.Button

    Friend _categoryTab As TabPage

    Friend _categoryGrid As DataGridView

    Friend _colCategoryName As DataGridViewTextBoxColumn

    Private _allSelectCommand As SqlCommand

    Private _allInsertCommand As SqlCommand

    Private _allUpdateCommand As SqlCommand

    ''' <summary>
    ''' UpdateBudgetItems clears it completely and refills only the periodic transaction table.
    ''' </summary>
    Private _allData As dsAll

    Friend _colItemCode As DataGridViewTextBoxColumn

    Friend _colFrequency As DataGridViewComboBoxColumn

    Friend _colDescription As DataGridViewTextBoxColumn

    Friend _colSortOrder As DataGridViewTextBoxColumn

    Friend _colColor As DataGridViewTextBoxColumn

    Friend _colTarget As DataGridViewTextBoxColumn

    Friend _colActual As DataGridViewTextBoxColumn

    Friend _colVariance As DataGridViewTextBoxColumn

    Friend _colIsActive As DataGridViewCheckBoxColumn

    Friend _notesTab As TabPage

    Friend _btnSaveNotes As Wildgrape.Aqua.Controls.Button

    Friend _notesTextBox As TextBox

    Private _colRowId As DataGridViewTextBoxColumn

    Private _components As System.ComponentModel.IContainer

    Friend _btnPieChart As Wildgrape.Aqua.Controls.Button

    Private _btnBudgetHelp As Wildgrape.Aqua.Controls.Button

    Private _btnCategoryHelp As Wildgrape.Aqua.Controls.Button

    Private _linkHelp As LinkLabel

    Private _lblHelp As Label

    Private _linkSupport As LinkLabel

    Private _lblSupport As Label

    Private _lblNotesHint As Label

    Private _helpLink As LinkLabel

    Private _helpProvider As HelpProvider

    Private _btnExit As Wildgrape.Aqua.Controls.Button

    ''' <summary>
    ''' RecalculateTotals leaves the spent-to-budget ratio here and moves the label to sit at the
    ''' right end of _lblProgressBar.
    ''' </summary>
    Private _lblSpentAmount As Label

    ''' <summary>
    ''' Its width is the full-scale mark that _lblProgressBar is measured against.
    ''' </summary>
    Private _lblProgressTrack As Label

    ''' <summary>
    ''' Sized by RecalculateTotals to the spent fraction of the track width. It turns red and fills
    ''' the track once spending exceeds the annual budget.
    ''' </summary>
    Private _lblProgressBar As Label

    Private _lblBudgetTotal As Label

    Private _lblSpentTotal As Label

    Private _grpSummary As GroupBox

    Private _lblTotalLabel As Label

    Private _lblRemainingLabel As Label

    Private _mainSplitter As SplitContainer

    Private _statusPanelTotal As StatusBarPanel

    Private _statusPanelSpent As StatusBarPanel

    Friend _dcBudgetItemId As DataColumn

    Friend _dcBudgetName As DataColumn

    Friend _btnPersonalOps As Wildgrape.Aqua.Controls.Button

    Friend _dcCategoryId As DataColumn

    Friend _dcAmount As DataColumn

    Friend _dcStartDate As DataColumn

    Friend _dcEndDate As DataColumn

    Friend _dcPeriodTypeId As DataColumn

    Friend _dcNotes As DataColumn

    Friend _dcActive As DataColumn

    Friend _dcSortOrder As DataColumn
    Friend _dcCreatedOn As DataColumn
    Friend _dcUpdatedOn As DataColumn
    Friend _dcUserId As DataColumn
    Friend _dcFrequency As DataColumn
    Friend _dcDescription As DataColumn
    Private _budgetDataSet As DataSet
    Friend _budgetItemTable As DataTable

    Private _budgetItemsCommand As SqlCommand
    Private _budgetItemsAdapter As SqlDataAdapter

    Friend _btnPrintItems As Wildgrape.Aqua.Controls.Button
    Friend _applyCategoryFilterCheckBox As System.Windows.Forms.CheckBox
    Friend _grpFilters As System.Windows.Forms.GroupBox

    Private _categoryFilterCommand As System.Data.SqlClient.SqlCommand

    Friend _dcItemId As System.Data.DataColumn
    Friend _dcItemName As System.Data.DataColumn
    Friend _categoryTable As System.Data.DataTable
    Private _categoryManageData As DataSet
    Private _filterAdapter As SqlDataAdapter

    Friend _dcFilterCategory As System.Data.DataColumn
    Friend _dcFilterName As System.Data.DataColumn
    Friend _dcFilterActive As System.Data.DataColumn
    Friend _dcFilterOrder As System.Data.DataColumn
    Friend _dcFilterColor As System.Data.DataColumn
    Friend _filterTable As System.Data.DataTable
    Private _controlData As DataSet
    Private _reportCommand As SqlCommand
    Private _reportAdapter As SqlDataAdapter

    Friend _btnManageCategories As Wildgrape.Aqua.Controls.Button
    Friend _chkNonActiveFilter As System.Windows.Forms.CheckBox

    Friend WithEvents _categoryFilterList As CheckedListBox
    Friend WithEvents _textColumn1 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents _textColumn2 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents _textColumn3 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents _textColumn4 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents _textColumn5 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents _textColumn6 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents _textColumn7 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents _textColumn8 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents _textColumn9 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents _textColumn10 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents _textColumn11 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents _textColumn12 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents _textColumn13 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents _imageList As System.Windows.Forms.ImageList
    Friend WithEvents _btnHelp As Wildgrape.Aqua.Controls.Button
    Friend WithEvents _categoryDataAdapter As VistaDB.Provider.VistaDBDataAdapter
    Friend WithEvents _categorySelectVdbCommand As VistaDB.Provider.VistaDBCommand
    Friend WithEvents _categoryDeleteVdbCommand As VistaDB.Provider.VistaDBCommand
    Friend WithEvents _categoryInsertVdbCommand As VistaDB.Provider.VistaDBCommand
    Friend WithEvents _periodTypeDataAdapter As VistaDB.Provider.VistaDBDataAdapter
    Friend WithEvents _periodTypeSelectVdbCommand As VistaDB.Provider.VistaDBCommand
    Friend WithEvents _categoryUpdateVdbCommand As VistaDB.Provider.VistaDBCommand
    Friend WithEvents _categoryManageDataAdapter As VistaDB.Provider.VistaDBDataAdapter
    Friend WithEvents _categoryManageSelectCommand As VistaDB.Provider.VistaDBCommand
    Friend WithEvents _itemReportDataAdapter As VistaDB.Provider.VistaDBDataAdapter
    Friend WithEvents _itemReportSelectCommand As VistaDB.Provider.VistaDBCommand
    Friend WithEvents _controlDataAdapter As VistaDB.Provider.VistaDBDataAdapter
    Friend WithEvents _controlSelectCommand As VistaDB.Provider.VistaDBCommand
    Friend WithEvents _userSpecificDataAdapter As VistaDB.Provider.VistaDBDataAdapter
    Friend WithEvents _userSpecificDeleteCommand As VistaDB.Provider.VistaDBCommand
    Friend WithEvents _userSpecificInsertCommand As VistaDB.Provider.VistaDBCommand
    Friend WithEvents _userSpecificSelectVdbCommand As VistaDB.Provider.VistaDBCommand
    Friend WithEvents _userSpecificUpdateVdbCommand As VistaDB.Provider.VistaDBCommand
    ''' <summary>
    ''' Passed to UpdateTransactionRow by SaveBudgetItem to write budget item changes.
    ''' </summary>
    Friend WithEvents _budgetItemDataAdapter As VistaDB.Provider.VistaDBDataAdapter
    Friend WithEvents _budgetItemSelectVdbCommand As VistaDB.Provider.VistaDBCommand
    Friend WithEvents _budgetItemDeleteVdbCommand As VistaDB.Provider.VistaDBCommand
    Friend WithEvents _budgetItemInsertVdbCommand As VistaDB.Provider.VistaDBCommand
    Friend WithEvents _budgetItemUpdateVdbCommand As VistaDB.Provider.VistaDBCommand
    ''' <summary>
    ''' Fills the periodic transaction table of _allData in UpdateBudgetItems.
    ''' </summary>
    Friend WithEvents _allDataAdapter As VistaDB.Provider.VistaDBDataAdapter
    Friend WithEvents _allSelectVdbCommand As VistaDB.Provider.VistaDBCommand

    Private Shared _commandLineArgs As String() = Nothing

    ''' <summary>
    ''' Wires the form after the designer has created its controls. Every binding and handler below
    ''' depends on InitializeComponent having run first.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
        ' Placed on both sides of Data_Path in the connection string.
        Dim delimiter As String = StringResources.LookupString(-1892270254)
        StartPosition = FormStartPosition.CenterScreen
        ' The connection string is looked-up part, delimiter, Data_Path, delimiter, looked-up
        ' part. Data_Path is read only here, so changing it later does not alter this connection.
        DbConnection.ConnectionString = StringResources.LookupString(-1892272753) & delimiter & Data_Path & delimiter & StringResources.LookupString(-1892272514)
        ' Anchoring all four sides makes these controls stretch with the form. Controls anchored
        ' to fewer sides move with those edges instead of growing.
        _mainTabControl.Anchor = AnchorStyles.Top Or AnchorStyles.Bottom Or AnchorStyles.Left Or AnchorStyles.Right
        _tasksTabControl.Anchor = AnchorStyles.Top Or AnchorStyles.Bottom Or AnchorStyles.Left Or AnchorStyles.Right
        _grpFilters.Anchor = AnchorStyles.Top Or AnchorStyles.Bottom Or AnchorStyles.Left Or AnchorStyles.Right
        _mainSplitter.Anchor = AnchorStyles.Top Or AnchorStyles.Bottom Or AnchorStyles.Left Or AnchorStyles.Right
        _btnManageCategories.Anchor = AnchorStyles.Bottom
        _categoryFilterList.Anchor = AnchorStyles.Top Or AnchorStyles.Bottom Or AnchorStyles.Left Or AnchorStyles.Right
        _reportBudgetCalendarButton.Anchor = AnchorStyles.Top Or AnchorStyles.Right
        _notesTextBox.Anchor = AnchorStyles.Top Or AnchorStyles.Bottom Or AnchorStyles.Left Or AnchorStyles.Right
        _grpSummary.Anchor = AnchorStyles.Top Or AnchorStyles.Left Or AnchorStyles.Right
        _lblProgressTrack.Anchor = AnchorStyles.Top Or AnchorStyles.Left Or AnchorStyles.Right
        _lblBudgetTotal.Anchor = AnchorStyles.Top Or AnchorStyles.Right
        _lblSpentTotal.Anchor = AnchorStyles.Top Or AnchorStyles.Right
        _btnExit.Anchor = AnchorStyles.Bottom Or AnchorStyles.Left
        _applyCategoryFilterCheckBox.Anchor = AnchorStyles.Top Or AnchorStyles.Left Or AnchorStyles.Right
        ' DataMember is cleared so the grid binds to the view itself rather than looking for a
        ' named member inside it.
        BudgetItemGrid.DataMember = String.Empty
        BudgetItemGrid.DataSource = _budgetItemData.GetBudgetItemTable().DefaultView
        BudgetItemGrid.Anchor = AnchorStyles.Top Or AnchorStyles.Bottom Or AnchorStyles.Left Or AnchorStyles.Right
        _categoryGrid.Anchor = AnchorStyles.Top Or AnchorStyles.Bottom Or AnchorStyles.Left Or AnchorStyles.Right
        _categoryGrid.DataMember = String.Empty
        _categoryGrid.DataSource = _categories.GetCategoryTable().DefaultView
        ' The one-argument overload keeps the row header width the designer set.
        StyleGrid(BudgetItemGrid)
        StyleGrid(_categoryGrid)
        ' Bound to the category table's default view, as the category grid is. Display and value
        ' members are looked-up column names.
        _categoryFilterList.DataSource = _categories.GetCategoryTable().DefaultView
        _categoryFilterList.DisplayMember = StringResources.LookupString(-1892278161)
        _categoryFilterList.ValueMember = StringResources.LookupString(-1892276332)
        AddHandler Me.Resize, AddressOf BudgetSwiftResize
        AddHandler _reportBudgetCalendarButton.Click, AddressOf BtnReportBudgetCalendarClick
        AddHandler _btnAddBudgetItem.Click, AddressOf BtnAddBudgetItemClick
        AddHandler _btnPersonalOps.Click, AddressOf BtnPersonalOpsClick
        AddHandler _btnPrintItems.Click, AddressOf BtnPrintItemsClick
        AddHandler _btnManageCategories.Click, AddressOf BtnManageCategoriesClick
        AddHandler _btnSaveNotes.Click, AddressOf btnSaveNotesClick
        AddHandler _btnExit.Click, AddressOf ExitApplication
        AddHandler _chkNonActiveFilter.CheckedChanged, AddressOf ChkNonActiveFilterCheckedChanged
        AddHandler _applyCategoryFilterCheckBox.CheckedChanged, AddressOf ChkApplyCategoryFilterCheckedChanged
        AddHandler _categoryFilterList.ItemCheck, AddressOf ChklstCategoryFilterItemCheck
        AddHandler _notesTextBox.TextChanged, AddressOf TxtNotesTextChanged
        ' DataUpdated is subscribed before _rowSaveCallback is set, so the first raise through the
        ' callback already reaches it.
        AddHandler UpdatedEvent, AddressOf DataUpdated
        ' Wraps the raise in a delegate, letting any code that holds _rowSaveCallback fire
        ' UpdatedEvent, which only this class can raise directly.
        _rowSaveCallback = Sub(drs As DataRowState) RaiseEvent UpdatedEvent(drs)
    End Sub

    ''' <summary>
    ''' Recomputes every visible budget item row from BudgetCalc, then fills the status panels,
    ''' total labels and progress bar. UpdateBudgetItems calls it after reloading data.
    ''' </summary>
    Private Sub RecalculateTotals()
        ' Makes the row and category change handlers ignore the edits this pass makes to rows.
        m_UpdatingTotals = True
        Dim periodAmount As Double
        Dim rowView As DataRowView
        Dim spentTotal As Decimal
        Dim annualBudget As Decimal
        Dim startDate As VistaDBDateTime
        Dim ratio As Decimal
        Dim budgetTotal As Decimal
        budgetTotal = 0
        spentTotal = 0
        ' Discards an uncommitted edit in the grid's current cell, so the loop reads only
        ' committed values.
        BudgetItemGrid.RefreshEdit()
        Dim labelLocation As Point
        Dim actualAmount As Decimal
        ' Iterates the default view, so rows hidden by its filter are left out of both totals and
        ' keep their old computed values.
        For Each rowView In _budgetItemData.GetBudgetItemTable().DefaultView
            ' Batches this row's writes so they commit together at EndEdit.
            rowView.BeginEdit()
            ' A null start date reaches BudgetCalc as Nothing rather than a date.
            If rowView(StringResources.LookupString(-1892274460)) Is DBNull.Value Then
                startDate = Nothing
            Else
                startDate = New VistaDBDateTime(CDate(rowView(StringResources.LookupString(-1892274460))))
            End If
            ' Reset per row so a null leaves 0 instead of the previous row's value.
            actualAmount = 0
            If rowView(StringResources.LookupString(-1892276593)) IsNot DBNull.Value Then
                actualAmount = CDec(rowView(StringResources.LookupString(-1892276593)))
            End If
            ' Only rows whose looked-up flag column is True count toward spentTotal. For example,
            ' two flagged rows with single payments of 40 and 60 give spentTotal 100.
            If CBool(rowView(StringResources.LookupString(-1892276723))) Then
                ' ToTable builds a new table from the view on each call, and row 0 of it supplies
                ' two user settings. Unlike the next call, this one passes Decimal.Zero where that
                ' call passes actualAmount.
                rowView(StringResources.LookupString(-1892276590)) = BudgetCalc.GetSinglePayment(startDate, New VistaDBInt32(CInt(rowView(StringResources.LookupString(-1892274519)))), New VistaDBDecimal(CDec(rowView(StringResources.LookupString(-1892276700)))), New VistaDBInt32(CInt(rowView(StringResources.LookupString(-1892274481)))), New VistaDBBoolean(CBool(rowView(StringResources.LookupString(-1892276723)))), New VistaDBDecimal(Decimal.Zero), New VistaDBInt32(CInt(_userSettings.GetUserSpecificTable().DefaultView.ToTable().Rows(0)(StringResources.LookupString(-1892274633)))), New VistaDBDateTime(CDate(_userSettings.GetUserSpecificTable().DefaultView.ToTable().Rows(0)(StringResources.LookupString(-1892274669)))), New VistaDBBoolean(CBool(rowView(StringResources.LookupString(-1892276712))))).Value
                spentTotal = CDec(spentTotal + rowView(StringResources.LookupString(-1892276590)))
            End If
            ' Same arguments as the single-payment call except actualAmount. Every row adds its
            ' result to budgetTotal, whether or not it is flagged.
            periodAmount = CDbl(BudgetCalc.GetBudgetAmountToDate(startDate, New VistaDBInt32(CInt(rowView(StringResources.LookupString(-1892274519)))), New VistaDBDecimal(CDec(rowView(StringResources.LookupString(-1892276700)))), New VistaDBInt32(CInt(rowView(StringResources.LookupString(-1892274481)))), New VistaDBBoolean(CBool(rowView(StringResources.LookupString(-1892276723)))), New VistaDBDecimal(actualAmount), New VistaDBInt32(CInt(_userSettings.GetUserSpecificTable().DefaultView.ToTable().Rows(0)(StringResources.LookupString(-1892274633)))), New VistaDBDateTime(CDate(_userSettings.GetUserSpecificTable().DefaultView.ToTable().Rows(0)(StringResources.LookupString(-1892274669)))), New VistaDBBoolean(CBool(rowView(StringResources.LookupString(-1892276712))))).Value)
            budgetTotal = CDec(budgetTotal + periodAmount)
            ' The column actualAmount was read from now receives periodAmount formatted as text,
            ' so the next recalculation reads this value back as actualAmount.
            rowView(StringResources.LookupString(-1892276593)) = Format(periodAmount, StringResources.LookupString(-1892275611))
            rowView.EndEdit()
        Next
        ' Marks every row unchanged, so the computed values are not pending edits. HasChanges is
        ' False afterward and a later adapter save writes nothing from this pass.
        _budgetItemData.AcceptChanges()
        _statusPanelTotal.Text = StringResources.LookupString(-1892276365) & Format(budgetTotal, StringResources.LookupString(-1892276398))
        _statusPanelSpent.Text = StringResources.LookupString(-1892276434) & Format(spentTotal, StringResources.LookupString(-1892276398))
        _lblSpentTotal.Text = Format(spentTotal, StringResources.LookupString(-1892276398))
        annualBudget = CDec(_userSettings.GetUserSpecificTable().DefaultView.ToTable().Rows(0)(StringResources.LookupString(-1892276479)))
        _lblBudgetTotal.Text = Format(annualBudget, StringResources.LookupString(-1892276398))
        ' Overwritten below with the ratio.
        _lblSpentAmount.Text = Format(spentTotal, StringResources.LookupString(-1892276398))
        ' With no annual budget set (a new user) the ratio stays 0.
        If annualBudget <> 0 Then ratio = spentTotal / annualBudget
        ' Above 1 the bar is capped at the track width and turned red. Otherwise a 200-pixel track
        ' and a ratio of 0.25 give a black bar 50 pixels wide.
        If ratio > 1 Then
            _lblProgressBar.BackColor = Color.Red
            _lblProgressBar.Width = _lblProgressTrack.Width
        Else
            _lblProgressBar.BackColor = Color.Black
            _lblProgressBar.Width = CInt(_lblProgressTrack.Width * ratio)
        End If
        _lblSpentAmount.Text = Format(ratio, StringResources.LookupString(-1892276463))
        labelLocation = _lblSpentAmount.Location
        ' Places the label's left edge on the bar's last pixel. A bar at X 10 with width 50 puts
        ' the label at X 59.
        labelLocation.X = _lblProgressBar.Location.X + _lblProgressBar.Width - 1
        _lblSpentAmount.Location = labelLocation
        m_UpdatingTotals = False
    End Sub

    ''' <summary>
    ''' Reloads the periodic transaction data and recalculates totals, unless a recalculation is
    ''' already in progress.
    ''' </summary>
    Public Sub UpdateBudgetItems()
        If m_UpdatingTotals Then
            Return
        End If
        m_UpdatingTotals = True
        Try
            ' Clear empties every table in _allData, not only the one refilled below.
            _allData.Clear()
            ' BeginLoadData suspends notifications, index upkeep and constraint checks during
            ' Fill. EndLoadData restores them and checks constraints.
            _allData.GetPeriodicTransactionTable().BeginLoadData()
            _allDataAdapter.Fill(_allData.GetPeriodicTransactionTable())
            _allData.GetPeriodicTransactionTable().EndLoadData()
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
        RecalculateTotals()
        m_UpdatingTotals = False
    End Sub

    ''' <summary>
    ''' Uses neither sender nor e. Any qualifying change saves the whole budget item dataset and
    ''' then reloads and recalculates.
    ''' </summary>
    Public Sub BudgetItem_RowChanged(ByVal sender As Object, ByVal e As dsBudgetItem.BudgetItemRowChangeEvent)
        If Not m_UpdatingTotals And Not m_SavingBudgetItem Then
            m_SavingBudgetItem = True
            ' SaveBudgetItem sets m_SavingBudgetItem back to False on return, so during
            ' UpdateBudgetItems it is m_UpdatingTotals that keeps nested changes out.
            SaveBudgetItem(Nothing, Nothing)
            UpdateBudgetItems()
            m_SavingBudgetItem = False
        End If
    End Sub

    ''' <summary>
    ''' Sets m_SavingBudgetItem only for the duration of the save. The name passed alongside the
    ''' dataset is a looked-up string.
    ''' </summary>
    Private Sub SaveBudgetItem(ByVal sender As Object, ByVal e As EventArgs)
        m_SavingBudgetItem = True
        Dim budgetItemSet As DataSet = _budgetItemData
        UpdateTransactionRow(_budgetItemDataAdapter, budgetItemSet, StringResources.LookupString(-1892276713))
        m_SavingBudgetItem = False
    End Sub

    Public Sub DgvBudgetItemRowsRemoved(ByVal sender As Object, ByVal e As DataGridViewRowsRemovedEventArgs)
        ' Acts only when the dataset holds pending changes. Removals after RecalculateTotals has
        ' accepted all changes therefore do nothing.
        If _budgetItemData.HasChanges() And Not m_SavingBudgetItem Then
            _rowsRemoving = True
            BudgetItem_RowChanged(Nothing, Nothing)
            _rowsRemoving = False
        End If
    End Sub

    ''' <summary>
    ''' Saves and reloads after the user deletes a grid row. It does not set m_SavingBudgetItem
    ''' itself; SaveBudgetItem does that for the save.
    ''' </summary>
    Public Sub DgvBudgetItemUserDeletedRow(ByVal sender As Object, ByVal e As DataGridViewRowEventArgs)
        If Not m_UpdatingTotals And Not m_SavingBudgetItem Then
            SaveBudgetItem(Nothing, Nothing)
            UpdateBudgetItems()
        End If
    End Sub

    Public Sub CategoryRowChanged(ByVal sender As Object, ByVal e As DataRowChangeEventArgs)
        ' Category edits are saved only when no budget save, total recalculation or category
        ' refresh is running.
        If Not m_UpdatingTotals And Not m_SavingBudgetItem And Not _refreshingCategories Then
            BtnSaveCategoryClick(Nothing, Nothing)
        End If
    End Sub

    Private Sub StyleGrid(ByVal grid As DataGridView)
        ApplyGridStyle(grid)
    End Sub

    ''' <summary>
    ''' Same styling as the one-argument overload, plus a fixed row header width.
    ''' </summary>
    Private Sub StyleGrid(ByVal grid As DataGridView, ByVal rowHeaderWidth As Integer)
        ApplyGridStyle(grid)
        grid.RowHeadersWidth = rowHeaderWidth
    End Sub

    ''' <summary>
    ''' Rows alternate between azure and white under a midnight-blue header with white bold text.
    ''' The font family is a looked-up name at 8 points, and each call creates new Font objects for
    ''' the grid.
    ''' </summary>
    Private Sub ApplyGridStyle(ByVal grid As DataGridView)
        grid.AlternatingRowsDefaultCellStyle.BackColor = Color.White
        grid.RowsDefaultCellStyle.BackColor = Color.Azure
        grid.BorderStyle = BorderStyle.None
        grid.Font = New Font(StringResources.LookupString(-1892275804), 8.0F)
        grid.ForeColor = Color.Black
        grid.GridColor = Color.DimGray
        grid.ColumnHeadersDefaultCellStyle.BackColor = Color.MidnightBlue
        grid.ColumnHeadersDefaultCellStyle.Font = New Font(StringResources.LookupString(-1892275804), 8.0F, FontStyle.Bold)
        grid.ColumnHeadersDefaultCellStyle.ForeColor = Color.White
        grid.RowHeadersDefaultCellStyle.BackColor = Color.PapayaWhip
        grid.RowHeadersDefaultCellStyle.ForeColor = Color.Navy
    End Sub

End Class

End Namespace

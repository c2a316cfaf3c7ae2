Imports System.ComponentModel
Imports VistaDB.Provider
Imports System.Threading
Imports belnotec.BudgetSwift.Gui.Dialogs

Namespace BudgetSwift.Startup

    Partial Public Class BudgetSwift
        Inherits System.Windows.Forms.Form

        ''' <summary>
        ''' Invoked by UpdateTransactionRow after a save with the row state captured before saving;
        ''' while it is Nothing, saves happen without any notice.
        ''' </summary>
        Private _rowSaveCallback As BudgetUpdatedHandler

#Region " Windows Form Designer generated code "

        Private Sub InitializeComponent()
            Me._components = New System.ComponentModel.Container()
            Me.MainStatusBar = New System.Windows.Forms.StatusBar()
            Me.StatusPanelLeft = New System.Windows.Forms.StatusBarPanel()
            Me._statusPanelTotal = New System.Windows.Forms.StatusBarPanel()
            Me._statusPanelSpent = New System.Windows.Forms.StatusBarPanel()
            Me._mainSplitter = New System.Windows.Forms.SplitContainer()
            Me._grpFilters = New System.Windows.Forms.GroupBox()
            Me._categoryFilterList = New System.Windows.Forms.CheckedListBox()
            Me._applyCategoryFilterCheckBox = New System.Windows.Forms.CheckBox()
            Me._chkNonActiveFilter = New System.Windows.Forms.CheckBox()
            Me._btnManageCategories = New Wildgrape.Aqua.Controls.Button()
            Me._btnExit = New Wildgrape.Aqua.Controls.Button()
            Me._grpSummary = New System.Windows.Forms.GroupBox()
            Me._lblProgressTrack = New System.Windows.Forms.Label()
            Me._lblProgressBar = New System.Windows.Forms.Label()
            Me._lblSpentAmount = New System.Windows.Forms.Label()
            Me._lblBudgetTotal = New System.Windows.Forms.Label()
            Me._lblSpentTotal = New System.Windows.Forms.Label()
            Me._mainTabControl = New System.Windows.Forms.TabControl()
            Me._budgetItemsTabPage = New System.Windows.Forms.TabPage()
            Me.BudgetItemGrid = New System.Windows.Forms.DataGridView()
            Me._btnAddBudgetItem = New Wildgrape.Aqua.Controls.Button()
            Me._btnPrintItems = New Wildgrape.Aqua.Controls.Button()
            Me._reportBudgetCalendarButton = New Wildgrape.Aqua.Controls.Button()
            Me._btnPieChart = New Wildgrape.Aqua.Controls.Button()
            Me._categoryTab = New System.Windows.Forms.TabPage()
            Me._categoryGrid = New System.Windows.Forms.DataGridView()
            Me._notesTab = New System.Windows.Forms.TabPage()
            Me._notesTextBox = New System.Windows.Forms.TextBox()
            Me._btnSaveNotes = New Wildgrape.Aqua.Controls.Button()
            Me._tasksTabControl = New System.Windows.Forms.TabControl()
            Me._tasksTab = New System.Windows.Forms.TabPage()
            Me._btnPersonalOps = New Wildgrape.Aqua.Controls.Button()
            Me._btnHelp = New Wildgrape.Aqua.Controls.Button()
            Me._btnCategoryHelp = New Wildgrape.Aqua.Controls.Button()
            Me._btnBudgetHelp = New Wildgrape.Aqua.Controls.Button()
            Me._helpLink = New System.Windows.Forms.LinkLabel()
            Me._linkHelp = New System.Windows.Forms.LinkLabel()
            Me._linkSupport = New System.Windows.Forms.LinkLabel()
            Me._budgetItemData = New dsBudgetItem()
            Me._categories = New dsCategory()
            Me._userSettings = New dsUserSpecific()
            Me._allData = New dsAll()
            Me._periodTypeData = New dsPeriodType()
            Me._controlData = New System.Data.DataSet()
            Me._categoryManageData = New System.Data.DataSet()
            Me._budgetDataSet = New System.Data.DataSet()
            Me.DbConnection = New VistaDB.Provider.VistaDBConnection()
            Me._budgetItemDataAdapter = New VistaDB.Provider.VistaDBDataAdapter()
            Me._budgetItemSelectVdbCommand = New VistaDB.Provider.VistaDBCommand()
            Me._budgetItemInsertVdbCommand = New VistaDB.Provider.VistaDBCommand()
            Me._budgetItemUpdateVdbCommand = New VistaDB.Provider.VistaDBCommand()
            Me._budgetItemDeleteVdbCommand = New VistaDB.Provider.VistaDBCommand()
            Me._categoryDataAdapter = New VistaDB.Provider.VistaDBDataAdapter()
            Me._categorySelectVdbCommand = New VistaDB.Provider.VistaDBCommand()
            Me._categoryInsertVdbCommand = New VistaDB.Provider.VistaDBCommand()
            Me._categoryUpdateVdbCommand = New VistaDB.Provider.VistaDBCommand()
            Me._categoryDeleteVdbCommand = New VistaDB.Provider.VistaDBCommand()
            Me._periodTypeDataAdapter = New VistaDB.Provider.VistaDBDataAdapter()
            Me._periodTypeSelectVdbCommand = New VistaDB.Provider.VistaDBCommand()
            Me._userSpecificDataAdapter = New VistaDB.Provider.VistaDBDataAdapter()
            Me._userSpecificSelectVdbCommand = New VistaDB.Provider.VistaDBCommand()
            Me._userSpecificInsertCommand = New VistaDB.Provider.VistaDBCommand()
            Me._userSpecificUpdateVdbCommand = New VistaDB.Provider.VistaDBCommand()
            Me._userSpecificDeleteCommand = New VistaDB.Provider.VistaDBCommand()
            Me._allDataAdapter = New VistaDB.Provider.VistaDBDataAdapter()
            Me._allSelectVdbCommand = New VistaDB.Provider.VistaDBCommand()
            Me._controlDataAdapter = New VistaDB.Provider.VistaDBDataAdapter()
            Me._controlSelectCommand = New VistaDB.Provider.VistaDBCommand()
            Me._itemReportDataAdapter = New VistaDB.Provider.VistaDBDataAdapter()
            Me._categoryManageDataAdapter = New VistaDB.Provider.VistaDBDataAdapter()
            Me._categoryManageSelectCommand = New VistaDB.Provider.VistaDBCommand()
            Me._mainSplitter.Panel1.SuspendLayout()
            Me._mainSplitter.Panel2.SuspendLayout()
            Me._mainSplitter.SuspendLayout()
            Me._mainTabControl.SuspendLayout()
            Me._tasksTabControl.SuspendLayout()
            CType(Me.BudgetItemGrid, System.ComponentModel.ISupportInitialize).BeginInit()
            CType(Me._categoryGrid, System.ComponentModel.ISupportInitialize).BeginInit()
            Me.SuspendLayout()
            '
            'MainStatusBar
            '
            Me.MainStatusBar.Panels.AddRange(New System.Windows.Forms.StatusBarPanel() {Me.StatusPanelLeft, Me._statusPanelTotal, Me._statusPanelSpent})
            Me.MainStatusBar.ShowPanels = True
            Me.MainStatusBar.Name = "MainStatusBar"
            Me.StatusPanelLeft.AutoSize = System.Windows.Forms.StatusBarPanelAutoSize.Spring
            Me._statusPanelTotal.Width = 180
            Me._statusPanelSpent.Width = 180
            '
            '_mainSplitter
            '
            Me._mainSplitter.Location = New System.Drawing.Point(0, 0)
            Me._mainSplitter.Name = "_mainSplitter"
            Me._mainSplitter.Size = New System.Drawing.Size(960, 490)
            Me._mainSplitter.SplitterDistance = 230
            Me._mainSplitter.Panel1.Controls.Add(Me._grpFilters)
            Me._mainSplitter.Panel2.Controls.Add(Me._mainTabControl)
            '
            '_grpFilters
            '
            Me._grpFilters.Controls.AddRange(New System.Windows.Forms.Control() {Me._categoryFilterList, Me._applyCategoryFilterCheckBox, Me._chkNonActiveFilter, Me._btnManageCategories, Me._btnExit})
            Me._grpFilters.Location = New System.Drawing.Point(4, 4)
            Me._grpFilters.Name = "_grpFilters"
            Me._grpFilters.Size = New System.Drawing.Size(222, 480)
            Me._grpFilters.Text = "Filters"
            Me._applyCategoryFilterCheckBox.Location = New System.Drawing.Point(8, 20)
            Me._applyCategoryFilterCheckBox.Size = New System.Drawing.Size(206, 22)
            Me._applyCategoryFilterCheckBox.Text = "Apply category filter"
            Me._categoryFilterList.CheckOnClick = True
            Me._categoryFilterList.Location = New System.Drawing.Point(8, 46)
            Me._categoryFilterList.Size = New System.Drawing.Size(206, 334)
            Me._chkNonActiveFilter.Location = New System.Drawing.Point(8, 386)
            Me._chkNonActiveFilter.Size = New System.Drawing.Size(206, 22)
            Me._chkNonActiveFilter.Text = "Show inactive items"
            Me._btnManageCategories.Location = New System.Drawing.Point(8, 414)
            Me._btnManageCategories.Size = New System.Drawing.Size(206, 26)
            Me._btnManageCategories.Text = "Manage Categories"
            Me._btnExit.Location = New System.Drawing.Point(8, 446)
            Me._btnExit.Size = New System.Drawing.Size(100, 26)
            Me._btnExit.Text = "Exit"
            '
            '_mainTabControl
            '
            Me._mainTabControl.Controls.AddRange(New System.Windows.Forms.Control() {Me._budgetItemsTabPage, Me._categoryTab, Me._notesTab})
            Me._mainTabControl.Location = New System.Drawing.Point(0, 0)
            Me._mainTabControl.Name = "_mainTabControl"
            Me._mainTabControl.Size = New System.Drawing.Size(724, 486)
            Me._budgetItemsTabPage.Controls.AddRange(New System.Windows.Forms.Control() {Me.BudgetItemGrid, Me._btnAddBudgetItem, Me._btnPrintItems, Me._reportBudgetCalendarButton, Me._btnPieChart})
            Me._budgetItemsTabPage.Text = "Budget Items"
            Me.BudgetItemGrid.Location = New System.Drawing.Point(4, 38)
            Me.BudgetItemGrid.Name = "BudgetItemGrid"
            Me.BudgetItemGrid.Size = New System.Drawing.Size(708, 418)
            Me._btnAddBudgetItem.Location = New System.Drawing.Point(4, 6)
            Me._btnAddBudgetItem.Size = New System.Drawing.Size(130, 26)
            Me._btnAddBudgetItem.Text = "Add New Budget"
            Me._btnPrintItems.Location = New System.Drawing.Point(140, 6)
            Me._btnPrintItems.Size = New System.Drawing.Size(90, 26)
            Me._btnPrintItems.Text = "Print"
            Me._btnPieChart.Location = New System.Drawing.Point(236, 6)
            Me._btnPieChart.Size = New System.Drawing.Size(90, 26)
            Me._btnPieChart.Text = "Pie Chart"
            Me._reportBudgetCalendarButton.Location = New System.Drawing.Point(582, 6)
            Me._reportBudgetCalendarButton.Size = New System.Drawing.Size(130, 26)
            Me._reportBudgetCalendarButton.Text = "Budget Calendar"
            Me._categoryTab.Controls.Add(Me._categoryGrid)
            Me._categoryTab.Text = "Categories"
            Me._categoryGrid.Location = New System.Drawing.Point(4, 6)
            Me._categoryGrid.Name = "_categoryGrid"
            Me._categoryGrid.Size = New System.Drawing.Size(708, 450)
            Me._notesTab.Controls.AddRange(New System.Windows.Forms.Control() {Me._notesTextBox, Me._btnSaveNotes})
            Me._notesTab.Text = "Notes"
            Me._notesTextBox.Multiline = True
            Me._notesTextBox.Location = New System.Drawing.Point(4, 38)
            Me._notesTextBox.Size = New System.Drawing.Size(708, 418)
            Me._btnSaveNotes.Enabled = False
            Me._btnSaveNotes.Location = New System.Drawing.Point(4, 6)
            Me._btnSaveNotes.Size = New System.Drawing.Size(100, 26)
            Me._btnSaveNotes.Text = "Save Notes"
            '
            '_grpSummary
            '
            Me._grpSummary.Controls.AddRange(New System.Windows.Forms.Control() {Me._lblSpentAmount, Me._lblProgressBar, Me._lblProgressTrack, Me._lblBudgetTotal, Me._lblSpentTotal})
            Me._grpSummary.Location = New System.Drawing.Point(4, 492)
            Me._grpSummary.Name = "_grpSummary"
            Me._grpSummary.Size = New System.Drawing.Size(560, 100)
            Me._grpSummary.Text = "Summary"
            Me._lblProgressTrack.BackColor = System.Drawing.Color.Gainsboro
            Me._lblProgressTrack.Location = New System.Drawing.Point(8, 24)
            Me._lblProgressTrack.Size = New System.Drawing.Size(400, 18)
            Me._lblProgressTrack.Text = "-"
            Me._lblProgressBar.BackColor = System.Drawing.Color.Black
            Me._lblProgressBar.Location = New System.Drawing.Point(8, 24)
            Me._lblProgressBar.Size = New System.Drawing.Size(0, 18)
            Me._lblSpentAmount.AutoSize = True
            Me._lblSpentAmount.Location = New System.Drawing.Point(8, 46)
            Me._lblBudgetTotal.Location = New System.Drawing.Point(420, 24)
            Me._lblBudgetTotal.Size = New System.Drawing.Size(130, 18)
            Me._lblSpentTotal.Location = New System.Drawing.Point(420, 46)
            Me._lblSpentTotal.Size = New System.Drawing.Size(130, 18)
            '
            '_tasksTabControl
            '
            Me._tasksTabControl.Controls.Add(Me._tasksTab)
            Me._tasksTabControl.Location = New System.Drawing.Point(570, 492)
            Me._tasksTabControl.Name = "_tasksTabControl"
            Me._tasksTabControl.Size = New System.Drawing.Size(386, 100)
            Me._tasksTab.Controls.AddRange(New System.Windows.Forms.Control() {Me._btnPersonalOps, Me._btnHelp, Me._btnCategoryHelp, Me._btnBudgetHelp, Me._helpLink, Me._linkHelp, Me._linkSupport})
            Me._tasksTab.Text = "Tasks"
            Me._btnPersonalOps.Location = New System.Drawing.Point(4, 6)
            Me._btnPersonalOps.Size = New System.Drawing.Size(90, 24)
            Me._btnPersonalOps.Text = "Preferences"
            Me._btnHelp.Location = New System.Drawing.Point(98, 6)
            Me._btnHelp.Size = New System.Drawing.Size(90, 24)
            Me._btnHelp.Text = "Help Topics"
            Me._btnCategoryHelp.Location = New System.Drawing.Point(192, 6)
            Me._btnCategoryHelp.Size = New System.Drawing.Size(90, 24)
            Me._btnCategoryHelp.Text = "Category Help"
            Me._btnBudgetHelp.Location = New System.Drawing.Point(286, 6)
            Me._btnBudgetHelp.Size = New System.Drawing.Size(90, 24)
            Me._btnBudgetHelp.Text = "Budget Help"
            Me._helpLink.Location = New System.Drawing.Point(4, 40)
            Me._helpLink.Size = New System.Drawing.Size(110, 18)
            Me._helpLink.Text = "Help"
            Me._linkHelp.Location = New System.Drawing.Point(120, 40)
            Me._linkHelp.Size = New System.Drawing.Size(110, 18)
            Me._linkHelp.Text = "Online help"
            Me._linkSupport.Location = New System.Drawing.Point(236, 40)
            Me._linkSupport.Size = New System.Drawing.Size(110, 18)
            Me._linkSupport.Text = "Support"
            '
            'datasets
            '
            Me._controlData.Tables.Add(TBLNAME_CONTROL)
            Me._categoryManageData.Tables.Add("Category")
            Me._budgetDataSet.Tables.Add("Report")
            '
            'VistaDB connection and adapters
            '
            Me._budgetItemDataAdapter.SelectCommand = Me._budgetItemSelectVdbCommand
            Me._budgetItemDataAdapter.InsertCommand = Me._budgetItemInsertVdbCommand
            Me._budgetItemDataAdapter.UpdateCommand = Me._budgetItemUpdateVdbCommand
            Me._budgetItemDataAdapter.DeleteCommand = Me._budgetItemDeleteVdbCommand
            Me._budgetItemDataAdapter.TableMappings.Add("Table", "BudgetItem")
            Me._budgetItemSelectVdbCommand.CommandText = "SELECT ID, PeriodID AS UserID, ShortDescription, LongDescription, InstalmentAmount, InstalmentPeriodType, InstalmentFrequency, Type, Active, LastInstalmentDate, AmountRequired, Recurs, Deleted, Category, PaydayContributionAmount FROM BUDGET_ITEM WHERE PeriodID = @Period"
            Me._budgetItemInsertVdbCommand.CommandText = "INSERT INTO BUDGET_ITEM (PeriodID, ShortDescription, LongDescription, Category, InstalmentAmount, InstalmentPeriodType, InstalmentFrequency, Type, Active, LastInstalmentDate, Recurs, Deleted) VALUES (@UserID, @ShortDescription, @LongDescription, @Category, @InstalmentAmount, @InstalmentPeriodType, @InstalmentFrequency, @Type, @Active, @LastInstalmentDate, @Recurs, @Deleted)"
            Me._budgetItemUpdateVdbCommand.CommandText = "UPDATE BUDGET_ITEM SET ShortDescription = @ShortDescription, LongDescription = @LongDescription, Category = @Category, InstalmentAmount = @InstalmentAmount, InstalmentPeriodType = @InstalmentPeriodType, InstalmentFrequency = @InstalmentFrequency, Type = @Type, Active = @Active, LastInstalmentDate = @LastInstalmentDate, Recurs = @Recurs, Deleted = @Deleted WHERE ID = @ID"
            Me._budgetItemDeleteVdbCommand.CommandText = "DELETE FROM BUDGET_ITEM WHERE ID = @ID"
            Me._categoryDataAdapter.SelectCommand = Me._categorySelectVdbCommand
            Me._categoryDataAdapter.InsertCommand = Me._categoryInsertVdbCommand
            Me._categoryDataAdapter.UpdateCommand = Me._categoryUpdateVdbCommand
            Me._categoryDataAdapter.DeleteCommand = Me._categoryDeleteVdbCommand
            Me._categoryDataAdapter.TableMappings.Add("Table", "Category")
            Me._categorySelectVdbCommand.CommandText = "SELECT ID, UserID, DESCR FROM CATEGORY"
            Me._categoryInsertVdbCommand.CommandText = "INSERT INTO CATEGORY (UserID, DESCR) VALUES (@UserID, @DESCR)"
            Me._categoryUpdateVdbCommand.CommandText = "UPDATE CATEGORY SET DESCR = @DESCR WHERE ID = @ID"
            Me._categoryDeleteVdbCommand.CommandText = "DELETE FROM CATEGORY WHERE ID = @ID"
            Me._periodTypeDataAdapter.SelectCommand = Me._periodTypeSelectVdbCommand
            Me._periodTypeSelectVdbCommand.CommandText = "SELECT ID, DESCR, SEQ_NUMBER FROM PERIOD_TYPE ORDER BY SEQ_NUMBER"
            Me._userSpecificDataAdapter.SelectCommand = Me._userSpecificSelectVdbCommand
            Me._userSpecificDataAdapter.InsertCommand = Me._userSpecificInsertCommand
            Me._userSpecificDataAdapter.UpdateCommand = Me._userSpecificUpdateVdbCommand
            Me._userSpecificDataAdapter.DeleteCommand = Me._userSpecificDeleteCommand
            Me._userSpecificSelectVdbCommand.CommandText = "SELECT ID, id_autokey AS UserID, UserName AS usrName, payperiod AS PayPeriod, paymilestone AS PayMilestone, minimumamount AS NetIncome, Notes FROM aaeuser"
            Me._userSpecificInsertCommand.CommandText = "INSERT INTO aaeuser (id_autokey, UserName, payperiod, minimumamount, paymilestone) VALUES (@UserID, @usrName, @PayPeriod, @NetIncome, @PayMilestone)"
            Me._userSpecificUpdateVdbCommand.CommandText = "UPDATE aaeuser SET UserName = @usrName, payperiod = @PayPeriod, minimumamount = @NetIncome, paymilestone = @PayMilestone WHERE ID = @ID"
            Me._userSpecificDeleteCommand.CommandText = "DELETE FROM aaeuser WHERE ID = @ID"
            Me._allDataAdapter.SelectCommand = Me._allSelectVdbCommand
            Me._allSelectVdbCommand.CommandText = "SELECT ID AS BudgetID, PeriodID AS UserID, ShortDescription, LongDescription, InstalmentAmount, InstalmentFrequency, Type, Active, Deleted, AmountRequired AS Amount, Recurs, InstalmentPeriodType, Category, LastInstalmentDate AS LastDueDate, InstalmentFrequency AS DateInc, InstalmentPeriodType AS MonthStart, ShortDescription AS Descr FROM BUDGET_ITEM WHERE PeriodID = @Period"
            Me._controlDataAdapter.SelectCommand = Me._controlSelectCommand
            Me._controlDataAdapter.TableMappings.Add("Table", TBLNAME_CONTROL)
            Me._controlSelectCommand.CommandText = "SELECT C.ID, C.UserID, C.DESCR, B.Category, B.ID AS BudgetItemID FROM CATEGORY C INNER JOIN BUDGET_ITEM B ON B.Category = C.ID"
            Me._categoryManageDataAdapter.SelectCommand = Me._categoryManageSelectCommand
            Me._categoryManageSelectCommand.CommandText = "SELECT ID, UserID, DESCR FROM CATEGORY"
            For Each command As VistaDB.Provider.VistaDBCommand In New VistaDB.Provider.VistaDBCommand() {Me._budgetItemSelectVdbCommand, Me._budgetItemInsertVdbCommand, Me._budgetItemUpdateVdbCommand, Me._budgetItemDeleteVdbCommand, Me._categorySelectVdbCommand, Me._categoryInsertVdbCommand, Me._categoryUpdateVdbCommand, Me._categoryDeleteVdbCommand, Me._periodTypeSelectVdbCommand, Me._userSpecificSelectVdbCommand, Me._userSpecificInsertCommand, Me._userSpecificUpdateVdbCommand, Me._userSpecificDeleteCommand, Me._allSelectVdbCommand, Me._controlSelectCommand, Me._categoryManageSelectCommand}
                command.Connection = Me.DbConnection
            Next
            '
            'BudgetSwift
            '
            Me.ClientSize = New System.Drawing.Size(960, 620)
            Me.Controls.AddRange(New System.Windows.Forms.Control() {Me._mainSplitter, Me._grpSummary, Me._tasksTabControl, Me.MainStatusBar})
            Me.Name = "BudgetSwift"
            Me.Text = "Budget"
            Me._mainSplitter.Panel1.ResumeLayout(False)
            Me._mainSplitter.Panel2.ResumeLayout(False)
            Me._mainSplitter.ResumeLayout(False)
            Me._mainTabControl.ResumeLayout(False)
            Me._tasksTabControl.ResumeLayout(False)
            CType(Me.BudgetItemGrid, System.ComponentModel.ISupportInitialize).EndInit()
            CType(Me._categoryGrid, System.ComponentModel.ISupportInitialize).EndInit()
            Me.ResumeLayout(False)
        End Sub

#End Region

        ''' <summary>
        ''' Saves pending category changes, then reloads categories and report data from the
        ''' database.
        ''' </summary>
        Public Sub BtnSaveCategoryClick(ByVal sender As System.Object, ByVal e As System.EventArgs)
            ' The category table named by the looked-up string is saved first, before the reload
            ' below can replace its pending edits. _isRefreshing stays set for the whole save and
            ' reload.
            _isRefreshing = True
            UpdateTransactionRow(_categoryDataAdapter, CType(_categories, DataSet), StringResources.LookupString(-1892276243))
            ' Set only after the save above, because UpdateTransactionRow does nothing while this
            ' flag is true; here it stops any nested save while the tables are cleared and
            ' refilled.
            _refreshingCategories = True

            ' Cleared before filling so rows no longer in the database do not remain.
            _categories.Clear()
            ' Categories and control links are refilled under the same table names used at
            ' startup, so the filter list and the category-to-item links match what was just
            ' saved.
            _categoryDataAdapter.Fill(_categories, StringResources.LookupString(-1892276243))
            _controlData.Clear()
            _controlDataAdapter.Fill(_controlData, StringResources.LookupString(-1892276230))
            ' Reapplies the category filter. That refills the control data again and reloads
            ' budget items, so items of a deleted category drop out of a filtered list.
            ChkApplyCategoryFilterCheckedChanged(Nothing, Nothing)

            _isRefreshing = False
            _refreshingCategories = False
        End Sub

        ''' <summary>
        ''' Saves the pending changes of one dataset table through the given adapter. GetChanges
        ''' yields only the added, modified and deleted rows, and for the two listed tables each row
        ''' that is not deleted gets the user id first. After Update, the caller's dataset reference
        ''' is replaced with a copy and the callback gets the captured row state. Concurrency and
        ''' invalid-operation exceptions go through those same two steps; any other exception only
        ''' shows a message.
        ''' </summary>
        Public Sub UpdateTransactionRow(ByRef da As VistaDB.Provider.VistaDBDataAdapter, ByRef dsorig As System.Data.DataSet, ByVal tableName As String)
            ' Re-entry guard: da.Update raises RowUpdated, whose handlers can reach this method
            ' again, and such a nested call returns at once.
            Static isSaving As Boolean
            Dim rs As Data.DataRowState
            If isSaving Then Exit Sub
            isSaving = True

            ' Runs only when there are pending changes and the category reload is not in progress;
            ' And evaluates both sides.
            If dsorig.HasChanges And Not _refreshingCategories Then
                Dim row As DataRow = Nothing
                Dim changeTable As DataTable = Nothing

                Dim newrowdeleted As Boolean = False
                ' The update runs against a copy; afterwards the caller's reference, passed ByRef,
                ' is replaced with that copy.
                Dim ds As DataSet = dsorig.Copy
                Try
                    ' The connection is opened once and left open, and later saves reuse it.
                    If DbConnection.State <> ConnectionState.Open Then
                        DbConnection.Open()
                    End If
                    Console.WriteLine("update transation row...")
                    changeTable = ds.Tables(tableName).GetChanges()
                    ' The changes may lie in another table of the dataset; this one has none to save.
                    If changeTable Is Nothing Then Exit Try

                    ' For these two tables every changed row that is not deleted gets the current
                    ' user id before saving; rs ends with the state of the last row in the loop.
                    If tableName = StringResources.LookupString(-1892276243) Or tableName = StringResources.LookupString(-1892276713) Then
                        For Each row In changeTable.Rows
                            'sets user id...could sometimes be missed with certian actions
                            If Not row.RowState = DataRowState.Deleted Then
                                row(StringResources.LookupString(-1892276669)) = m_userid
                            Else
                                newrowdeleted = True
                            End If
                            rs = row.RowState

                        Next
                    Else
                        ' For any other table only the first changed row's state is reported.
                        rs = changeTable.Rows(0).RowState
                    End If

                    ' For each row, the adapter picks the insert, update or delete command by row
                    ' state and fills that command's parameters, set in AddAdapterParameters, from
                    ' the row's columns.
                    da.Update(changeTable)
                    dsorig = ds.Copy
                    ' The state is captured before Update because Update accepts the changes and
                    ' leaves every row Unchanged; the callback gets the state the rows had before
                    ' saving.
                    If _rowSaveCallback IsNot Nothing Then _rowSaveCallback.Invoke(rs)
                Catch ex As DBConcurrencyException
                    dsorig = ds.Copy
                    If _rowSaveCallback IsNot Nothing Then _rowSaveCallback.Invoke(rs)
                Catch ex As InvalidOperationException
                    dsorig = ds.Copy
                    If _rowSaveCallback IsNot Nothing Then _rowSaveCallback.Invoke(rs)
                Catch ex As Exception
                    ' For any other exception the caller's dataset and the callback are left
                    ' untouched.
                    MessageBox.Show("Excecption!" & ex.Message)
                End Try
            End If
            ' Every exception is caught above, so this line runs on every path and the guard is
            ' released.
            isSaving = False

        End Sub

        ''' <summary>
        ''' For an insert, the new identity is read back into the row's key column and the whole
        ''' table is reloaded from the database.
        ''' </summary>
        Public Sub DaBudgetItemRowUpdated(ByVal sender As Object, ByVal e As VistaDBRowUpdatedEventArgs)
            ' The reload runs first, unless a totals update or a grid commit is in progress.
            RefreshBudgetAfterUpdate(sender, e)
            Dim id As Integer = 0
            ' Built for every written row but executed only for inserts. @@IDENTITY returns the
            ' last identity value created on this connection, which right after the insert is the
            ' new row's key.
            Dim selectLast As New VistaDBCommand("SELECT @@IDENTITY FROM BUDGET_ITEM", DbConnection)

            If e.StatementType = StatementType.Insert Then
                ' ExecuteScalar returns an Object, converted to Integer on assignment.
                id = selectLast.ExecuteScalar
                e.Row.Item(StringResources.LookupString(-1892276332)) = id
                ' The whole table is cleared and refilled so the new row shows with the values the
                ' database now holds for it.
                _budgetItemData.GetBudgetItemTable().Clear()
                _budgetItemDataAdapter.Fill(_budgetItemData.GetBudgetItemTable())
            End If
        End Sub

        ' when updating a cell in the budget item datagridview control
        Public Sub DgvBudgetItemCellEndEdit(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs)
            ' Commits to the bound table only when the grid holds uncommitted edits, so leaving an
            ' unchanged cell raises no row change.
            If BudgetItemGrid.IsCurrentRowDirty Then
                BindingContext(Me.BudgetItemGrid.DataSource).EndCurrentEdit()
            End If
        End Sub

        'process the budgetitem item after it has changed
        Public Sub DgvBudgetItemCellValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)
            ' Setting CurrentCell.Value and calling EndCurrentEdit raise this event again; the
            ' static flag turns that nested call away.
            Static isCommitting As Boolean

            ' Set only when a check box, calendar or combo cell was committed, so the row-changed
            ' handler runs once and after the commit.
            Dim rowchanged As Boolean = False

            ' Stops RefreshBudgetAfterUpdate from reloading budget items while this edit is
            ' committed. A nested call that exits early leaves it set, and the outer call clears
            ' it below.
            m_SavingBudgetItem = True
            ' Check box and calendar cells are committed as soon as they change, not when the cell
            ' loses focus: the edited value is copied in and the row is pushed to the table.
            If BudgetItemGrid.CurrentCell.GetType.Equals(New DataGridViewCheckBoxCell().GetType) Or BudgetItemGrid.CurrentCell.GetType.Equals(New CalendarCell().GetType) Then
                If isCommitting Then Exit Sub
                isCommitting = True
                rowchanged = True

                BudgetItemGrid.CurrentCell.Value = BudgetItemGrid.CurrentCell.EditedFormattedValue

                BindingContext(BudgetItemGrid.DataSource).EndCurrentEdit()
                isCommitting = False
            ElseIf BudgetItemGrid.CurrentCell.GetType.Equals(New DataGridViewComboBoxCell().GetType) Then
                ' While editing, a combo cell holds the displayed name. The period type row whose
                ' looked-up name column equals that text supplies the key written to the cell.
                ' With no match the loop runs to its end and the cell keeps its value.
                Dim cell As DataGridViewComboBoxCell = BudgetItemGrid.CurrentCell
                Dim dr As DataRow = Nothing
                If isCommitting Then Exit Sub
                isCommitting = True
                rowchanged = True

                For Each dr In _periodTypeData.GetTables()(0).Rows
                    If dr.Item(StringResources.LookupString(-1892278161)) = BudgetItemGrid.CurrentCell.EditedFormattedValue Then
                        BudgetItemGrid.CurrentCell.Value = dr.Item(StringResources.LookupString(-1892276332))
                        Exit For
                    End If
                Next

                BindingContext(BudgetItemGrid.DataSource).EndCurrentEdit()
                isCommitting = False
            End If
            ' Text cells take neither branch; they are committed when editing ends, in
            ' DgvBudgetItemCellEndEdit.
            m_SavingBudgetItem = False
            ' Runs after the flag is cleared, with Nothing for both arguments.
            If rowchanged Then BudgetItem_RowChanged(Nothing, Nothing)
        End Sub

        ''' <summary>
        ''' Raised by _allDataAdapter after each row it writes; only the shared refresh runs.
        ''' </summary>
        Public Sub DaAllRowUpdated(ByVal sender As Object, ByVal e As VistaDBRowUpdatedEventArgs)
            RefreshBudgetAfterUpdate(sender, e)
        End Sub

        ' when the database data adapter updates the row, the trigger in the database makes changes which affect the rest of the database. This section updates all the other rows
        Public Sub DaPeriodTypeRowUpdated(ByVal sender As Object, ByVal e As VistaDBRowUpdatedEventArgs)
            RefreshBudgetAfterUpdate(sender, e)
        End Sub

        ''' <summary>
        ''' Reloads budget items after any adapter writes a row, except while totals are being
        ''' updated or a budget item edit is being committed.
        ''' </summary>
        Private Sub RefreshBudgetAfterUpdate(ByVal sender As Object, ByVal e As VistaDBRowUpdatedEventArgs)
            ' m_UpdatingTotals is set during the filter handlers and m_SavingBudgetItem during a
            ' grid commit. Without this check, each saved row would reload the grid in the middle
            ' of that change.
            If Not m_UpdatingTotals And Not m_SavingBudgetItem Then
                Console.WriteLine("main app events")
                UpdateBudgetItems()
            End If
        End Sub

        ''' <summary>
        ''' Raised after the user deletes a row in the category grid. BtnSaveCategoryClick then
        ''' saves the deletion at once and reloads, unless a totals update or item commit is in
        ''' progress.
        ''' </summary>
        Private Sub SaveCategoryOnRowDeleted(ByVal sender As Object, ByVal e As DataGridViewRowEventArgs)
            If Not m_UpdatingTotals And Not m_SavingBudgetItem Then
                BtnSaveCategoryClick(Nothing, Nothing)
            End If
        End Sub

#Region "New Sub Main for setting single instance"
        ''' <summary>
        ''' Windows Forms needs a single-threaded apartment on the UI thread.
        ''' </summary>
        <STAThread()> _
        Public Shared Sub Main(ByVal args() As String)
            ' Kept so the assembly-load handler can be attached to it below.
            Dim l_domain As AppDomain = AppDomain.CurrentDomain

            ' Recorded before the single-instance check, as the time the process began.
            LaunchTime = Now()
            Dim isnewInstance As Boolean
            ' Named mutex, owned by this process only if it was created here; isnewInstance is
            ' False when another process already holds the name.
            Dim instance As New Threading.Mutex(True, "140475A2-E0BF-4dc4-A2A0-3AA21D46E1D0", isnewInstance)

            ' Exits with code 1 before the splash or the main form exist.
            If isnewInstance = False Then
                MessageBox.Show("Another instance is toggling wait for it to finish before running another instance!")
                Environment.Exit(1)
            End If
            SplashScreen.ShowSplashScreen()
            ' Mono's Windows Forms fails when two threads create windows at the same time, so the
            ' main form waits until the splash is up, with the window handle that the status and
            ' close calls handed to the splash's thread need.
            Do While SplashScreen.SplashForm Is Nothing OrElse Not SplashScreen.SplashForm.Visible OrElse Not SplashScreen.SplashForm.IsHandleCreated
                ' Polls every 50 ms; the loop has no time limit.
                Thread.Sleep(50)
            Loop
            ' From here on, each assembly the domain loads is reported on the splash screen's
            ' status line.
            AddHandler l_domain.AssemblyLoad, AddressOf MyAssemblyLoadEventHandler
            Try
                ' Run blocks until the main form closes; an exception thrown while creating the
                ' form, or one that escapes Run, is shown below.
                Application.Run(New BudgetSwift())
            Catch ex As Exception
                MessageBox.Show("could not start application " & ex.Message)
            End Try
            ' Keeps the mutex reachable until Application.Run returns; otherwise it could be
            ' collected while the form is open and a second copy could start.
            GC.KeepAlive(instance)
        End Sub

        Public Shared Sub MyAssemblyLoadEventHandler(ByVal sender As Object, ByVal args As AssemblyLoadEventArgs)
            SplashScreen.SetStatus("Loading :" & args.LoadedAssembly.FullName)
        End Sub
#End Region


        ''' <summary>
        ''' Load handler. It styles the form, runs the login, loads all data through
        ''' AddAdapterParameters behind a Loading window, computes totals, and shows a callout when
        ''' there are no items. The order matters: every load after the login depends on m_userid.
        ''' </summary>
        Private Sub InitializeMainForm(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
            FormStyling.ApplyFlatStyleToForm(Me)
            _tasksTab.BackColor = SystemColors.ControlLight
            _categoryTab.BackColor = SystemColors.ControlLight
            _notesTab.BackColor = SystemColors.ControlLight
            _budgetItemsTabPage.BackColor = SystemColors.ControlLight

            ' Every filter below uses m_userid, so it must hold the user's id once this dialog
            ' returns.
            Dim l_login As New Login
            l_login.m_Parent = Me

            Dim l_rslt As DialogResult = l_login.ShowDialog
            ' Cancelling the login ends the process before anything is loaded.
            If l_rslt = DialogResult.Cancel Then
                System.Environment.Exit(1)
            End If

            ' Shown and refreshed so it paints before the long loads block the UI thread.
            Dim l_loading As New Loading
            l_loading.Show()
            l_loading.Refresh()

            AddAdapterParameters(l_loading)

            _filterText = 0
            MainStatusBar.Text = StringResources.LookupString(-1892278030)
            ' Totals are computed only after every table is loaded.
            RecalculateTotals()
            l_loading.Close()
            l_loading = Nothing

            ' With an empty grid a callout points at _btnAddBudgetItem; CloseNotice runs first so only
            ' one callout exists at a time. Losing focus or changing tab closes it.
            If BudgetItemGrid.RowCount = 0 Then
                CloseNotice()
                _callout = New Callout(Me, _btnAddBudgetItem, "Add New Budget to start")
                _callout.Show()
            End If
        End Sub
        ''' <summary>
        ''' Does nothing when no callout is shown.
        ''' </summary>
        Private Sub CloseNotice()
            If _callout IsNot Nothing Then
                _callout.Close()
                _callout = Nothing
            End If

        End Sub
        ''' <summary>
        ''' Must run only once, because AddRange appends and a second call would add every parameter
        ''' again.
        ''' </summary>
        Private Sub AddAdapterParameters(ByRef l_loading As Loading)
            ' Delete and update parameters bind the key to DataRowVersion.Original, so the row is
            ' found by the key it had when loaded even after the current value was edited.
            _userSpecificDeleteCommand.Parameters.AddRange(New VistaDBParameter() {New VistaDBParameter(StringResources.LookupString(-1892277939), VistaDB.VistaDBType.Int, 4, System.Data.ParameterDirection.Input, False, StringResources.LookupString(-1892276332), DataRowVersion.Original, Nothing)})
            ' Each parameter names a source column. At Update, the adapter copies that column's
            ' current value from the row being saved into the parameter.
            _userSpecificInsertCommand.Parameters.AddRange(New VistaDBParameter() {New VistaDBParameter(StringResources.LookupString(-1892277945), VistaDB.VistaDBType.Int, 0, StringResources.LookupString(-1892276669)), _
                              New VistaDBParameter(StringResources.LookupString(-1892277931), VistaDB.VistaDBType.NVarChar, 200, StringResources.LookupString(-1892277982)), _
                              New VistaDBParameter(StringResources.LookupString(-1892277968), VistaDB.VistaDBType.Int, 4, StringResources.LookupString(-1892274633)), _
                              New VistaDBParameter(StringResources.LookupString(-1892278013), VistaDB.VistaDBType.Money, 0, StringResources.LookupString(-1892276479)), _
                              New VistaDBParameter(StringResources.LookupString(-1892277998), VistaDB.VistaDBType.DateTime, 8, StringResources.LookupString(-1892274669))})
            _userSpecificUpdateVdbCommand.Parameters.AddRange(New VistaDBParameter() {New VistaDBParameter(StringResources.LookupString(-1892277931), VistaDB.VistaDBType.NVarChar, 200, StringResources.LookupString(-1892277982)), _
                             New VistaDBParameter(StringResources.LookupString(-1892277968), VistaDB.VistaDBType.Int, 4, StringResources.LookupString(-1892274633)), _
                               New VistaDBParameter(StringResources.LookupString(-1892278013), VistaDB.VistaDBType.Money, 0, StringResources.LookupString(-1892276479)), _
                               New VistaDBParameter(StringResources.LookupString(-1892277998), VistaDB.VistaDBType.DateTime, 8, StringResources.LookupString(-1892274669)), _
                               New VistaDBParameter(StringResources.LookupString(-1892277939), VistaDB.VistaDBType.Int, 4, System.Data.ParameterDirection.Input, False, StringResources.LookupString(-1892276332), DataRowVersion.Original, Nothing)})

            _categoryDeleteVdbCommand.Parameters.AddRange(New VistaDBParameter() {New VistaDBParameter(StringResources.LookupString(-1892277939), VistaDB.VistaDBType.Int, 4, System.Data.ParameterDirection.Input, False, StringResources.LookupString(-1892276332), DataRowVersion.Original, Nothing)})

            _categoryInsertVdbCommand.Parameters.AddRange(New VistaDBParameter() {New VistaDBParameter(StringResources.LookupString(-1892277945), VistaDB.VistaDBType.Int, 0, StringResources.LookupString(-1892276669)), _
                             New VistaDBParameter(StringResources.LookupString(-1892277786), VistaDB.VistaDBType.VarChar, 200, StringResources.LookupString(-1892278161))})

            _categoryUpdateVdbCommand.Parameters.AddRange(New VistaDBParameter() {New VistaDBParameter(StringResources.LookupString(-1892277786), VistaDB.VistaDBType.VarChar, 200, StringResources.LookupString(-1892278161)), _
                             New VistaDBParameter(StringResources.LookupString(-1892277939), VistaDB.VistaDBType.Int, 4, System.Data.ParameterDirection.Input, False, StringResources.LookupString(-1892276332), DataRowVersion.Original, Nothing)})

            _budgetItemDeleteVdbCommand.Parameters.AddRange(New VistaDBParameter() {New VistaDBParameter(StringResources.LookupString(-1892277771), VistaDB.VistaDBType.Int, 4, System.Data.ParameterDirection.Input, False, StringResources.LookupString(-1892276332), DataRowVersion.Original, Nothing)})

            ' Twelve parameters, the same count as the value placeholders in the insert text; the
            ' decimal one names DataRowVersion.Current explicitly through the longer constructor.
            _budgetItemInsertVdbCommand.Parameters.AddRange(New VistaDBParameter() {New VistaDBParameter(StringResources.LookupString(-1892277945), VistaDB.VistaDBType.Int, 4, StringResources.LookupString(-1892276669)), _
                         New VistaDBParameter(StringResources.LookupString(-1892277818), VistaDB.VistaDBType.VarChar, 50, StringResources.LookupString(-1892274548)), _
                         New VistaDBParameter(StringResources.LookupString(-1892277842), VistaDB.VistaDBType.Text, Integer.MaxValue, StringResources.LookupString(-1892276642)), _
                         New VistaDBParameter(StringResources.LookupString(-1892277833), VistaDB.VistaDBType.Int, 4, StringResources.LookupString(-1892276243)), _
                         New VistaDBParameter(StringResources.LookupString(-1892277881), VistaDB.VistaDBType.Decimal, 9, System.Data.ParameterDirection.Input, False, StringResources.LookupString(-1892276700), DataRowVersion.Current, Nothing), _
                         New VistaDBParameter(StringResources.LookupString(-1892277649), VistaDB.VistaDBType.Int, 4, StringResources.LookupString(-1892274519)), _
                         New VistaDBParameter(StringResources.LookupString(-1892277685), VistaDB.VistaDBType.Int, 4, StringResources.LookupString(-1892274481)), _
                         New VistaDBParameter(StringResources.LookupString(-1892277676), VistaDB.VistaDBType.Int, 4, StringResources.LookupString(-1892277728)), _
                         New VistaDBParameter(StringResources.LookupString(-1892277699), VistaDB.VistaDBType.Bit, 1, StringResources.LookupString(-1892276723)), _
                         New VistaDBParameter(StringResources.LookupString(-1892277749), VistaDB.VistaDBType.DateTime, 8, StringResources.LookupString(-1892274460)), _
                         New VistaDBParameter(StringResources.LookupString(-1892277739), VistaDB.VistaDBType.Bit, 1, StringResources.LookupString(-1892276712)), _
                          New VistaDBParameter(StringResources.LookupString(-1892277533), VistaDB.VistaDBType.Bit, 1, StringResources.LookupString(-1892277520))})

            ' Sizes of 0 leave the size to be inferred from each value. Here the key is read from
            ' the current version, unlike the delete command's key, which uses the original
            ' version.
            _budgetItemUpdateVdbCommand.Parameters.AddRange(New VistaDBParameter() {New VistaDBParameter(StringResources.LookupString(-1892277939), VistaDB.VistaDBType.Int, 0, StringResources.LookupString(-1892276332)), _
                         New VistaDBParameter(StringResources.LookupString(-1892277818), VistaDB.VistaDBType.NChar, 0, StringResources.LookupString(-1892274548)), _
                         New VistaDBParameter(StringResources.LookupString(-1892277842), VistaDB.VistaDBType.Text, 0, StringResources.LookupString(-1892276642)), _
                         New VistaDBParameter(StringResources.LookupString(-1892277833), VistaDB.VistaDBType.Int, 0, StringResources.LookupString(-1892276243)), _
                         New VistaDBParameter(StringResources.LookupString(-1892277881), VistaDB.VistaDBType.Decimal, 0, System.Data.ParameterDirection.Input, False, StringResources.LookupString(-1892276700), DataRowVersion.Current, Nothing), _
                         New VistaDBParameter(StringResources.LookupString(-1892277649), VistaDB.VistaDBType.Int, 0, StringResources.LookupString(-1892274519)), _
                         New VistaDBParameter(StringResources.LookupString(-1892277685), VistaDB.VistaDBType.Int, 0, StringResources.LookupString(-1892274481)), _
                         New VistaDBParameter(StringResources.LookupString(-1892277676), VistaDB.VistaDBType.Int, 0, StringResources.LookupString(-1892277728)), _
                         New VistaDBParameter(StringResources.LookupString(-1892277699), VistaDB.VistaDBType.Bit, 0, StringResources.LookupString(-1892276723)), _
                         New VistaDBParameter(StringResources.LookupString(-1892277749), VistaDB.VistaDBType.DateTime, 0, StringResources.LookupString(-1892274460)), _
                         New VistaDBParameter(StringResources.LookupString(-1892277739), VistaDB.VistaDBType.Bit, 0, StringResources.LookupString(-1892276712)), _
                          New VistaDBParameter(StringResources.LookupString(-1892277533), VistaDB.VistaDBType.Bit, 0, StringResources.LookupString(-1892277520))})

            ' OverwriteChanges makes Fill replace both the current and original values of rows
            ' with matching keys, so a refill after a save picks up what the database now holds
            ' and drops local edits.
            _budgetItemDataAdapter.FillLoadOption = System.Data.LoadOption.OverwriteChanges
            _userSpecificDataAdapter.FillLoadOption = System.Data.LoadOption.OverwriteChanges
            _allDataAdapter.FillLoadOption = System.Data.LoadOption.OverwriteChanges

            _categoryDataAdapter.FillLoadOption = System.Data.LoadOption.OverwriteChanges
            _itemReportDataAdapter.FillLoadOption = System.Data.LoadOption.OverwriteChanges
            _controlDataAdapter.FillLoadOption = System.Data.LoadOption.OverwriteChanges
            _categoryManageDataAdapter.FillLoadOption = System.Data.LoadOption.OverwriteChanges
            _periodTypeDataAdapter.FillLoadOption = System.Data.LoadOption.OverwriteChanges

            ' User settings are loaded first, because the check below and the notes box need them.
            _userSpecificDataAdapter.Fill(_userSettings.GetUserSpecificTable())
            ' The table holds every user's rows; the view shows only this user's.
            _userSettings.GetUserSpecificTable().DefaultView.RowFilter = StringResources.LookupString(-1892274577) & m_userid

            ' Users cannot delete rows from the item grid, even though the view allows deletes.
            BudgetItemGrid.AllowUserToDeleteRows = False

            ' With no settings row for this user, the preferences dialog repeats until the
            ' filtered view holds a row; Cancel ends the process.
            If _userSettings.GetUserSpecificTable().DefaultView.Count = 0 Then
                l_loading.Close()

                ' The Loading window is closed first so the message and the preferences dialog are
                ' not covered.
                MessageBox.Show(StringResources.LookupString(-1892277554))

                While _userSettings.GetUserSpecificTable().DefaultView.ToTable.Rows.Count = 0
                    Dim l_dlgprefs As New UserPreferences
                    l_dlgprefs.m_Parent = Me

                    Dim l_rslt As DialogResult = l_dlgprefs.ShowDialog()
                    If l_rslt = DialogResult.Cancel Then
                        System.Environment.Exit(1)
                    End If
                    If _userSettings.GetUserSpecificTable().DefaultView.ToTable.Rows.Count = 0 Then
                        System.Windows.Forms.MessageBox.Show(StringResources.LookupString(-1892277383))
                    End If
                End While
                ' Reloads so the row has the values stored in the database.
                _userSettings.Clear()
                _userSpecificDataAdapter.Fill(_userSettings.GetUserSpecificTable())
                _userSettings.GetUserSpecificTable().DefaultView.RowFilter = StringResources.LookupString(-1892274577) & m_userid
            End If
            ' Rows(0) exists here: either the view was not empty, or the loop above ran until it
            ' held a row.
            If Not IsDBNull(_userSettings.GetUserSpecificTable().DefaultView.ToTable.Rows(0).Item(StringResources.LookupString(-1892277308))) Then
                _notesTextBox.Text = _userSettings.GetUserSpecificTable().DefaultView.ToTable.Rows(0).Item(StringResources.LookupString(-1892277308))
            Else
                _notesTextBox.Text = String.Empty
            End If
            ' Opened here so the fills below share one open connection; Fill leaves a connection
            ' it did not open still open.
            If DbConnection.State <> ConnectionState.Open Then
                DbConnection.Open()
            End If

            ' Loaded before the grid columns, because the combo column binds to this table.
            _periodTypeDataAdapter.Fill(_periodTypeData.GetPeriodTypeTable())
            _budgetItemData.GetBudgetItemTable().DefaultView.AllowDelete = True
            ' The grid shows no new-row line, but rows can still be edited and deleted.
            _budgetItemData.GetBudgetItemTable().DefaultView.AllowNew = False
            _budgetItemData.GetBudgetItemTable().DefaultView.AllowEdit = True

            _budgetItemData.GetBudgetItemTable().LastInstalmentDateColumn().ReadOnly = False
            _budgetItemData.GetBudgetItemTable().ActiveColumn().ReadOnly = False

            ' Binding managers for the item and category tables, taken from the form's own binding
            ' context.
            _budgetItemBindingManager = MyBase.BindingContext(_budgetItemData.GetBudgetItemTable())
            _categoryBindingManager = MyBase.BindingContext(_categories.GetCategoryTable())

            ' The user id is written into the command text in place of the parameter. The text
            ' must contain exactly "PeriodID = @Period" or Replace changes nothing. The new
            ' command does not carry over the old command's parameters.
            _budgetItemDataAdapter.SelectCommand = New VistaDBCommand(_budgetItemDataAdapter.SelectCommand.CommandText.Replace("PeriodID = @Period", "PeriodID = " & m_userid), DbConnection)
            ' Unlike the budget item adapter, the all-data adapter keeps its parameterised text
            ' and gets the user id as a parameter; a second call would add a second @Period.
            _allDataAdapter.SelectCommand.Parameters.Add(New VistaDBParameter("@Period", m_userid))
            _budgetItemDataAdapter.Fill(_budgetItemData, StringResources.LookupString(-1892276713))

            UpdateBudgetItems()

            ' Categories are also loaded into _budgetItemData with their own user filter, apart
            ' from the copy in _categories filled below.
            _categoryDataAdapter.Fill(_budgetItemData, StringResources.LookupString(-1892276243))
            _budgetItemData.GetCategoryTable().DefaultView.RowFilter = StringResources.LookupString(-1892274577) & m_userid

            ' Control links are loaded without any filter; ChkApplyCategoryFilterCheckedChanged
            ' filters them later.
            _controlDataAdapter.Fill(_controlData, StringResources.LookupString(-1892276230))

            _categoryDataAdapter.Fill(_categories, StringResources.LookupString(-1892276243))
            _categories.GetTableCollection()(0).DefaultView.RowFilter = StringResources.LookupString(-1892274577) & m_userid

            ' The check box starts unchecked, so this normally runs at startup. It clears the
            ' category part of the filter while the active part keeps its current value.
            If Not _chkNonActiveFilter.Checked Then
                AppConstants.filter_TransactionListCategory = String.Empty
                _budgetItemData.GetBudgetItemTable().DefaultView.RowFilter = AppConstants.SQL_budgetitem_filter_transactionlistdata
                BudgetItemGrid.Refresh()
            End If

            ' Handlers are attached only after all the initial fills, so loading does not set off
            ' the row-updated and row-changed handlers.
            AddHandler BudgetItemGrid.CellEndEdit, AddressOf DgvBudgetItemCellEndEdit
            AddHandler BudgetItemGrid.RowsRemoved, AddressOf DgvBudgetItemRowsRemoved
            ' This event fires as soon as a cell becomes dirty, before it loses focus, which lets
            ' the immediate commit above take place.
            AddHandler BudgetItemGrid.CurrentCellDirtyStateChanged, AddressOf DgvBudgetItemCellValueChanged

            AddHandler _categoryGrid.UserDeletedRow, AddressOf SaveCategoryOnRowDeleted
            AddHandler BudgetItemGrid.DataError, AddressOf ShowCellDataError

            AddHandler _helpLink.LinkClicked, AddressOf OpenLink
            AddHandler _linkSupport.LinkClicked, AddressOf OpenLink
            AddHandler _linkHelp.LinkClicked, AddressOf OpenLink

            AddHandler _mainTabControl.SelectedIndexChanged, AddressOf OnTabSelectionChanged
            AddHandler _tasksTabControl.SelectedIndexChanged, AddressOf OnTabSelectionChanged

            AddHandler _btnHelp.Click, AddressOf ShowGeneralHelp
            AddHandler _btnCategoryHelp.Click, AddressOf ShowCategoryHelp
            AddHandler _btnBudgetHelp.Click, AddressOf ShowBudgetHelp
            AddHandler _btnPieChart.Click, AddressOf ShowPieChart

            AddHandler _allDataAdapter.RowUpdated, AddressOf DaAllRowUpdated
            AddHandler _budgetItemDataAdapter.RowUpdated, AddressOf DaBudgetItemRowUpdated
            AddHandler _periodTypeDataAdapter.RowUpdated, AddressOf DaPeriodTypeRowUpdated

            AddHandler _categories.GetCategoryTable().RowChanged, AddressOf CategoryRowChanged
            AddHandler _budgetItemData.GetBudgetItemTable().BudgetItemRowChanged, AddressOf BudgetItem_RowChanged

            AddHandler Me.LostFocus, AddressOf HandleLostFocus
            ' Columns are built last, after the data and the handlers; BuildItemGridColumns clears
            ' any existing columns first.
            BuildItemGridColumns()
        End Sub
        Private Sub HandleLostFocus(ByVal sender As System.Object, ByVal e As System.EventArgs)
            CloseNotice()
        End Sub
        Private Sub ShowGeneralHelp(ByVal sender As System.Object, ByVal e As System.EventArgs)
            ' Opens a help file named by a looked-up string at a topic id; the three help buttons
            ' differ only in their topic.
            Help.ShowHelp(Me, StringResources.LookupString(-1892274916), HelpNavigator.TopicId, StringResources.LookupString(-1892277323))
        End Sub
        Private Sub ShowPieChart(ByVal sender As System.Object, ByVal e As System.EventArgs)
            Dim pieChart As New PieChart
            pieChart.m_Parent = Me
            pieChart.ShowDialog()
            ' A form shown with ShowDialog is not disposed when it closes, so it is disposed here.
            pieChart.Dispose()
        End Sub
        Private Sub ShowBudgetHelp(ByVal sender As System.Object, ByVal e As System.EventArgs)
            Help.ShowHelp(Me, StringResources.LookupString(-1892274916), HelpNavigator.TopicId, StringResources.LookupString(-1892277361))
        End Sub
        Private Sub ShowCategoryHelp(ByVal sender As System.Object, ByVal e As System.EventArgs)
            Help.ShowHelp(Me, StringResources.LookupString(-1892274916), HelpNavigator.TopicId, StringResources.LookupString(-1892277351))
        End Sub

#Region "Error Handling Code"
        ''' <summary>
        ''' Handling DataError replaces the grid's default error dialog; each listed column gets its
        ''' own message and any other column shows the exception text.
        ''' </summary>
        Private Sub ShowCellDataError(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewDataErrorEventArgs)
            ' e.ColumnIndex gives the column, and the names set in BuildItemGridColumns decide
            ' which branch matches.
            Dim strColName As String = BudgetItemGrid.Columns(e.ColumnIndex).Name

            If strColName = StringResources.LookupString(-1892274548) Then
                MessageBox.Show("The Value field accepts numeric numbers only")
            ElseIf strColName = StringResources.LookupString(-1892276723) Then
                MessageBox.Show(StringResources.LookupString(-1892271044))
            ElseIf strColName = StringResources.LookupString(-1892276712) Then
                MessageBox.Show(StringResources.LookupString(-1892270900))
            ElseIf strColName = StringResources.LookupString(-1892270948) Then
                MessageBox.Show(StringResources.LookupString(-1892270750))
            ElseIf strColName = StringResources.LookupString(-1892276642) Then
                MessageBox.Show(StringResources.LookupString(-1892270836))
            ElseIf strColName = StringResources.LookupString(-1892270634) Then
                MessageBox.Show(StringResources.LookupString(-1892270663))
            ElseIf strColName = StringResources.LookupString(-1892274481) Then
                MessageBox.Show(StringResources.LookupString(-1892270516))
            ElseIf strColName = StringResources.LookupString(-1892270358) Then
                MessageBox.Show(StringResources.LookupString(-1892270350))
            Else
                MessageBox.Show(e.Exception.Message)
            End If

        End Sub
#End Region
        Private Sub OnTabSelectionChanged(ByVal sender As Object, ByVal e As System.EventArgs)
            CloseNotice()
        End Sub

#Region "Extra Links"

        ''' <summary>
        ''' All three links open the same target.
        ''' </summary>
        Private Sub OpenLink(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs)
            ' Process.Start hands the looked-up target to the shell to open.
            Process.Start(StringResources.LookupString(-1892270434))
        End Sub

        Private Sub ExitApplication(ByVal sender As System.Object, ByVal e As System.EventArgs)
            ' Environment.Exit ends the process at once with code 1, without raising the forms'
            ' closing events.
            Environment.Exit(1)
        End Sub

#End Region

#Region "Common Tasks"

        Private Sub ShowFatalError(ByVal s As String)
            ' Marks startup as finished and closes the splash at once, so the message box is not
            ' left behind it and a later Layout does not repeat startup.
            FinishStartup(True)

            MessageBox.Show(s, "Retry Update", MessageBoxButtons.OK, MessageBoxIcon.Error)

        End Sub
#End Region

#Region "Tab Switching"
        Public Sub TabControl1SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs)

            ' Late-bound: sender must expose SelectedIndex, otherwise the call fails at run time.
            If sender.selectedIndex = 0 Then
                Exit Sub
            End If

        End Sub

        Public Sub TabControl2SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs)
            _budgetItemData.HasChanges()
        End Sub
#End Region
    End Class
End Namespace

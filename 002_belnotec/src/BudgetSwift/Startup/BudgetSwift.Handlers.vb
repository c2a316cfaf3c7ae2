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
        _categoryFilterList.SetItemChecked(e.Index, Not (e.NewValue = CheckState.Unchecked))
        _isCheckingItem = False
        Call ChkApplyCategoryFilterCheckedChanged(Nothing, Nothing)
    End Sub
#End Region
    Public Shared ReadOnly Property CommandLineArgs() As String()
        Get
            Return _commandLineArgs
        End Get
    End Property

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
    Public ReadOnly Property Data_Path() As String
        Get
            Return System.Windows.Forms.Application.StartupPath & "\Data"
        End Get
    End Property

    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (_components Is Nothing) Then
                _components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub

    Private Sub OnFormLayout(ByVal sender As Object, ByVal e As System.Windows.Forms.LayoutEventArgs) Handles Me.Layout
        If Not _formLoaded Then
            CenterToScreen()
            FinishStartup(False)
        End If
    End Sub

    Private Sub FinishStartup(ByVal immediate As Boolean)
        _formLoaded = True
        _lastRefreshTime = DateTime.Now
        If Global.belnotec.BudgetSwift.Gui.Dialogs.SplashScreen.SplashForm IsNot Nothing Then
            Global.belnotec.BudgetSwift.Gui.Dialogs.SplashScreen.SplashForm.Owner = Me
            Global.belnotec.BudgetSwift.Gui.Dialogs.SplashScreen.CloseForm(immediate)
        End If
        Activate()
    End Sub

    Private Sub BeginBusy(ByVal sender As Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs)
        System.Windows.Forms.MessageBox.Show(CStr(CallByName(sender, StringResources.LookupString(-1892270248), CallType.Get)))
    End Sub

    Private Sub ShowHelpLink(ByVal sender As Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs)
        System.Windows.Forms.MessageBox.Show(CStr(CallByName(sender, StringResources.LookupString(-1892270248), CallType.Get)))
    End Sub

    Private Sub BtnAddBudgetItemClick(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim wizard As New BudgetItemWiz
        wizard.m_parent = Me
        Call CloseNotice()
        Call wizard.ShowDialog()
    End Sub

#Region "Report Printing"

    Public Sub BtnBudgetListReportClick(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Dim re As New SharpReportCore.SharpReportEngine
        Dim op As New ReportParameters

        Call CloseNotice()

        op.ConnectionObject = New ConnectionObject("Vistadb;DATA Source=" & Data_Path & "/Administrivia.vdb3")

        re.PreviewStandartReport(System.Windows.Forms.Application.StartupPath & StringResources.LookupString(-1892270145), op)

    End Sub

#End Region

    Public Sub BtnManageCategoriesClick(ByVal sender As Object, ByVal e As System.EventArgs)

        Dim mgrForm As New CategorySelectForm(Me)
        Call CloseNotice()

        mgrForm.Budget = Me
        Call mgrForm.ShowDialog()
        Call _categoryFilterList.DataBindings.Clear()
        _categoryFilterList.DataSource = _categories.GetTableCollection()(0)
        _categoryFilterList.DisplayMember = _categories.GetCategoryTable().DESCRColumn.ColumnName
        _categoryFilterList.ValueMember = COLNAME_CATEGORY_ID
        Call _categoryFilterList.Refresh()

        Call _controlData.Tables(0).Clear()

        Call _controlData.Tables(TBLNAME_CONTROL).BeginLoadData()
        Call _controlDataAdapter.Fill(_controlData, TBLNAME_CONTROL)
        Call _controlData.Tables(TBLNAME_CONTROL).EndLoadData()

    End Sub

    Public Sub ChkApplyCategoryFilterCheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)

        m_UpdatingTotals = True

        Dim updateload As New Loading
        updateload.Show()
        updateload.Refresh()

        If _applyCategoryFilterCheckBox.Checked Then
            _applyCategoryFilterCheckBox.BackColor = Color.Red
            _applyCategoryFilterCheckBox.ForeColor = Color.White

        Else
            _applyCategoryFilterCheckBox.BackColor = SystemColors.ControlLight
            _applyCategoryFilterCheckBox.ForeColor = SystemColors.ControlText

        End If

        If _categoryFilterList.CheckedItems.Count = 0 Then
            AppConstants.filter_TransactionListCategory = String.Empty
            _budgetItemData.GetBudgetItemTable().DefaultView.RowFilter = AppConstants.SQL_budgetitem_filter_transactionlistdata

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

        Dim strFilter As String = String.Empty
        Dim drCategory_Control As DataRow
        Dim drvCategory_Control As DataRowView
        For intCount As Integer = 0 To _categoryFilterList.CheckedItems.Count - 1
            drvCategory_Control = CType(_categoryFilterList.CheckedItems.Item(intCount), DataRowView)
            drCategory_Control = drvCategory_Control.Row
            strFilter = strFilter & drCategory_Control.Item(_categoryFilterList.ValueMember).ToString & Comma
        Next
        strFilter = Mid(strFilter, 1, Len(strFilter) - 1)

        Dim strInFilter As String = String.Empty
        Call _controlData.Clear()

        Call _controlData.Tables(TBLNAME_CONTROL).BeginLoadData()
        Call _controlDataAdapter.Fill(_controlData, TBLNAME_CONTROL)
        Call _controlData.Tables(TBLNAME_CONTROL).EndLoadData()
        _controlData.Tables(TBLNAME_CONTROL).DefaultView.RowFilter = COLNAME_CATEGORY_ID & " IN(" & strFilter & ")"


        Dim drCategory_Control1 As DataRow
        Dim drvCategory_Control1 As DataRowView
        For Each drvCategory_Control1 In _controlData.Tables(TBLNAME_CONTROL).DefaultView
            drCategory_Control1 = drvCategory_Control1.Row
            strInFilter += drCategory_Control1.Item(COLNAME_CONTROL_ID) & Comma
        Next

        If strInFilter = String.Empty Then

            strInFilter = "NULL"
        Else
            strInFilter = Mid(strInFilter, 1, Len(strInFilter) - 1)

        End If
        _controlData.Tables(TBLNAME_CONTROL).DefaultView.RowFilter = String.Empty
        AppConstants.filter_TransactionListCategory = COLNAME_CONTROL_ID & " IN(" & strInFilter & ")"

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

    Public Sub TxtNotesTextChanged(ByVal sender As Object, ByVal e As EventArgs)
        If _notesTextBox.Text <> _userSettings.GetUserSpecificTable().DefaultView.ToTable().Rows(0).Item(StringResources.LookupString(-1892277308)) Then
            _btnSaveNotes.Enabled = True
            _btnSaveNotes.Pulse = True
        Else
            _btnSaveNotes.Pulse = False
            _btnSaveNotes.Enabled = False
        End If
    End Sub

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

    Public Sub BtnPrintItemsClick(ByVal sender As Object, ByVal e As EventArgs)
        Try
            Call CloseNotice()

            _budgetDataSet.Clear()
            Call _allDataAdapter.Fill(_budgetDataSet.Tables(0))




            _budgetDataSet.Tables(0).DefaultView.RowFilter = AppConstants.filter_TransactionListCategory
            _budgetDataSet.Tables(0).DefaultView.Sort = COLNAME_SERVICEDATE & SPACE & "ASC"

            If _budgetDataSet.Tables(0).DefaultView.Count = 0 Then
                Call System.Windows.Forms.MessageBox.Show("There is no data to display in this report")
                Return
            End If

            Dim re As New SharpReportEngine

            Dim dtOrderedReportData As DataTable = _budgetDataSet.Tables(0).DefaultView.ToTable

            AddHandler re.SectionRendering, AddressOf OnSectionRender

            re.PreviewPushDataReport(System.Windows.Forms.Application.StartupPath & StringResources.LookupString(-1892272034), dtOrderedReportData)


        Catch ex As Exception

            Call System.Windows.Forms.MessageBox.Show(ex.Message)


        End Try

    End Sub

    Friend Sub OnSectionRender(ByVal sender As Object, ByVal e As SharpReportCore.SectionRenderEventArgs)

        Select Case e.CurrentSection

            Case SharpReportCore.GlobalEnums.enmSection.ReportHeader

                Console.WriteLine("pageheader ok")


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

    Public Sub BudgetSwiftResize(ByVal sender As Object, ByVal e As System.EventArgs)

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

    Public Sub btnSaveNotesClick(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim cmd As New VistaDBCommand
        cmd.Connection = DbConnection
        cmd.CommandText = StringResources.LookupString(-1892271697) & Replace(_notesTextBox.Text, StringResources.LookupString(-1892271737), StringResources.LookupString(-1892271713)) & StringResources.LookupString(-1892271722) & m_userid
        If DbConnection.State <> ConnectionState.Open Then
            DbConnection.Open()
        End If
        cmd.ExecuteNonQuery()
        cmd.Dispose()
        _btnSaveNotes.Enabled = False
    End Sub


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

    Private Sub BuildItemGridColumns()

        Call BudgetItemGrid.Columns.Clear()

        Dim dgTransactionViewColumn2 As DataGridViewTextBoxColumn = New DataGridViewTextBoxColumn
        dgTransactionViewColumn2.HeaderText = "Transaction"
        dgTransactionViewColumn2.ToolTipText = dataentrytip_transactionname
        dgTransactionViewColumn2.DataPropertyName = COLNAME_TRANSACTION_NAME
        dgTransactionViewColumn2.Frozen = True
        dgTransactionViewColumn2.Width = 120
        dgTransactionViewColumn2.MaxInputLength = 50
        dgTransactionViewColumn2.Name = COLNAME_TRANSACTION_NAME
        Call BudgetItemGrid.Columns.Add(dgTransactionViewColumn2)


        Dim dgTransactionViewColumn1 As DataGridViewCheckBoxColumn = New DataGridViewCheckBoxColumn
        dgTransactionViewColumn1.HeaderText = "Annual"
        dgTransactionViewColumn1.ToolTipText = dataentrytip_annual
        dgTransactionViewColumn1.DataPropertyName = COLNAME_ANNUAL
        dgTransactionViewColumn1.DefaultCellStyle.NullValue = False
        dgTransactionViewColumn1.DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
        dgTransactionViewColumn1.Width = 45
        dgTransactionViewColumn1.Name = COLNAME_ANNUAL
        Call BudgetItemGrid.Columns.Add(dgTransactionViewColumn1)

        Dim dgTransactionViewColumn0 As DataGridViewCheckBoxColumn = New DataGridViewCheckBoxColumn
        dgTransactionViewColumn0.HeaderText = "Active"
        dgTransactionViewColumn0.ToolTipText = dataentrytip_active
        dgTransactionViewColumn0.DataPropertyName = COLNAME_ACTIVITYCODE
        dgTransactionViewColumn0.DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
        dgTransactionViewColumn0.Width = 48
        dgTransactionViewColumn0.Name = COLNAME_ACTIVITYCODE
        Call BudgetItemGrid.Columns.Add(dgTransactionViewColumn0)


        Dim dgTransactionViewColumn8 As DataGridViewTextBoxColumn = New DataGridViewTextBoxColumn
        dgTransactionViewColumn8.HeaderText = "Target"
        dgTransactionViewColumn8.ToolTipText = dataentrytip_initialcost
        dgTransactionViewColumn8.DataPropertyName = COLNAME_INITIAL_COST
        dgTransactionViewColumn8.DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
        dgTransactionViewColumn8.DefaultCellStyle.Format = StringResources.LookupString(-1892271351)
        dgTransactionViewColumn8.Width = 106
        dgTransactionViewColumn8.Name = COLHEADER_ACTUALCOST
        Call BudgetItemGrid.Columns.Add(dgTransactionViewColumn8)

        Dim dgTransactionViewColumn4 As DataGridViewTextBoxColumn = New DataGridViewTextBoxColumn
        dgTransactionViewColumn4.HeaderText = "Actual"
        dgTransactionViewColumn4.ToolTipText = dataentrytip_totalcurrentvalue
        dgTransactionViewColumn4.DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
        dgTransactionViewColumn4.DefaultCellStyle.Format = StringResources.LookupString(-1892271351)
        dgTransactionViewColumn4.ReadOnly = True
        dgTransactionViewColumn4.DataPropertyName = StringResources.LookupString(-1892276590)
        dgTransactionViewColumn4.Width = 134
        dgTransactionViewColumn4.DefaultCellStyle.ForeColor = Color.Red
        dgTransactionViewColumn4.Name = StringResources.LookupString(-1892271143)
        Call BudgetItemGrid.Columns.Add(dgTransactionViewColumn4)

        Dim dgTransactionViewColumn9 As DataGridViewTextBoxColumn = New DataGridViewTextBoxColumn
        dgTransactionViewColumn9.HeaderText = COLNAME_COST_VARIANCE
        dgTransactionViewColumn9.ToolTipText = "The difference between the budget target and actual costs"
        dgTransactionViewColumn9.DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
        dgTransactionViewColumn9.DefaultCellStyle.Format = StringResources.LookupString(-1892271351)
        dgTransactionViewColumn9.ReadOnly = True
        dgTransactionViewColumn9.DataPropertyName = StringResources.LookupString(-1892276593)
        dgTransactionViewColumn9.Width = 106
        dgTransactionViewColumn9.DefaultCellStyle.ForeColor = Color.Red
        dgTransactionViewColumn9.Name = StringResources.LookupString(-1892273026)
        Call BudgetItemGrid.Columns.Add(dgTransactionViewColumn9)



        Dim dgTransactionViewColumn6 As DataGridViewTextBoxColumn = New DataGridViewTextBoxColumn
        dgTransactionViewColumn6.HeaderText = StringResources.LookupString(-1892273085)
        dgTransactionViewColumn6.ToolTipText = dataentrytip_paymentmethod
        dgTransactionViewColumn6.DataPropertyName = StringResources.LookupString(-1892276642)

        dgTransactionViewColumn6.Width = 140
        dgTransactionViewColumn6.Name = StringResources.LookupString(-1892276642)
        Call BudgetItemGrid.Columns.Add(dgTransactionViewColumn6)


        Dim dgTransactionViewColumn3 As DataGridViewComboBoxColumn = New DataGridViewComboBoxColumn
        dgTransactionViewColumn3.HeaderText = "Category"
        dgTransactionViewColumn3.ToolTipText = dataentrytip_category

        dgTransactionViewColumn3.Resizable = DataGridViewTriState.True
        dgTransactionViewColumn3.SortMode = DataGridViewColumnSortMode.Automatic

        dgTransactionViewColumn3.DataPropertyName = StringResources.LookupString(-1892274519)

        dgTransactionViewColumn3.DataSource = Me._periodTypeData
        dgTransactionViewColumn3.DisplayMember = TBLFIELD_PERIOD_TYPE_NAME
        dgTransactionViewColumn3.ValueMember = StringResources.LookupString(-1892273023)
        dgTransactionViewColumn3.Width = 120
        dgTransactionViewColumn3.Name = StringResources.LookupString(-1892270634)
        Call BudgetItemGrid.Columns.Add(dgTransactionViewColumn3)


        Dim dgTransactionViewColumn7 As DataGridViewTextBoxColumn = New DataGridViewTextBoxColumn

        dgTransactionViewColumn7.HeaderText = "Service Date (d)"

        dgTransactionViewColumn7.DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
        dgTransactionViewColumn7.ToolTipText = dataentrytip_todostartfinish
        dgTransactionViewColumn7.DataPropertyName = COLNAME_SERVICEDATE
        dgTransactionViewColumn7.Width = 100
        dgTransactionViewColumn7.Name = COLNAME_SERVICEDATE
        Call BudgetItemGrid.Columns.Add(dgTransactionViewColumn7)

        Dim dgTransactionViewColumn5 As CalendarColumn = New CalendarColumn

        dgTransactionViewColumn5.HeaderText = "Due Date"
        dgTransactionViewColumn5.ToolTipText = dataentrytip_duedate
        dgTransactionViewColumn5.DataPropertyName = StringResources.LookupString(-1892274460)
        dgTransactionViewColumn5.Width = 130
        dgTransactionViewColumn5.Name = StringResources.LookupString(-1892270358)
        Call BudgetItemGrid.Columns.Add(dgTransactionViewColumn5)

    End Sub

#End Region

End Class
End Namespace

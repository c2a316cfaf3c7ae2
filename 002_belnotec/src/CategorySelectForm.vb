Partial Public NotInheritable Class CategorySelectForm

    Public Budget As belnotec.BudgetSwift.Startup.BudgetSwift

    Private m_dsBudgetItem As System.Data.DataSet = Nothing
    Private m_dsCategory As System.Data.DataSet = Nothing
    Private m_dsControl As System.Data.DataSet = Nothing
    Private m_MessageDialog As MessageDialog
    Private m_BudgetItemSelect As String = String.Empty
    Private m_Loading As Boolean = True

    Public Sub New(ByRef budgetForm As belnotec.BudgetSwift.Startup.BudgetSwift)
        MyBase.New()
        ' This call is required by the Windows Form Designer.
        InitializeComponent()

        Me.Budget = budgetForm
        ' The owning form's flag is raised before its adapters fill this form's copies.
        Me.Budget.m_UpdatingTotals = True
        Me.m_BudgetItemSelect = Me.Budget.pDaBudgetItem.SelectCommand.CommandText

        ' Clone copies only the schema, so the fill below loads rows without touching the owner's
        ' dataset.
        Me.m_dsControl = Me.Budget.pDsControl1.Clone()
        Me.m_dsControl.Tables(0).DefaultView.RowFilter = String.Empty
        ' BeginLoadData suspends notifications, index upkeep and constraints during the fill.
        ' EndLoadData restores them and checks constraints.
        Me.m_dsControl.Tables(0).BeginLoadData()
        Me.Budget.pDaControl.Fill(Me.m_dsControl.Tables(0))
        Me.m_dsControl.Tables(0).EndLoadData()

        Me.m_dsBudgetItem = Me.Budget.pDsBudgetItem1.Clone()
        Me.m_dsBudgetItem.Clear()
        Me.m_dsBudgetItem.Tables(0).DefaultView.RowFilter = String.Empty
        Me.m_dsBudgetItem.Tables(0).BeginLoadData()
        Me.Budget.pDaBudgetItem.Fill(Me.m_dsBudgetItem.Tables(0))
        Me.m_dsBudgetItem.Tables(0).EndLoadData()
        ' Rows are limited to the current user by filtering the view, not the query, so the table
        ' still holds every fetched row.
        Me.m_dsBudgetItem.Tables(0).DefaultView.RowFilter = StringResources.LookupString(-1892274577) & CStr(Me.Budget.m_userid) & StringResources.LookupString(-1892278922)

        Me.lstOutputField.DataSource = Me.m_dsControl.Tables(0).DefaultView
        Me.lstOutputField.DisplayMember = StringResources.LookupString(-1892278161)
        Me.lstOutputField.ValueMember = StringResources.LookupString(-1892284716)

        Me.m_dsCategory = Me.Budget.pDsCategoryManage1.Clone()
        Me.m_dsCategory.Tables(0).DefaultView.RowFilter = StringResources.LookupString(-1892274577) & CStr(Me.Budget.m_userid)

        Me.LoadCategories()
        Me.RefreshCategories(Nothing, Nothing)

        AddHandler Me._okButton.Click, AddressOf OkButton_Click
    End Sub

End Class

Public Class PieChart
    Public m_Parent As belnotec.BudgetSwift.Startup.BudgetSwift
    Private m_ZoomMgr As RadialChart
    Private m_dsBudgetItemTemp As DataSet = Nothing
    Private m_strSQL As String = String.Empty

    Public Sub New()
        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call

        'Set Some Data Vars

        m_ZoomMgr = New RadialChart
        m_Parent.m_UpdatingTotals = True

        Me.m_strSQL = m_Parent.pDaBudgetItem.SelectCommand.CommandText
        ' Fill Table With Just Budget Item Data and Not Transactions
        Me.m_dsBudgetItemTemp = m_Parent.pDsBudgetItem1.Clone
        Me.m_dsBudgetItemTemp.Tables(0).DefaultView.RowFilter = String.Empty
        ' Constraint checks and index upkeep pause until EndLoadData, which rechecks them and
        ' throws if any row breaks one.
        Me.m_dsBudgetItemTemp.Tables(0).BeginLoadData()
        m_Parent.pDaBudgetItem.Fill(Me.m_dsBudgetItemTemp.Tables(0))
        Me.m_dsBudgetItemTemp.Tables(0).EndLoadData()
        'Set up Filters
        Me.m_dsBudgetItemTemp.Tables(0).DefaultView.RowFilter = "BudgetItemType <> -1 AND BudgetUserID = " & m_Parent.m_userid & ""

    End Sub

    Private Sub m_UpdatePieChart(ByVal strSQL As String)
        Me.m_ZoomMgr.Reset()
    End Sub

End Class

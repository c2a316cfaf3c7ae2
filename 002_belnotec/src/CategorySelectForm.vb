' Lets the user put budget items into categories. Picking a category filters the control rows to
' that category and selects the budget items that are in it. Changing that selection writes
' Category on this form's own budget item rows, and OK saves them through the owner's budget item
' adapter. The constructor raises the owner's m_UpdatingTotals flag and OnFormClosed lowers it, so
' the flag stays up for as long as the form is open.
Partial Public NotInheritable Class CategorySelectForm

    Public Budget As belnotec.BudgetSwift.Startup.BudgetSwift

    Private m_dsBudgetItem As System.Data.DataSet = Nothing
    Private m_dsCategory As System.Data.DataSet = Nothing
    Private m_dsControl As System.Data.DataSet = Nothing
    Private m_Callout As Callout
    ''' <summary>
    ''' Keeps the owner's budget item select text as it stood when the form opened.
    ''' </summary>
    Private m_BudgetItemSelect As String = String.Empty
    ''' <summary>
    ''' Starts True, so selection events fired while the form is built change no row; only
    ''' RefreshCategories lowers it, so with no category selected the budget item list never writes.
    ''' </summary>
    Private m_Loading As Boolean = True

    Public Sub New(ByRef budgetForm As belnotec.BudgetSwift.Startup.BudgetSwift)
        MyBase.New()
        ' This call is required by the Windows Form Designer.
        InitializeComponent()

        Me.Budget = budgetForm
        ' Raised for the form's whole life; OnFormClosed is the only place that lowers it again.
        Me.Budget.m_UpdatingTotals = True
        Me.m_BudgetItemSelect = Me.Budget.pDaBudgetItem.SelectCommand.CommandText

        ' Clone copies only the schema, so the fill goes into a private table and pDsControl1
        ' keeps its rows and its filter.
        Me.m_dsControl = Me.Budget.pDsControl1.Clone()
        Me.m_dsControl.Tables(0).DefaultView.RowFilter = String.Empty
        Me.m_dsControl.Tables(0).BeginLoadData()
        Me.Budget.pDaControl.Fill(Me.m_dsControl.Tables(0))
        Me.m_dsControl.Tables(0).EndLoadData()

        Me.m_dsBudgetItem = Me.Budget.pDsBudgetItem1.Clone()
        Me.m_dsBudgetItem.Clear()
        Me.m_dsBudgetItem.Tables(0).DefaultView.RowFilter = String.Empty
        Me.m_dsBudgetItem.Tables(0).BeginLoadData()
        Me.Budget.pDaBudgetItem.Fill(Me.m_dsBudgetItem.Tables(0))
        Me.m_dsBudgetItem.Tables(0).EndLoadData()
        ' The filter is set after the fill, and LoadCategories walks this view, so only the
        ' current user's rows reach the budget item list.
        Me.m_dsBudgetItem.Tables(0).DefaultView.RowFilter = StringResources.LookupString(-1892274577) & CStr(Me.Budget.m_userid) & StringResources.LookupString(-1892278922)

        Me.lstCategoryItems.DataSource = Me.m_dsControl.Tables(0).DefaultView
        Me.lstCategoryItems.DisplayMember = StringResources.LookupString(-1892278161)
        Me.lstCategoryItems.ValueMember = StringResources.LookupString(-1892284716)

        Me.m_dsCategory = Me.Budget.pDsCategoryManage1.Clone()
        Me.m_dsCategory.Tables(0).DefaultView.RowFilter = StringResources.LookupString(-1892274577) & CStr(Me.Budget.m_userid)

        ' LoadCategories must run first: it binds the category list and wires the handlers that
        ' RefreshCategories and later selections rely on.
        Me.LoadCategories()
        Me.RefreshCategories(Nothing, Nothing)

        AddHandler Me._okButton.Click, AddressOf OkButton_Click
    End Sub

    ' Fills the user's categories through the owner's category adapter and binds both lists; the
    ' category list shows the same column as the category items list.
    Private Sub LoadCategories()
        Me.m_dsCategory.Tables(0).BeginLoadData()
        Me.Budget.pDaCategoryManage.Fill(Me.m_dsCategory.Tables(0))
        Me.m_dsCategory.Tables(0).EndLoadData()
        Me.lstCategories.DataSource = Me.m_dsCategory.Tables(0).DefaultView
        ' Both lists show the column named by the category items list, so that name must exist in
        ' both tables.
        Me.lstCategories.DisplayMember = Me.lstCategoryItems.DisplayMember
        Me.lstCategories.ValueMember = Utilities.COLNAME_CATEGORY_ID
        ' The budget items are added unbound, so selecting several does not move a binding position.
        For Each item As DataRowView In Me.m_dsBudgetItem.Tables(0).DefaultView
            Me.lstBudgetItems.Items.Add(item)
        Next
        Me.lstBudgetItems.DisplayMember = CType(Me.m_dsBudgetItem, dsBudgetItem).GetBudgetItemTable().ShortDescriptionColumn.ColumnName
        AddHandler Me.lstCategories.SelectedIndexChanged, AddressOf RefreshCategories
        AddHandler Me.lstBudgetItems.SelectedIndexChanged, AddressOf BudgetItemSelectionChanged
    End Sub

    ' Shows the selected category's control rows and selects the budget items that belong to it.
    Private Sub RefreshCategories(ByVal sender As Object, ByVal e As EventArgs)
        ' An empty category list stops here, leaving m_Loading as it was.
        If Me.lstCategories.SelectedValue Is Nothing Then Return
        Me.m_Loading = True
        Dim categoryId As Integer = CInt(Me.lstCategories.SelectedValue)
        ' With category 7 selected, the filter reads "<category id column> = 7", and the category
        ' items list shows only those rows.
        Me.m_dsControl.Tables(0).DefaultView.RowFilter = Utilities.COLNAME_CATEGORY_ID & " = " & categoryId
        For i As Integer = 0 To Me.lstBudgetItems.Items.Count - 1
            Dim item As dsBudgetItem.BudgetItemRow = CType(CType(Me.lstBudgetItems.Items(i), DataRowView).Row, dsBudgetItem.BudgetItemRow)
            ' Each SetSelected raises SelectedIndexChanged; m_Loading makes
            ' BudgetItemSelectionChanged return, so this selection is not written back to the
            ' rows.
            Me.lstBudgetItems.SetSelected(i, Not item.IsCategoryNull() AndAlso item.Category = categoryId)
        Next
        Me.m_Loading = False
    End Sub

    ' A selected budget item is put in the selected category; one taken out of the selection loses it.
    Private Sub BudgetItemSelectionChanged(ByVal sender As Object, ByVal e As EventArgs)
        If Me.m_Loading Then Return
        Dim categoryId As Integer = CInt(Me.lstCategories.SelectedValue)
        For i As Integer = 0 To Me.lstBudgetItems.Items.Count - 1
            Dim item As dsBudgetItem.BudgetItemRow = CType(CType(Me.lstBudgetItems.Items(i), DataRowView).Row, dsBudgetItem.BudgetItemRow)
            If Me.lstBudgetItems.GetSelected(i) Then
                ' Selecting an item that sits in another category, for example 3 while 7 is
                ' selected, moves it to 7; an item already in 7 is not written again.
                If item.IsCategoryNull() OrElse item.Category <> categoryId Then item.Category = categoryId
            ElseIf Not item.IsCategoryNull() AndAlso item.Category = categoryId Then
                item.SetCategoryNull()
            End If
        Next
    End Sub

    Private Sub SelectAllClick(ByVal sender As Object, ByVal e As EventArgs) Handles btnSelectAll.Click, btnDeSelectAll.Click
        For i As Integer = 0 To Me.lstBudgetItems.Items.Count - 1
            ' Every SetSelected fires BudgetItemSelectionChanged, so Deselect All clears the
            ' category of each item that is in the selected one.
            Me.lstBudgetItems.SetSelected(i, sender Is Me.btnSelectAll)
        Next
    End Sub

    ' Saves the changed budget items through the owner's budget item adapter.
    Private Sub OkButton_Click(ByVal sender As Object, ByVal e As EventArgs)
        ' Only the form's own dataset is sent; the owner's budget item dataset is not touched
        ' here.
        Me.Budget.UpdateTransactionRow(Me.Budget.pDaBudgetItem, Me.m_dsBudgetItem, Me.m_dsBudgetItem.Tables(0).TableName)
        Me.Close()
    End Sub

    ' Lowers the owner's flag that the constructor raised.
    Protected Overrides Sub OnFormClosed(ByVal e As FormClosedEventArgs)
        ' This runs on every close, with or without OK; changes that OK did not save stay only in
        ' this form's copy.
        Me.Budget.m_UpdatingTotals = False
        MyBase.OnFormClosed(e)
    End Sub

End Class

Public NotInheritable Class AppConstants
    Public Shared DefaultText As String = String.Empty
    ''' <summary>
    ''' The active-items part of the budget items' row filter; empty while inactive items are shown.
    ''' Its first value is resolved once per process, when the class is first used.
    ''' </summary>
    Public Shared filter_TransactionListActive As String = StringResources.LookupString(-1892271675)
    Private Shared m_LastText As String = String.Empty
    ''' <summary>
    ''' The category part of the budget items' row filter; empty when no category filter applies.
    ''' </summary>
    Public Shared filter_TransactionListCategory As String = String.Empty
    ''' <summary>
    ''' The budget items' row filter: the category filter and the active-items filter, joined with
    ''' AND where both are set.
    ''' </summary>
    Public Shared ReadOnly Property SQL_budgetitem_filter_transactionlistdata() As String
        Get
            If filter_TransactionListCategory <> String.Empty And filter_TransactionListActive <> String.Empty Then
                Return filter_TransactionListCategory & " AND " & filter_TransactionListActive
            End If
            Return filter_TransactionListCategory & filter_TransactionListActive
        End Get
    End Property
End Class

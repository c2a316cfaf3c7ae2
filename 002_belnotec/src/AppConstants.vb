Public NotInheritable Class AppConstants
    Public Shared DefaultText As String = String.Empty
    ''' <summary>
    ''' This is resolved once per process, when the class is first used.
    ''' </summary>
    Public Shared FallbackText As String = StringResources.LookupString(-1892271675)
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
            If filter_TransactionListCategory <> String.Empty And FallbackText <> String.Empty Then
                Return filter_TransactionListCategory & " AND " & FallbackText
            End If
            Return filter_TransactionListCategory & FallbackText
        End Get
    End Property
End Class

Partial Class dsBudgetItem
End Class

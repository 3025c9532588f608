Partial Class gblBudget
    Partial Class gblBudgetDtlPrintDataTable

    End Class

End Class

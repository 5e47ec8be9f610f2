''' <summary>
''' Groups one activity, client, expense, project, employee and company structure in one
''' assembly-visible object.
''' </summary>
Friend Class clsCL 
    Friend Activity As strucActivity 
    Friend Client As strucClient 
    Friend Expense As strucExpense 
    Friend Project As strucProject 
    Friend Employee As strucEmployee 
    Friend Company As strucCompany 
End Class 

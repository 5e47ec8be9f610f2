' The wizard's data holders that clsCL's fields are typed with: the key and name fields of each entity.
Friend Structure strucActivity
    Friend ActivityID As String
    Friend ActivityDescription As String
End Structure

Friend Structure strucClient
    Friend ClientID As String
    Friend ClientCompany As String
End Structure

Friend Structure strucExpense
    Friend ExpID As String
    Friend ExpDescription As String
End Structure

Friend Structure strucProject
    Friend ProjectID As String
    Friend ProjectName As String
End Structure

Friend Structure strucEmployee
    Friend EmployeeID As String
    Friend EmpLName As String
    Friend EmpFName As String
End Structure

Friend Structure strucCompany
    Friend CoName As String
End Structure

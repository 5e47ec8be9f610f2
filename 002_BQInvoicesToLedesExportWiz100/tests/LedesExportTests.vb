Imports System.Data.OleDb
Imports System.IO
Imports System.Text.RegularExpressions
Imports Xunit
Imports BQInvoicesToLedesExportWiz100

''' <summary>
''' LEDES 1998B lines written by ccLEDES from an invoice's rows in a database made from the schema.
''' </summary>
Public Class LedesExportTests
    Implements IDisposable

    Private ReadOnly dir As String = Path.Combine(Path.GetTempPath(), "bqledes" & Guid.NewGuid().ToString("N"))
    Private ReadOnly connect As String

    Public Sub New()
        Directory.CreateDirectory(dir)
        Dim db As String = Path.Combine(dir, "ledes.mdb")
        File.Create(db).Close()
        connect = "Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & db
        Dim schema As String = File.ReadAllText(Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "BillQuick.sql"))
        For Each sStatement As String In Regex.Split(schema, ";\s*$", RegexOptions.Multiline)
            If sStatement.Trim <> "" Then Run(sStatement)
        Next
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        Directory.Delete(dir, True)
    End Sub

    Private Sub Run(ByVal sql As String, ByVal ParamArray values As Object())
        Using cn As New OleDbConnection(connect), cmd As New OleDbCommand(sql, cn)
            For Each v As Object In values
                cmd.Parameters.AddWithValue("p" & cmd.Parameters.Count, v)
            Next
            cn.Open()
            cmd.ExecuteNonQuery()
        End Using
    End Sub

    <Fact>
    Public Sub TimeEntriesOfAnInvoice_BecomeFeeLinesWithMainTax()
        Dim transID As Guid = Guid.NewGuid()
        Run("INSERT INTO Employee (EmployeeID, EmpFName, EmpLName, EmpTitle) VALUES ('E1', 'John', 'Smith', 'Partner')")
        Run("INSERT INTO Project (ProjectID, METNoItemTax, MSTNoItemTax) VALUES ('P1', 0, 0)")
        Run("INSERT INTO TransactionTable (TransactionID, ServiceAmt, ServiceTaxAmt, MainServiceTaxAmt) VALUES (?, 600, 0, 30)", transID)
        Run("INSERT INTO TimeEntry (TEID, TransactionID, ProjectID, EmployeeID, ActivityID, TEDescription, TEHours, TEBillRate, TEBill, WUD, TETax1, TETax2, TETax3, TEDate) " &
            "VALUES (?, ?, 'P1', 'E1', 'A101', 'Research', 3, 200, -1, 1, 0, 0, 0, ?)", Guid.NewGuid(), transID, New Date(2009, 1, 5))
        Dim file As String = Path.Combine(dir, "invoice.txt")
        Dim ledes As New ccLEDES(file)
        ledes.LINE_ITEM_NUMBER = "0"
        ledes.INVOICE_NUMBER = "1001"
        ledes.CLIENT_ID = "C1"
        ledes.LAW_FIRM_MATTER_ID = "P1"
        ledes.LAW_FIRM_ID = "LF"
        ledes.CLIENT_MATTER_ID = "M1"

        ledes.cp_AddTimeEntryData(transID, connect)

        Dim line As String = System.IO.File.ReadAllText(file).Trim
        Assert.EndsWith("|1|F|3|30|630|20090105|||A101|E1|Research|LF|200|John Smith|PT|M1[]", line)
    End Sub

End Class

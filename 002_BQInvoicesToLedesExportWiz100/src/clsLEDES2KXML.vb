Imports System.Data.OleDb
Imports System.Globalization
Imports System.Xml

''' <summary>
''' LEDES 2000 XML, the public e-billing format of the LEDES Oversight Committee: the firm element, and
''' for each client its invoices, their matters (projects) and the matters' fee (time entry) and
''' expense lines, from the tables the 1998B export (ccLEDES) reads. Dates are yyyyMMdd, amounts have
''' a point for decimals. SetConn and SetProvider hold for every element made after they are set.
''' </summary>
Public Class clsLEDES2KXML

    Private Shared cnLedes As OleDbConnection
    ''' <summary>
    ''' "JET" or "SQL"; the queries here are written in the part both dialects share.
    ''' </summary>
    Private Shared sProvider As String

    Public WriteOnly Property SetConn() As OleDbConnection
        Set(ByVal Value As OleDbConnection)
            cnLedes = Value
        End Set
    End Property

    Public WriteOnly Property SetProvider() As String
        Set(ByVal Value As String)
            sProvider = Value
        End Set
    End Property

    ''' <summary>
    ''' The law firm: this company's employer ID and name, and the program that wrote the file.
    ''' </summary>
    Public Class FIRM
        Inherits XmlElement

        Public Sub New(ByVal doc As XmlDocument)
            MyBase.New("", "firm", "", doc)
            Dim dt As DataTable = fp_Rows("SELECT CoEmployerID, CoName FROM Company")
            Dim drCompany As DataRow = If(dt.Rows.Count > 0, dt.Rows(0), dt.NewRow)
            fp_Add(Me, "lf_tax_id", drCompany("CoEmployerID"))
            fp_Add(Me, "lf_id", drCompany("CoEmployerID"))
            fp_Add(Me, "lf_name", drCompany("CoName"))
            fp_Add(Me, "source_app", Application.ProductName)
            fp_Add(Me, "app_version", Application.ProductVersion.Split("+"c)(0))
        End Sub
    End Class

    ''' <summary>
    ''' A client and one invoice element for each of its rows (column "Invoice": the invoice number).
    ''' </summary>
    Public Class Client
        Inherits XmlElement

        Public Sub New(ByVal doc As XmlDocument, ByVal ClientID As Object, ByVal Invoices As DataRow())
            MyBase.New("", "client", "", doc)
            Dim dt As DataTable = fp_Rows("SELECT ClientFName, ClientLName, ClientCompany FROM Client WHERE ClientID = ?", ClientID)
            Dim sName As String = ""
            If dt.Rows.Count > 0 Then
                sName = Convert.ToString(dt.Rows(0)("ClientCompany")).Trim
                If sName = "" Then sName = (dt.Rows(0)("ClientFName") & " " & dt.Rows(0)("ClientLName")).Trim
            End If
            fp_Add(Me, "cl_id", ClientID)
            fp_Add(Me, "cl_lf_id", ClientID)
            fp_Add(Me, "cl_name", sName)
            Dim dsCodes As New clsDatasetGridmapping
            For Each drInvoice As DataRow In Invoices
                AppendChild(fp_Invoice(doc, drInvoice("Invoice"), ClientID, dsCodes))
            Next
        End Sub
    End Class

    ''' <summary>
    ''' An invoice: its dates, the amount due (billed plus retainer applied) and a matter per project.
    ''' Only the invoice's final, unpaid rows count, as in the wizard's invoice list.
    ''' </summary>
    Private Shared Function fp_Invoice(ByVal doc As XmlDocument, ByVal InvoiceNum As Object, ByVal ClientID As Object, ByVal dsCodes As clsDatasetGridmapping) As XmlElement
        Const sRows As String = " FROM TransactionTable LEFT JOIN Project ON Project.ProjectID = TransactionTable.ProjectID " & _
                                "WHERE TransactionInvNum = ? AND (IsDraft = 0 OR IsDraft IS NULL) AND PayID IS NULL"
        Dim elInvoice As XmlElement = doc.CreateElement("invoice")
        Dim drTotal As DataRow = fp_Rows("SELECT Max(InvoiceDate) AS InvoiceDate, Min(TransactionInvDateFrom) AS DateFrom, Max(TransactionInvDateTo) AS DateTo, " & _
                                         "Sum(TransactionInvBillAmt) AS BillAmt, Sum(InvRetainerAmtApplied) AS Retainer, Max(ProjectName) AS ProjectName" & sRows, InvoiceNum).Rows(0)
        fp_Add(elInvoice, "inv_id", InvoiceNum)
        fp_Add(elInvoice, "inv_date", drTotal("InvoiceDate"))
        fp_Add(elInvoice, "inv_currency", "USD")
        fp_Add(elInvoice, "inv_start_date", If(IsDBNull(drTotal("DateFrom")), drTotal("InvoiceDate"), drTotal("DateFrom")))
        fp_Add(elInvoice, "inv_end_date", If(IsDBNull(drTotal("DateTo")), drTotal("InvoiceDate"), drTotal("DateTo")))
        fp_Add(elInvoice, "inv_desc", drTotal("ProjectName"))
        fp_Add(elInvoice, "inv_total_net_due", fp_Number(drTotal("BillAmt")) + fp_Number(drTotal("Retainer")))
        For Each drMatter As DataRow In fp_Rows("SELECT TransactionTable.ProjectID, Max(ProjectName) AS ProjectName" & sRows & " GROUP BY TransactionTable.ProjectID", InvoiceNum).Rows
            elInvoice.AppendChild(fp_Matter(doc, InvoiceNum, drMatter, ClientID, dsCodes))
        Next
        Return elInvoice
    End Function

    ''' <summary>
    ''' A matter (project) of the invoice with a fee line per time entry and an expense line per expense.
    ''' Billable lines total units x rate adjusted by their write-up/down (and the expense markup);
    ''' lines not billable total 0. Activity and expense codes go through the wizard's code mapping.
    ''' </summary>
    Private Shared Function fp_Matter(ByVal doc As XmlDocument, ByVal InvoiceNum As Object, ByVal drMatter As DataRow, ByVal ClientID As Object, ByVal dsCodes As clsDatasetGridmapping) As XmlElement
        Const sLines As String = " INNER JOIN TransactionTable ON TransactionTable.TransactionID = {0}.TransactionID " & _
                                 "WHERE TransactionTable.TransactionInvNum = ? AND TransactionTable.ProjectID = ? ORDER BY {1}"
        Dim elMatter As XmlElement = doc.CreateElement("matter")
        Dim bTaskCode As Boolean = (gf_GetfromReg(REGKEY, "ChkActivityCodeTaskCode") = "True")
        fp_Add(elMatter, "cl_matter_id", drMatter("ProjectID"))
        fp_Add(elMatter, "lf_matter_id", drMatter("ProjectID"))
        fp_Add(elMatter, "matter_name", drMatter("ProjectName"))
        fp_Add(elMatter, "matter_final_bill", "N")
        For Each dr As DataRow In fp_Rows("SELECT TimeEntry.* FROM TimeEntry" & String.Format(sLines, "TimeEntry", "TEDate"), InvoiceNum, drMatter("ProjectID")).Rows
            Dim elFee As XmlElement = doc.CreateElement("fee")
            Dim dBase As Double = fp_Number(dr("TEHours")) * fp_Number(dr("TEBillRate"))
            fp_Add(elFee, "charge_date", dr("TEDate"))
            fp_Add(elFee, "tk_id", dr("EmployeeID"))
            fp_Add(elFee, "charge_desc", fp_PlainText(dr("TEMemo"), dr("TEDescription")))
            fp_Add(elFee, If(bTaskCode, "acca_task", "acca_activity"), dsCodes.CustomActivityCode(dr("ActivityID"), ClientID))
            fp_Add(elFee, "charge_type", "U")
            fp_Add(elFee, "units", fp_Number(dr("TEHours")))
            fp_Add(elFee, "rate", fp_Number(dr("TEBillRate")))
            fp_Add(elFee, "base_amount", dBase)
            fp_Add(elFee, "total_amount", If(fp_Number(dr("TEBill")) = -1, dBase * fp_Number(dr("WUD")), 0.0))
            elMatter.AppendChild(elFee)
        Next
        For Each dr As DataRow In fp_Rows("SELECT ExpenseLog.* FROM ExpenseLog" & String.Format(sLines, "ExpenseLog", "ELDate"), InvoiceNum, drMatter("ProjectID")).Rows
            Dim elExpense As XmlElement = doc.CreateElement("expense")
            Dim dBase As Double = fp_Number(dr("ELUnits")) * fp_Number(dr("ELCost"))
            Dim dMarkup As Double = dBase * fp_Number(dr("ELMarkup")) / 100 * If(fp_Number(dr("WUD")) < 1, -1, 1)
            fp_Add(elExpense, "charge_date", dr("ELDate"))
            fp_Add(elExpense, "tk_id", dr("EmployeeID"))
            fp_Add(elExpense, "charge_desc", fp_PlainText(dr("ELMemo"), dr("ELDescription")))
            fp_Add(elExpense, "acca_expense", dsCodes.CustomExpenseCode(dr("ExpID"), ClientID))
            fp_Add(elExpense, "charge_type", "U")
            fp_Add(elExpense, "units", fp_Number(dr("ELUnits")))
            fp_Add(elExpense, "rate", fp_Number(dr("ELCost")))
            fp_Add(elExpense, "base_amount", dBase)
            fp_Add(elExpense, "total_amount", If(fp_Number(dr("ELBillable")) = -1, dBase + dMarkup, 0.0))
            elMatter.AppendChild(elExpense)
        Next
        Return elMatter
    End Function

    ''' <summary>
    ''' The rows of a query on the SetConn connection; Values fill its ? placeholders in order.
    ''' </summary>
    Private Shared Function fp_Rows(ByVal sSql As String, ByVal ParamArray Values As Object()) As DataTable
        Dim dt As New DataTable
        Using da As New OleDbDataAdapter(sSql, cnLedes)
            For Each oValue As Object In Values
                da.SelectCommand.Parameters.AddWithValue("p" & da.SelectCommand.Parameters.Count, oValue)
            Next
            da.Fill(dt)
        End Using
        Return dt
    End Function

    ''' <summary>
    ''' Adds &lt;Name&gt;Value&lt;/Name&gt; to Parent: a date as yyyyMMdd, a number with two decimals or
    ''' more, a null as an empty element.
    ''' </summary>
    Private Shared Sub fp_Add(ByVal Parent As XmlElement, ByVal Name As String, ByVal Value As Object)
        Dim sText As String
        If Value Is Nothing OrElse IsDBNull(Value) Then
            sText = ""
        ElseIf TypeOf Value Is Date Then
            sText = CDate(Value).ToString("yyyyMMdd", CultureInfo.InvariantCulture)
        ElseIf TypeOf Value Is Double OrElse TypeOf Value Is Decimal Then
            sText = CDbl(Value).ToString("0.00##", CultureInfo.InvariantCulture)
        Else
            sText = CStr(Value)
        End If
        Parent.AppendChild(Parent.OwnerDocument.CreateElement(Name)).InnerText = sText
    End Sub

    Private Shared Function fp_Number(ByVal Value As Object) As Double
        If IsDBNull(Value) Then Return 0
        Return CDbl(Value)
    End Function

    ''' <summary>
    ''' The plain text of an RTF memo, or Description when there is no memo.
    ''' </summary>
    Private Shared Function fp_PlainText(ByVal Memo As Object, ByVal Description As Object) As String
        If IsDBNull(Memo) Then Return Convert.ToString(Description)
        Using rtMemo As New RichTextBox
            Try
                rtMemo.Rtf = CStr(Memo)
            Catch ex As Exception
                rtMemo.Text = CStr(Memo)
            End Try
            Return rtMemo.Text
        End Using
    End Function

End Class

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
            For Each drInvoice As DataRow In Invoices
                AppendChild(fp_Invoice(doc, drInvoice("Invoice"), ClientID))
            Next
        End Sub
    End Class

    ''' <summary>
    ''' An invoice: its dates, the amount due (billed plus retainer applied) and a matter per project.
    ''' Only the invoice's final, unpaid rows count, as in the wizard's invoice list; the amount due and the
    ''' description are those the 1998B export writes (a joint invoice's description is ClientOther3 of its client).
    ''' </summary>
    Private Shared Function fp_Invoice(ByVal doc As XmlDocument, ByVal InvoiceNum As Object, ByVal ClientID As Object) As XmlElement
        Const sRows As String = " FROM TransactionTable LEFT JOIN Project ON Project.ProjectID = TransactionTable.ProjectID " & _
                                "WHERE TransactionInvNum = ? AND (IsDraft = 0 OR IsDraft IS NULL) AND PayID IS NULL"
        Dim elInvoice As XmlElement = doc.CreateElement("invoice")
        Dim drTotal As DataRow = fp_Rows("SELECT Max(InvoiceDate) AS InvoiceDate, Min(TransactionInvDateFrom) AS DateFrom, Max(TransactionInvDateTo) AS DateTo, " & _
                                         "Sum(TransactionInvBillAmt) AS BillAmt, Max(InvRetainerAmtApplied) AS Retainer, Max(ProjectName) AS ProjectName, " & _
                                         "Max(TransactionTable.ProjectID) AS ProjectID, Min(TransactionJointInv) AS JointInv" & sRows, InvoiceNum).Rows(0)
        Dim oDesc As Object = drTotal("ProjectName")
        If fp_Number(drTotal("JointInv")) <> 0 Then
            Dim dtClient As DataTable = fp_Rows("SELECT Client.ClientOther3 FROM Project INNER JOIN Client ON Project.ClientID = Client.ClientID WHERE Project.ProjectID = ?", drTotal("ProjectID"))
            oDesc = If(dtClient.Rows.Count > 0, dtClient.Rows(0)(0), "")
        End If
        fp_Add(elInvoice, "inv_id", InvoiceNum)
        fp_Add(elInvoice, "inv_date", drTotal("InvoiceDate"))
        fp_Add(elInvoice, "inv_currency", "USD")
        fp_Add(elInvoice, "inv_start_date", If(IsDBNull(drTotal("DateFrom")), drTotal("InvoiceDate"), drTotal("DateFrom")))
        fp_Add(elInvoice, "inv_end_date", If(IsDBNull(drTotal("DateTo")), drTotal("InvoiceDate"), drTotal("DateTo")))
        fp_Add(elInvoice, "inv_desc", oDesc)
        fp_Add(elInvoice, "inv_total_net_due", fp_Number(drTotal("BillAmt")) + fp_Number(drTotal("Retainer")))
        For Each drMatter As DataRow In fp_Rows("SELECT TransactionTable.ProjectID, Max(ProjectName) AS ProjectName" & sRows & " GROUP BY TransactionTable.ProjectID", InvoiceNum).Rows
            elInvoice.AppendChild(fp_Matter(doc, InvoiceNum, drMatter, ClientID, sRows))
        Next
        Return elInvoice
    End Function

    ''' <summary>
    ''' A matter (project) of the invoice: a fee line per time entry and an expense line per expense of the invoice's
    ''' transactions for the project (sRows: the invoice's rows), as the 1998B export (ccLEDES) writes them.
    ''' </summary>
    Private Shared Function fp_Matter(ByVal doc As XmlDocument, ByVal InvoiceNum As Object, ByVal drMatter As DataRow, ByVal ClientID As Object, ByVal sRows As String) As XmlElement
        Dim elMatter As XmlElement = doc.CreateElement("matter")
        fp_Add(elMatter, "cl_matter_id", drMatter("ProjectID"))
        fp_Add(elMatter, "lf_matter_id", drMatter("ProjectID"))
        fp_Add(elMatter, "matter_name", drMatter("ProjectName"))
        fp_Add(elMatter, "matter_final_bill", "N")
        Dim oLines As New LedesLines(elMatter)
        oLines.CLIENT_ID = Convert.ToString(ClientID)
        oLines.LINE_ITEM_NUMBER = "0"
        oLines.BQActivityIDAsTaskID = (gf_GetfromReg(REGKEY, "ChkActivityCodeTaskCode") = "True")
        For Each drTrans As DataRow In fp_Rows("SELECT TransactionTable.TransactionID" & sRows & " AND TransactionTable.ProjectID = ?", InvoiceNum, drMatter("ProjectID")).Rows
            oLines.cp_AddTimeEntryData(drTrans("TransactionID"), cnLedes.ConnectionString)
            oLines.cp_AddExpense(drTrans("TransactionID"), cnLedes.ConnectionString)
        Next
        Return elMatter
    End Function

    ''' <summary>
    ''' The 1998B export's line items made into the matter's fee and expense elements, so that both formats give a
    ''' line the same units, rate, codes and total (with its write-up/down, markup, item and main taxes).
    ''' </summary>
    Private Class LedesLines
        Inherits ccLEDES

        Private ReadOnly elMatter As XmlElement

        Public Sub New(ByVal Matter As XmlElement)
            MyBase.New("")
            elMatter = Matter
        End Sub

        Public Overrides Function Cf_WriteData() As Boolean
            Dim bFee As Boolean = (EXP__FEE__INV_ADJ_TYPE = "F")
            Dim elLine As XmlElement = elMatter.OwnerDocument.CreateElement(If(bFee, "fee", "expense"))
            fp_Add(elLine, "charge_date", LINE_ITEM_DATE)
            fp_Add(elLine, "tk_id", TIMEKEEPER_ID)
            fp_Add(elLine, "charge_desc", LINE_ITEM_DESCRIPTION)
            If Not bFee Then
                fp_Add(elLine, "acca_expense", LINE_ITEM_EXPENSE_CODE)
            ElseIf BQActivityIDAsTaskID Then
                fp_Add(elLine, "acca_task", LINE_ITEM_TASK_CODE)
            Else
                fp_Add(elLine, "acca_activity", LINE_ITEM_ACTIVITY_CODE)
            End If
            fp_Add(elLine, "charge_type", "U")
            fp_Add(elLine, "units", CDbl(LINE_ITEM_NUMBER_OF_UNITS))
            fp_Add(elLine, "rate", CDbl(LINE_ITEM_UNIT_COST))
            fp_Add(elLine, "base_amount", CDbl(LINE_ITEM_NUMBER_OF_UNITS) * CDbl(LINE_ITEM_UNIT_COST))
            fp_Add(elLine, "total_amount", CDbl(LINE_ITEM_TOTAL))
            elMatter.AppendChild(elLine)
            Return True
        End Function
    End Class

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

End Class

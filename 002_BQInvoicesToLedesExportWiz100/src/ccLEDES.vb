' Turns billing transaction data into pipe-delimited invoice line records and appends each one to
' a text file. The caller fills the invoice-level public fields (dates, invoice number, client and
' firm IDs, totals) and then calls the time-entry, expense, summarized or tax method for a
' transaction. Each of those methods queries the database, sets the line-level fields for each row
' and calls Cf_WriteData. Cf_WriteData truncates selected fields, lays all fields out in a fixed
' order through CreateWriter and appends the record to the path given to the constructor. The
' public fields and arBuffer are shared working state, so an instance builds one record at a time,
' and LINE_ITEM_NUMBER keeps counting across every record it writes.
#Region " Imports "
Imports System.Text
Imports System.IO
Imports BQInvoicesToLedesExportWiz100.clsDatasetGridmapping
#End Region

Public Class ccLEDES

#Region "Declares"
    ''' <summary>
    ''' The time-entry and expense methods each declare a local total that hides this field, so
    ''' their tax math never touches it.
    ''' </summary>
    Private total As Double = 0
    ''' <summary>
    ''' Invoice-level fields are set by the caller and repeated on every record, while the
    ''' line-level fields are overwritten by each cp_Add method for each row. All are strings, so
    ''' numbers assigned to them are stored in their string form and re-parsed with CDbl when used
    ''' in arithmetic.
    ''' </summary>
    Public INVOICE_DATE As String
    Public INVOICE_NUMBER As String
    Public CLIENT_ID As String
    Public LAW_FIRM_MATTER_ID As String
    Public INVOICE_TOTAL As String
    Public BILLING_START_DATE As String
    Public BILLING_END_DATE As String
    Public INVOICE_DESCRIPTION As String
    Public LINE_ITEM_NUMBER As String
    Public EXP__FEE__INV_ADJ_TYPE As String
    Public LINE_ITEM_NUMBER_OF_UNITS As String
    Public LINE_ITEM_ADJUSTMENT_AMOUNT As String
    Public LINE_ITEM_TOTAL As String
    Public LINE_ITEM_DATE As String
    Public LINE_ITEM_TASK_CODE As String
    Public LINE_ITEM_EXPENSE_CODE As String
    Public LINE_ITEM_ACTIVITY_CODE As String
    Public TIMEKEEPER_ID As String
    Public LINE_ITEM_DESCRIPTION As String
    Public LAW_FIRM_ID As String
    Public LINE_ITEM_UNIT_COST As String
    Public TIMEKEEPER_NAME As String
    Public TIMEKEEPER_CLASSIFICATION As String
    Public CLIENT_MATTER_ID As String
    ''' <summary>
    ''' Per-record output buffer; each cp_Add method replaces it with a new StringBuilder before
    ''' calling Cf_WriteData, otherwise CreateWriter would append onto the previous record.
    ''' </summary>
    Private arBuffer As StringBuilder
    ''' <summary>
    ''' Target file path; Cf_WriteData appends to it and creates the file if it does not exist.
    ''' </summary>
    Public txtFileLocation As String
    Private _dsMappingToClient As clsDatasetGridmapping          'Class With Datasets  to return TaskCodes and ExpenseCodes
    ''' <summary>
    ''' When True, the mapped activity code of a time entry is written in the task code column
    ''' instead of the activity code column.
    ''' </summary>
    Public BQActivityIDAs_TaskID As Boolean
#End Region

    ''' <summary>
    ''' Reads and writes the same field as BQActivityIDAs_TaskID.
    ''' </summary>
    Public Property BQActivityIDAsTaskID() As Boolean
        Get
            Return BQActivityIDAs_TaskID
        End Get
        Set(ByVal Value As Boolean)
            BQActivityIDAs_TaskID = Value
        End Set
    End Property
    ''' <summary>
    ''' Formats a date as the year followed by a two-digit month and a two-digit day, with no
    ''' separators; month 3 and day 7 give "0307" as the last four characters.
    ''' </summary>
    Public Function cf_PadDate(ByVal sender As Date) As String
        Dim lsMonth As String
        Dim lsyear As String = sender.Year
        Dim lsDay As String
        lsMonth = sender.Month
        lsMonth = lsMonth.PadLeft(2, "0")
        lsDay = sender.Day
        lsDay = lsDay.PadLeft(2, "0")
        Return lsyear + lsMonth + lsDay
    End Function
    ''' <summary>
    ''' Cuts a string to at most iLength characters and returns shorter strings unchanged, so a
    ''' 25-character ID with a limit of 20 keeps its first 20 characters. The argument must not be
    ''' Nothing, since its Length is read directly.
    ''' </summary>
    Public Function cf_PadDataValues(ByVal sender As String, ByVal iLength As Integer) As String
        If sender.Length > iLength Then
            sender = sender.Substring(0, iLength)
        End If
        Return sender
    End Function
    ''' <summary>
    ''' Doubles each single quote so the value can sit inside a quoted SQL literal; ab'c becomes
    ''' ab''c, and Nothing is passed back unchanged.
    ''' </summary>
    Private Function cf_SqlText(ByVal sValue As String) As String
        If sValue Is Nothing Then Return sValue
        Return sValue.Replace("'", "''")
    End Function
    ''' <summary>
    ''' Writes one summarized line whose values come mostly from the caller's grid row; the
    ''' transaction query supplies only the discount used when the row has no adjustment. The query
    ''' aggregates without GROUP BY, so it yields a single row and the loop writes one record per
    ''' call.
    ''' </summary>
    Public Sub cp_AddSumerizedData(ByVal fsTranID As Object, ByVal strConnBQ As String, ByVal ls_Datarow As DataRow)
        Dim lds As New DataTable
        Dim liLoop As Integer
        Try
            Dim lsSql As String
            lsSql = "SELECT Max(TransactionTable.EmployeeID) AS EmployeeID, Max(transactionTable.TransactionInvDateFrom) AS TransactionInvDateFrom, Sum(transactionTable.ServiceAmt) AS ServiceAmt,"
            lsSql = lsSql & "Sum(transactionTable.ServiceTaxAmt) AS ServiceTaxAmt, Max(transactionTable.TransactionInvDateTo) AS TransactionInvDateTo, Max(transactionTable.InvoiceDate) AS InvoiceDate"

            lsSql = lsSql & ",sum(TransactionTable.TransactionInvDiscount) as TransactionInvDiscount "

            ' The transaction ID is matched inside braces, so fsTranID.ToString must give the ID
            ' without braces.
            lsSql = lsSql & "FROM transactionTable where TransactionTable.TransactionID='{" & cf_SqlText(fsTranID.ToString) & "}'"

            lds = gf_genericQueryExecute(lsSql, strConnBQ)
            ' A failed query ends the method without writing anything.
            If lds Is Nothing Then Return

            For liLoop = 0 To lds.Rows.Count - 1
                arBuffer = New StringBuilder


                TIMEKEEPER_NAME = ls_Datarow.Item("TimeKeeperName")
                ' OrElse short-circuits after the DBNull test, so a null column is never compared
                ' with a string.
                If ls_Datarow.Item("TimeKeeperID") Is DBNull.Value OrElse ls_Datarow.Item("TimeKeeperID") = "" Then
                    TIMEKEEPER_ID = ""
                Else
                    TIMEKEEPER_ID = ls_Datarow.Item("TimeKeeperID")
                End If

                EXP__FEE__INV_ADJ_TYPE = ls_Datarow.Item("Category")

                ' Missing or zero units fall back to 1, so a flat amount still has a unit count; a
                ' missing or zero amount is written as 0.
                If (ls_Datarow.Item("Units") Is DBNull.Value) OrElse (ls_Datarow.Item("Units") = 0) Then
                    LINE_ITEM_NUMBER_OF_UNITS = 1
                Else
                    LINE_ITEM_NUMBER_OF_UNITS = ls_Datarow.Item("Units")
                End If

                If (ls_Datarow.Item("Amount") Is DBNull.Value) OrElse (ls_Datarow.Item("Amount") = 0) Then
                    LINE_ITEM_UNIT_COST = 0
                Else
                    LINE_ITEM_UNIT_COST = ls_Datarow.Item("Amount")
                End If


                ' The summed TransactionInvDiscount from the query is used only when the row gives
                ' no adjustment (null or 0).
                If ls_Datarow.Item("AdjustmentAmount") Is DBNull.Value OrElse (ls_Datarow.Item("AdjustmentAmount") = 0) Then
                    LINE_ITEM_ADJUSTMENT_AMOUNT = lds.Rows.Item(liLoop).Item("TransactionInvDiscount")
                Else
                    LINE_ITEM_ADJUSTMENT_AMOUNT = ls_Datarow.Item("AdjustmentAmount")
                End If

                LINE_ITEM_TOTAL = ls_Datarow.Item("TotAmount")


                ' A BillingDate value of exactly "Use Billing End Date" takes BILLING_END_DATE,
                ' which must already be set; any other value dates the line today. IIf evaluates
                ' both branches, so today's date is formatted either way.
                LINE_ITEM_DATE = IIf(ls_Datarow.Item("BillingDate") = "Use Billing End Date", BILLING_END_DATE, cf_PadDate(Now.Date))


                LINE_ITEM_ACTIVITY_CODE = ""
                If ls_Datarow.Item("TaskCode") Is DBNull.Value OrElse ls_Datarow.Item("TaskCode") = "" Then
                    LINE_ITEM_TASK_CODE = ""
                Else
                    LINE_ITEM_TASK_CODE = ls_Datarow.Item("TaskCode")
                End If
                LINE_ITEM_EXPENSE_CODE = ""
                ' An empty or null description is replaced with a fixed default text.
                If ls_Datarow.Item("Description") Is DBNull.Value OrElse ls_Datarow.Item("Description") = "" Then
                    LINE_ITEM_DESCRIPTION = "From BillQuick"
                Else
                    LINE_ITEM_DESCRIPTION = ls_Datarow.Item("Description")
                End If

                Call Cf_WriteData()
            Next

        Catch ex As Exception
            MessageBox.Show(ex.Message & vbNewLine & "(" & ex.StackTrace & ")" & vbNewLine, "Error Message from cp_AddTimeEntryData()")

        End Try
    End Sub
    ''' <summary>
    ''' Writes one tax line (type T) for the transaction's expense tax. It uses a unit count of 1, a
    ''' unit cost equal to the summed item expense tax plus the main expense tax, no adjustment, and
    ''' a total equal to the unit cost. For ExpTaxAmt 12.5 and a null MainExpenseTaxAmt, the unit
    ''' cost and the total are both 12.5.
    ''' </summary>
    Public Sub cp_AddSumerizedSalesTaxData(ByVal fsTranID As Object, ByVal strConnBQ As String, ByVal ls_Datarow As DataRow)
        Dim lds As New DataTable
        Dim liLoop As Integer
        Try
            Dim lsSql As String
            lsSql = "SELECT Max(TransactionTable.EmployeeID) AS EmployeeID, Max(transactionTable.TransactionInvDateFrom) AS TransactionInvDateFrom, Sum(transactionTable.ExpAmt) AS ExpenseAmt,"
            lsSql = lsSql & "Sum(transactionTable.ExpTaxAmt) AS ExpTaxAmt, max(transactionTable.MainExpenseTaxAmt) as MainExpenseTaxAmt,"
            lsSql = lsSql & "Max(transactionTable.TransactionInvDateTo) AS TransactionInvDateTo, Max(transactionTable.InvoiceDate) AS InvoiceDate"

            lsSql = lsSql & " FROM transactionTable where TransactionTable.TransactionID='{" & cf_SqlText(fsTranID.ToString) & "}'"

            lds = gf_genericQueryExecute(lsSql, strConnBQ)
            If lds Is Nothing Then Return
            For liLoop = 0 To lds.Rows.Count - 1
                arBuffer = New StringBuilder


                TIMEKEEPER_NAME = ls_Datarow.Item("TimeKeeperName")
                If ls_Datarow.Item("TimeKeeperID") Is DBNull.Value OrElse ls_Datarow.Item("TimeKeeperID") = "" Then
                    ' Without a timekeeper on the grid row, the highest EmployeeID on the
                    ' transaction is used.
                    TIMEKEEPER_ID = lds.Rows.Item(liLoop).Item("EmployeeID")
                Else
                    TIMEKEEPER_ID = ls_Datarow.Item("TimeKeeperID")
                End If

                EXP__FEE__INV_ADJ_TYPE = "T"

                LINE_ITEM_NUMBER_OF_UNITS = 1

                ' IIFdbl turns nulls into 0, so a missing tax column does not break the sum.
                LINE_ITEM_UNIT_COST = IIFdbl(lds.Rows.Item(liLoop).Item("ExpTaxAmt")) + IIFdbl(lds.Rows.Item(liLoop).Item("MainExpenseTaxAmt"))

                LINE_ITEM_ADJUSTMENT_AMOUNT = 0

                LINE_ITEM_TOTAL = Convert.ToDouble(LINE_ITEM_UNIT_COST) + Convert.ToDouble(LINE_ITEM_ADJUSTMENT_AMOUNT)


                LINE_ITEM_DATE = IIf(ls_Datarow.Item("BillingDate") = "Use Billing End Date", BILLING_END_DATE, cf_PadDate(Now.Date))


                LINE_ITEM_ACTIVITY_CODE = ""
                If ls_Datarow.Item("TaskCode") Is DBNull.Value OrElse ls_Datarow.Item("TaskCode") = "" Then
                    LINE_ITEM_TASK_CODE = ""
                Else
                    LINE_ITEM_TASK_CODE = ls_Datarow.Item("TaskCode")
                End If
                LINE_ITEM_EXPENSE_CODE = ""
                LINE_ITEM_DESCRIPTION = "Tax"
                Call Cf_WriteData()
            Next

        Catch ex As Exception
            MessageBox.Show(ex.Message & vbNewLine & "(" & ex.StackTrace & ")" & vbNewLine, "Error Message from cp_AddExpenseData()")

        End Try
    End Sub


    ''' <summary>
    ''' Returns 0 for DBNull or Nothing; any other value is converted to Double implicitly, so a
    ''' non-numeric value raises a conversion error.
    ''' </summary>
    Function IIFdbl(ByVal sObject As Object) As Double
        If sObject Is DBNull.Value OrElse sObject Is Nothing Then
            Return 0.0
        Else
            Return sObject
        End If
    End Function

    ''' <summary>
    ''' Writes one fee line (type F) for each time entry linked to the transaction, using hours as
    ''' units and the bill rate as unit cost. The write-up/down, the item taxes and the main service
    ''' tax all go into the adjustment, and the line total is rate times hours plus that adjustment.
    ''' </summary>
    Public Sub cp_AddTimeEntryData(ByVal fsTranID As Object, ByVal strConnBQ As String)
        Dim sEmployeeNameConcate As String
        Dim lds As New DataTable
        Dim liLoop As Integer
        Dim ls_separater As String
        Dim sSQL As String
        Dim bMSTExcludeItemTax As Boolean
        Dim total As Double
        Dim wudSign As Double
        Dim linetot, otheramt, MainTax As Double
        Try
            ' Name order comes from the TKFNAme registry value: a missing value or "False" gives
            ' first name then last name, and anything else puts the last name first. The separator
            ' comes from txtSeperator, and a missing or blank one becomes a single space.
            Dim lbEmpName As Boolean = (gf_GetfromReg(REGKEY, "TKFNAme") Is Nothing)
            sEmployeeNameConcate = IIf(lbEmpName Or gf_GetfromReg(REGKEY, "TKFNAme") = "False", "False", "True")
            ls_separater = gf_GetfromReg(REGKEY, "txtSeperator")
            If ls_separater Is Nothing Then ls_separater = " "
            If ls_separater.Trim = "" Then
                ls_separater = " "
            End If

            sSQL = "select TimeEntry.pROJECTid,TimeEntry.TEMemo, TimeEntry.TEHours, TimeEntry.TEDate, " &
                "TimeEntry.ActivityID, TimeEntry.TEDescription, TimeEntry.TEBillRate, TimeEntry.WUD, " &
                "TimeEntry.TEBill, TimeEntry.TETax1, TimeEntry.TETax2, TimeEntry.TETax3, " &
                "TimeEntry.EmployeeID, Employee.EmpFName, Employee.EmpMI, Employee.EmpLName " &
                " From TimeEntry Left Join Employee ON Employee.EmployeeID = TimeEntry.EmployeeID where " &
                "TransactionID='{" & cf_SqlText(fsTranID.ToString) & "}';"

            lds = gf_genericQueryExecute(sSQL, strConnBQ)
            If lds Is Nothing Then Return
            For liLoop = 0 To lds.Rows.Count - 1

                arBuffer = New StringBuilder

                If sEmployeeNameConcate.ToUpper = "TRUE" Then
                    TIMEKEEPER_NAME = lds.Rows.Item(liLoop).Item("EmpLName") & ls_separater & lds.Rows.Item(liLoop).Item("EmpFName")
                Else
                    TIMEKEEPER_NAME = lds.Rows.Item(liLoop).Item("EmpFName") & ls_separater & lds.Rows.Item(liLoop).Item("EmpLName")
                End If

                TIMEKEEPER_ID = lds.Rows.Item(liLoop).Item("EmployeeID")
                EXP__FEE__INV_ADJ_TYPE = "F"

                LINE_ITEM_NUMBER_OF_UNITS = lds.Rows.Item(liLoop).Item("TEHours")

                TIMEKEEPER_CLASSIFICATION = fp_TK_Classifxn(TIMEKEEPER_ID, strConnBQ)
                LINE_ITEM_UNIT_COST = lds.Rows.Item(liLoop).Item("TEBillRate")

                ' A TEBill value of -1 marks a billable entry.
                If lds.Rows.Item(liLoop).Item("TEBill") = -1 Then
                    If lds.Rows.Item(liLoop).Item("WUD") < 1 Then
                        wudSign = -1
                    Else
                        wudSign = 1
                    End If
                    ' Worked example: rate 200, hours 1.5, WUD 0.9 and taxes 5, 0 and 0. The base
                    ' is 300, otheramt is (0.9 - 1) × 300 = -30, and the item tax is 5 × 270 / 100
                    ' = 13.5, so the adjustment starts at -16.5.
                    otheramt = CDbl(lds.Rows.Item(liLoop).Item("WUD") - 1) * (CDbl(LINE_ITEM_UNIT_COST) * CDbl(lds.Rows.Item(liLoop).Item("TEHours")))
                    total = CDbl(lds.Rows.Item(liLoop).Item("WUD")) * (CDbl(LINE_ITEM_UNIT_COST) * CDbl(lds.Rows.Item(liLoop).Item("TEHours")))
                    ' Item taxes are summed percentages, applied to the write-up/down amount (WUD
                    ' × rate × hours).
                    total = (CDbl(lds.Rows.Item(liLoop).Item("TETax1")) + CDbl(lds.Rows.Item(liLoop).Item("TETax2")) +
                        CDbl(lds.Rows.Item(liLoop).Item("TETax3"))) * total / 100
                    LINE_ITEM_ADJUSTMENT_AMOUNT = (total + otheramt)
                    bMSTExcludeItemTax = False
                    ' When the project's MSTNoItemTax flag is set, the main tax base leaves out
                    ' item tax; otherwise it includes the whole adjustment.
                    bMSTExcludeItemTax = ff_MSTExcludeItemTax(lds.Rows.Item(liLoop).Item("ProjectID"), strConnBQ)
                    If bMSTExcludeItemTax = True Then
                        linetot = CDbl(LINE_ITEM_UNIT_COST) * CDbl(lds.Rows.Item(liLoop).Item("TEHours")) + otheramt

                    Else
                        ' Continuing the example, linetot is -16.5 + 300 = 283.5 when item tax is
                        ' included.
                        linetot = CDbl(LINE_ITEM_ADJUSTMENT_AMOUNT) + CDbl(LINE_ITEM_UNIT_COST) * CDbl(lds.Rows.Item(liLoop).Item("TEHours"))
                    End If
                    ' MainServiceTax returns a rate; with 0.1 the example gains 28.35, which makes
                    ' the adjustment 11.85 and the line total 311.85. If the rate lookup fails,
                    ' for instance because there is no unpaid transaction row, the exception is
                    ' swallowed and the line keeps its adjustment without main tax.
                    Try
                        MainTax = linetot * MainServiceTax(fsTranID.ToString, strConnBQ, bMSTExcludeItemTax)
                        LINE_ITEM_ADJUSTMENT_AMOUNT = LINE_ITEM_ADJUSTMENT_AMOUNT + MainTax
                    Catch exMainServiceTaxDiv As Exception
                        'ignore
                    End Try
                Else
                    ' A non-billable entry gets an adjustment equal to minus its full value, so
                    ' its line total comes out 0.
                    LINE_ITEM_ADJUSTMENT_AMOUNT = -(LINE_ITEM_UNIT_COST * LINE_ITEM_NUMBER_OF_UNITS)
                End If
                If Not IsDBNull(LINE_ITEM_UNIT_COST) And Not IsDBNull(LINE_ITEM_NUMBER_OF_UNITS) Then
                    LINE_ITEM_TOTAL = LINE_ITEM_UNIT_COST * LINE_ITEM_NUMBER_OF_UNITS + LINE_ITEM_ADJUSTMENT_AMOUNT
                Else
                    LINE_ITEM_TOTAL = 0
                End If

                LINE_ITEM_DATE = cf_PadDate(lds.Rows.Item(liLoop).Item("TEDate"))

                ' The ActivityID is translated to the client's code through the mapping object,
                ' keyed by CLIENT_ID, which must be set beforehand.
                If BQActivityIDAs_TaskID Then
                    LINE_ITEM_TASK_CODE = _dsMappingToClient.CustomActivityCode(lds.Rows.Item(liLoop).Item("ActivityID"), CLIENT_ID)
                    LINE_ITEM_ACTIVITY_CODE = ""
                Else
                    LINE_ITEM_ACTIVITY_CODE = _dsMappingToClient.CustomActivityCode(lds.Rows.Item(liLoop).Item("ActivityID"), CLIENT_ID)
                    LINE_ITEM_TASK_CODE = ""
                End If
                LINE_ITEM_EXPENSE_CODE = ""

                If lds.Rows.Item(liLoop).Item("TEMemo") Is DBNull.Value Then
                    LINE_ITEM_DESCRIPTION = lds.Rows.Item(liLoop).Item("TEDescription")
                Else
                    ' The memo is loaded as RTF to extract its plain text; if it is not valid RTF,
                    ' setting Rtf throws and the raw memo is used as plain text instead.
                    Dim rTextMemo As New RichTextBox
                    Try
                        rTextMemo.Rtf = lds.Rows.Item(liLoop).Item("TEMemo")
                    Catch ex As Exception
                        rTextMemo.Text = lds.Rows.Item(liLoop).Item("TEMemo")
                    End Try
                    LINE_ITEM_DESCRIPTION = rTextMemo.Text
                End If
                LINE_ITEM_UNIT_COST = lds.Rows.Item(liLoop).Item("TEBillRate")
                Call Cf_WriteData()
            Next
        Catch ex As Exception

            MessageBox.Show(ex.Message & vbNewLine & "(" & ex.StackTrace & ")" & vbNewLine, "Error Message from cp_AddTimeEntryData()")

        End Try
    End Sub
    ''' <summary>
    ''' Looks up the employee's title and maps it case-insensitively to a classification code:
    ''' partner gives PT, associate AS, counsel OC, legal assistant LA, and any other title OT. Any
    ''' exception during the lookup or the mapping also yields OT.
    ''' </summary>
    Private Function fp_TK_Classifxn(ByVal sEmpID As String, ByVal strConnBQ As String) As String

        Dim sSQLEmpTitle As String
        Dim sEmpTitle As String

        Try
            sSQLEmpTitle = "SELECT Employee.EmpTitle FROM Employee where Employee.EmployeeID ='" & cf_SqlText(sEmpID) & "';"
            sEmpTitle = gf_genericScalarExecute(sSQLEmpTitle, strConnBQ)
            Select Case sEmpTitle.ToLower
                Case "partner"
                    Return "PT"
                Case "associate"
                    Return "AS"
                Case "counsel"
                    Return "OC"
                Case "legal assistant"
                    Return "LA"
                Case Else
                    Return "OT"
            End Select

        Catch
            Return "OT"

        End Try

    End Function
    ''' <summary>
    ''' Reads the project's MSTNoItemTax flag; a null value counts as False, and any other value is
    ''' converted to Boolean.
    ''' </summary>
    Private Function ff_MSTExcludeItemTax(ByVal ProjectID As String, ByVal strConnBQ As String) As Boolean
        Dim lresult As Object
        Dim sSql As String = ""
        sSql = "Select MSTNoItemTax from Project where ProjectID='" & cf_SqlText(ProjectID) & "'"
        lresult = gf_genericScalarExecute(sSql, strConnBQ)

        If lresult Is DBNull.Value Then
            Return False
        Else
            Return lresult
        End If

    End Function
    ''' <summary>
    ''' Same as ff_MSTExcludeItemTax, but reads the project's METNoItemTax flag for expenses.
    ''' </summary>
    Private Function ff_METExcludeItemTax(ByVal ProjectID As String, ByVal strConnBQ As String) As Boolean
        Dim lresult As Object
        Dim sSql As String = ""
        sSql = "Select METNoItemTax from Project where ProjectID='" & cf_SqlText(ProjectID) & "'"
        lresult = gf_genericScalarExecute(sSql, strConnBQ)

        If lresult Is DBNull.Value Then
            Return False
        Else
            Return lresult
        End If

    End Function

    ''' <summary>
    ''' Returns the main service tax as a fraction of its base, read from the first unpaid (PAYID
    ''' null) transaction row. The base is ServiceAmt alone when item tax is excluded and ServiceAmt
    ''' plus ServiceTaxAmt otherwise. For 1000, 50 and 105, that gives 105 / 1000 = 0.105 or 105 /
    ''' 1050 = 0.1. A ServiceAmt of 0 returns 0, and an empty result makes Rows(0) throw, which the
    ''' caller catches.
    ''' </summary>
    Private Function MainServiceTax(ByVal sTransID As String, ByVal strConnBQ As String, ByVal bMSTExcludeItemTax As Boolean) As Double
        Dim lds As DataTable
        Dim sSql As String
        Dim servTax As Double
        sSql = "Select ServiceAmt,ServiceTaxAmt,MainServiceTaxAmt from TransactionTable where TransactionID='{" & cf_SqlText(sTransID) & "}' AND PAYID is NULL"
        lds = gf_genericQueryExecute(sSql, strConnBQ)
        If lds.Rows(0).Item("ServiceAmt") <> 0 Then
            If bMSTExcludeItemTax Then
                servTax = lds.Rows(0).Item("ServiceAmt")
            Else
                servTax = lds.Rows(0).Item("ServiceTaxAmt") + lds.Rows(0).Item("ServiceAmt")
            End If
            Return lds.Rows(0).Item("MainServiceTaxAmt") / servTax
        Else
            Return 0
        End If

    End Function

    ''' <summary>
    ''' Same calculation as MainServiceTax, for expenses: MainExpenseTaxAmt divided by ExpAmt, with
    ''' ExpTaxAmt added to the base unless item tax is excluded, and 0 when ExpAmt is 0.
    ''' </summary>
    Private Function MainExpenseTax(ByVal sTransID As String, ByVal strConnBQ As String, ByVal bMETExcludeItemTax As Boolean) As Double
        Dim lds As DataTable
        Dim sSql As String
        Dim expTax As Double
        sSql = "Select ExpAmt,ExpTaxAmt,MainExpenseTaxAmt from TransactionTable where TransactionID='{" & cf_SqlText(sTransID) & "}' AND PAYID is NULL"
        lds = gf_genericQueryExecute(sSql, strConnBQ)
        If lds.Rows(0).Item("ExpAmt") <> 0 Then
            If bMETExcludeItemTax Then
                expTax = lds.Rows(0).Item("ExpAmt")
            Else
                expTax = lds.Rows(0).Item("ExpTaxAmt") + lds.Rows(0).Item("ExpAmt")
            End If
            Return lds.Rows(0).Item("MainExpenseTaxAmt") / expTax
        Else
            Return 0
        End If

    End Function
    ''' <summary>
    ''' Writes one expense line (type E) for each expense log entry on the transaction, with units
    ''' from ELUnits, unit cost from ELCost and the expense code mapped for the client. Markup, item
    ''' taxes and main expense tax all go into the adjustment, and the total is cost times units
    ''' plus the adjustment.
    ''' </summary>
    Public Sub cp_AddExpense(ByVal fsTranID As Object, ByVal strConnBQ As String)

        Dim lds As New DataTable
        Dim liLoop As Integer
        Dim ls_separater As String
        Dim sEmployeeNameConcate As String
        Dim sSQL As String
        Dim bMETExcludeItemTax As Boolean
        Dim total As Double
        Dim wudSign As Double
        Dim linetot, otheramt, MainTax As Double
        Try
            Dim lbEmpName As Boolean = (gf_GetfromReg(REGKEY, "TKFNAme") Is Nothing)
            sEmployeeNameConcate = IIf(lbEmpName Or gf_GetfromReg(REGKEY, "TKFNAme") = "False", "False", "True")
            ls_separater = gf_GetfromReg(REGKEY, "txtSeperator")
            If ls_separater Is Nothing Then ls_separater = " "
            If ls_separater.Trim = "" Then
                ls_separater = " "
            End If

            sSQL = "SELECT ExpenseLog.ProjectID,ExpenseLog.ELUnits,ExpenseLog.ELMemo, ExpenseLog.ELDate, ExpenseLog.ExpID, " &
            "ExpenseLog.ELDescription, ExpenseLog.ELCost, " &
            "ExpenseLog.ELTax1, ExpenseLog.ELTax2, ExpenseLog.ELTax3, ExpenseLog.WUD, " &
            "ExpenseLog.ELBillable, ExpenseLog.ELMarkup, " &
            "Employee.EmpFName, Employee.EmpMI, Employee.EmpLName,Employee.EmployeeID " &
            " FROM ExpenseLog Left Join Employee ON Employee.EmployeeID = ExpenseLog.EmployeeID" &
            " WHERE TransactionID='{" & cf_SqlText(fsTranID.ToString) & "}';"
            lds = gf_genericQueryExecute(sSQL, strConnBQ)
            If lds Is Nothing Then Return
            For liLoop = 0 To lds.Rows.Count - 1

                arBuffer = New StringBuilder


                EXP__FEE__INV_ADJ_TYPE = "E"

                LINE_ITEM_NUMBER_OF_UNITS = lds.Rows(liLoop).Item("ELUnits")

                If sEmployeeNameConcate.ToUpper = "TRUE" Then
                    TIMEKEEPER_NAME = lds.Rows(liLoop).Item("EmpLName") & ls_separater & lds.Rows(liLoop).Item("EmpFName")
                Else
                    TIMEKEEPER_NAME = lds.Rows(liLoop).Item("EmpFName") & ls_separater & lds.Rows(liLoop).Item("EmpLName")

                End If
                TIMEKEEPER_ID = lds.Rows(liLoop).Item("EmployeeID")


                LINE_ITEM_ADJUSTMENT_AMOUNT = 0
                LINE_ITEM_UNIT_COST = CDbl(lds.Rows(liLoop).Item("ELCost"))
                TIMEKEEPER_CLASSIFICATION = fp_TK_Classifxn(TIMEKEEPER_ID, strConnBQ)

                ' An ELBillable value of -1 marks a billable expense.
                If lds.Rows.Item(liLoop).Item("ELBillable") = -1 Then
                    If lds.Rows.Item(liLoop).Item("WUD") < 1 Then
                        wudSign = -1
                    Else
                        wudSign = 1
                    End If
                    ' Markup is applied to cost × units and signed by wudSign, which is negative
                    ' when WUD is below 1. Example: cost 50, units 2, markup 10 and WUD 1 give an
                    ' otheramt of 10.
                    otheramt = CDbl(LINE_ITEM_UNIT_COST) * CDbl(LINE_ITEM_NUMBER_OF_UNITS) * CDbl(lds.Rows.Item(liLoop).Item("ELMarkup") / 100)
                    otheramt = otheramt * wudSign
                    ' Item tax is the summed tax percentages on cost × units plus the unsigned
                    ' markup. In the example, 8 percent of 110 is 8.8, so the adjustment is 18.8
                    ' and the total before main tax is 118.8.
                    total = CDbl(LINE_ITEM_UNIT_COST) * CDbl(LINE_ITEM_NUMBER_OF_UNITS) * CDbl(lds.Rows.Item(liLoop).Item("ELMarkup")) / 100
                    total = CDbl(LINE_ITEM_UNIT_COST) * CDbl(LINE_ITEM_NUMBER_OF_UNITS) + total
                    total = (CDbl(lds.Rows.Item(liLoop).Item("ELTax1")) + CDbl(lds.Rows.Item(liLoop).Item("ELTax2")) +
                        CDbl(lds.Rows.Item(liLoop).Item("ELTax3"))) * total / 100
                    LINE_ITEM_ADJUSTMENT_AMOUNT = otheramt + total

                    bMETExcludeItemTax = False
                    ' The project's METNoItemTax flag decides whether item tax is part of the base
                    ' for the main expense tax.
                    bMETExcludeItemTax = ff_METExcludeItemTax(lds.Rows.Item(liLoop).Item("ProjectID"), strConnBQ)
                    If bMETExcludeItemTax = True Then
                        linetot = CDbl(LINE_ITEM_UNIT_COST) * CDbl(LINE_ITEM_NUMBER_OF_UNITS) + otheramt
                    Else
                        linetot = CDbl(LINE_ITEM_ADJUSTMENT_AMOUNT) + CDbl(LINE_ITEM_UNIT_COST) * CDbl(LINE_ITEM_NUMBER_OF_UNITS)

                    End If

                    ' A failed lookup of the main expense tax rate is swallowed, and the line is
                    ' written without it.
                    Try
                        MainTax = MainExpenseTax(fsTranID.ToString, strConnBQ, bMETExcludeItemTax) * linetot
                        LINE_ITEM_ADJUSTMENT_AMOUNT = CDbl(LINE_ITEM_ADJUSTMENT_AMOUNT) + MainTax
                    Catch exMainExpenseTaxDiv As Exception
                        'ignore
                    End Try
                Else
                    ' A non-billable expense is cancelled by a negative adjustment of its full
                    ' value, leaving a total of 0.
                    LINE_ITEM_ADJUSTMENT_AMOUNT = -(CDbl(LINE_ITEM_UNIT_COST) * CDbl(LINE_ITEM_NUMBER_OF_UNITS))

                End If
                If Not IsDBNull(LINE_ITEM_UNIT_COST) And Not IsDBNull(LINE_ITEM_NUMBER_OF_UNITS) Then
                    LINE_ITEM_TOTAL = CDbl(LINE_ITEM_UNIT_COST) * CDbl(LINE_ITEM_NUMBER_OF_UNITS) + CDbl(LINE_ITEM_ADJUSTMENT_AMOUNT)
                Else
                    LINE_ITEM_TOTAL = 0
                End If
                LINE_ITEM_DATE = cf_PadDate(lds.Rows(liLoop).Item("ELDate"))
                LINE_ITEM_ACTIVITY_CODE = ""
                LINE_ITEM_TASK_CODE = ""

                ' ExpID is mapped to the client's expense code; the task and activity columns stay
                ' blank for expenses.
                LINE_ITEM_EXPENSE_CODE = _dsMappingToClient.CustomExpenseCode(lds.Rows(liLoop).Item("ExpID"), CLIENT_ID)
                If lds.Rows(liLoop).Item("ELMemo") Is DBNull.Value Then
                    LINE_ITEM_DESCRIPTION = lds.Rows(liLoop).Item("ELDescription")
                Else
                    Dim rTextMemo As New RichTextBox
                    Try
                        rTextMemo.Rtf = lds.Rows.Item(liLoop).Item("ELMemo")
                    Catch ex As Exception
                        rTextMemo.Text = lds.Rows.Item(liLoop).Item("ELMemo")
                    End Try
                    LINE_ITEM_DESCRIPTION = rTextMemo.Text
                End If
                LINE_ITEM_UNIT_COST = lds.Rows(liLoop).Item("ELCost")
                Call Cf_WriteData()
            Next

        Catch ex As Exception
            MessageBox.Show(ex.Message & vbNewLine & "(" & ex.StackTrace & ")" & vbNewLine, "Error Message from cp_AddExpense()")

        End Try
    End Sub
    ''' <summary>
    ''' Builds the current record from the fields and appends it to txtFileLocation with a blank
    ''' line before and after, opening and closing the file each time. Because it is Overridable, a
    ''' subclass can replace the output step. Exceptions are not caught here and reach the handler
    ''' of the calling cp_Add method.
    ''' </summary>
    Public Overridable Function Cf_WriteData() As Boolean
        ' ConvertData must run before CreateWriter so that the truncated values are the ones
        ' written.
        Call ConvertData()
        Call CreateWriter()

        Dim LsFilename As String
        Dim lsOutputStream As StreamWriter

        LsFilename = txtFileLocation
        lsOutputStream = System.IO.File.AppendText(LsFilename)
        lsOutputStream.WriteLine()
        lsOutputStream.WriteLine(arBuffer)
        lsOutputStream.WriteLine()

        lsOutputStream.Flush()
        lsOutputStream.Close()
        Return True
    End Function
    ''' <summary>
    ''' Truncates IDs and codes to 20 characters and the timekeeper name to 30; descriptions, dates
    ''' and amounts pass through unchanged. Every field listed must be non-null, since
    ''' cf_PadDataValues reads its length.
    ''' </summary>
    Public Function ConvertData()
        INVOICE_NUMBER = cf_PadDataValues(INVOICE_NUMBER, 20)
        CLIENT_ID = cf_PadDataValues(CLIENT_ID, 20)
        LAW_FIRM_MATTER_ID = cf_PadDataValues(LAW_FIRM_MATTER_ID, 20)
        LINE_ITEM_TASK_CODE = cf_PadDataValues(LINE_ITEM_TASK_CODE, 20)
        LINE_ITEM_EXPENSE_CODE = cf_PadDataValues(LINE_ITEM_EXPENSE_CODE, 20)
        LINE_ITEM_ACTIVITY_CODE = cf_PadDataValues(LINE_ITEM_ACTIVITY_CODE, 20)
        TIMEKEEPER_ID = cf_PadDataValues(TIMEKEEPER_ID, 20)
        LAW_FIRM_ID = cf_PadDataValues(LAW_FIRM_ID, 20)
        TIMEKEEPER_NAME = cf_PadDataValues(TIMEKEEPER_NAME, 30)
        CLIENT_MATTER_ID = cf_PadDataValues(CLIENT_MATTER_ID, 20)

    End Function

    ''' <summary>
    ''' Appends the 24 fields in a fixed order, separated by "|" and ending with "[]"; changing this
    ''' order changes the column layout of the output file.
    ''' </summary>
    Private Sub CreateWriter()
        arBuffer.Append(INVOICE_DATE)
        arBuffer.Append("|")
        ' The counter advances once per record, so numbering carries on across every cp_Add call
        ' on this instance until the caller resets the field.
        LINE_ITEM_NUMBER = CStr(CDbl(LINE_ITEM_NUMBER) + 1)
        arBuffer.Append(INVOICE_NUMBER)
        arBuffer.Append("|")
        arBuffer.Append(CLIENT_ID)
        arBuffer.Append("|")
        arBuffer.Append(LAW_FIRM_MATTER_ID)
        arBuffer.Append("|")
        arBuffer.Append(INVOICE_TOTAL)
        arBuffer.Append("|")
        arBuffer.Append(BILLING_START_DATE)
        arBuffer.Append("|")
        arBuffer.Append(BILLING_END_DATE)
        arBuffer.Append("|")
        arBuffer.Append(INVOICE_DESCRIPTION)
        arBuffer.Append("|")
        arBuffer.Append(LINE_ITEM_NUMBER)
        arBuffer.Append("|")
        arBuffer.Append(EXP__FEE__INV_ADJ_TYPE)
        arBuffer.Append("|")
        arBuffer.Append(LINE_ITEM_NUMBER_OF_UNITS)
        arBuffer.Append("|")
        arBuffer.Append(LINE_ITEM_ADJUSTMENT_AMOUNT)
        arBuffer.Append("|")
        arBuffer.Append(LINE_ITEM_TOTAL)
        arBuffer.Append("|")
        arBuffer.Append(LINE_ITEM_DATE)
        arBuffer.Append("|")
        arBuffer.Append(LINE_ITEM_TASK_CODE)
        arBuffer.Append("|")
        arBuffer.Append(LINE_ITEM_EXPENSE_CODE)
        arBuffer.Append("|")
        arBuffer.Append(LINE_ITEM_ACTIVITY_CODE)
        arBuffer.Append("|")
        arBuffer.Append(TIMEKEEPER_ID)
        arBuffer.Append("|")
        arBuffer.Append(LINE_ITEM_DESCRIPTION)
        arBuffer.Append("|")
        arBuffer.Append(LAW_FIRM_ID)
        arBuffer.Append("|")
        arBuffer.Append(LINE_ITEM_UNIT_COST)
        arBuffer.Append("|")
        arBuffer.Append(TIMEKEEPER_NAME)
        arBuffer.Append("|")
        arBuffer.Append(TIMEKEEPER_CLASSIFICATION)
        arBuffer.Append("|")
        arBuffer.Append(CLIENT_MATTER_ID)
        arBuffer.Append("[]")
    End Sub
    ''' <summary>
    ''' Stores the output path and creates the mapping object used for task, activity and expense
    ''' codes; the path is first used on the first write.
    ''' </summary>
    Public Sub New(ByVal sFile As String)
        txtFileLocation = sFile
        _dsMappingToClient = New clsDatasetGridmapping
    End Sub

End Class

Option Strict Off
Option Explicit On

Imports Microsoft.VisualBasic.Compatibility
Imports Microsoft.VisualBasic
Imports Infragistics.Win
Imports Infragistics.Win.UltraWinGrid
Namespace BQSyncSettings
Partial Public Class clsSyncSettings
    Inherits System.Windows.Forms.Form


    ''' <summary>
    ''' Load handler for the form. On any error the Catch restores the cursor and passes the error
    ''' on; the rest of the setup is left where it stopped.
    ''' </summary>
    Private Sub clsSyncSettings_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
        'Bring up this screen
        Dim lbFlag As Boolean
        Dim lsCompanyPath As String

        Try
            System.Windows.Forms.Cursor.Current = Cursors.WaitCursor
            gp_SetTabs(UltraTabControl1)

            'load the Bill Quick Sample data file field up with the location of the sample file.
            lblBillQuickDataFile.Text = BQDBName

            'Load a list of companies into the company combo box.
            LoadCompanyList("")

            'Also look in the settings to see if a company file is setup there
            'for the current company..
            lsCompanyPath = gf_GetSettings("PEACHT", "CompanyPath", BQConn, "")

            txtCoName.Text = lsCompanyPath
            ' Lets the form repaint with the company path while the rest of the load runs under
            ' the wait cursor.
            System.Windows.Forms.Application.DoEvents()

            'Load array with Peach Tree Send item values
            fs_SendItemList(0) = "ACTIVITY"
            fs_SendItemList(1) = "EXPENSEITEM"
            fs_SendItemList(2) = "EMP"
            fs_SendItemList(3) = "VENDOR"
            fs_SendItemList(4) = "CLIENT"
            fs_SendItemList(5) = "PROJECT"
            fs_SendItemList(6) = "TE"
            fs_SendItemList(7) = "INV"
            fs_SendItemList(8) = "PAYMENT"
            fs_SendItemList(9) = "EL"
            fs_SendItemList(10) = "ACCOUNTS"
            fs_SendItemList(11) = "VENDORBILL"


            'Load array with Peach Tree Get item values
            fs_GetItemList(0) = "ACTIVITY"
            fs_GetItemList(1) = "EXPENSEITEM"
            fs_GetItemList(2) = "EMP"
            fs_GetItemList(3) = "VENDOR"
            fs_GetItemList(4) = "CLIENT"
            fs_GetItemList(5) = "PROJECT"
            fs_GetItemList(6) = "TE"
            ' This order differs from fs_SendItemList. Here EL is index 7 and INV is 8, while the
            ' send list has INV at 7 and EL at 9. Send and get indexes are not interchangeable,
            ' and fp_GetGETSettings tests index 7 for the expense log rule.
            fs_GetItemList(7) = "EL"
            fs_GetItemList(8) = "INV"
            fs_GetItemList(9) = "PAYMENT"
            fs_GetItemList(10) = "ACCOUNTS"
            fs_GetItemList(11) = "VENDORBILL"



            GrpActExpAccount.Enabled = False
            GrpInvoiceAcct.Enabled = False
            GrpPaymentAcct.Enabled = False

            'Set the Peach Tree version combo
            cmbVersion.SelectedIndex = 0
            ' Selecting index 0 first gives the combo a default selection before the saved version
            ' text replaces it.
            cmbVersion.Text = gf_GetSettings("PEACHT", "_VERSION", BQConn, "")

            If lsCompanyPath <> "" Then
                ' Called with Nothing for sender and arguments, and only when a company path is
                ' saved.
                cmdOpen_Click(Nothing, Nothing)
            End If

            ' gf_GetSettings returns a string, and with Option Strict Off it is converted to
            ' Boolean here. A stored value other than "True", "False" or a number throws and jumps
            ' to the Catch.
            lbFlag = gf_GetSettings("PEACHT", "COSTCODES_AS_ACTIVITY_EXPENSE_CODES", BQConn, "False")
            If lbFlag = True Then ChkCostCodeAsActivity.Checked = True

            System.Windows.Forms.Cursor.Current = Cursors.Default
            System.Windows.Forms.Application.DoEvents()

            ' Reached only if nothing above throws; the Catch leaves Loading unchanged.
            Loading = False

        Catch ex As Exception
            System.Windows.Forms.Cursor.Current = Cursors.Default
            Throw
        End Try

    End Sub

    Private Sub fp_FillSendCombos(ByVal ItemNumber As Short)
        Dim ls_sqlstring As String

        'NOTES:  The idea is to load a list (collection) of objects into the drop downs.
        '        The next time something changes, or we go back to the same screen, there
        '        is no need to reload the list.

        '        When more than one drop down is loaded with the same list of objects,
        '        we open up a record set of objects based on the sql and load that
        '        record set on both collection's.

        Grp2.Visible = True
        ' Both groups are shown first because INV, PAYMENT, VENDORBILL and ACCOUNTS hide some of
        ' them. Without this, a group hidden for one item would stay hidden for the next.
        Grp3.Visible = True

        ' ItemNumber indexes fs_SendItemList. A code with no matching case leaves the labels and
        ' lists from the previous item.
        Select Case fs_SendItemList(ItemNumber)
            '------------------------------------------------------------------------------
            Case "ACTIVITY"
                'ACTIVITY SECTION
                ls_sqlstring = "SELECT ActivityID as ID, ActivityDescription as Description FROM Activity ORDER BY ActivityID;"
                dtActivity = Nothing
                dtActivity = gf_GetDataTable(BQConn, ls_sqlstring, 1, 50000, 50000, True)
                ' Clearing DataSource first makes both drop-downs rebind to the newly loaded
                ' table. Both lists share the same table object.
                cmb2a.DataSource = Nothing
                cmb2b.DataSource = Nothing
                cmb2a.DataSource = dtActivity
                cmb2b.DataSource = dtActivity

                'Create a dataview based on another sql select statement for the filters
                'This way we only load the lists when needed...
                ls_sqlstring = "SELECT AGID as ID, AGDesc as Description FROM ActivityGroup ORDER BY AGID;"
                ' Group lists are cached: once dtAG is loaded it is reused, so groups added later
                ' do not show until it is cleared. The code list above is reread on every call.
                If dtAG Is Nothing Then
                    dtAG = gf_GetDataTable(BQConn, ls_sqlstring, 1, 50000, 50000, True)
                End If
                cmb3a.DataSource = Nothing
                cmb3b.DataSource = Nothing
                cmb3a.DataSource = dtAG
                cmb3b.DataSource = dtAG

                'Change the group names based on the selected item..
                Grp2.Text = "Activity Code Filters:"
                Grp3.Text = "Activity Group Filters:"
                Grp1.Text = "Last Modified Filters:"
                chkDoNotSend.Text = "Do Not Send Activity Codes"
                '------------------------------------------------------------------------------
            Case "EXPENSEITEM"
                'EXPENSE ITEM SECTION
                dtExpense = Nothing
                ls_sqlstring = "SELECT ExpID as ID, ExpDescription as Description FROM Expense ORDER BY ExpID;"
                dtExpense = gf_GetDataTable(BQConn, ls_sqlstring, 1, 50000, 50000, True)
                cmb2a.DataSource = Nothing
                cmb2b.DataSource = Nothing
                cmb2a.DataSource = dtExpense
                cmb2b.DataSource = dtExpense

                'Create a dataview based on another sql select statement for the filters
                'This way we only load the lists when needed...
                ls_sqlstring = "SELECT XGID as ID, XGName as Description FROM ExpenseGroup ORDER BY XGID;"
                If dtExpG Is Nothing Then
                    dtExpG = gf_GetDataTable(BQConn, ls_sqlstring, 1, 50000, 50000, True)
                End If
                cmb3a.DataSource = Nothing
                cmb3b.DataSource = Nothing
                cmb3a.DataSource = dtExpG
                cmb3b.DataSource = dtExpG

                'Change the group names based on the selected item..
                Grp2.Text = "Expense Item Filters:"
                Grp3.Text = "Expense Group Filters:"
                Grp1.Text = "Last Modified Filters:"
                chkDoNotSend.Text = "Do Not Send Expense Codes"
                '------------------------------------------------------------------------------
            Case "EMP"
                'Employee SECTION 
                'LOAD Employees...
                ls_sqlstring = "SELECT EmployeeID as ID, EmpLName as Last_Name, EmpFName as First_Name FROM Employee WHERE IsSub IS NULL OR IsSub = 0 ORDER BY EmployeeID;"
                'Open a recordset based on the SQL. Then load both collections.
                dtEmp = Nothing
                dtEmp = gf_GetDataTable(BQConn, ls_sqlstring, 1, 50000, 50000, True)
                cmb2a.DataSource = Nothing
                cmb2b.DataSource = Nothing
                cmb2a.DataSource = dtEmp
                cmb2b.DataSource = dtEmp

                ls_sqlstring = "SELECT EGID as ID, EGName as Description FROM EmployeeGroup ORDER BY EGID;"
                If dtEmpG Is Nothing Then
                    dtEmpG = gf_GetDataTable(BQConn, ls_sqlstring, 1, 50000, 50000, True)
                End If
                cmb3a.DataSource = Nothing
                cmb3b.DataSource = Nothing
                cmb3a.DataSource = dtEmpG
                cmb3b.DataSource = dtEmpG

                'Change the group names based on the selected item..
                Grp2.Text = "Employee Filters:"
                Grp3.Text = "Employee Group Filters:"
                Grp1.Text = "Last Modified Filters:"
                chkDoNotSend.Text = "Do Not Send Employees"
                '------------------------------------------------------------------------------
            Case "VENDOR"
                'LOAD VENDORS
                ls_sqlstring = "SELECT EmployeeID as ID, EmpLName as Last_Name, EmpFName as First_Name FROM Employee WHERE IsSub = -1 ORDER BY EmployeeID;"
                ' Vendors are Employee rows with IsSub = -1, while the EMP case takes rows where
                ' IsSub is null or 0. A row with any other IsSub value appears in neither list.
                dtVendor = Nothing
                dtVendor = gf_GetDataTable(BQConn, ls_sqlstring, 1, 50000, 50000, True)
                cmb2a.DataSource = Nothing
                cmb2b.DataSource = Nothing
                cmb2a.DataSource = dtVendor
                cmb2b.DataSource = dtVendor

                'There is no Vendor Group, so Employee Group is used for vendors
                ls_sqlstring = "SELECT EGID as ID, EGName as Description FROM EmployeeGroup ORDER BY EGID;"
                ' Shares the dtEmpG cache with the EMP case, so whichever case runs first fills it
                ' for both.
                If dtEmpG Is Nothing Then
                    dtEmpG = gf_GetDataTable(BQConn, ls_sqlstring, 1, 50000, 50000, True)
                End If
                cmb3a.DataSource = Nothing
                cmb3b.DataSource = Nothing
                cmb3a.DataSource = dtEmpG
                cmb3b.DataSource = dtEmpG

                'Change the group names based on the selected item..
                Grp2.Text = "Vendor Filters:"
                Grp3.Text = "Vendor Group Filters:"
                Grp1.Text = "Last Modified Filters:"
                chkDoNotSend.Text = "Do Not Send Vendors"
                '------------------------------------------------------------------------------
            Case "CLIENT"
                'CLIENT SECTION 
                ls_sqlstring = "SELECT ClientID as ID, ClientLName as Last_Name, ClientFName as First_Name, ClientCompany as Company FROM Client ORDER BY ClientID;"
                dtClient = Nothing
                dtClient = gf_GetDataTable(BQConn, ls_sqlstring, 1, 50000, 50000, True)
                cmb2a.DataSource = Nothing
                cmb2b.DataSource = Nothing
                cmb2a.DataSource = dtClient
                cmb2b.DataSource = dtClient

                'Create a dataview based on another sql select statement for the filters
                'This way we only load the lists when needed...
                ls_sqlstring = "SELECT CGID as ID, CGName as Description FROM ClientGroup ORDER BY CGID;"
                If dtCG Is Nothing Then
                    dtCG = gf_GetDataTable(BQConn, ls_sqlstring, 1, 50000, 50000, True)
                End If
                cmb3a.DataSource = Nothing
                cmb3b.DataSource = Nothing
                cmb3a.DataSource = dtCG
                cmb3b.DataSource = dtCG

                'Change the group names based on the selected item..
                Grp2.Text = "Client Filters:"
                Grp3.Text = "Client Group Filters:"
                Grp1.Text = "Last Modified Filters:"
                chkDoNotSend.Text = "Do Not Send Clients"
                '------------------------------------------------------------------------------
            Case "PROJECT"
                'PROJECT SECTION 
                ls_sqlstring = "SELECT ProjectID as ID, ProjectName as Name FROM Project ORDER BY ProjectID;"
                dtProject = Nothing
                dtProject = gf_GetDataTable(BQConn, ls_sqlstring, 1, 50000, 50000, True)
                cmb2a.DataSource = Nothing
                cmb2b.DataSource = Nothing
                cmb2a.DataSource = dtProject
                cmb2b.DataSource = dtProject

                'Create a dataview based on another sql select statement for the filters
                'This way we only load the lists when needed...
                ls_sqlstring = "SELECT PGID as ID, PGName as Description FROM ProjectGroup ORDER BY PGID;"
                If dtPG Is Nothing Then
                    dtPG = gf_GetDataTable(BQConn, ls_sqlstring, 1, 50000, 50000, True)
                End If
                cmb3a.DataSource = Nothing
                cmb3b.DataSource = Nothing
                cmb3a.DataSource = dtPG
                cmb3b.DataSource = dtPG

                'Change the group names based on the selected item..
                Grp2.Text = "Project Filters:"
                Grp3.Text = "Project Group Filters:"
                Grp1.Text = "Last Modified Filters:"
                chkDoNotSend.Text = "Do Not Send Projects"

                '------------------------------------------------------------------------------
            Case "TE"
                'TIME ENTRY SECTION
                'Load employees and projects
                ls_sqlstring = "SELECT EmployeeID as ID, EmpLName as Last_Name, EmpFName as First_Name FROM Employee WHERE IsSub IS NULL OR IsSub = 0 ORDER BY EmployeeID;"
                'Open a recordset based on the SQL. Then load both collections.
                dtProject = Nothing
                ' dtProject was cleared just above, so the Is Nothing check below is always true
                ' and projects are reread on every visit, as are employees.
                dtEmp = gf_GetDataTable(BQConn, ls_sqlstring, 1, 50000, 50000, True)
                cmb2a.DataSource = Nothing
                cmb2b.DataSource = Nothing
                cmb2a.DataSource = dtEmp
                cmb2b.DataSource = dtEmp

                ls_sqlstring = "SELECT ProjectID as ID, ProjectName as Name FROM Project ORDER BY ProjectID;"
                If dtProject Is Nothing Then
                    dtProject = gf_GetDataTable(BQConn, ls_sqlstring, 1, 50000, 50000, True)
                End If
                cmb3a.DataSource = Nothing
                cmb3b.DataSource = Nothing
                cmb3a.DataSource = dtProject
                cmb3b.DataSource = dtProject

                Grp1.Text = "Time Entry Date Filters:"
                Grp2.Text = "Employee Filters:"
                Grp3.Text = "Project Filters:"
                chkDoNotSend.Text = "Do Not Send Time Entries"

                '------------------------------------------------------------------------------
            Case "EL"
                'EXPENSE LOG SECTION
                'Load employees and projects
                ls_sqlstring = "SELECT EmployeeID as ID, EmpLName as Last_Name, EmpFName as First_Name FROM Employee WHERE IsSub IS NULL OR IsSub = 0 ORDER BY EmployeeID;"
                'Open a recordset based on the SQL. Then load both collections.
                dtProject = Nothing
                ' As in the TE case, clearing dtProject above makes the project list reload every
                ' time.
                dtEmp = gf_GetDataTable(BQConn, ls_sqlstring, 1, 50000, 50000, True)
                cmb2a.DataSource = Nothing
                cmb2b.DataSource = Nothing
                cmb2a.DataSource = dtEmp
                cmb2b.DataSource = dtEmp


                ls_sqlstring = "SELECT ProjectID as ID, ProjectName as Name FROM Project ORDER BY ProjectID;"
                If dtProject Is Nothing Then
                    dtProject = gf_GetDataTable(BQConn, ls_sqlstring, 1, 50000, 50000, True)
                End If
                cmb3a.DataSource = Nothing
                cmb3b.DataSource = Nothing
                cmb3a.DataSource = dtProject
                cmb3b.DataSource = dtProject

                Grp1.Text = "Expense Log Date Filters:"
                Grp2.Text = "Employee Filters:"
                Grp3.Text = "Project Filters:"
                chkDoNotSend.Text = "Do Not Send Expense Log"

                '------------------------------------------------------------------------------
            Case "INV"
                'INVOICE SECTION
                Grp1.Text = "Invoice Date Filters:"
                ' Invoices are filtered by date only. The hidden groups keep whatever lists the
                ' previous item bound to them.
                Grp2.Visible = False
                Grp3.Visible = False
                chkDoNotSend.Text = "Do Not Send Invoices"

                '------------------------------------------------------------------------------
            Case "PAYMENT"
                Grp1.Text = "Payment Date Filters:"
                Grp2.Visible = False
                Grp3.Visible = False
                chkDoNotSend.Text = "Do Not Send Payments"

                '------------------------------------------------------------------------------
            Case "ACCOUNTS"
                'When sending accounts the only filter is the account ID list
                Grp3.Visible = False
                ' Grp2 stays visible to hold the account list; no group table is loaded for
                ' accounts.
                ls_sqlstring = "SELECT AccountID as ID, AccountDesc as Description FROM AccountList ORDER BY AccountID;"
                'Open a recordset based on the SQL. Then load both collections.
                dtChartsOfAccounts = Nothing
                dtChartsOfAccounts = gf_GetDataTable(BQConn, ls_sqlstring, 1, 50000, 50000, True)
                cmb2a.DataSource = Nothing
                cmb2b.DataSource = Nothing
                cmb2a.DataSource = dtChartsOfAccounts
                cmb2b.DataSource = dtChartsOfAccounts

                'Change the group names based on the selected item..
                Grp2.Text = "Charts Of Account :"
                Grp1.Text = "Last Modified Filters:"
                chkDoNotSend.Text = "Do Not Send Charts Of Account"
                '------------------------------------------------------------------------------
            Case "VENDORBILL"
                Grp1.Text = "Vendor Bill Date Filters:"
                Grp2.Visible = False
                Grp3.Visible = False
                chkDoNotSend.Text = "Do Not Send Vendor Bills"

        End Select

    End Sub

    ''' <summary>
    ''' Loads the stored send settings for one item into row ItemNumber of fs_SendValues. Slots 1-3
    ''' hold the date filter on/from/to, 4-6 and 7-9 the two list filters on/from/to, 10
    ''' do-not-send, 11 ignore-last, 12 overwrite mode and 13 the last send time. Keys are the item
    ''' code plus a suffix, e.g. "CLIENT_SEND_F1FROM". ItemNumber indexes fs_SendItemList, not
    ''' fs_GetItemList.
    ''' </summary>
    Private Sub fp_GetSendSettings(ByVal ItemNumber As Short)
        'Get the settings for the send item
        Dim li_index As Short
        li_index = ItemNumber

        'If the values are already loaded... do not get them again from the DB..
        If fs_SendValues(li_index, 0) = "-1" Then
            Exit Sub
        Else
            'Flag the first value designates that we loaded this one from the DB.
            fs_SendValues(li_index, 0) = "-1"
            '{Parameter1}_SEND_DATEFILTER {Parameter2} {Reg. Checkbox} 
            fs_SendValues(li_index, 1) = gf_GetSettings("PEACHT", fs_SendItemList(li_index) & "_SEND_DATEFILTER", BQConn, "False")
            fs_SendValues(li_index, 2) = gf_GetSettings("PEACHT", fs_SendItemList(li_index) & "_SEND_DATEFROM", BQConn, "01/01/1980")
            fs_SendValues(li_index, 3) = gf_GetSettings("PEACHT", fs_SendItemList(li_index) & "_SEND_DATETO", BQConn, "01/01/2010")
            fs_SendValues(li_index, 4) = gf_GetSettings("PEACHT", fs_SendItemList(li_index) & "_SEND_F1ON", BQConn, "False")
            fs_SendValues(li_index, 5) = gf_GetSettings("PEACHT", fs_SendItemList(li_index) & "_SEND_F1FROM", BQConn, "")
            fs_SendValues(li_index, 6) = gf_GetSettings("PEACHT", fs_SendItemList(li_index) & "_SEND_F1TO", BQConn, "")
            fs_SendValues(li_index, 7) = gf_GetSettings("PEACHT", fs_SendItemList(li_index) & "_SEND_F2ON", BQConn, "False")
            fs_SendValues(li_index, 8) = gf_GetSettings("PEACHT", fs_SendItemList(li_index) & "_SEND_F2FROM", BQConn, "")
            fs_SendValues(li_index, 9) = gf_GetSettings("PEACHT", fs_SendItemList(li_index) & "_SEND_F2TO", BQConn, "")
            fs_SendValues(li_index, 10) = gf_GetSettings("PEACHT", fs_SendItemList(li_index) & "_SEND_DONOT", BQConn, "0")
            fs_SendValues(li_index, 11) = gf_GetSettings("PEACHT", fs_SendItemList(li_index) & "_SEND_IGNORELAST", BQConn, "0")
            ' The default overwrite mode for sending is "3", while receiving defaults to "2".
            fs_SendValues(li_index, 12) = gf_GetSettings("PEACHT", fs_SendItemList(li_index) & "_SEND_OVERWRITE", BQConn, "3")
            fs_SendValues(li_index, 13) = gf_GetSettings("PEACHT", fs_SendItemList(li_index) & "_LASTSEND", BQConn, "Never")

        End If

    End Sub

    ''' <summary>
    ''' Same slot layout as fp_GetSendSettings, using _GET_ keys and fs_GetItemList indexes, plus
    ''' slot 14 for the expense log rule.
    ''' </summary>
    Private Sub fp_GetGETSettings(ByVal ItemNumber As Short)
        'Get the settings for the get item
        Dim li_index As Short
        li_index = ItemNumber

        'If the values are already loaded... do not get them again from the DB..
        If fs_GetValues(li_index, 0) = "-1" Then
            Exit Sub
        Else
            'Flag the first value designate that we loaded this one from the DB.
            fs_GetValues(li_index, 0) = "-1"
            '{Parameter1}_GET_DATEFILTER {Parameter2} {Reg. Checkbox}
            fs_GetValues(li_index, 1) = gf_GetSettings("PEACHT", fs_GetItemList(li_index) & "_GET_DATEFILTER", BQConn, "False")
            fs_GetValues(li_index, 2) = gf_GetSettings("PEACHT", fs_GetItemList(li_index) & "_GET_DATEFROM", BQConn, "01/01/1980")
            fs_GetValues(li_index, 3) = gf_GetSettings("PEACHT", fs_GetItemList(li_index) & "_GET_DATETO", BQConn, "01/01/2010")
            fs_GetValues(li_index, 4) = gf_GetSettings("PEACHT", fs_GetItemList(li_index) & "_GET_F1ON", BQConn, "False")
            fs_GetValues(li_index, 5) = gf_GetSettings("PEACHT", fs_GetItemList(li_index) & "_GET_F1FROM", BQConn, "")
            fs_GetValues(li_index, 6) = gf_GetSettings("PEACHT", fs_GetItemList(li_index) & "_GET_F1TO", BQConn, "")
            fs_GetValues(li_index, 7) = gf_GetSettings("PEACHT", fs_GetItemList(li_index) & "_GET_F2ON", BQConn, "False")
            fs_GetValues(li_index, 8) = gf_GetSettings("PEACHT", fs_GetItemList(li_index) & "_GET_F2FROM", BQConn, "")
            fs_GetValues(li_index, 9) = gf_GetSettings("PEACHT", fs_GetItemList(li_index) & "_GET_F2TO", BQConn, "")
            fs_GetValues(li_index, 10) = gf_GetSettings("PEACHT", fs_GetItemList(li_index) & "_GET_DONOT", BQConn, "0")
            fs_GetValues(li_index, 11) = gf_GetSettings("PEACHT", fs_GetItemList(li_index) & "_GET_IGNORELAST", BQConn, "0")
            fs_GetValues(li_index, 12) = gf_GetSettings("PEACHT", fs_GetItemList(li_index) & "_GET_OVERWRITE", BQConn, "2")
            fs_GetValues(li_index, 13) = gf_GetSettings("PEACHT", fs_GetItemList(li_index) & "_LASTGET", BQConn, "Never")
            ' Index 7 in the get list is "EL", so only the expense log item gets a fifteenth slot.
            ' fs_GetValues needs at least 15 columns, and slot 14 stays unset for every other
            ' item.
            If li_index = 7 Then
                fs_GetValues(li_index, 14) = gf_GetSettings("PEACHT", fs_GetItemList(li_index) & "_EXPGETRULE", BQConn, "Transfer Bills")
            End If
        End If
    End Sub
    Private Sub fp_FillAccountCombos()
        'AGL Account combo
        dtAGLIncomeAcct = Nothing


        ' The field is cleared just above, so this check is always true and the chart of accounts
        ' is rebuilt on each call.
        If dtAGLIncomeAcct Is Nothing Then
            ' If fp_GetChartsOfAcct or the sort fails, the error is passed on to the
            ' caller.
            dtAGLIncomeAcct = New DataView(fp_GetChartsOfAcct().Tables(0))
            dtAGLIncomeAcct.Sort = "Account ID"
            'The account type column is 3 (the fourth column)
        End If

        cmbActivityGLIncomeAcct.DataSource = Nothing
        cmbActivityGLSalesAcct.DataSource = Nothing
        cmbActivityInventoryAcct.DataSource = Nothing
        cmbActivityCostSalesAcct.DataSource = Nothing
        cmbInvoiceArAcct.DataSource = Nothing
        cmbInvoiceGLAcct.DataSource = Nothing
        cmbVendorBillAPAcc.DataSource = Nothing
        cmbVendorBillSalesAcc.DataSource = Nothing


        ' All eight combos share one view, so they list the same accounts in the same order.
        cmbActivityGLIncomeAcct.DataSource = dtAGLIncomeAcct
        cmbActivityGLSalesAcct.DataSource = dtAGLIncomeAcct
        cmbActivityInventoryAcct.DataSource = dtAGLIncomeAcct
        cmbActivityCostSalesAcct.DataSource = dtAGLIncomeAcct
        cmbInvoiceArAcct.DataSource = dtAGLIncomeAcct
        cmbInvoiceGLAcct.DataSource = dtAGLIncomeAcct
        cmbVendorBillAPAcc.DataSource = dtAGLIncomeAcct
        cmbVendorBillSalesAcc.DataSource = dtAGLIncomeAcct

        ' Column index 3 is hidden in each combo. The chart must therefore have at least four
        ' columns, or this line throws.
        cmbActivityGLIncomeAcct.DisplayLayout.Bands(0).Columns(3).Hidden = True
        cmbActivityGLSalesAcct.DisplayLayout.Bands(0).Columns(3).Hidden = True
        cmbActivityInventoryAcct.DisplayLayout.Bands(0).Columns(3).Hidden = True
        cmbActivityCostSalesAcct.DisplayLayout.Bands(0).Columns(3).Hidden = True
        cmbInvoiceArAcct.DisplayLayout.Bands(0).Columns(3).Hidden = True
        cmbInvoiceGLAcct.DisplayLayout.Bands(0).Columns(3).Hidden = True
        cmbVendorBillAPAcc.DisplayLayout.Bands(0).Columns(3).Hidden = True
        cmbVendorBillSalesAcc.DisplayLayout.Bands(0).Columns(3).Hidden = True

        'Payment Cash account combo   
        dtPaymentCashAcct = Nothing
        If dtPaymentCashAcct Is Nothing Then

            ' A second DataView comes from its own call, so the row filter below does not
            ' narrow the eight combos bound above.
            dtPaymentCashAcct = New DataView(fp_GetChartsOfAcct().Tables(0))
            dtPaymentCashAcct.Sort = "Account ID"
            ' The brackets are needed because the column name contains a space. Only rows
            ' whose Account Type is 0 are listed.
            dtPaymentCashAcct.RowFilter = "[Account Type]=0"
        End If

        ' Unlike the combos above, this one is not cleared before binding.
        cmbPaymentCashAcct.DataSource = dtPaymentCashAcct
        cmbPaymentCashAcct.DisplayLayout.Bands(0).Columns(3).Hidden = True


    End Sub
End Class
End Namespace

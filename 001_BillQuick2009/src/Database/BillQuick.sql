-- The database schema: every table and column the program's SQL, DataTables and adapters use.
-- Written for the OleDb stand-in (stubs/OleDb): Jet / T-SQL column types, one statement per ";" at a line end.
-- Yes/No flags are SMALLINT holding -1/0 (Jet True/False); GUID columns hold GUIDs; dates are DATETIME.

CREATE TABLE Miscellaneous (VersionNum VARCHAR(10), LastUpdateBy VARCHAR(50));
INSERT INTO Miscellaneous (VersionNum) VALUES ('10.00');

CREATE TABLE BQSTable (ParamName VARCHAR(255) PRIMARY KEY, ParamValue MEMO);

CREATE TABLE Company (CoName VARCHAR(100), CoEmployerID VARCHAR(50), ClosingDate DATETIME);

CREATE TABLE UserLog (UserID VARCHAR(65), Action VARCHAR(50), LogDate DATETIME);

CREATE TABLE Client (ClientID VARCHAR(65) PRIMARY KEY, ClientFName VARCHAR(50), ClientLName VARCHAR(50), ClientCompany VARCHAR(100),
    ClientZip VARCHAR(20), Status VARCHAR(20), ClientOther1 VARCHAR(255), ClientOther2 VARCHAR(255), ClientOther3 VARCHAR(255),
    ClientOther4 VARCHAR(255), ClientOther5 VARCHAR(255), LastUpdated DATETIME);

CREATE TABLE Project (ProjectID VARCHAR(65) PRIMARY KEY, ProjectName VARCHAR(100), ClientID VARCHAR(65), EmployeeID VARCHAR(65),
    ProjectStreet VARCHAR(100), ProjectStreet2 VARCHAR(100), ProjectCity VARCHAR(50), ProjectState VARCHAR(50), ProjectZip VARCHAR(20),
    ProjectStatus VARCHAR(20), ProjectConType VARCHAR(20), ProjectIsPhase SMALLINT, ParentProjectID VARCHAR(65), BudgetID VARCHAR(65),
    FSID VARCHAR(65), ProjectStartDate DATETIME, DueDate DATETIME, NoTax SMALLINT, METNoItemTax BIT, MSTNoItemTax BIT,
    ProjectOther1 VARCHAR(255), ProjectOther2 VARCHAR(255), ProjectOther3 VARCHAR(255), ProjectOther4 VARCHAR(255),
    ProjectOther5 VARCHAR(255), ProjectOther6 VARCHAR(255), ProjectOther7 VARCHAR(255), ProjectStatementFile VARCHAR(255),
    ProjectInvoiceFile VARCHAR(255), ProjectMIFile VARCHAR(255), ProjectJointInvFile VARCHAR(255), LastUpdated DATETIME,
    MainServiceTax DOUBLE, MainExpenseTax DOUBLE);

CREATE TABLE Employee (EmployeeID VARCHAR(65) PRIMARY KEY, EmpFName VARCHAR(50), EmpMI VARCHAR(5), EmpLName VARCHAR(50),
    EmpTitle VARCHAR(50), EmpDepartment VARCHAR(50), EmpDateHired DATETIME, Status VARCHAR(20), IsSub SMALLINT, BQUser SMALLINT,
    EmpPassword VARCHAR(50), CompTimeFreq INT, StandardDayHours DOUBLE, CompTimeHours DOUBLE, StandardHours DOUBLE, AutoOTCheck SMALLINT,
    EmpOther1 VARCHAR(255), EmpOther2 VARCHAR(255), EmpOther3 VARCHAR(255), EmpOther4 VARCHAR(255), EmpOther5 VARCHAR(255),
    LastUpdated DATETIME);

CREATE TABLE Activity (ActivityID VARCHAR(65) PRIMARY KEY, ActivityCode VARCHAR(30), ActivitySub VARCHAR(30),
    ActivityDescription VARCHAR(255), ActivityBillable SMALLINT, IsInActive SMALLINT, AC_BillRate MONEY, AC_CostRate MONEY,
    AC_OTBillRate MONEY, AC_OTCostRate MONEY, LastUpdated DATETIME);

CREATE TABLE Expense (ExpID VARCHAR(65) PRIMARY KEY, ExpCode VARCHAR(30), ExpSub VARCHAR(30), ExpDescription VARCHAR(255),
    ExpBillable SMALLINT, IsInActive SMALLINT, ExpCost MONEY, LastUpdated DATETIME);

CREATE TABLE ActivityGroup (AGID VARCHAR(65) PRIMARY KEY, AGDesc VARCHAR(255));
CREATE TABLE ActivityGroupDetail (AGID VARCHAR(65), ActivityID VARCHAR(65), PRIMARY KEY (AGID, ActivityID));
CREATE TABLE ExpenseGroup (XGID VARCHAR(65) PRIMARY KEY, XGName VARCHAR(255));
CREATE TABLE ExpenseGroupDetail (XGID VARCHAR(65), ExpID VARCHAR(65), PRIMARY KEY (XGID, ExpID));
CREATE TABLE EmployeeGroup (EGID VARCHAR(65) PRIMARY KEY, EGName VARCHAR(255));
CREATE TABLE EmployeeGroupDetail (EGID VARCHAR(65), EmployeeID VARCHAR(65), PRIMARY KEY (EGID, EmployeeID));
CREATE TABLE ClientGroup (CGID VARCHAR(65) PRIMARY KEY, CGName VARCHAR(255));
CREATE TABLE ClientGroupDetail (CGID VARCHAR(65), ClientID VARCHAR(65), PRIMARY KEY (CGID, ClientID));
CREATE TABLE ProjectGroup (PGID VARCHAR(65) PRIMARY KEY, PGName VARCHAR(255));
CREATE TABLE ProjectGroupDetail (PGID VARCHAR(65), ProjectID VARCHAR(65), PRIMARY KEY (PGID, ProjectID));

CREATE TABLE Budget (BudgetID VARCHAR(65) PRIMARY KEY, BudgetGroupDesc VARCHAR(255));
CREATE TABLE FeeSchedule (FSID VARCHAR(65) PRIMARY KEY, FSName VARCHAR(100), Status VARCHAR(20));
CREATE TABLE AccountList (AccountID VARCHAR(65) PRIMARY KEY, AccountDesc VARCHAR(255));

-- ControlType: 1 project, 2 activity, 3 expense.
CREATE TABLE EmployeeControl (EmployeeID VARCHAR(65), ControlID VARCHAR(65), ControlType SMALLINT,
    PRIMARY KEY (EmployeeID, ControlID, ControlType));
-- ID is an activity or expense ID, or a group ID; IsExpense tells which.
CREATE TABLE EmployeeProjectData (EmployeeID VARCHAR(65), ProjectID VARCHAR(65), ID VARCHAR(65), IsExpense SMALLINT, Units DOUBLE,
    PRIMARY KEY (EmployeeID, ProjectID, ID, IsExpense));

CREATE TABLE TimeEntry (TEID GUID PRIMARY KEY, EmployeeID VARCHAR(65), ProjectID VARCHAR(65), ActivityID VARCHAR(65), TEDate DATETIME,
    TEHours DOUBLE, aHours DOUBLE, TEBillRate MONEY, TECostRate MONEY, TEDescription VARCHAR(255), TEMemo MEMO, TEMemoExists SMALLINT,
    TEBill SMALLINT, TEBillStatus VARCHAR(1), TEXtraWork SMALLINT, TEOT SMALLINT, TECompTime SMALLINT, TEPosted SMALLINT,
    TEFlag1 VARCHAR(50), TEFlag2 VARCHAR(50), TEFlag3 VARCHAR(50), TETax1 SMALLINT, TETax2 SMALLINT, TETax3 SMALLINT, WUD DOUBLE,
    ApprovalStatus SMALLINT, TransactionID GUID, VendorBillID GUID, CreatedOn DATETIME, LastUpdated DATETIME);

CREATE TABLE ExpenseLog (ELID GUID PRIMARY KEY, EmployeeID VARCHAR(65), ProjectID VARCHAR(65), ExpID VARCHAR(65), ELDate DATETIME,
    ELUnits DOUBLE, ELCost MONEY, ELMarkup DOUBLE, ELDescription VARCHAR(255), ELMemo MEMO, ELBillable SMALLINT, ELBilled VARCHAR(1),
    ELPosted SMALLINT, ELPaid SMALLINT, Reimbursable SMALLINT, IsProduct SMALLINT, ELFlag1 VARCHAR(50), ELFlag2 VARCHAR(50),
    ELFlag3 VARCHAR(50), ELTax1 SMALLINT, ELTax2 SMALLINT, ELTax3 SMALLINT, WUD DOUBLE, ApprovalStatus SMALLINT, TransactionID GUID,
    VendorBillID GUID, LastUpdated DATETIME);

-- Time and expense entries in one list, as the reports filter them.
CREATE VIEW TimeExpense AS
    SELECT TimeEntry.ActivityID, TimeEntry.EmployeeID, TimeEntry.ProjectID, TEDate, TEBillRate, TECostRate, TEBill, TEBillStatus,
        TEXtraWork, TEOT, TEPosted, TEMemoExists, TEFlag1, TEFlag2, TEFlag3, ApprovalStatus, Employee.IsSub
    FROM TimeEntry LEFT JOIN Employee ON Employee.EmployeeID = TimeEntry.EmployeeID
    UNION ALL
    SELECT ExpenseLog.ExpID, ExpenseLog.EmployeeID, ExpenseLog.ProjectID, ELDate, ELCost, ELCost, ELBillable, ELBilled,
        0, 0, ELPosted, 0, ELFlag1, ELFlag2, ELFlag3, ApprovalStatus, Employee.IsSub
    FROM ExpenseLog LEFT JOIN Employee ON Employee.EmployeeID = ExpenseLog.EmployeeID;

-- TransactionInvNum '0' = not invoiced; TransactionJointInv is a number, 0 = not joint.
CREATE TABLE TransactionTable (TransactionID GUID PRIMARY KEY, TransactionInvNum VARCHAR(50) DEFAULT '0', TransactionDate DATETIME,
    InvoiceDate DATETIME, TransactionInvDateFrom DATETIME, TransactionInvDateTo DATETIME, EmployeeID VARCHAR(65), ClientID VARCHAR(65),
    ProjectID VARCHAR(65), TransactionInvBillAmt MONEY, TransactionInvDiscount MONEY, TransactionPayAmtApplied MONEY,
    InvRetainerAmtApplied MONEY, TransactionJointInv INT DEFAULT 0, IsDraft SMALLINT, PayID GUID, ServiceAmt MONEY, ServiceTaxAmt MONEY,
    MainServiceTaxAmt MONEY, ExpAmt MONEY, ExpTaxAmt MONEY, MainExpenseTaxAmt MONEY, LastUpdated DATETIME);

-- PayMethod '1'..'9', 'A'.
CREATE TABLE Payment (PayID GUID PRIMARY KEY, ClientID VARCHAR(65), PayDate DATETIME, PayMethod VARCHAR(1), PayRetainer SMALLINT,
    LastUpdated DATETIME);

CREATE TABLE ManInvDetail (ManInvDetailID GUID PRIMARY KEY, TransactionID GUID);

CREATE TABLE PTPayroll (EmployeeID VARCHAR(65), EntryType INT, PayrollItem VARCHAR(95));

CREATE TABLE ReportList (ReportID GUID PRIMARY KEY, ReportName VARCHAR(100), ReportFileName VARCHAR(255), ReportGroup VARCHAR(100),
    IsSystemReport SMALLINT, LastUpdated DATETIME);

CREATE TABLE ReportControl (ReportControlID GUID PRIMARY KEY, ReportID GUID, EmployeeID VARCHAR(65), LastUpdated DATETIME);

-- Memorized reports (frmReports' adapter). Q3From..Q6From hold BQE_RANGE^/BQE_DISCRETE^ lists.
CREATE TABLE Query (QueryID GUID PRIMARY KEY, QueryName VARCHAR(50), QueryString MEMO, QueryAppend SMALLINT,
    Q1On SMALLINT, Q1And SMALLINT, Q1Field VARCHAR(50), Q1From VARCHAR(50), Q1To VARCHAR(50), Q1DateRange VARCHAR(50),
    Q2On SMALLINT, Q2And SMALLINT, Q2Field VARCHAR(50), Q2From VARCHAR(50), Q2To VARCHAR(50), Q2DateRange VARCHAR(50),
    Q3On SMALLINT, Q3And SMALLINT, Q3Field VARCHAR(50), Q3From MEMO, Q3To VARCHAR(50),
    Q4On SMALLINT, Q4And SMALLINT, Q4Field VARCHAR(50), Q4From MEMO, Q4To VARCHAR(50),
    Q5On SMALLINT, Q5And SMALLINT, Q5Field VARCHAR(50), Q5From MEMO, Q5To VARCHAR(50),
    Q6On SMALLINT, Q6And SMALLINT, Q6Field VARCHAR(50), Q6From MEMO, Q6To VARCHAR(50),
    QueryReport VARCHAR(100), QSAnd SMALLINT, QSon SMALLINT, LastUpdated DATETIME);

CREATE TABLE LinkedFiles (LinkedFileID GUID PRIMARY KEY, LinkedRecordID VARCHAR(65), EntryType SMALLINT, FileURL VARCHAR(255),
    Description VARCHAR(255), LastUpdated DATETIME);

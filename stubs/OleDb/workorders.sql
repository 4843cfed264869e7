-- Stands in for the work-order database (Access .mdb) that WorkLog reads and writes: the tables and
-- columns the forms use, with Access's type names (the OleDb stand-in types result columns by them).
-- Text is compared without regard to case, as Jet compares. Dates are stored as 'yyyy-MM-dd HH:mm:ss'
-- text, Yes/No as -1 and 0. ShiftLog and ShiftType are made by the program itself.
-- Make a database file with: sqlite3 work.mdb < workorders.sql

CREATE TABLE employees (
    EmployeeNo VARCHAR(50) COLLATE NOCASE PRIMARY KEY,
    FirstName VARCHAR(50) COLLATE NOCASE,
    UserId VARCHAR(50) COLLATE NOCASE,
    Password VARCHAR(50) COLLATE NOCASE,
    WorkPhone VARCHAR(50) COLLATE NOCASE,
    HousePhone VARCHAR(50) COLLATE NOCASE,
    HandPhone VARCHAR(50) COLLATE NOCASE,
    HourlySalary CURRENCY
);

CREATE TABLE workstatus (
    WorkStatusID INTEGER PRIMARY KEY,
    WorkStatus VARCHAR(50) COLLATE NOCASE
);

CREATE TABLE worktype (
    WorkTypeID INTEGER PRIMARY KEY,
    WorkTypeDescription VARCHAR(50) COLLATE NOCASE
);

CREATE TABLE worktrade (
    WorkTradeID INTEGER PRIMARY KEY,
    WorkTrade VARCHAR(50) COLLATE NOCASE
);

CREATE TABLE workpriority (
    WorkPriorityID INTEGER PRIMARY KEY,
    WorkPriority VARCHAR(50) COLLATE NOCASE
);

CREATE TABLE location (
    LocationNo VARCHAR(50) COLLATE NOCASE PRIMARY KEY,
    LocationDescription VARCHAR(255) COLLATE NOCASE
);

CREATE TABLE failurecause (
    FailureCauseCode VARCHAR(50) COLLATE NOCASE PRIMARY KEY,
    FailureCauseDescription VARCHAR(255) COLLATE NOCASE
);

CREATE TABLE department (
    DepartmentNo VARCHAR(50) COLLATE NOCASE PRIMARY KEY,
    DepartmentDescription VARCHAR(255) COLLATE NOCASE
);

CREATE TABLE suppliers (
    SupplierNo VARCHAR(50) COLLATE NOCASE PRIMARY KEY,
    SupplierName VARCHAR(255) COLLATE NOCASE
);

CREATE TABLE assetstatus (
    AssetStatusID INTEGER PRIMARY KEY,
    AssetStatusDesc VARCHAR(50) COLLATE NOCASE
);

CREATE TABLE assetcategories (
    AssetCatCode VARCHAR(50) COLLATE NOCASE PRIMARY KEY,
    AssetCategory VARCHAR(255) COLLATE NOCASE
);

CREATE TABLE assets (
    AssetNumber VARCHAR(50) COLLATE NOCASE PRIMARY KEY,
    AssetDescription VARCHAR(255) COLLATE NOCASE,
    Status INTEGER,
    LocationNo VARCHAR(50) COLLATE NOCASE,
    DepartmentNo VARCHAR(50) COLLATE NOCASE,
    AssetCatCode VARCHAR(50) COLLATE NOCASE,
    EmployeeNo VARCHAR(50) COLLATE NOCASE,
    ModelNumber VARCHAR(50) COLLATE NOCASE,
    Manufacturer VARCHAR(255) COLLATE NOCASE,
    SerialNumber VARCHAR(50) COLLATE NOCASE,
    Contractor VARCHAR(50) COLLATE NOCASE,
    Warranty_ContractExpiry DATE,
    DateAcquired DATE,
    DataDisposed DATE
);

CREATE TABLE workorders (
    WorkorderNo VARCHAR(50) COLLATE NOCASE PRIMARY KEY,
    DateReceived DATE,
    RequestorNo VARCHAR(50) COLLATE NOCASE,
    AssetNo VARCHAR(50) COLLATE NOCASE,
    LocationNo VARCHAR(50) COLLATE NOCASE,
    ProblemDescription MEMO COLLATE NOCASE,
    ActionTaken MEMO COLLATE NOCASE,
    FailureCauseCode VARCHAR(50) COLLATE NOCASE,
    WorkType INTEGER,
    WOTrade INTEGER,
    WorkStatus INTEGER,
    WorkPriority INTEGER,
    Downtime DOUBLE,
    PMNo VARCHAR(50) COLLATE NOCASE,
    PMType VARCHAR(50) COLLATE NOCASE,
    PMTarStartDate DATE,
    EstDateStart DATE,
    ActDateStart DATE,
    ActDateEnd DATE
);

CREATE TABLE WorkorderLabor (
    WorkorderLaborID INTEGER PRIMARY KEY AUTOINCREMENT,
    WorkorderNo VARCHAR(50) COLLATE NOCASE,
    EmployeeNo VARCHAR(50) COLLATE NOCASE,
    Comment MEMO COLLATE NOCASE,
    TotHour DOUBLE,
    HourlySalary CURRENCY,
    StartDate DATE,
    EndDate DATE,
    TotCost CURRENCY
);

CREATE TABLE PMSchedule (
    PmNo VARCHAR(50) COLLATE NOCASE PRIMARY KEY,
    TypePMGen VARCHAR(50) COLLATE NOCASE,
    Frequency INTEGER,
    FreqUnits INTEGER,
    ActualCompDate DATE,
    NextDate DATE
);

CREATE TABLE StockCode (
    StockNo VARCHAR(50) COLLATE NOCASE PRIMARY KEY,
    StockDescription VARCHAR(255) COLLATE NOCASE,
    AvgPrice CURRENCY,
    Status VARCHAR(10) COLLATE NOCASE,
    AN YESNO
);

CREATE TABLE Issue (
    IssueID INTEGER PRIMARY KEY AUTOINCREMENT,
    StockNo VARCHAR(50) COLLATE NOCASE,
    DateIssue DATE,
    QtyIssue DOUBLE,
    WONo VARCHAR(50) COLLATE NOCASE,
    Price3 CURRENCY
);

CREATE TABLE Receive (
    Stockcode VARCHAR(50) COLLATE NOCASE,
    QtyRec DOUBLE
);

CREATE TABLE Return (
    StockNo VARCHAR(50) COLLATE NOCASE,
    Qty DOUBLE
);

CREATE TABLE Adjustment (
    StockNo VARCHAR(50) COLLATE NOCASE,
    QtyAdj DOUBLE
);

CREATE TABLE Direct (
    DirectID INTEGER PRIMARY KEY AUTOINCREMENT,
    WoNo VARCHAR(50) COLLATE NOCASE,
    Date DATE,
    StockDesc VARCHAR(255) COLLATE NOCASE,
    PRNo VARCHAR(50) COLLATE NOCASE,
    Price CURRENCY,
    Qty DOUBLE
);

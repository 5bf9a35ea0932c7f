-- MelvaLor's database: every table the program and its ZaldaLia classes read and write.
-- Written for the program's SQL Server stand-in (PostgreSQL with stubs/sqlserver/compat.sql, reached
-- through ODBC): text is citext, as SQL Server compares it without case, bit is boolean, money is
-- numeric(19,4), image is bytea. Every column but the optional dates has a default, because the
-- program inserts only some columns and reads most without a null check.
-- frmSetup's create-database button runs this file through PeldaLin part by part, split at the
-- separator lines, whose two capitals must appear nowhere else in this file.
DROP TABLE IF EXISTS Location;
CREATE TABLE Location (
    LocationID citext NOT NULL PRIMARY KEY DEFAULT gen_random_uuid(),
    CompanyName citext NOT NULL DEFAULT '',
    Address citext NOT NULL DEFAULT '',
    Address2 citext NOT NULL DEFAULT '',
    City citext NOT NULL DEFAULT '',
    State citext NOT NULL DEFAULT '',
    Zip citext NOT NULL DEFAULT '',
    Phone1 citext NOT NULL DEFAULT '',
    Phone2 citext NOT NULL DEFAULT '',
    Owner1 citext NOT NULL DEFAULT '',
    Owner2 citext NOT NULL DEFAULT '',
    Email citext NOT NULL DEFAULT '',
    DBA citext NOT NULL DEFAULT '',
    EIN citext NOT NULL DEFAULT '',
    SEIN citext NOT NULL DEFAULT '',
    PermitNo citext NOT NULL DEFAULT '',
    StoreNumber citext NOT NULL DEFAULT '',
    AccountNumber citext NOT NULL DEFAULT '',
    BusinessType int NOT NULL DEFAULT 0,
    UseCheckGuard int NOT NULL DEFAULT 0,
    CheckGuardMode boolean NOT NULL DEFAULT false,
    ServiceURL citext NOT NULL DEFAULT '',
    ServiceUserName citext NOT NULL DEFAULT '',
    ServicePassword citext NOT NULL DEFAULT '',
    UseCheck21 int NOT NULL DEFAULT 0,
    Check21URL citext NOT NULL DEFAULT '',
    Check21UserName citext NOT NULL DEFAULT '',
    Check21Password citext NOT NULL DEFAULT '',
    DrawerCount int NOT NULL DEFAULT 0,
    BumpCode bigint NOT NULL DEFAULT 0,
    RegCode citext NOT NULL DEFAULT 'DEMO',
    DummyMode int NOT NULL DEFAULT 0,
    RoutingNo citext NOT NULL DEFAULT '',
    AcctNo citext NOT NULL DEFAULT '',
    BankName citext NOT NULL DEFAULT '',
    BankAddress citext NOT NULL DEFAULT '',
    BankCity citext NOT NULL DEFAULT '',
    BankState citext NOT NULL DEFAULT '',
    BankZip citext NOT NULL DEFAULT '',
    ReceiptNote citext NOT NULL DEFAULT '',
    Corporate boolean NOT NULL DEFAULT false,
    RentalCode citext NOT NULL DEFAULT '',
    CreditCardInfo citext NOT NULL DEFAULT '',
    BankInfo citext NOT NULL DEFAULT '',
    RegKey citext NOT NULL DEFAULT '',
    AddParams citext NOT NULL DEFAULT '',
    MelvaLorVersion int NOT NULL DEFAULT 0,
    Check21TestMode boolean NOT NULL DEFAULT false,
    FinCENTIN citext NOT NULL DEFAULT '',
    FinCENTCC citext NOT NULL DEFAULT '',
    CompanyLogo bytea NOT NULL DEFAULT '',
    DateCreated timestamp(3) NOT NULL DEFAULT localtimestamp(3)
);

GO
DROP TABLE IF EXISTS SystemOptions;
CREATE TABLE SystemOptions (
    UID citext NOT NULL PRIMARY KEY DEFAULT gen_random_uuid(),
    CTRMinimum numeric(19,4) NOT NULL DEFAULT 3000,
    IRSMinimum numeric(19,4) NOT NULL DEFAULT 10000,
    MaxAmount numeric(19,4) NOT NULL DEFAULT 0,
    WarnOnSEQ boolean NOT NULL DEFAULT false,
    SEQCount int NOT NULL DEFAULT 1,
    WarnOnDUP boolean NOT NULL DEFAULT true,
    ReceiptNote citext NOT NULL DEFAULT '',
    AutoClearDays int NOT NULL DEFAULT 0,
    ResetTransactions boolean NOT NULL DEFAULT false,
    AutoDetectMultiChecks boolean NOT NULL DEFAULT false,
    AutoDetectMultiCheckDays int NOT NULL DEFAULT 7,
    AutoDetectMultipleChecksFromSameCompany boolean NOT NULL DEFAULT false,
    AutoDetectMultiCompanyCheckDays int NOT NULL DEFAULT 1,
    BackupReminderDays int NOT NULL DEFAULT 7,
    CTRReminder boolean NOT NULL DEFAULT false,
    WarnOnExpiredID boolean NOT NULL DEFAULT true,
    LogonPassword citext NOT NULL DEFAULT '',
    DisableLoginScreen boolean NOT NULL DEFAULT false,
    MaxSearch int NOT NULL DEFAULT 100,
    MaxRecordsPerPage int NOT NULL DEFAULT 25,
    UsePrePaid boolean NOT NULL DEFAULT false,
    MCURL citext NOT NULL DEFAULT '',
    MCTerminalID citext NOT NULL DEFAULT '',
    MCUserName citext NOT NULL DEFAULT '',
    MCPassword citext NOT NULL DEFAULT '',
    GetFingerprintForEachCheck boolean NOT NULL DEFAULT false,
    MinimumFingerprintAmountToPrintOnCheck numeric(19,4) NOT NULL DEFAULT 0,
    SuperimposeFingerPrintOnCheck boolean NOT NULL DEFAULT false,
    SuperimposeSide int NOT NULL DEFAULT 0,
    VerificationMultiplier numeric(19,4) NOT NULL DEFAULT 1,
    ServiceTimeout int NOT NULL DEFAULT 5,
    OnlyCheckNationalDatabases boolean NOT NULL DEFAULT false,
    AutoFeedDocument boolean NOT NULL DEFAULT true,
    PreloadData boolean NOT NULL DEFAULT false,
    AutoAddOnBarCodeScan boolean NOT NULL DEFAULT false,
    DefaultSalesTaxRate numeric(19,4) NOT NULL DEFAULT 0,
    AllowZeroDollarFees boolean NOT NULL DEFAULT false,
    CheckMakerResearchURL citext NOT NULL DEFAULT '',
    CheckMakerResearchField citext NOT NULL DEFAULT '',
    CheckMakerResearchSubmit citext NOT NULL DEFAULT '',
    CheckMakerResearchParams citext NOT NULL DEFAULT '',
    UseUPCLookup boolean NOT NULL DEFAULT false,
    UPCURL citext NOT NULL DEFAULT '',
    AlwaysSelectCompany boolean NOT NULL DEFAULT false,
    AlwaysSelectOfficer boolean NOT NULL DEFAULT true,
    DoNotDisplayCheckImage boolean NOT NULL DEFAULT false,
    DisableOFAC boolean NOT NULL DEFAULT false,
    CurrencySymbol citext NOT NULL DEFAULT '$'
);

GO
DROP TABLE IF EXISTS Customers;
CREATE TABLE Customers (
    CustomerID citext NOT NULL PRIMARY KEY DEFAULT gen_random_uuid(),
    CompanyID citext NOT NULL DEFAULT '',
    BankID citext NOT NULL DEFAULT '',
    CustomerFirst citext NOT NULL DEFAULT '',
    CustomerMI citext NOT NULL DEFAULT '',
    CustomerLast citext NOT NULL DEFAULT '',
    CustomerAddress1 citext NOT NULL DEFAULT '',
    CustomerAddress2 citext NOT NULL DEFAULT '',
    CustomerCity citext NOT NULL DEFAULT '',
    CustomerState citext NOT NULL DEFAULT '',
    CustomerZipCode citext NOT NULL DEFAULT '',
    CustomerPhone citext NOT NULL DEFAULT '',
    CustomerWork citext NOT NULL DEFAULT '',
    SSN citext NOT NULL DEFAULT '',
    IDNo citext NOT NULL DEFAULT '',
    IDType citext NOT NULL DEFAULT '',
    IssuedBy citext NOT NULL DEFAULT '',
    FeeTable citext NOT NULL DEFAULT '',
    DOB timestamp(3) NULL,
    Sex int NOT NULL DEFAULT 0,
    CustomerType int NOT NULL DEFAULT 1,
    DummyMode int NOT NULL DEFAULT 0,
    Active boolean NOT NULL DEFAULT true,
    CellPhone citext NOT NULL DEFAULT '',
    Email citext NOT NULL DEFAULT '',
    DLExpireDate citext NOT NULL DEFAULT '',
    DefaultConductor citext NOT NULL DEFAULT '',
    DefaultCheckType citext NOT NULL DEFAULT '',
    OFACVerified boolean NOT NULL DEFAULT false,
    Credit numeric(19,4) NOT NULL DEFAULT 0,
    MaxDailyLimit numeric(19,4) NOT NULL DEFAULT 0,
    Notes citext NOT NULL DEFAULT '',
    RFID citext NOT NULL DEFAULT '',
    HomeOwnership int NOT NULL DEFAULT 0,
    HomePayment citext NOT NULL DEFAULT '',
    HomeLength citext NOT NULL DEFAULT '',
    PicturePath citext NOT NULL DEFAULT '',
    AdditionalImage1Path citext NOT NULL DEFAULT '',
    AdditionalImage2Path citext NOT NULL DEFAULT '',
    Picture bytea NOT NULL DEFAULT '',
    AddImage1 bytea NOT NULL DEFAULT '',
    AddImage2 bytea NOT NULL DEFAULT ''
);

GO
DROP TABLE IF EXISTS Checks;
CREATE TABLE Checks (
    CheckID citext NOT NULL PRIMARY KEY DEFAULT gen_random_uuid(),
    LocationID citext NOT NULL DEFAULT '',
    TransID citext NULL,
    CheckNo bigint NOT NULL DEFAULT 0,
    TransDate timestamp(3) NOT NULL DEFAULT localtimestamp(3),
    TransAmount numeric(19,4) NOT NULL DEFAULT 0,
    TransFee numeric(19,4) NOT NULL DEFAULT 0,
    TotalAmount numeric(19,4) NOT NULL DEFAULT 0,
    RawMICR citext NOT NULL DEFAULT '',
    Memo citext NOT NULL DEFAULT '',
    FeeCharged citext NOT NULL DEFAULT '',
    FeeExpected citext NOT NULL DEFAULT '',
    CheckType citext NOT NULL DEFAULT '',
    BadCheckImageS1Path citext NOT NULL DEFAULT '',
    BadCheckImageS2Path citext NOT NULL DEFAULT '',
    DummyMode int NOT NULL DEFAULT 0,
    CheckImageS1 bytea NOT NULL DEFAULT '',
    CheckImageS2 bytea NOT NULL DEFAULT '',
    BadCheckImageS1 bytea NOT NULL DEFAULT '',
    BadCheckImageS2 bytea NOT NULL DEFAULT ''
);

GO
DROP TABLE IF EXISTS Transactions;
CREATE TABLE Transactions (
    TransID citext NOT NULL PRIMARY KEY DEFAULT gen_random_uuid(),
    TransactionNumber int NOT NULL DEFAULT 0,
    CheckID citext NOT NULL DEFAULT '',
    CustomerID citext NOT NULL DEFAULT '',
    CompanyID citext NOT NULL DEFAULT '',
    BankID citext NOT NULL DEFAULT '',
    CustBankID citext NOT NULL DEFAULT '',
    LocationID citext NOT NULL DEFAULT '',
    DrawerID citext NOT NULL DEFAULT '',
    UserName citext NOT NULL DEFAULT '',
    TransDate timestamp(3) NOT NULL DEFAULT localtimestamp(3),
    CurrentStatus int NOT NULL DEFAULT 0,
    Printed boolean NOT NULL DEFAULT false,
    Note citext NOT NULL DEFAULT '',
    Conductor citext NOT NULL DEFAULT '',
    Check21ID citext NOT NULL DEFAULT ''
);

GO
DROP TABLE IF EXISTS CustBanks;
CREATE TABLE CustBanks (
    UID citext NOT NULL PRIMARY KEY DEFAULT gen_random_uuid(),
    CustomerID citext NOT NULL DEFAULT '',
    CompanyID citext NOT NULL DEFAULT '',
    BankID citext NOT NULL DEFAULT '',
    MakerID citext NOT NULL DEFAULT '',
    AcctNo citext NOT NULL DEFAULT '',
    Memo citext NOT NULL DEFAULT '',
    DummyMode int NOT NULL DEFAULT 0,
    Active int NOT NULL DEFAULT 1
);

GO
DROP TABLE IF EXISTS Banks;
CREATE TABLE Banks (
    BankID citext NOT NULL PRIMARY KEY DEFAULT gen_random_uuid(),
    RoutingNo citext NOT NULL DEFAULT '',
    BankName citext NOT NULL DEFAULT '',
    Address1 citext NOT NULL DEFAULT '',
    Address2 citext NOT NULL DEFAULT '',
    City citext NOT NULL DEFAULT '',
    State citext NOT NULL DEFAULT '',
    ZipCode citext NOT NULL DEFAULT '',
    Phone citext NOT NULL DEFAULT '',
    Fax citext NOT NULL DEFAULT '',
    NSFCharge numeric(19,4) NOT NULL DEFAULT 0,
    Memo citext NOT NULL DEFAULT '',
    BankType int NOT NULL DEFAULT 0,
    IsTreasuryBank boolean NOT NULL DEFAULT false,
    DummyMode int NOT NULL DEFAULT 0,
    Active int NOT NULL DEFAULT 1
);

GO
DROP TABLE IF EXISTS Company;
CREATE TABLE Company (
    CompanyID citext NOT NULL PRIMARY KEY DEFAULT gen_random_uuid(),
    CompanyName citext NOT NULL DEFAULT '',
    Address1 citext NOT NULL DEFAULT '',
    Address2 citext NOT NULL DEFAULT '',
    City citext NOT NULL DEFAULT '',
    State citext NOT NULL DEFAULT '',
    ZipCode citext NOT NULL DEFAULT '',
    Phone citext NOT NULL DEFAULT '',
    Fax citext NOT NULL DEFAULT '',
    FeeTable citext NOT NULL DEFAULT '',
    CompanyType int NOT NULL DEFAULT 0,
    Active int NOT NULL DEFAULT 1,
    DummyMode int NOT NULL DEFAULT 0,
    IDNumber citext NOT NULL DEFAULT '',
    IDType citext NOT NULL DEFAULT '',
    IssuedBy citext NOT NULL DEFAULT '',
    DOB timestamp(3) NULL,
    DLExpireDate citext NOT NULL DEFAULT '',
    Sex int NOT NULL DEFAULT 0,
    SSN citext NOT NULL DEFAULT '',
    DefaultConductor citext NOT NULL DEFAULT '',
    PicturePath citext NOT NULL DEFAULT '',
    AdditionalImage1Path citext NOT NULL DEFAULT '',
    Picture bytea NOT NULL DEFAULT '',
    AddImage1 bytea NOT NULL DEFAULT ''
);

GO
DROP TABLE IF EXISTS DNCList;
CREATE TABLE DNCList (
    UID citext NOT NULL PRIMARY KEY DEFAULT gen_random_uuid(),
    MatchType int NOT NULL DEFAULT 0,
    MatchText citext NOT NULL DEFAULT '',
    Warn int NOT NULL DEFAULT 1,
    Prevent int NOT NULL DEFAULT 0
);

GO
DROP TABLE IF EXISTS Drawer;
CREATE TABLE Drawer (
    UID citext NOT NULL PRIMARY KEY DEFAULT gen_random_uuid(),
    DrawerNo int NOT NULL DEFAULT 1,
    DateOpened timestamp(3) NOT NULL DEFAULT localtimestamp(3),
    DateClosed timestamp(3) NULL,
    UserID citext NOT NULL DEFAULT '',
    CurrentStatus int NOT NULL DEFAULT 0,
    LocationID citext NOT NULL DEFAULT ''
);

GO
DROP TABLE IF EXISTS DrawerEntries;
CREATE TABLE DrawerEntries (
    UID citext NOT NULL PRIMARY KEY DEFAULT gen_random_uuid(),
    DrawerID citext NOT NULL DEFAULT '',
    EntryDate timestamp(3) NOT NULL DEFAULT localtimestamp(3),
    EntryAmount numeric(19,4) NOT NULL DEFAULT 0,
    EntryType int NOT NULL DEFAULT 0,
    TransactionID citext NOT NULL DEFAULT '',
    Memo citext NOT NULL DEFAULT ''
);

GO
DROP TABLE IF EXISTS FeeTable;
CREATE TABLE FeeTable (
    UID citext NOT NULL PRIMARY KEY DEFAULT gen_random_uuid(),
    TableName citext NOT NULL DEFAULT '',
    Restricted int NOT NULL DEFAULT 0,
    IsDefault int NOT NULL DEFAULT 0,
    Active boolean NOT NULL DEFAULT true
);

GO
DROP TABLE IF EXISTS Fees;
CREATE TABLE Fees (
    FeeID citext NOT NULL PRIMARY KEY DEFAULT gen_random_uuid(),
    FeeTableUID citext NOT NULL DEFAULT '',
    StartAmount numeric(19,4) NOT NULL DEFAULT 0,
    EndAmount numeric(19,4) NOT NULL DEFAULT 0,
    FeeAmount citext NOT NULL DEFAULT '',
    AutoRound int NOT NULL DEFAULT 0,
    RoundType int NOT NULL DEFAULT 0,
    AdditionalCharge numeric(19,4) NOT NULL DEFAULT 0
);

GO
DROP TABLE IF EXISTS OtherCharges;
CREATE TABLE OtherCharges (
    UID citext NOT NULL PRIMARY KEY DEFAULT gen_random_uuid(),
    TransactionID citext NOT NULL DEFAULT '',
    ItemName citext NOT NULL DEFAULT '',
    ItemDescription citext NOT NULL DEFAULT '',
    Quantity int NOT NULL DEFAULT 0,
    PriceEa numeric(19,4) NOT NULL DEFAULT 0
);

GO
DROP TABLE IF EXISTS OtherChargesList;
CREATE TABLE OtherChargesList (
    UID citext NOT NULL PRIMARY KEY DEFAULT gen_random_uuid(),
    ItemName citext NOT NULL DEFAULT '',
    ItemDescription citext NOT NULL DEFAULT '',
    DefaultPrice numeric(19,4) NOT NULL DEFAULT 0
);

GO
DROP TABLE IF EXISTS Invoices;
CREATE TABLE Invoices (
    UID citext NOT NULL PRIMARY KEY DEFAULT gen_random_uuid(),
    InvoiceNo int NOT NULL DEFAULT 0,
    LocationID citext NOT NULL DEFAULT '',
    DrawerID citext NOT NULL DEFAULT '',
    CashierName citext NOT NULL DEFAULT '',
    Description citext NOT NULL DEFAULT '',
    Status int NOT NULL DEFAULT 0,
    SaleDate timestamp(3) NOT NULL DEFAULT localtimestamp(3),
    Subtotal numeric(19,4) NOT NULL DEFAULT 0,
    Total numeric(19,4) NOT NULL DEFAULT 0
);

GO
DROP TABLE IF EXISTS ItemCodes;
CREATE TABLE ItemCodes (
    UID citext NOT NULL PRIMARY KEY DEFAULT gen_random_uuid(),
    ItemCode citext NOT NULL DEFAULT ''
);

GO
DROP TABLE IF EXISTS Products;
CREATE TABLE Products (
    UID citext NOT NULL PRIMARY KEY DEFAULT gen_random_uuid(),
    SKU citext NOT NULL DEFAULT '',
    ProductName citext NOT NULL DEFAULT '',
    Description citext NOT NULL DEFAULT '',
    Price numeric(19,4) NOT NULL DEFAULT 0,
    ExtPrice numeric(19,4) NOT NULL DEFAULT 0,
    Taxable boolean NOT NULL DEFAULT false,
    MinimumAge int NOT NULL DEFAULT 0
);

GO
DROP TABLE IF EXISTS Notices;
CREATE TABLE Notices (
    UID citext NOT NULL PRIMARY KEY DEFAULT gen_random_uuid(),
    Name citext NOT NULL DEFAULT '',
    Notice citext NOT NULL DEFAULT '',
    NoticeDate timestamp(3) NOT NULL DEFAULT localtimestamp(3)
);

GO
DROP TABLE IF EXISTS Security;
CREATE TABLE Security (
    UID citext NOT NULL PRIMARY KEY DEFAULT gen_random_uuid(),
    UserName citext NOT NULL DEFAULT '',
    UserType int NOT NULL DEFAULT 0,
    Reports citext NOT NULL DEFAULT ''
);

GO
DROP TABLE IF EXISTS CheckRecord;
CREATE TABLE CheckRecord (
    UID citext NOT NULL PRIMARY KEY DEFAULT gen_random_uuid(),
    CheckUID citext NOT NULL DEFAULT '',
    LocationID citext NOT NULL DEFAULT '',
    UserID citext NOT NULL DEFAULT '',
    CheckNo bigint NOT NULL DEFAULT 0,
    CheckDate timestamp(3) NOT NULL DEFAULT localtimestamp(3),
    CheckAmount numeric(19,4) NOT NULL DEFAULT 0,
    CustomerName citext NOT NULL DEFAULT '',
    CompanyName citext NOT NULL DEFAULT '',
    AccountNo citext NOT NULL DEFAULT '',
    BankName citext NOT NULL DEFAULT '',
    RoutingNo citext NOT NULL DEFAULT '',
    CurrentStatus int NOT NULL DEFAULT 0,
    Notes citext NOT NULL DEFAULT '',
    Uploaded boolean NOT NULL DEFAULT false,
    DummyMode int NOT NULL DEFAULT 0
);

GO
DROP TABLE IF EXISTS CustomerNotes;
CREATE TABLE CustomerNotes (
    UID citext NOT NULL PRIMARY KEY DEFAULT gen_random_uuid(),
    CustomerUID citext NOT NULL DEFAULT '',
    Note citext NOT NULL DEFAULT '',
    NoteDate timestamp(3) NOT NULL DEFAULT localtimestamp(3)
);

GO
DROP TABLE IF EXISTS CustomerDocuments;
CREATE TABLE CustomerDocuments (
    UID citext NOT NULL PRIMARY KEY DEFAULT gen_random_uuid(),
    CustomerUID citext NOT NULL DEFAULT '',
    DocumentName citext NOT NULL DEFAULT '',
    DocumentDescription citext NOT NULL DEFAULT '',
    DateAdded timestamp(3) NOT NULL DEFAULT localtimestamp(3),
    Image bytea NOT NULL DEFAULT ''
);

GO
DROP TABLE IF EXISTS Employer;
CREATE TABLE Employer (
    UID citext NOT NULL PRIMARY KEY DEFAULT gen_random_uuid(),
    ReferenceUID citext NOT NULL DEFAULT '',
    CompanyName citext NOT NULL DEFAULT '',
    Address1 citext NOT NULL DEFAULT '',
    Address2 citext NOT NULL DEFAULT '',
    City citext NOT NULL DEFAULT '',
    State citext NOT NULL DEFAULT '',
    ZipCode citext NOT NULL DEFAULT '',
    OfficePhone citext NOT NULL DEFAULT '',
    OfficeFax citext NOT NULL DEFAULT '',
    Extension citext NOT NULL DEFAULT '',
    Email citext NOT NULL DEFAULT '',
    Website citext NOT NULL DEFAULT '',
    StartDate timestamp(3) NOT NULL DEFAULT localtimestamp(3),
    Income numeric(19,4) NOT NULL DEFAULT 0,
    PayFrequency citext NOT NULL DEFAULT '',
    Position citext NOT NULL DEFAULT '',
    Supervisor citext NOT NULL DEFAULT '',
    Notes citext NOT NULL DEFAULT '',
    Active int NOT NULL DEFAULT 1
);

GO
DROP TABLE IF EXISTS CoApplicant;
CREATE TABLE CoApplicant (
    UID citext NOT NULL PRIMARY KEY DEFAULT gen_random_uuid(),
    ReferenceUID citext NOT NULL DEFAULT '',
    FirstName citext NOT NULL DEFAULT '',
    LastName citext NOT NULL DEFAULT '',
    Address1 citext NOT NULL DEFAULT '',
    Address2 citext NOT NULL DEFAULT '',
    City citext NOT NULL DEFAULT '',
    State citext NOT NULL DEFAULT '',
    ZipCode citext NOT NULL DEFAULT '',
    HomePhone citext NOT NULL DEFAULT '',
    WorkPhone citext NOT NULL DEFAULT '',
    CellPhone citext NOT NULL DEFAULT '',
    Email citext NOT NULL DEFAULT '',
    IDNumber citext NOT NULL DEFAULT '',
    IDType citext NOT NULL DEFAULT '',
    IDIssuedBy citext NOT NULL DEFAULT '',
    IDExpireDate timestamp(3) NOT NULL DEFAULT localtimestamp(3),
    DOB citext NOT NULL DEFAULT '',
    SSN citext NOT NULL DEFAULT '',
    Sex int NOT NULL DEFAULT 0,
    HomeOwnership int NOT NULL DEFAULT 0,
    HomePayment citext NOT NULL DEFAULT '',
    HomeLength citext NOT NULL DEFAULT '',
    Active int NOT NULL DEFAULT 1
);

GO
DROP TABLE IF EXISTS LoanReference;
CREATE TABLE LoanReference (
    UID citext NOT NULL PRIMARY KEY DEFAULT gen_random_uuid(),
    ReferenceUID citext NOT NULL DEFAULT '',
    Relationship citext NOT NULL DEFAULT '',
    CellPhone citext NOT NULL DEFAULT '',
    FirstName citext NOT NULL DEFAULT '',
    LastName citext NOT NULL DEFAULT '',
    Address1 citext NOT NULL DEFAULT '',
    City citext NOT NULL DEFAULT '',
    State citext NOT NULL DEFAULT '',
    ZipCode citext NOT NULL DEFAULT '',
    HomePhone citext NOT NULL DEFAULT '',
    WorkPhone citext NOT NULL DEFAULT '',
    Active int NOT NULL DEFAULT 1
);

GO
DROP TABLE IF EXISTS Vehicle;
CREATE TABLE Vehicle (
    UID citext NOT NULL PRIMARY KEY DEFAULT gen_random_uuid(),
    VIN citext NOT NULL DEFAULT '',
    Year citext NOT NULL DEFAULT '',
    Make citext NOT NULL DEFAULT '',
    Model citext NOT NULL DEFAULT '',
    Body citext NOT NULL DEFAULT '',
    InteriorColor citext NOT NULL DEFAULT '',
    ExteriorColor citext NOT NULL DEFAULT '',
    Mileage citext NOT NULL DEFAULT '',
    Features citext NOT NULL DEFAULT '',
    TagNumber citext NOT NULL DEFAULT '',
    Notes citext NOT NULL DEFAULT '',
    TitleImageS1Path citext NOT NULL DEFAULT '',
    TitleImageS2Path citext NOT NULL DEFAULT '',
    TitleImageS1 bytea NOT NULL DEFAULT '',
    TitleImageS2 bytea NOT NULL DEFAULT '',
    Active int NOT NULL DEFAULT 1
);

GO
DROP TABLE IF EXISTS Loan;
CREATE TABLE Loan (
    UID citext NOT NULL PRIMARY KEY DEFAULT gen_random_uuid(),
    CustomerUID citext NOT NULL DEFAULT '',
    CustomerEmployerUID citext NOT NULL DEFAULT '',
    CoApplicantUID citext NOT NULL DEFAULT '',
    CoApplicantEmployerUID citext NOT NULL DEFAULT '',
    BankUID citext NOT NULL DEFAULT '',
    VehicleUID citext NOT NULL DEFAULT '',
    LocationID citext NOT NULL DEFAULT '',
    UserName citext NOT NULL DEFAULT '',
    LoanNumber citext NOT NULL DEFAULT '',
    LoanType int NOT NULL DEFAULT 0,
    LoanDate timestamp(3) NOT NULL DEFAULT localtimestamp(3),
    EndDate timestamp(3) NOT NULL DEFAULT localtimestamp(3),
    LoanAmount numeric(19,4) NOT NULL DEFAULT 0,
    LoanTerm int NOT NULL DEFAULT 0,
    LoanRate citext NOT NULL DEFAULT '',
    LoanFee citext NOT NULL DEFAULT '',
    LoanFrequency citext NOT NULL DEFAULT '',
    RateTable citext NOT NULL DEFAULT '',
    InterestCharge numeric(19,4) NOT NULL DEFAULT 0,
    TotalLoanRepayment numeric(19,4) NOT NULL DEFAULT 0,
    APR numeric(19,4) NOT NULL DEFAULT 0,
    DPR numeric(19,4) NOT NULL DEFAULT 0,
    Status int NOT NULL DEFAULT 0,
    BankAccountNo citext NOT NULL DEFAULT '',
    BankCheckNo citext NOT NULL DEFAULT '',
    Notes citext NOT NULL DEFAULT '',
    CheckImageS1Path citext NOT NULL DEFAULT '',
    CheckImageS2Path citext NOT NULL DEFAULT '',
    AdditionalImage1Path citext NOT NULL DEFAULT '',
    CheckImageS1 bytea NOT NULL DEFAULT '',
    CheckImageS2 bytea NOT NULL DEFAULT '',
    AdditionalImage1 bytea NOT NULL DEFAULT '',
    Active int NOT NULL DEFAULT 1
);
GO
DROP TABLE IF EXISTS InvoiceDetails;
CREATE TABLE InvoiceDetails (
    UID citext NOT NULL PRIMARY KEY DEFAULT gen_random_uuid(),
    InvoiceUID citext NOT NULL DEFAULT '',
    ProductUID citext NOT NULL DEFAULT '',
    ItemName citext NOT NULL DEFAULT '',
    ItemDescription citext NOT NULL DEFAULT '',
    Quantity int NOT NULL DEFAULT 0,
    PriceEa numeric(19,4) NOT NULL DEFAULT 0,
    PriceExt numeric(19,4) NOT NULL DEFAULT 0,
    Discount numeric(19,4) NOT NULL DEFAULT 0,
    Tax numeric(19,4) NOT NULL DEFAULT 0,
    Total numeric(19,4) NOT NULL DEFAULT 0
);
GO
DROP TABLE IF EXISTS Fingerprints;
CREATE TABLE Fingerprints (
    CustomerUID citext NOT NULL PRIMARY KEY,
    FingerprintTemplate citext NOT NULL DEFAULT ''
);
GO
DROP TABLE IF EXISTS GoldPurchases;
CREATE TABLE GoldPurchases (
    UID citext NOT NULL PRIMARY KEY DEFAULT gen_random_uuid(),
    PurchaseNo int NOT NULL DEFAULT 0,
    CustomerID citext NOT NULL DEFAULT '',
    LocationID citext NOT NULL DEFAULT '',
    DrawerID citext NOT NULL DEFAULT '',
    UserName citext NOT NULL DEFAULT '',
    Status int NOT NULL DEFAULT 0,
    PurchaseDate timestamp(3) NOT NULL DEFAULT localtimestamp(3),
    Total numeric(19,4) NOT NULL DEFAULT 0
);
GO
DROP TABLE IF EXISTS GoldPurchaseItems;
CREATE TABLE GoldPurchaseItems (
    UID citext NOT NULL PRIMARY KEY DEFAULT gen_random_uuid(),
    PurchaseUID citext NOT NULL DEFAULT '',
    Metal citext NOT NULL DEFAULT '',
    Quantity int NOT NULL DEFAULT 0,
    Description citext NOT NULL DEFAULT '',
    Carats citext NOT NULL DEFAULT '',
    Grams numeric(19,4) NOT NULL DEFAULT 0,
    Ounces numeric(19,4) NOT NULL DEFAULT 0,
    Diameter citext NOT NULL DEFAULT '',
    Depth citext NOT NULL DEFAULT '',
    DiamondType citext NOT NULL DEFAULT '',
    Cut citext NOT NULL DEFAULT '',
    Promotion citext NOT NULL DEFAULT '',
    Value numeric(19,4) NOT NULL DEFAULT 0
);
GO

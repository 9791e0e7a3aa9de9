-- MoveManSQL.sql: the MoveManSQL database schema that the two programs expect
-- (001_TeldaNex over ODBC, 002_JalsaTor over SqlClient and LINQ to SQL).
-- T-SQL DDL that SQL Server takes as it is; the SQL Server stand-in (stubs/SqlServer) runs it
-- to create its database on first start. Tables, then the two views, then dbo.ShortAddress.
-- Column names and types follow the LINQ entity classes (tbl*.vb, DataClasses1.vb, SurveyDB.vb)
-- where one exists, otherwise the SQL texts, bound parameters and the survey XML import.
-- No data rows: the jobs' tests insert their own.
--
-- Conventions: each table's key column is int IDENTITY(1,1) NOT NULL PRIMARY KEY; upsize_ts is a
-- timestamp (rowversion) and rowguid a uniqueidentifier NOT NULL DEFAULT NEWID(), as in every
-- upsized table; bit columns default to 0 (Access Yes/No fields upsize so), as does
-- tblJob.JobTypeID (the job queries take type 0 as the ordinary job); the rest is nullable
-- except where the LINQ entity says NOT NULL.
--
-- Views and function, as the crew job query (tblJobData) uses them:
--   qryClientNameList      one row per tblClient: ClientID, RemovalCompanyName (CompanyName),
--                          ClientName ("Title Firstname Surname"), ClientNameCorp (ClientName plus
--                          " (InvCompanyName)" when there is one), CompanyOrSurname (CompanyName,
--                          else Surname).
--   qryEmployeeNameListAll every tblEmployee, discontinued ones included: EmployeeID,
--                          EmployeeName ("Firstname Surname").
--   dbo.ShortAddress       one-line address: the non-empty parts of the five joined by ", ".

CREATE TABLE tblAppointmentDiary (
    ID             int IDENTITY(1,1) NOT NULL PRIMARY KEY,
    StartTime      datetime,
    EndTime        datetime,
    Date           datetime,
    Text           ntext,
    BackColor      nvarchar(15),
    ForeColor      nvarchar(15),
    Title          bit DEFAULT 0,
    TitleBackColor nvarchar(15),
    TitleForeColor nvarchar(15),
    IconPath       nvarchar(5),
    ClientID       int,
    DepartmentID   int,
    EmployeeID     int,
    ParentID       int,
    Postcode       nvarchar(10),
    ExactTime      bit DEFAULT 0,
    upsize_ts      timestamp,
    rowguid        uniqueidentifier NOT NULL DEFAULT NEWID()
)
GO

CREATE TABLE tblClient (
    ClientID             int IDENTITY(1,1) NOT NULL PRIMARY KEY,
    CompanyID            int,
    CompanyName          nvarchar(50),
    Title                nvarchar(15),
    Firstname            nvarchar(50),
    Surname              nvarchar(50),
    Position             nvarchar(50),
    Address1             nvarchar(50),
    Address2             nvarchar(50),
    Address3             nvarchar(50),
    Address4             nvarchar(50),
    Postcode             nvarchar(8),
    CountryID            int,
    Zone                 nvarchar(50),
    Telephone            nvarchar(30),
    Mobile               nvarchar(30),
    Fax                  nvarchar(30),
    Email                nvarchar(50),
    DirectionNotes       ntext,
    BuildingType         nvarchar(50),
    Access               nvarchar(50),
    Parking              nvarchar(50),
    EnquiryNotes         ntext,
    EntryDate            datetime,
    TBEmployeeID         int,
    ClientCategoryID     int,
    ClientPropertyID     int,
    ClientSourceID       int,
    ClientReferralID     int,
    EmployeeID           int,
    AccountManagerID     int,
    AppDate              datetime,
    AppTime              nvarchar(50),
    AppTimeFrom          datetime,
    AppTimeTo            datetime,
    RemovalPackDate      datetime,
    RemovalDate          datetime,
    RemovalDeliveryDate  datetime,
    RemovalPeriod        nvarchar(50),
    DCompanyName         nvarchar(50),
    DTitle               nvarchar(15),
    DFirstname           nvarchar(50),
    DSurname             nvarchar(50),
    DPosition            nvarchar(50),
    DAddress1            nvarchar(50),
    DAddress2            nvarchar(50),
    DAddress3            nvarchar(50),
    DAddress4            nvarchar(50),
    DPostcode            nvarchar(8),
    DCountryID           int,
    DZone                nvarchar(50),
    DTelephone           nvarchar(30),
    DMobile              nvarchar(30),
    DFax                 nvarchar(30),
    DEmail               nvarchar(50),
    DDirectionNotes      ntext,
    DBuildingType        nvarchar(50),
    DAccess              nvarchar(50),
    DParking             nvarchar(50),
    InvCompanyName       nvarchar(50),
    InvTitle             nvarchar(15),
    InvFirstname         nvarchar(50),
    InvSurname           nvarchar(50),
    InvPosition          nvarchar(50),
    InvAddress1          nvarchar(50),
    InvAddress2          nvarchar(50),
    InvAddress3          nvarchar(50),
    InvAddress4          nvarchar(50),
    InvPostcode          nvarchar(8),
    InvCountryID         int,
    InvZone              nvarchar(50),
    InvTelephone         nvarchar(30),
    InvMobile            nvarchar(30),
    InvFax               nvarchar(30),
    InvEmail             nvarchar(50),
    Selected             bit DEFAULT 0,
    UseAdd               bit DEFAULT 0,
    UseDAdd              bit DEFAULT 0,
    UseInvAdd            bit DEFAULT 0,
    RegularClient        bit DEFAULT 0,
    AccountRef           nvarchar(15),
    DepartmentID         int,
    ClientPassword       nvarchar(20),
    ConfidentialData     bit DEFAULT 0,
    WebAccess            bit DEFAULT 0,
    ClientFileStatus     int,
    CreditLimit          float,
    TAXNumber            nvarchar(50),
    ParentClientID       int,
    ParentRefNumber      nvarchar(50),
    ExportUpdate         smallint,
    OB10BuyerNumber      nvarchar(15),
    ClientSSN            nvarchar(20),
    ClientCurrencyID     int,
    ClientTAX_CODE       nvarchar(3),
    Salutation           nvarchar(50),
    AddedByAgentID       int,
    SendEmailInvoice     bit DEFAULT 0,
    RiskAssessment       bit DEFAULT 0,
    LastViewedDate       datetime,
    LastViewedEmployeeID int,
    LastEditDate         datetime,
    LastEditEmployeeID   int,
    PassportRequired     bit DEFAULT 0,
    PhotoIDRequired      bit DEFAULT 0,
    ConfidentialNotes    ntext,
    upsize_ts            timestamp,
    rowguid              uniqueidentifier NOT NULL DEFAULT NEWID(),
    ClientOnHold         bit DEFAULT 0,
    DoNotMail            bit DEFAULT 0,
    ClientRatingID       int,
    DDSortCode           nvarchar(6),
    DDAccount            nvarchar(20)
)
GO

CREATE TABLE tblClientAddress (
    ClientAddressID          int IDENTITY(1,1) NOT NULL PRIMARY KEY,
    ClientID                 int,
    QuoteID                  int,
    AddressType              nvarchar(50),
    CompanyName              nvarchar(50),
    Title                    nvarchar(15),
    Firstname                nvarchar(50),
    Surname                  nvarchar(50),
    Position                 nvarchar(50),
    Address1                 nvarchar(50),
    Address2                 nvarchar(50),
    Address3                 nvarchar(50),
    Address4                 nvarchar(50),
    Postcode                 nvarchar(8),
    CountryID                int,
    Zone                     nvarchar(50),
    Telephone                nvarchar(30),
    Mobile                   nvarchar(30),
    Fax                      nvarchar(30),
    Email                    nvarchar(50),
    Directions               ntext,
    BuildingType             nvarchar(50),
    Access                   nvarchar(50),
    Parking                  nvarchar(50),
    Notes                    ntext,
    SelectAddress            bit DEFAULT 0,
    UseJobAddress            bit DEFAULT 0,
    upsize_ts                timestamp,
    rowguid                  uniqueidentifier NOT NULL DEFAULT NEWID(),
    AllowWebAccess           bit DEFAULT 0,
    WebPassword              nvarchar(25),
    Subscribe                bit DEFAULT 0,
    SubDate                  datetime,
    SendWebStorageEmail      bit DEFAULT 0,
    CantOrderWebStorageItems bit DEFAULT 0,
    WebUsername              nvarchar(255),
    CCInvoices               bit DEFAULT 0
)
GO

CREATE TABLE tblClientCategory (
    ClientCategoryID int IDENTITY(1,1) NOT NULL PRIMARY KEY,
    ClientCategory   nvarchar(50),
    EmployeeID       int,
    TemplateFolder   nvarchar(255),
    QuoteDefaultID   int,
    ClientReport     nvarchar(50),
    SurveyReport     nvarchar(50),
    Discontinued     bit DEFAULT 0,
    upsize_ts        timestamp,
    rowguid          uniqueidentifier NOT NULL DEFAULT NEWID()
)
GO

CREATE TABLE tblClientProperty (
    ClientPropertyID int IDENTITY(1,1) NOT NULL PRIMARY KEY,
    ClientProperty   nvarchar(50),
    Discontinued     bit DEFAULT 0,
    upsize_ts        timestamp,
    rowguid          uniqueidentifier NOT NULL DEFAULT NEWID()
)
GO

CREATE TABLE tblClientReferral (
    ClientReferralID int IDENTITY(1,1) NOT NULL PRIMARY KEY,
    ClientReferral   nvarchar(50),
    Discontinued     bit DEFAULT 0,
    upsize_ts        timestamp,
    rowguid          uniqueidentifier NOT NULL DEFAULT NEWID()
)
GO

CREATE TABLE tblClientSource (
    ClientSourceID int IDENTITY(1,1) NOT NULL PRIMARY KEY,
    ClientSource   nvarchar(50),
    CompanyID      int,
    Discontinued   bit DEFAULT 0,
    upsize_ts      timestamp,
    rowguid        uniqueidentifier NOT NULL DEFAULT NEWID()
)
GO

CREATE TABLE tblCompany (
    CompanyID                  int IDENTITY(1,1) NOT NULL PRIMARY KEY,
    CompanyName                nvarchar(50),
    BranchName                 nvarchar(50),
    Address1                   nvarchar(50),
    Address2                   nvarchar(50),
    Address3                   nvarchar(50),
    Address4                   nvarchar(50),
    PostCode                   nvarchar(50),
    CountryID                  int,
    Zone                       nvarchar(50),
    Telephone                  nvarchar(50),
    Fax                        nvarchar(50),
    Email                      nvarchar(50),
    Website                    nvarchar(60),
    VATNo                      nvarchar(50),
    CompanyNo                  nvarchar(50),
    DepartmentNo               nvarchar(10),
    IATANumber                 nvarchar(15),
    OB10SupplierNumber         nvarchar(15),
    CurrencyID                 int,
    Logo                       image,
    CompanyNotes               ntext,
    EmailQuoteNotes            ntext,
    EmailQuoteAdditionalFile   nvarchar(255),
    EmailQuoteBackground       nvarchar(255),
    EmailJobNotes              ntext,
    EmailJobAdditionalFile     nvarchar(255),
    EmailJobBackground         nvarchar(255),
    EmailInvoiceNotes          ntext,
    EmailInvoiceAdditionalFile nvarchar(255),
    EmailInvoiceBackground     nvarchar(255),
    EmailWordBackground        nvarchar(255),
    MoveManCompanyID           int,
    Discontinued               bit DEFAULT 0,
    upsize_ts                  timestamp,
    rowguid                    uniqueidentifier NOT NULL DEFAULT NEWID(),
    BankAccountName            nvarchar(50),
    BankAccountNumber          nvarchar(20),
    BankSortCode               nvarchar(10),
    BankAccountIBAN            nvarchar(30),
    BankAccountSwift           nvarchar(30),
    BankAccountBACSRef         nvarchar(30),
    CompanyUCR                 nvarchar(50),
    BankAddress1               nvarchar(50),
    BankAddress2               nvarchar(50),
    BankAddress3               nvarchar(50),
    BankAddress4               nvarchar(50),
    BankPostcode               nvarchar(50)
)
GO

CREATE TABLE tblCountry (
    CountryID                  int IDENTITY(1,1) NOT NULL PRIMARY KEY,
    CountrySymbol              nvarchar(5),
    CountryName                nvarchar(50),
    TelephoneCode              nvarchar(3),
    TimeZone                   float,
    TimeZoneText               nvarchar(255),
    Currency                   int,
    RatesInformation           image,
    CountryContinentID         int,
    Discountinued              bit DEFAULT 0,
    upsize_ts                  timestamp,
    rowguid                    uniqueidentifier NOT NULL DEFAULT NEWID(),
    EmailAttachmentInfo        nvarchar(255),
    EmailAttachmentCustomsInfo nvarchar(255),
    EmailAttachmentCustomsForm nvarchar(255),
    TransitDays                int,
    CountryTradeLaneID         int
)
GO

CREATE TABLE tblDepartment (
    DepartmentID   int IDENTITY(1,1) NOT NULL PRIMARY KEY,
    CompanyID      int,
    DepartmentCode nvarchar(15),
    DepartmentName nvarchar(50),
    Discontinued   bit DEFAULT 0,
    BlockedAccess  bit DEFAULT 0,
    upsize_ts      timestamp,
    rowguid        uniqueidentifier NOT NULL DEFAULT NEWID()
)
GO

CREATE TABLE tblEmployee (
    EmployeeID              int IDENTITY(1,1) NOT NULL PRIMARY KEY,
    EmployeeTypeID          int,
    DepartmentID            int,
    Title                   nvarchar(15),
    Firstname               nvarchar(50),
    Surname                 nvarchar(50),
    Position                nvarchar(50),
    Address1                nvarchar(50),
    Address2                nvarchar(50),
    Address3                nvarchar(50),
    Address4                nvarchar(50),
    Postcode                nvarchar(10),
    Telephone               nvarchar(50),
    Mobile                  nvarchar(50),
    Fax                     nvarchar(50),
    Email                   nvarchar(50),
    NormalRate              float,
    OT1Rate                 float,
    OT2Rate                 float,
    Overnight               float,
    Salary                  bit DEFAULT 0,
    SalaryWeeklyHours       int,
    AnnualSalary            int,
    HolidayDays             float,
    PensionPercent          float,
    PensionFixed            float,
    TrainingPerYear         float,
    UniformPerYear          float,
    MobilePhonePerYear      float,
    EmployeeNotes           ntext,
    PhotoPath               nvarchar(255),
    Surveyor                bit DEFAULT 0,
    OfficeStaff             bit DEFAULT 0,
    Crew                    bit DEFAULT 0,
    Subcontractor           bit DEFAULT 0,
    Discontinued            bit DEFAULT 0,
    EmployeeCode            nvarchar(10),
    Password                nvarchar(10),
    AccessManagement        bit DEFAULT 0,
    AccessInvoice           bit DEFAULT 0,
    AccessEmployee          bit DEFAULT 0,
    AccessAnalysis          bit DEFAULT 0,
    PocketMoveManFolder     nvarchar(255),
    TabletMoveMan           nvarchar(255),
    CratehireSystemUser     bit DEFAULT 0,
    CommercialSystemUser    bit DEFAULT 0,
    InternationalSystemUser bit DEFAULT 0,
    SelfStorageSystemUser   bit DEFAULT 0,
    TradeStorageSystemUser  bit DEFAULT 0,
    PocketPCSystemUser      bit DEFAULT 0,
    TabletPCSystemUser      bit DEFAULT 0,
    FileManSystemUser       bit DEFAULT 0,
    ScanSystemUser          bit DEFAULT 0,
    MappingSystemUser       bit DEFAULT 0,
    MergeDataPath           nvarchar(255),
    EmployeeAgencyID        int,
    EmployeeContractTypeID  int,
    ContractSent            bit DEFAULT 0,
    ContractSentDate        datetime,
    ContractSigned          bit DEFAULT 0,
    ContractSignedDate      datetime,
    StartDate               datetime,
    FinishDate              datetime,
    DateOfBirth             datetime,
    PlaceOfBirth            nvarchar(100),
    EmployeeTaxReference    nvarchar(50),
    EmployeeLicenceNumber   nvarchar(50),
    MotherMaidenName        nvarchar(60),
    PhotoIDSupplied         bit DEFAULT 0,
    PassportNumber          nvarchar(30),
    JobRefReceived          bit DEFAULT 0,
    JobRefReceivedDate      datetime,
    JobRefSent              bit DEFAULT 0,
    JobRefSentDate          datetime,
    POCreate                bit DEFAULT 0,
    POVerify                bit DEFAULT 0,
    PICreate                bit DEFAULT 0,
    PIVerify                bit DEFAULT 0,
    SBStyle                 int,
    PreClientAccept         bit DEFAULT 0,
    StorageWarning          bit DEFAULT 0,
    EmployeeSignature       image,
    AccessEmployeeRecords   bit DEFAULT 0,
    upsize_ts               timestamp,
    rowguid                 uniqueidentifier NOT NULL DEFAULT NEWID(),
    TimeSheetEntry          bit DEFAULT 0,
    CommissionRate          float,
    DomainUsername          nvarchar(255)
)
GO

CREATE TABLE tblEmployeeType (
    EmployeeTypeID int IDENTITY(1,1) NOT NULL PRIMARY KEY,
    Description    nvarchar(50),
    NormalRate     float,
    OT1Rate        float,
    OT2Rate        float,
    Overnight      float,
    Discontinue    bit DEFAULT 0,
    ACCOUNT_REF    nvarchar(50),
    GroupOther     bit DEFAULT 0,
    OrderNo        int,
    upsize_ts      timestamp,
    rowguid        uniqueidentifier NOT NULL DEFAULT NEWID()
)
GO

CREATE TABLE tblItemCondition (
    ConditionID   int IDENTITY(1,1) NOT NULL PRIMARY KEY,
    ConditionCode nvarchar(4),
    Condition     nvarchar(50),
    upsize_ts     timestamp,
    rowguid       uniqueidentifier NOT NULL DEFAULT NEWID()
)
GO

CREATE TABLE tblMaterial (
    MaterialID   int IDENTITY(1,1) NOT NULL PRIMARY KEY,
    Description  nvarchar(50),
    CostEach     float,
    SaleEach     float,
    NoReUse      smallint,
    Photo        image,
    StockBalance smallint,
    ReOrderLevel int,
    Discontinued bit DEFAULT 0,
    upsize_ts    timestamp,
    rowguid      uniqueidentifier NOT NULL DEFAULT NEWID()
)
GO

CREATE TABLE tblPropertySpec (
    PropertySpecID   int IDENTITY(1,1) NOT NULL PRIMARY KEY,
    PropertySpecType int,
    PropertySpecDesc nvarchar(50),
    Discontinued     bit DEFAULT 0,
    upsize_ts        timestamp,
    rowguid          uniqueidentifier NOT NULL DEFAULT NEWID()
)
GO

CREATE TABLE tblSurveyConditionTranslation (
    SurveyConditionTranslationID int IDENTITY(1,1) NOT NULL PRIMARY KEY,
    SurveyLanguageID             int,
    ItemConditionID              int,
    ConditionTranslation         nvarchar(50),
    upsize_ts                    timestamp,
    rowguid                      uniqueidentifier NOT NULL DEFAULT NEWID()
)
GO

CREATE TABLE tblSurveyLanguage (
    SurveyLanguageID int IDENTITY(1,1) NOT NULL PRIMARY KEY,
    SurveyLanguage   nvarchar(50),
    upsize_ts        timestamp,
    rowguid          uniqueidentifier NOT NULL DEFAULT NEWID()
)
GO

CREATE TABLE tblSurveyMode (
    SurveyModeID int IDENTITY(1,1) NOT NULL PRIMARY KEY,
    SurveyMode   nvarchar(50),
    NotIncluded  bit DEFAULT 0,
    upsize_ts    timestamp,
    rowguid      uniqueidentifier NOT NULL DEFAULT NEWID()
)
GO

CREATE TABLE tblSurveyModeTranslation (
    SurveyModeTranslationID int IDENTITY(1,1) NOT NULL PRIMARY KEY,
    SurveyLanguageID        int NOT NULL,
    SurveyModeID            int NOT NULL,
    ModeTranslation         nvarchar(50),
    upsize_ts               timestamp,
    rowguid                 uniqueidentifier NOT NULL DEFAULT NEWID()
)
GO

CREATE TABLE tblSurveyPackType (
    SurveyPackTypeID int IDENTITY(1,1) NOT NULL PRIMARY KEY,
    SurveyPackType   nvarchar(50),
    upsize_ts        timestamp,
    rowguid          uniqueidentifier NOT NULL DEFAULT NEWID()
)
GO

CREATE TABLE tblSurveyPackTypeTranslation (
    SurveyPackTypeTranslationID int IDENTITY(1,1) NOT NULL PRIMARY KEY,
    SurveyLanguageID            int NOT NULL,
    SurveyPackTypeID            int NOT NULL,
    PackTypeTranslation         nvarchar(50),
    upsize_ts                   timestamp,
    rowguid                     uniqueidentifier NOT NULL DEFAULT NEWID()
)
GO

CREATE TABLE tblSurveyPreferences (
    SurveyPreferencesID int IDENTITY(1,1) NOT NULL PRIMARY KEY,
    SurveyLanguageID    int,
    Report01Title       nvarchar(50),
    Report02Title       nvarchar(50),
    Report03Title       nvarchar(50),
    Report04Title       nvarchar(50),
    Report05Title       nvarchar(50),
    Report06Title       nvarchar(50),
    Report07Title       nvarchar(50),
    Report08Title       nvarchar(50),
    Report09Title       nvarchar(50),
    Report10Title       nvarchar(50),
    Report01Extra       ntext,
    Report02Extra       ntext,
    Report03Extra       ntext,
    Report04Extra       ntext,
    Report05Extra       ntext,
    Report06Extra       ntext,
    Report07Extra       ntext,
    Report08Extra       ntext,
    Report09Extra       ntext,
    Report10Extra       ntext,
    ClientDeclaration   ntext,
    SurveyorDeclaration ntext,
    AddressFrom         nvarchar(50),
    AddressTo           nvarchar(50),
    SurveyDate          nvarchar(50),
    Surveyor            nvarchar(50),
    PreparedFor         nvarchar(50),
    Building            nvarchar(50),
    Access              nvarchar(50),
    Parking             nvarchar(50),
    Item                nvarchar(50),
    NumberOf            nvarchar(50),
    Volume              nvarchar(50),
    Weight              nvarchar(50),
    Value               nvarchar(50),
    Condition           nvarchar(50),
    Mode                nvarchar(50),
    Service             nvarchar(50),
    SurveyTotal         nvarchar(50),
    SurveyNotes         nvarchar(50),
    EndOfSurvey         nvarchar(50),
    ClientSignature     nvarchar(50),
    SurveyorSignature   nvarchar(50),
    upsize_ts           timestamp,
    rowguid             uniqueidentifier NOT NULL DEFAULT NEWID()
)
GO

CREATE TABLE tblSurveyRoomStandardItem (
    SurveyRoomStandardItemID int IDENTITY(1,1) NOT NULL PRIMARY KEY,
    SurveyRoomTypeID         int,
    SurveyStandardItemID     int,
    upsize_ts                timestamp,
    rowguid                  uniqueidentifier NOT NULL DEFAULT NEWID()
)
GO

CREATE TABLE tblSurveyRoomType (
    SurveyRoomTypeID int IDENTITY(1,1) NOT NULL PRIMARY KEY,
    Description      nvarchar(50),
    Discontinued     bit DEFAULT 0,
    upsize_ts        timestamp,
    rowguid          uniqueidentifier NOT NULL DEFAULT NEWID()
)
GO

CREATE TABLE tblSurveyRoomTypeProperty (
    SurveyRoomTypePropertyID int IDENTITY(1,1) NOT NULL PRIMARY KEY,
    ClientPropertyID         int,
    SurveyRoomTypeID         int,
    upsize_ts                timestamp,
    rowguid                  uniqueidentifier NOT NULL DEFAULT NEWID()
)
GO

CREATE TABLE tblSurveyRoomTypeTranslation (
    SurveyRoomTypeTranslationID int IDENTITY(1,1) NOT NULL PRIMARY KEY,
    SurveyLanguageID            int NOT NULL,
    SurveyRoomTypeID            int NOT NULL,
    SurveyRoomTypeTranslation   nvarchar(50),
    upsize_ts                   timestamp,
    rowguid                     uniqueidentifier NOT NULL DEFAULT NEWID()
)
GO

CREATE TABLE tblSurveyStandardItem (
    SurveyStandardItemID    int IDENTITY(1,1) NOT NULL PRIMARY KEY,
    Description             nvarchar(50),
    VolumeFt                real,
    VolumeM                 real,
    InsuranceValue          real,
    WeightKG                real,
    WeightLBS               real,
    ItemHeightCM            int,
    ItemHeightINS           int,
    ItemWidthCM             int,
    ItemWidthINS            int,
    ItemDepthCM             int,
    ItemDepthINS            int,
    DefaultSurveyPackTypeID int,
    DefaultConditionID      int,
    Discontinued            bit DEFAULT 0,
    upsize_ts               timestamp,
    rowguid                 uniqueidentifier NOT NULL DEFAULT NEWID()
)
GO

CREATE TABLE tblSurveyStandardItemMaterial (
    SurveyMaterialID     int IDENTITY(1,1) NOT NULL PRIMARY KEY,
    SurveyStandardItemID int,
    SurveyPackTypeID     int,
    MaterialID           int,
    NumberOf             float,
    upsize_ts            timestamp,
    rowguid              uniqueidentifier NOT NULL DEFAULT NEWID()
)
GO

CREATE TABLE tblSurveyStandardItemTranslation (
    SurveyStandardItemTranslationID int IDENTITY(1,1) NOT NULL PRIMARY KEY,
    SurveyLanguageID                int,
    SurveyStandardItemID            int,
    SurveyStandardItemTranslation   nvarchar(50),
    upsize_ts                       timestamp,
    rowguid                         uniqueidentifier NOT NULL DEFAULT NEWID()
)
GO

CREATE TABLE tblSurveyStandardQuestion (
    SurveyStandardQuestionID     int IDENTITY(1,1) NOT NULL PRIMARY KEY,
    SurveyStandardQuestionSetID  int,
    SurveyStandardQuestion       nvarchar(255),
    SurveyStandardQuestionTypeID int,
    upsize_ts                    timestamp,
    rowguid                      uniqueidentifier NOT NULL DEFAULT NEWID()
)
GO

CREATE TABLE tblSurveyStandardQuestionSet (
    SurveyStandardQuestionSetID int IDENTITY(1,1) NOT NULL PRIMARY KEY,
    SurveyStandardQuestionSet   nvarchar(50),
    upsize_ts                   timestamp,
    rowguid                     uniqueidentifier NOT NULL DEFAULT NEWID()
)
GO

CREATE TABLE tblSurveyStandardQuestionType (
    SurveyStandardQuestionTypeID int IDENTITY(1,1) NOT NULL PRIMARY KEY,
    SurveyStandardQuestionType   nvarchar(50),
    upsize_ts                    timestamp,
    rowguid                      uniqueidentifier NOT NULL DEFAULT NEWID()
)
GO

CREATE TABLE tblSurveyStandardQuestionTypeAnswer (
    SurveyStandardQuestionTypeAnswerID int IDENTITY(1,1) NOT NULL PRIMARY KEY,
    SurveyStandardQuestionTypeID       int,
    SurveyStandardQuestionTypeAnswer   nvarchar(50),
    upsize_ts                          timestamp,
    rowguid                            uniqueidentifier NOT NULL DEFAULT NEWID()
)
GO

CREATE TABLE tblSurveyStandardRoom (
    SurveyStandardRoomID int IDENTITY(1,1) NOT NULL PRIMARY KEY,
    ClientPropertyID     int,
    SurveyRoomTypeID     int,
    upsize_ts            timestamp,
    rowguid              uniqueidentifier NOT NULL DEFAULT NEWID()
)
GO

CREATE TABLE tblTitle (
    TitleID   int IDENTITY(1,1) NOT NULL PRIMARY KEY,
    Title     nvarchar(15) NOT NULL,
    upsize_ts timestamp,
    rowguid   uniqueidentifier NOT NULL DEFAULT NEWID()
)
GO

CREATE TABLE tblVehicleType (
    VehicleTypeID int IDENTITY(1,1) NOT NULL PRIMARY KEY,
    Description   nvarchar(50),
    EmployeeTypes nvarchar(255),
    OrderNo       int,
    Discontinued  bit DEFAULT 0,
    upsize_ts     timestamp,
    rowguid       uniqueidentifier NOT NULL DEFAULT NEWID()
)
GO

CREATE TABLE tblPreferences (
    PreferencesID int IDENTITY(1,1) NOT NULL PRIMARY KEY,
    ClientID      int,
    upsize_ts     timestamp,
    rowguid       uniqueidentifier NOT NULL DEFAULT NEWID()
)
GO

CREATE TABLE tblQuoteDefault (
    QuoteDefaultID             int IDENTITY(1,1) NOT NULL PRIMARY KEY,
    QuoteDefaultType           int,
    Description                nvarchar(50),
    PreQuoteNotes              ntext,
    PostQuoteNotes             ntext,
    PreAcceptanceNotes         ntext,
    PostAcceptanceNotes        ntext,
    ACCOUNT_REF                nvarchar(50),
    DocumentName               nvarchar(255),
    InvoicePaymentID           int,
    QuoteReportLayout          nvarchar(255),
    AcceptanceReportLayout     nvarchar(255),
    EmailAdditionalAttachment1 nvarchar(255),
    EmailAdditionalAttachment2 nvarchar(255),
    EmailAttachment3           nvarchar(255),
    DefaultTaxCode             nvarchar(10),
    EmailSurveyReportID        int,
    upsize_ts                  timestamp,
    rowguid                    uniqueidentifier NOT NULL DEFAULT NEWID()
)
GO

CREATE TABLE tblQuoteLineDefault (
    QuoteLineDefaultID int IDENTITY(1,1) NOT NULL PRIMARY KEY,
    QuoteDefaultID     int,
    ServiceID          int,
    Description        nvarchar(255),
    Charge             float,
    TAX_CODE           nvarchar(10),
    TAX_RATE           float,
    InsuranceRate      float,
    Show               bit DEFAULT 0,
    Include            bit DEFAULT 0,
    Accepted           bit DEFAULT 0,
    QuoteSectionID     int,
    Insurance          bit DEFAULT 0,
    ACCOUNT_REF        nvarchar(50),
    upsize_ts          timestamp,
    rowguid            uniqueidentifier NOT NULL DEFAULT NEWID()
)
GO

CREATE TABLE tblService (
    ServiceID      int IDENTITY(1,1) NOT NULL PRIMARY KEY,
    Description    nvarchar(255),
    Charge         float,
    TAX_CODE       nvarchar(10),
    Show           bit DEFAULT 0,
    Include        bit DEFAULT 0,
    NominalCode    nvarchar(50),
    Insurance      bit DEFAULT 0,
    InsuranceRate  float,
    QuoteSectionID int,
    HideCharge     bit DEFAULT 0,
    ShowOnQuote    bit DEFAULT 0,
    ShowOnJob      bit DEFAULT 0,
    ShowOnInvoice  bit DEFAULT 0,
    ShowOnStorage  bit DEFAULT 0,
    ShowOnCrate    bit DEFAULT 0,
    ShowOnPurchase bit DEFAULT 0,
    upsize_ts      timestamp,
    rowguid        uniqueidentifier NOT NULL DEFAULT NEWID()
)
GO

CREATE TABLE TAX_CODE (
    TaxCodeID int IDENTITY(1,1) NOT NULL PRIMARY KEY,
    TAX_CODE  nvarchar(10),
    TAX_RATE  float,
    upsize_ts timestamp,
    rowguid   uniqueidentifier NOT NULL DEFAULT NEWID()
)
GO

CREATE TABLE tblNominalCode (
    NominalCodeID  int IDENTITY(1,1) NOT NULL PRIMARY KEY,
    ACCOUNT_REF    nvarchar(50),
    NAME           nvarchar(60),
    UseNominal     bit DEFAULT 0,
    NominalTypeID  int,
    CostCode       nvarchar(50),
    DepartmentCode nvarchar(15),
    upsize_ts      timestamp,
    rowguid        uniqueidentifier NOT NULL DEFAULT NEWID()
)
GO

CREATE TABLE tblQuoteSection (
    ID                    int IDENTITY(1,1) NOT NULL PRIMARY KEY,
    QuoteSectionID        int,
    QuoteSectionShortDesc nvarchar(50),
    QuoteSectionLongDesc  nvarchar(255),
    IncludedHeader        nvarchar(255),
    AdditionalHeader      nvarchar(255),
    upsize_ts             timestamp,
    rowguid               uniqueidentifier NOT NULL DEFAULT NEWID()
)
GO

CREATE TABLE tblVehicle (
    VehicleID      int IDENTITY(1,1) NOT NULL PRIMARY KEY,
    RegistrationNo nvarchar(15),
    Description    nvarchar(50),
    VehicleTypeID  int,
    FuelID         int,
    Deprecation    float,
    Maintainance   float,
    Insurance      float,
    RoadTax        float,
    DaysUsed       int,
    AverageMPG     float,
    AverageKPL     float,
    Discontinued   bit DEFAULT 0,
    upsize_ts      timestamp,
    rowguid        uniqueidentifier NOT NULL DEFAULT NEWID()
)
GO

CREATE TABLE tblVehicleFuel (
    FuelID          int IDENTITY(1,1) NOT NULL PRIMARY KEY,
    Description     nvarchar(50),
    FuelCostPGallon float,
    FuelCostPLitre  float,
    upsize_ts       timestamp,
    rowguid         uniqueidentifier NOT NULL DEFAULT NEWID()
)
GO

CREATE TABLE tblVehicleLogPriority (
    VehicleLogPriorityID int IDENTITY(1,1) NOT NULL PRIMARY KEY,
    Description          nvarchar(50),
    upsize_ts            timestamp,
    rowguid              uniqueidentifier NOT NULL DEFAULT NEWID()
)
GO

CREATE TABLE tblVehicleLog (
    VehicleLogID         int IDENTITY(1,1) NOT NULL PRIMARY KEY,
    VehicleID            int,
    Description          nvarchar(255),
    LogDate              datetime,
    EmployeeID           int,
    LogEmployeeID        int,
    VehicleLogPriorityID int,
    Notes                ntext,
    upsize_ts            timestamp,
    rowguid              uniqueidentifier NOT NULL DEFAULT NEWID()
)
GO

CREATE TABLE tblSurvey (
    SurveyID              int IDENTITY(1,1) NOT NULL PRIMARY KEY,
    Inventory             bit DEFAULT 0,
    ClientID              int,
    QuoteID               int,
    EmployeeID            int,
    SurveyMode            int,
    SurveyPackType        int,
    SurveyDate            datetime,
    ChargeSchedule        ntext,
    SurveyNotes1          ntext,
    SurveyNotes2          ntext,
    ClientSignature       image,
    SurveyorSignature     image,
    CostCalculatorID      int,
    CollectionAccessNotes image,
    CollectionAccessImage image,
    DeliveryAccessNotes   image,
    DeliveryAccessImage   image,
    Finished              bit DEFAULT 0,
    Transfered            bit DEFAULT 0,
    DistanceM             int,
    DistanceKm            int,
    upsize_ts             timestamp,
    rowguid               uniqueidentifier NOT NULL DEFAULT NEWID()
)
GO

CREATE TABLE tblSurveyRoom (
    SurveyRoomID int IDENTITY(1,1) NOT NULL PRIMARY KEY,
    SurveyID     int,
    Description  nvarchar(255),
    RoomNotes    ntext,
    RoomImage1   image,
    RoomNotes1   image,
    RoomImage2   image,
    RoomNotes2   image,
    RoomImage3   image,
    RoomNotes3   image,
    upsize_ts    timestamp,
    rowguid      uniqueidentifier NOT NULL DEFAULT NEWID()
)
GO

CREATE TABLE tblSurveyItem (
    SurveyItemID         int IDENTITY(1,1) NOT NULL PRIMARY KEY,
    SurveyStandardItemID int,
    SurveyID             int,
    SurveyRoomID         int,
    SurveyModeID         int,
    SurveyPackTypeID     int,
    Description          nvarchar(255),
    VolumeFt             real,
    VolumeM              real,
    InsuranceValue       real,
    WeightKG             real,
    WeightLBS            real,
    NumberOf             real,
    ConditionID          int,
    ConditionNotes       nvarchar(255),
    ItemHeightCM         int,
    ItemHeightINS        int,
    ItemWidthCM          int,
    ItemWidthINS         int,
    ItemDepthCM          int,
    ItemDepthINS         int,
    ItemNotes            image,
    ItemImage            image,
    NotGoing             bit DEFAULT 0,
    ItemNumber           nvarchar(50),
    ContainerNo          nvarchar(50),
    SerialNumber         nvarchar(50),
    upsize_ts            timestamp,
    rowguid              uniqueidentifier NOT NULL DEFAULT NEWID()
)
GO

CREATE TABLE tblSurveyQuestion (
    SurveyQuestionID         int IDENTITY(1,1) NOT NULL PRIMARY KEY,
    SurveyID                 int,
    SurveyStandardQuestionID int,
    SurveyStandardQuestion   nvarchar(255),
    SurveyQuestionAnswer     ntext,
    upsize_ts                timestamp,
    rowguid                  uniqueidentifier NOT NULL DEFAULT NEWID()
)
GO

CREATE TABLE tblQuote (
    QuoteID             int IDENTITY(1,1) NOT NULL PRIMARY KEY,
    QuoteTypeID         int,
    QuoteRefID          nvarchar(50),
    QuoteDefaultID      int,
    ClientID            int,
    QuoteDate           datetime,
    ACCOUNT_REF         nvarchar(50),
    EmployeeID          int,
    CreatedEmployeeID   int,
    CreatedDate         datetime,
    InvoicePaymentID    int,
    RemovalPackDate     datetime,
    RemovalDate         datetime,
    RemovalDeliveryDate datetime,
    GrossVolumeFt       float,
    GrossVolumeM        float,
    CompanyName         nvarchar(50),
    Title               nvarchar(15),
    Firstname           nvarchar(50),
    Surname             nvarchar(50),
    Position            nvarchar(50),
    Address1            nvarchar(50),
    Address2            nvarchar(50),
    Address3            nvarchar(50),
    Address4            nvarchar(50),
    Postcode            nvarchar(8),
    CountryID           int,
    Zone                nvarchar(50),
    Telephone           nvarchar(30),
    Mobile              nvarchar(30),
    Fax                 nvarchar(30),
    Email               nvarchar(50),
    DirectionNotes      ntext,
    BuildingType        nvarchar(50),
    Access              nvarchar(50),
    Parking             nvarchar(50),
    PortCode            nvarchar(10),
    DCompanyName        nvarchar(50),
    DTitle              nvarchar(15),
    DFirstname          nvarchar(50),
    DSurname            nvarchar(50),
    DPosition           nvarchar(50),
    DAddress1           nvarchar(50),
    DAddress2           nvarchar(50),
    DAddress3           nvarchar(50),
    DAddress4           nvarchar(50),
    DPostcode           nvarchar(8),
    DCountryID          int,
    DZone               nvarchar(50),
    DTelephone          nvarchar(30),
    DMobile             nvarchar(30),
    DFax                nvarchar(30),
    DEmail              nvarchar(50),
    DDirectionNotes     ntext,
    DBuildingType       nvarchar(50),
    DAccess             nvarchar(50),
    DParking            nvarchar(50),
    DPortCode           nvarchar(10),
    DefaultTaxCode      nvarchar(10),
    upsize_ts           timestamp,
    rowguid             uniqueidentifier NOT NULL DEFAULT NEWID()
)
GO

CREATE TABLE tblQuoteLine (
    QuoteLineID    int IDENTITY(1,1) NOT NULL PRIMARY KEY,
    QuoteID        int,
    ServiceID      int,
    Description    nvarchar(255),
    Charge         float,
    TAX_CODE       nvarchar(10),
    TAX_RATE       float,
    InsuranceRate  float,
    Show           bit DEFAULT 0,
    Include        bit DEFAULT 0,
    QuoteSectionID int,
    Accepted       bit DEFAULT 0,
    Insurance      bit DEFAULT 0,
    ACCOUNT_REF    nvarchar(50),
    upsize_ts      timestamp,
    rowguid        uniqueidentifier NOT NULL DEFAULT NEWID()
)
GO

CREATE TABLE tblJob (
    JobID                 int IDENTITY(1,1) NOT NULL PRIMARY KEY,
    JobRefID              nvarchar(50),
    JobTypeID             int DEFAULT 0,
    ClientID              int,
    DepartmentID          int,
    EmployeeID            int,
    Cancelled             bit DEFAULT 0,
    SpecialInstructions   ntext,
    Equipment             ntext,
    JobCube               float,
    Schedule              ntext,
    CompanyName           nvarchar(50),
    Title                 nvarchar(15),
    Firstname             nvarchar(50),
    Surname               nvarchar(50),
    Position              nvarchar(50),
    Address1              nvarchar(50),
    Address2              nvarchar(50),
    Address3              nvarchar(50),
    Address4              nvarchar(50),
    Postcode              nvarchar(8),
    CountryID             int,
    Zone                  nvarchar(50),
    Telephone             nvarchar(30),
    Mobile                nvarchar(30),
    Fax                   nvarchar(30),
    Email                 nvarchar(50),
    DirectionNotes        ntext,
    BuildingType          nvarchar(50),
    Access                nvarchar(50),
    Parking               nvarchar(50),
    DCompanyName          nvarchar(50),
    DTitle                nvarchar(15),
    DFirstname            nvarchar(50),
    DSurname              nvarchar(50),
    DPosition             nvarchar(50),
    DAddress1             nvarchar(50),
    DAddress2             nvarchar(50),
    DAddress3             nvarchar(50),
    DAddress4             nvarchar(50),
    DPostcode             nvarchar(8),
    DZone                 nvarchar(50),
    DTelephone            nvarchar(30),
    DMobile               nvarchar(30),
    DFax                  nvarchar(30),
    DEmail                nvarchar(50),
    DDirectionNotes       ntext,
    DBuildingType         nvarchar(50),
    DAccess               nvarchar(50),
    DParking              nvarchar(50),
    NumberPieces          smallint,
    NumberCases           smallint,
    ShippingContainerNo   nvarchar(50),
    ContainerSealNo       nvarchar(50),
    QualityClientFeedback ntext,
    upsize_ts             timestamp,
    rowguid               uniqueidentifier NOT NULL DEFAULT NEWID()
)
GO

CREATE TABLE tblJobDate (
    JobDateID            int IDENTITY(1,1) NOT NULL PRIMARY KEY,
    JobID                int,
    JobDate              datetime,
    Cancelled            bit DEFAULT 0,
    Confirmed            bit DEFAULT 0,
    TimeDepot            datetime,
    TimeStart            datetime,
    TimeFinish           datetime,
    TimeFinishDepot      datetime,
    RequiredCrew         int,
    RequiredVehicles     int,
    AllocatedCrew        int,
    AllocatedVehicles    int,
    JobDateNotes         nvarchar(255),
    JobDateDetailedNotes ntext,
    upsize_ts            timestamp,
    rowguid              uniqueidentifier NOT NULL DEFAULT NEWID()
)
GO

CREATE TABLE tblJobDateVehicle (
    JobDateVehicleID int IDENTITY(1,1) NOT NULL PRIMARY KEY,
    JobDateID        int,
    VehicleID        int,
    VehicleName      nvarchar(50),
    upsize_ts        timestamp,
    rowguid          uniqueidentifier NOT NULL DEFAULT NEWID()
)
GO

CREATE TABLE tblJobDateEmployee (
    JobEmployeeID  int IDENTITY(1,1) NOT NULL PRIMARY KEY,
    JobDateID      int,
    EmployeeID     int,
    EmployeeName   nvarchar(100),
    EmployeeTypeID int,
    Overnight      bit DEFAULT 0,
    upsize_ts      timestamp,
    rowguid        uniqueidentifier NOT NULL DEFAULT NEWID()
)
GO

CREATE TABLE tblJobDateMaterial (
    JobMaterialID     int IDENTITY(1,1) NOT NULL PRIMARY KEY,
    JobDateID         int,
    MaterialID        int,
    NumberOfPurchased real,
    NumberOfSupplied  real,
    NumberOf          real,
    NumberOfReturned  real,
    upsize_ts         timestamp,
    rowguid           uniqueidentifier NOT NULL DEFAULT NEWID()
)
GO

CREATE TABLE tblJobQualityControl (
    JobQualityControlID          int IDENTITY(1,1) NOT NULL PRIMARY KEY,
    JobID                        int,
    QuailtyControlQuestionID     int,
    JobQualityControlQuestion    nvarchar(255),
    JobQualityControlAnswer      nvarchar(255),
    JobQualityControlAnswerScore int,
    upsize_ts                    timestamp,
    rowguid                      uniqueidentifier NOT NULL DEFAULT NEWID()
)
GO

CREATE TABLE tblQualityControlQuestion (
    QualityControlQuestionID     int IDENTITY(1,1) NOT NULL PRIMARY KEY,
    QualityControlQuestion       nvarchar(255),
    QualityControlQuestionTypeID int,
    OrderNo                      int,
    Discontinued                 bit DEFAULT 0,
    upsize_ts                    timestamp,
    rowguid                      uniqueidentifier NOT NULL DEFAULT NEWID()
)
GO

CREATE TABLE tblQualityControlQuestionTypeAnswer (
    QualityControlQuestionTypeAnswerID    int IDENTITY(1,1) NOT NULL PRIMARY KEY,
    QualityControlQuestionTypeID          int,
    QualityControlQuestionTypeAnswer      nvarchar(50),
    QualityControlQuestionTypeAnswerScore int,
    upsize_ts                             timestamp,
    rowguid                               uniqueidentifier NOT NULL DEFAULT NEWID()
)
GO

CREATE VIEW qryClientNameList AS
SELECT ClientID,
    CompanyName AS RemovalCompanyName,
    RTRIM(CASE WHEN ISNULL(Title, '') = '' THEN '' ELSE Title + ' ' END + CASE WHEN ISNULL(Firstname, '') = '' THEN '' ELSE Firstname + ' ' END + ISNULL(Surname, '')) AS ClientName,
    RTRIM(CASE WHEN ISNULL(Title, '') = '' THEN '' ELSE Title + ' ' END + CASE WHEN ISNULL(Firstname, '') = '' THEN '' ELSE Firstname + ' ' END + ISNULL(Surname, ''))
        + CASE WHEN ISNULL(InvCompanyName, '') = '' THEN '' ELSE ' (' + InvCompanyName + ')' END AS ClientNameCorp,
    CASE WHEN ISNULL(CompanyName, '') = '' THEN Surname ELSE CompanyName END AS CompanyOrSurname
FROM tblClient
GO

CREATE VIEW qryEmployeeNameListAll AS
SELECT EmployeeID,
    LTRIM(RTRIM(ISNULL(Firstname, '') + ' ' + ISNULL(Surname, ''))) AS EmployeeName
FROM tblEmployee
GO

CREATE FUNCTION dbo.ShortAddress(@Address1 nvarchar(50), @Address2 nvarchar(50), @Address3 nvarchar(50), @Address4 nvarchar(50), @Postcode nvarchar(50))
RETURNS nvarchar(255)
AS
BEGIN
    RETURN SUBSTRING(CASE WHEN ISNULL(@Address1, '') = '' THEN '' ELSE ', ' + @Address1 END
        + CASE WHEN ISNULL(@Address2, '') = '' THEN '' ELSE ', ' + @Address2 END
        + CASE WHEN ISNULL(@Address3, '') = '' THEN '' ELSE ', ' + @Address3 END
        + CASE WHEN ISNULL(@Address4, '') = '' THEN '' ELSE ', ' + @Address4 END
        + CASE WHEN ISNULL(@Postcode, '') = '' THEN '' ELSE ', ' + @Postcode END, 3, 255)
END
GO

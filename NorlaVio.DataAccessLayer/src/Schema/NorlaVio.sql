-- NorlaVio database schema (T-SQL, SQL Server): one table per table the NorlaVio data access layer (014),
-- the Arrow accounting data access layer (005) and the BrideRa DAL (003) use, with the column names of their
-- column constants. Keys are IDENTITY columns named as the DAL reads them back (SCOPE_IDENTITY()); JobStatuses and
-- ProjectStatus take the ID their callers give. Then the settings rows with ID 1 that the program reads at start,
-- filled from the defaults of the business entities (012), and the first user for the login.
-- The SQL Server stand-in (stubs/SqlServer) creates its database from this script.

-- DRSMASTs (Arrow)
CREATE TABLE [DRSMASTs] (
	[RECNUM] int IDENTITY(1,1) NOT NULL PRIMARY KEY,
	[CUSTOMER_CODE] nvarchar(255) NULL,
	[CUSTOMER_ALPHA] nvarchar(255) NULL,
	[CUSTOMER_NAME] nvarchar(255) NULL,
	[CONTACT_NAME] nvarchar(255) NULL,
	[PHONE_NUMBER] nvarchar(255) NULL,
	[PAYMENT_TERMS] nvarchar(255) NULL,
	[STREET] nvarchar(255) NULL,
	[SUBURB] nvarchar(255) NULL,
	[CITY] nvarchar(255) NULL,
	[POSTCODE] nvarchar(255) NULL
)
GO

-- LOCMAST (Arrow)
CREATE TABLE [LOCMAST] (
	[RECNUM] int IDENTITY(1,1) NOT NULL PRIMARY KEY,
	[STOCK_CODE] nvarchar(255) NULL,
	[STOCK_LOCATION] nvarchar(255) NULL,
	[STOCK_ALPHA] nvarchar(255) NULL,
	[STOCK_FILLER] nvarchar(255) NULL,
	[STOCK_NAME_2] nvarchar(255) NULL,
	[ON_HAND_QTY] decimal(18, 4) NULL,
	[ALLOCATED_QTY] decimal(18, 4) NULL,
	[BACKORDER_QTY] decimal(18, 4) NULL,
	[ON_ORDER_QTY] decimal(18, 4) NULL,
	[SELLING_PRICE1] decimal(18, 4) NULL,
	[SELLING_PRICE2] decimal(18, 4) NULL,
	[SELLING_PRICE3] decimal(18, 4) NULL,
	[LAST_COST] decimal(18, 4) NULL
)
GO

-- STKMAST (Arrow)
CREATE TABLE [STKMAST] (
	[RECNUM] int IDENTITY(1,1) NOT NULL PRIMARY KEY,
	[STOCK_CODE] nvarchar(255) NULL,
	[STOCK_ALPHA] nvarchar(255) NULL,
	[STOCK_FILLER] nvarchar(255) NULL,
	[ON_HAND_QTY] decimal(18, 4) NULL,
	[ALLOCATED_QTY] decimal(18, 4) NULL,
	[BACKORDER_QTY] decimal(18, 4) NULL,
	[ON_ORDER_QTY] decimal(18, 4) NULL,
	[UNIT_OF_MEASURE] nvarchar(255) NULL,
	[SELLING_PRICE1] decimal(18, 4) NULL,
	[SELLING_PRICE2] decimal(18, 4) NULL,
	[SELLING_PRICE3] decimal(18, 4) NULL,
	[LAST_COST] decimal(18, 4) NULL,
	[STOCK_NAME] nvarchar(255) NULL
)
GO

-- ConnectionStrings (BrideRa)
CREATE TABLE [ConnectionStrings] (
	[ID] int IDENTITY(1,1) NOT NULL PRIMARY KEY,
	[Organisation] nvarchar(255) NULL,
	[OrgCode] nvarchar(255) NULL,
	[Server] nvarchar(255) NULL,
	[DatabaseName] nvarchar(255) NULL,
	[Description] nvarchar(max) NULL,
	[Username] nvarchar(255) NULL,
	[Password] nvarchar(255) NULL,
	[DBClient] nvarchar(255) NULL,
	[OrgEmail] nvarchar(255) NULL,
	[Active] bit NULL
)
GO

-- ATMBookings (NorlaVio)
CREATE TABLE [ATMBookings] (
	[ID] int IDENTITY(1,1) NOT NULL PRIMARY KEY,
	[Type] nvarchar(255) NULL,
	[EmployeeID] int NULL,
	[SupplierID] int NULL,
	[FromDate] datetime NULL,
	[ToDate] datetime NULL,
	[PurchaseOrderID] int NULL,
	[Cost] decimal(18, 4) NULL,
	[ParentID] int NULL,
	[BookingNum] nvarchar(255) NULL,
	[BedID] int NULL,
	[FlightRegoNum] nvarchar(255) NULL,
	[Description] nvarchar(max) NULL,
	[NotificationSent] bit NULL,
	[FlightUsed] bit NULL,
	[Credited] bit NULL,
	[ProjectID] int NULL,
	[Roster] nvarchar(255) NULL
)
GO

-- AccommodationBeds (NorlaVio)
CREATE TABLE [AccommodationBeds] (
	[ID] int IDENTITY(1,1) NOT NULL PRIMARY KEY,
	[SupplierID] int NULL,
	[BedNum] int NULL
)
GO

-- Account_Prefs (NorlaVio)
CREATE TABLE [Account_Prefs] (
	[ID] int IDENTITY(1,1) NOT NULL PRIMARY KEY,
	[Active] bit NULL,
	[UseArrow] bit NULL,
	[UseMYOB] bit NULL,
	[UseQuicken] bit NULL,
	[UseXero] bit NULL,
	[FlagExportedAsPaid] bit NULL,
	[Licenses] int NULL,
	[EnforceCreditHold] bit NULL
)
GO

-- Activity (NorlaVio)
CREATE TABLE [Activity] (
	[ID] int IDENTITY(1,1) NOT NULL PRIMARY KEY,
	[ActivityDate] datetime NULL,
	[ActivityUser] int NULL,
	[ActivityType] int NULL,
	[CustomerID] int NULL,
	[JobID] int NULL,
	[EquipID] int NULL,
	[Details] nvarchar(max) NULL
)
GO

-- ActivityType (NorlaVio)
CREATE TABLE [ActivityType] (
	[ID] int IDENTITY(1,1) NOT NULL PRIMARY KEY,
	[Description] nvarchar(max) NULL
)
GO

-- ActualAccruals (NorlaVio)
CREATE TABLE [ActualAccruals] (
	[ID] int IDENTITY(1,1) NOT NULL PRIMARY KEY,
	[ActualYear] int NULL,
	[DateUpdated] datetime NULL,
	[Activity] nvarchar(255) NULL,
	[Department] int NULL,
	[BudgetItem] nvarchar(255) NULL,
	[OpeningBalance] decimal(18, 4) NULL,
	[MTD] decimal(18, 4) NULL,
	[YTD] decimal(18, 4) NULL,
	[January] decimal(18, 4) NULL,
	[February] decimal(18, 4) NULL,
	[March] decimal(18, 4) NULL,
	[April] decimal(18, 4) NULL,
	[May] decimal(18, 4) NULL,
	[June] decimal(18, 4) NULL,
	[July] decimal(18, 4) NULL,
	[August] decimal(18, 4) NULL,
	[September] decimal(18, 4) NULL,
	[October] decimal(18, 4) NULL,
	[November] decimal(18, 4) NULL,
	[December] decimal(18, 4) NULL,
	[UpdateTo] int NULL
)
GO

-- Allowances (NorlaVio)
CREATE TABLE [Allowances] (
	[ID] int IDENTITY(1,1) NOT NULL PRIMARY KEY,
	[Description] nvarchar(max) NULL
)
GO

-- ApprovedParts (NorlaVio)
CREATE TABLE [ApprovedParts] (
	[ID] int IDENTITY(1,1) NOT NULL PRIMARY KEY,
	[StockItemID] int NULL,
	[EquipmentID] int NULL
)
GO

-- Areas (NorlaVio)
CREATE TABLE [Areas] (
	[ID] int IDENTITY(1,1) NOT NULL PRIMARY KEY,
	[AreaDesc] nvarchar(255) NULL,
	[PrintReceipt] bit NULL,
	[SendTo] int NULL
)
GO

-- AuditLog (NorlaVio)
CREATE TABLE [AuditLog] (
	[ID] int IDENTITY(1,1) NOT NULL PRIMARY KEY,
	[ActivityDate] datetime NULL,
	[ActivityType] nvarchar(255) NULL,
	[EmpID] int NULL,
	[WSID] int NULL
)
GO

-- Barcodes (NorlaVio)
CREATE TABLE [Barcodes] (
	[ID] int IDENTITY(1,1) NOT NULL PRIMARY KEY,
	[ProductID] int NULL,
	[BarCode] nvarchar(255) NULL
)
GO

-- BlastExplosives (NorlaVio)
CREATE TABLE [BlastExplosives] (
	[ID] int IDENTITY(1,1) NOT NULL PRIMARY KEY,
	[ParentID] int NULL,
	[ExplosiveType] nvarchar(255) NULL,
	[QtyKgs] int NULL
)
GO

-- Blasting (NorlaVio)
CREATE TABLE [Blasting] (
	[ID] int IDENTITY(1,1) NOT NULL PRIMARY KEY,
	[BlastDate] datetime NULL,
	[DocketNumber] nvarchar(255) NULL,
	[PatternID] int NULL,
	[ShotFirer] int NULL,
	[Burden] decimal(18, 4) NULL,
	[Spacing] decimal(18, 4) NULL,
	[HolesLoaded] int NULL,
	[AverageDepth] decimal(18, 4) NULL,
	[Comments] nvarchar(max) NULL
)
GO

-- Bookings (NorlaVio)
CREATE TABLE [Bookings] (
	[ScheduleID] int IDENTITY(1,1) NOT NULL PRIMARY KEY,
	[ResourceID] int NULL,
	[CustomerID] int NULL,
	[JobID] int NULL,
	[Label] int NULL,
	[StartTime] datetime NULL,
	[EndTime] datetime NULL,
	[Subject] nvarchar(255) NULL,
	[Description] nvarchar(max) NULL,
	[Status] int NULL,
	[Location] nvarchar(255) NULL,
	[AllDay] bit NULL,
	[EventType] int NULL,
	[RecurrenceInfo] nvarchar(255) NULL,
	[ReminderInfo] nvarchar(255) NULL,
	[Employee] nvarchar(255) NULL
)
GO

-- Bookmarks (NorlaVio)
CREATE TABLE [Bookmarks] (
	[ID] int IDENTITY(1,1) NOT NULL PRIMARY KEY,
	[JobID] int NULL,
	[EqupID] int NULL,
	[CustomerID] int NULL,
	[BookmarkDate] datetime NULL
)
GO

-- BudgetForecast (NorlaVio)
CREATE TABLE [BudgetForecast] (
	[ID] int IDENTITY(1,1) NOT NULL PRIMARY KEY,
	[BudgetYear] int NULL,
	[DateCommenced] datetime NULL,
	[Activity] nvarchar(255) NULL,
	[Department] int NULL,
	[BudgetItem] nvarchar(255) NULL,
	[OpeningBalance] decimal(18, 4) NULL,
	[January] decimal(18, 4) NULL,
	[February] decimal(18, 4) NULL,
	[March] decimal(18, 4) NULL,
	[April] decimal(18, 4) NULL,
	[May] decimal(18, 4) NULL,
	[June] decimal(18, 4) NULL,
	[July] decimal(18, 4) NULL,
	[August] decimal(18, 4) NULL,
	[September] decimal(18, 4) NULL,
	[October] decimal(18, 4) NULL,
	[November] decimal(18, 4) NULL,
	[December] decimal(18, 4) NULL,
	[YearTotal] decimal(18, 4) NULL
)
GO

-- CCDetails (NorlaVio)
CREATE TABLE [CCDetails] (
	[ID] int IDENTITY(1,1) NOT NULL PRIMARY KEY,
	[CustomerID] int NULL,
	[CCType] nvarchar(255) NULL,
	[CCName] nvarchar(255) NULL,
	[CCNumber] nvarchar(255) NULL,
	[CCExpiry] nvarchar(255) NULL,
	[CCRefNum] nvarchar(255) NULL
)
GO

-- Categorys (NorlaVio)
CREATE TABLE [Categorys] (
	[ID] int IDENTITY(1,1) NOT NULL PRIMARY KEY,
	[Description] nvarchar(max) NULL
)
GO

-- CertificationCategory (NorlaVio)
CREATE TABLE [CertificationCategory] (
	[ID] int IDENTITY(1,1) NOT NULL PRIMARY KEY,
	[Description] nvarchar(max) NULL,
	[CertificationType] int NULL,
	[SerialChange] bit NULL
)
GO

-- CertificationGroup (NorlaVio)
CREATE TABLE [CertificationGroup] (
	[ID] int IDENTITY(1,1) NOT NULL PRIMARY KEY,
	[Description] nvarchar(max) NULL
)
GO

-- CertificationType (NorlaVio)
CREATE TABLE [CertificationType] (
	[ID] int IDENTITY(1,1) NOT NULL PRIMARY KEY,
	[Description] nvarchar(max) NULL
)
GO

-- Certifications (NorlaVio)
CREATE TABLE [Certifications] (
	[ID] int IDENTITY(1,1) NOT NULL PRIMARY KEY,
	[CertifName] nvarchar(255) NULL,
	[GroupID] int NULL,
	[TypeID] int NULL,
	[CategoryID] int NULL,
	[AssetID] int NULL,
	[AssetTypeID] int NULL,
	[EmployeeID] int NULL,
	[DocID] int NULL,
	[AuthorisedBy] int NULL,
	[CertificationDate] datetime NULL,
	[ExpiryDate] datetime NULL,
	[RenewalInterval] int NULL,
	[CertificationApproval] nvarchar(255) NULL,
	[Notes] nvarchar(max) NULL
)
GO

-- ChargeGroup (NorlaVio)
CREATE TABLE [ChargeGroup] (
	[ID] int IDENTITY(1,1) NOT NULL PRIMARY KEY,
	[Groupname] nvarchar(255) NULL,
	[GroupRate] decimal(18, 4) NULL
)
GO

-- ChargeTypes (NorlaVio)
CREATE TABLE [ChargeTypes] (
	[ID] int IDENTITY(1,1) NOT NULL PRIMARY KEY,
	[Name] nvarchar(255) NULL,
	[ChargeDescrip] nvarchar(255) NULL,
	[Chargeable] bit NULL
)
GO

-- CoalPrep (NorlaVio)
CREATE TABLE [CoalPrep] (
	[ID] int IDENTITY(1,1) NOT NULL PRIMARY KEY,
	[PrepDate] datetime NULL,
	[PlantFeed] decimal(18, 4) NULL,
	[WashedProduct] decimal(18, 4) NULL,
	[HoursRun] decimal(18, 4) NULL,
	[AshPercentage] decimal(18, 4) NULL,
	[Shift] int NULL,
	[DailyComment] nvarchar(max) NULL,
	[SafetyComment] nvarchar(max) NULL
)
GO

-- Comms_Prefs (NorlaVio)
CREATE TABLE [Comms_Prefs] (
	[ID] int IDENTITY(1,1) NOT NULL PRIMARY KEY,
	[TradingAs] nvarchar(255) NULL,
	[SMTPServer] nvarchar(255) NULL,
	[SenderEmail] nvarchar(255) NULL,
	[BCCEmail] nvarchar(255) NULL,
	[SQLPort] int NULL,
	[CashDrawerPort] int NULL,
	[PoleDisplayPort] int NULL,
	[DocketPrinterPort] int NULL,
	[OrganisationID] int NULL,
	[HasEmail] bit NULL,
	[HasSMS] bit NULL,
	[SMSUsername] nvarchar(255) NULL,
	[SMSPassword] nvarchar(255) NULL,
	[SMSOriginator] nvarchar(255) NULL,
	[SMSURL] nvarchar(255) NULL,
	[HasSkype] bit NULL,
	[HasTwitter] bit NULL,
	[TwitterAPIKey] nvarchar(255) NULL,
	[TwitterAccessToken] nvarchar(255) NULL,
	[TwitterAccessTokenSecret] nvarchar(255) NULL,
	[TwitterConsumerKey] nvarchar(255) NULL,
	[TwitterConsumerSecret] nvarchar(255) NULL,
	[TwitterRequestURI] nvarchar(255) NULL,
	[TwitterUsername] nvarchar(255) NULL,
	[TwitterPassword] nvarchar(255) NULL,
	[HasLinkedIn] bit NULL,
	[LinkedInAPIKey] nvarchar(255) NULL,
	[LinkedInAccessToken] nvarchar(255) NULL,
	[LinkedInAccessTokenSecret] nvarchar(255) NULL,
	[LinkedInConsumerKey] nvarchar(255) NULL,
	[LinkedInConsumerSecret] nvarchar(255) NULL,
	[LinkedInRequestURI] nvarchar(255) NULL,
	[LinkedInUsername] nvarchar(255) NULL,
	[LinkedInPassword] nvarchar(255) NULL,
	[HasFacebook] bit NULL
)
GO

-- Components (NorlaVio)
CREATE TABLE [Components] (
	[ID] int IDENTITY(1,1) NOT NULL PRIMARY KEY,
	[EquipID] nvarchar(255) NULL,
	[Descrip] nvarchar(255) NULL
)
GO

-- Contacts (NorlaVio)
CREATE TABLE [Contacts] (
	[ID] int IDENTITY(1,1) NOT NULL PRIMARY KEY,
	[CustomerID] int NULL,
	[SupplierID] int NULL,
	[Position] nvarchar(255) NULL,
	[Department] nvarchar(255) NULL,
	[ContactType] nvarchar(255) NULL,
	[Surname] nvarchar(255) NULL,
	[AKA] nvarchar(255) NULL,
	[FirstNames] nvarchar(255) NULL,
	[Addr1] nvarchar(255) NULL,
	[Addr2] nvarchar(255) NULL,
	[Addr3] nvarchar(255) NULL,
	[Suburb] nvarchar(255) NULL,
	[State] nvarchar(255) NULL,
	[PostCode] nvarchar(255) NULL,
	[Country] nvarchar(255) NULL,
	[WorkPhone] nvarchar(255) NULL,
	[HomePhone] nvarchar(255) NULL,
	[Mobile] nvarchar(255) NULL,
	[Fax] nvarchar(255) NULL,
	[Email] nvarchar(255) NULL,
	[Skype] nvarchar(255) NULL,
	[Twitter] nvarchar(255) NULL,
	[Facebook] nvarchar(255) NULL,
	[LinkedIn] nvarchar(255) NULL,
	[International] nvarchar(255) NULL,
	[UpdateUser] int NULL,
	[Updated] datetime NULL
)
GO

-- CorrectiveActionType (NorlaVio)
CREATE TABLE [CorrectiveActionType] (
	[ID] int IDENTITY(1,1) NOT NULL PRIMARY KEY,
	[ActionCode] nvarchar(255) NULL,
	[Description] nvarchar(max) NULL
)
GO

-- Couriers (NorlaVio)
CREATE TABLE [Couriers] (
	[ID] int IDENTITY(1,1) NOT NULL PRIMARY KEY,
	[CourierName] nvarchar(255) NULL,
	[FreightType] nvarchar(255) NULL,
	[Phone] nvarchar(255) NULL,
	[Fax] nvarchar(255) NULL,
	[Email] nvarchar(255) NULL,
	[Updated] nvarchar(255) NULL
)
GO

-- CrewTypes (NorlaVio)
CREATE TABLE [CrewTypes] (
	[ID] int IDENTITY(1,1) NOT NULL PRIMARY KEY,
	[Description] nvarchar(max) NULL
)
GO

-- Crews (NorlaVio)
CREATE TABLE [Crews] (
	[ID] int IDENTITY(1,1) NOT NULL PRIMARY KEY,
	[Name] nvarchar(255) NULL,
	[Supervisor] int NULL,
	[CrewType] int NULL
)
GO

-- Customer (NorlaVio)
CREATE TABLE [Customer] (
	[ID] int IDENTITY(1,1) NOT NULL PRIMARY KEY,
	[CustCode] nvarchar(255) NULL,
	[MainName] nvarchar(255) NULL,
	[Company] nvarchar(255) NULL,
	[Surname] nvarchar(255) NULL,
	[FirstNames] nvarchar(255) NULL,
	[Initial] nvarchar(255) NULL,
	[Title] nvarchar(255) NULL,
	[Addr1] nvarchar(255) NULL,
	[Addr2] nvarchar(255) NULL,
	[Suburb] nvarchar(255) NULL,
	[PostCode] nvarchar(255) NULL,
	[State] nvarchar(255) NULL,
	[Country] nvarchar(255) NULL,
	[WorkPhone] nvarchar(255) NULL,
	[HomePhone] nvarchar(255) NULL,
	[Mobile] nvarchar(255) NULL,
	[Fax] nvarchar(255) NULL,
	[Email] nvarchar(255) NULL,
	[International] nvarchar(255) NULL,
	[CustCategory] int NULL,
	[CustType] int NULL,
	[MarketType] int NULL,
	[Account] bit NULL,
	[Credit] bit NULL,
	[AccountOnHold] bit NULL,
	[GLAccount] int NULL,
	[Active] bit NULL,
	[Longtitude] nvarchar(255) NULL,
	[Latitude] nvarchar(255) NULL,
	[IPAddress] nvarchar(255) NULL,
	[Notes] nvarchar(max) NULL,
	[Comments] nvarchar(max) NULL,
	[Skype] nvarchar(255) NULL,
	[Twitter] nvarchar(255) NULL,
	[Facebook] nvarchar(255) NULL,
	[UpdateUser] int NULL,
	[Updated] datetime NULL,
	[ClientID] int NULL,
	[AccountCode] nvarchar(255) NULL,
	[ClientCode] nvarchar(255) NULL,
	[PriceCode] int NULL,
	[WebURL] nvarchar(255) NULL,
	[DefaultTab] nvarchar(255) NULL,
	[PaymentMethod] int NULL,
	[SiteCondition] int NULL
)
GO

-- CustomerCategory (NorlaVio)
CREATE TABLE [CustomerCategory] (
	[ID] int IDENTITY(1,1) NOT NULL PRIMARY KEY,
	[Description] nvarchar(max) NULL,
	[CustomerType] int NULL
)
GO

-- CustomerOrders (NorlaVio)
CREATE TABLE [CustomerOrders] (
	[ID] int IDENTITY(1,1) NOT NULL PRIMARY KEY,
	[OrderNum] nvarchar(255) NULL,
	[OrderDate] datetime NULL,
	[Amount] decimal(18, 4) NULL,
	[CustomerID] int NULL,
	[ProjectID] int NULL,
	[JobID] int NULL,
	[Comments] nvarchar(max) NULL
)
GO

-- Customer_Prefs (NorlaVio)
CREATE TABLE [Customer_Prefs] (
	[ID] int IDENTITY(1,1) NOT NULL PRIMARY KEY,
	[TradingAs] nvarchar(255) NULL,
	[LastCustomerID] nvarchar(255) NULL,
	[Prefix] nvarchar(255) NULL,
	[LastContactDate] datetime NULL,
	[DaysNoContact] int NULL,
	[SingleCustomer] bit NULL,
	[CRUDForm] int NULL,
	[DefaultTab] nvarchar(255) NULL,
	[EnforceQA] bit NULL,
	[NotificationEmails] nvarchar(max) NULL,
	[AutoEdit] bit NULL,
	[AutoConfirm] bit NULL,
	[AutoEmail] bit NULL,
	[AutoClose] bit NULL,
	[EncryptCCDetails] bit NULL,
	[EncryptionKey] nvarchar(255) NULL
)
GO

-- DailyReport (NorlaVio)
CREATE TABLE [DailyReport] (
	[ID] int IDENTITY(1,1) NOT NULL PRIMARY KEY,
	[ReportDate] datetime NULL,
	[ReportSection] int NULL,
	[Department] int NULL,
	[Shift] int NULL,
	[Crew] nvarchar(255) NULL,
	[Activity] nvarchar(255) NULL,
	[Actual] decimal(18, 4) NULL,
	[Target] decimal(18, 4) NULL,
	[MonthActual] decimal(18, 4) NULL,
	[MonthTarget] decimal(18, 4) NULL,
	[MonthVariance] decimal(18, 4) NULL,
	[YearActual] decimal(18, 4) NULL,
	[YearTarget] decimal(18, 4) NULL,
	[YearVariance] decimal(18, 4) NULL,
	[OpeningBalance] decimal(18, 4) NULL,
	[Comments] nvarchar(max) NULL
)
GO

-- DamageResponse (NorlaVio)
CREATE TABLE [DamageResponse] (
	[ID] int IDENTITY(1,1) NOT NULL PRIMARY KEY,
	[Description] nvarchar(max) NULL,
	[IsActive] bit NULL
)
GO

-- DamageType (NorlaVio)
CREATE TABLE [DamageType] (
	[ID] int IDENTITY(1,1) NOT NULL PRIMARY KEY,
	[StatusCode] nvarchar(255) NULL,
	[Description] nvarchar(max) NULL,
	[IsActive] bit NULL
)
GO

-- Departments (NorlaVio)
CREATE TABLE [Departments] (
	[ID] int IDENTITY(1,1) NOT NULL PRIMARY KEY,
	[Name] nvarchar(255) NULL,
	[Email] nvarchar(255) NULL
)
GO

-- DocCategory (NorlaVio)
CREATE TABLE [DocCategory] (
	[ID] int IDENTITY(1,1) NOT NULL PRIMARY KEY,
	[Description] nvarchar(max) NULL,
	[DocType] int NOT NULL
)
GO

-- DocGroup (NorlaVio)
CREATE TABLE [DocGroup] (
	[ID] int IDENTITY(1,1) NOT NULL PRIMARY KEY,
	[Description] nvarchar(max) NULL
)
GO

-- DocManagement (NorlaVio)
CREATE TABLE [DocManagement] (
	[ID] int IDENTITY(1,1) NOT NULL PRIMARY KEY,
	[DateIn] datetime NULL,
	[ReviewDate] datetime NULL,
	[FileType] nvarchar(255) NULL,
	[DocTitle] nvarchar(255) NULL,
	[DocType] int NULL,
	[DocCategory] int NULL,
	[DocGroup] int NULL,
	[DocPath] nvarchar(255) NULL,
	[Revision] nvarchar(255) NULL,
	[Supervisor] int NULL,
	[DocUsed] bit NULL,
	[CustomerID] int NULL,
	[EquipID] int NULL,
	[TimeSheetID] int NULL,
	[PreStartID] int NULL,
	[TrainingID] int NULL,
	[EquipTypeID] int NULL,
	[JobID] int NULL,
	[JobTypeID] int NULL,
	[ProjectID] int NULL,
	[PurchaseOrderID] int NULL,
	[EmployeeID] int NULL,
	[StockItemID] int NULL,
	[SupplierID] int NULL,
	[MSDSID] int NULL,
	[SOPID] int NULL,
	[QuoteID] int NULL,
	[CertificationID] int NULL,
	[ChangeDate] datetime NULL,
	[ChangedBy] int NULL,
	[Password] nvarchar(255) NULL,
	[RFIDTag] nvarchar(255) NULL,
	[DocTags] nvarchar(255) NULL,
	[DocBlob] varbinary(max) NULL
)
GO

-- DocType (NorlaVio)
CREATE TABLE [DocType] (
	[ID] int IDENTITY(1,1) NOT NULL PRIMARY KEY,
	[Description] nvarchar(max) NULL
)
GO

-- Doc_Prefs (NorlaVio)
CREATE TABLE [Doc_Prefs] (
	[ID] int IDENTITY(1,1) NOT NULL PRIMARY KEY,
	[Organisation] int NULL,
	[LastDocNum] nvarchar(255) NULL,
	[LastDocDate] datetime NULL,
	[DocPrefix] nvarchar(255) NULL,
	[AutoDocNum] bit NULL,
	[AutoDocEmail] bit NULL,
	[DocEveryChange] bit NULL,
	[DocClientNotif] bit NULL,
	[DocSuperNotif] bit NULL,
	[DocNotificationEmails] nvarchar(max) NULL,
	[DocForm] int NULL,
	[DeleteFileFromFolder] bit NULL
)
GO

-- Drilling (NorlaVio)
CREATE TABLE [Drilling] (
	[ID] int IDENTITY(1,1) NOT NULL PRIMARY KEY,
	[DrillDate] datetime NULL,
	[Shift] int NULL,
	[DocketNumber] nvarchar(255) NULL,
	[Operator] int NULL,
	[Pattern] int NULL,
	[DrillNumber] int NULL,
	[DrillMetres] decimal(18, 4) NULL,
	[DrillHours] decimal(18, 4) NULL,
	[StandByHours] decimal(18, 4) NULL,
	[TrammingHours] decimal(18, 4) NULL,
	[BreakdownHours] decimal(18, 4) NULL,
	[MineDelayHours] decimal(18, 4) NULL,
	[MaintHours] decimal(18, 4) NULL,
	[MiscHours] decimal(18, 4) NULL,
	[DefectNotes] nvarchar(max) NULL,
	[Comments] nvarchar(max) NULL
)
GO

-- EmployeeAllowances (NorlaVio)
CREATE TABLE [EmployeeAllowances] (
	[ID] int IDENTITY(1,1) NOT NULL PRIMARY KEY,
	[EmpID] int NULL,
	[AllowanceID] int NULL,
	[AllowanceValue] decimal(18, 4) NULL
)
GO

-- EmployeeChargeRates (NorlaVio)
CREATE TABLE [EmployeeChargeRates] (
	[ID] int IDENTITY(1,1) NOT NULL PRIMARY KEY,
	[ChargeName] nvarchar(255) NULL,
	[ChargingRate] decimal(18, 4) NULL
)
GO

-- Employees (NorlaVio)
CREATE TABLE [Employees] (
	[ID] int IDENTITY(1,1) NOT NULL PRIMARY KEY,
	[OldEIN] int NULL,
	[EmpCode] nvarchar(255) NULL,
	[RoleID] int NULL,
	[Surname] nvarchar(255) NULL,
	[FirstNames] nvarchar(255) NULL,
	[AKA] nvarchar(255) NULL,
	[Sex] nvarchar(255) NULL,
	[DoB] datetime NULL,
	[StartDate] datetime NULL,
	[EndDate] datetime NULL,
	[Active] bit NULL,
	[Password] nvarchar(255) NULL,
	[SecurityLevel] int NULL,
	[Permissions] bigint NULL,
	[ChargeRate] decimal(18, 4) NULL,
	[CostRate] decimal(18, 4) NULL,
	[Crew] int NULL,
	[Department] int NULL,
	[Supervisor] int NULL,
	[Email] nvarchar(255) NULL,
	[Mobile] nvarchar(255) NULL,
	[Home] nvarchar(255) NULL,
	[Skype] nvarchar(255) NULL,
	[Twitter] nvarchar(255) NULL,
	[Facebook] nvarchar(255) NULL,
	[LinkedIn] nvarchar(255) NULL,
	[Address] nvarchar(255) NULL,
	[Suburb] nvarchar(255) NULL,
	[PostCode] nvarchar(255) NULL,
	[TerminationReason] nvarchar(max) NULL,
	[PostalAddress] nvarchar(255) NULL,
	[PostalSuburb] nvarchar(255) NULL,
	[PostalPostCode] nvarchar(255) NULL,
	[NextOfKin] nvarchar(255) NULL,
	[KinRelationship] nvarchar(255) NULL,
	[KinHome] nvarchar(255) NULL,
	[KinMobile] nvarchar(255) NULL,
	[KinWork] nvarchar(255) NULL,
	[KinAddress] nvarchar(255) NULL,
	[Doctor] nvarchar(255) NULL,
	[Dentist] nvarchar(255) NULL,
	[HealthInsurance] nvarchar(255) NULL,
	[Allergies] nvarchar(255) NULL,
	[Medications] nvarchar(255) NULL,
	[ChargeRate1] decimal(18, 4) NULL,
	[ChargeRate2] decimal(18, 4) NULL,
	[ChargeRate3] decimal(18, 4) NULL,
	[ChargeRate4] decimal(18, 4) NULL,
	[ChargeRate5] decimal(18, 4) NULL,
	[ChargeRate6] decimal(18, 4) NULL,
	[ChargeRate7] decimal(18, 4) NULL,
	[ChargeRate8] decimal(18, 4) NULL,
	[Photo] varbinary(max) NULL
)
GO

-- EquipCertification (NorlaVio)
CREATE TABLE [EquipCertification] (
	[ID] int IDENTITY(1,1) NOT NULL PRIMARY KEY,
	[EquipID] int NULL,
	[CertificationType] int NULL,
	[Certified] bit NULL,
	[CertificationApproval] nvarchar(255) NULL,
	[ExpiryDate] datetime NULL,
	[DocID] int NULL
)
GO

-- EquipStatus (NorlaVio)
CREATE TABLE [EquipStatus] (
	[ID] int IDENTITY(1,1) NOT NULL PRIMARY KEY,
	[StatusCode] nvarchar(255) NULL,
	[StatusDescription] nvarchar(max) NULL,
	[BackColor1] nvarchar(255) NULL,
	[BackColor2] nvarchar(255) NULL,
	[ForeColor] nvarchar(255) NULL,
	[Font] nvarchar(255) NULL,
	[FontStyle] nvarchar(255) NULL
)
GO

-- Equipment (NorlaVio)
CREATE TABLE [Equipment] (
	[ID] int IDENTITY(1,1) NOT NULL PRIMARY KEY,
	[ParentID] int NULL,
	[PlantID] nvarchar(255) NULL,
	[SerialNum] nvarchar(255) NULL,
	[CustomerID] int NULL,
	[ClientID] int NULL,
	[Descrip] nvarchar(255) NULL,
	[Brand] nvarchar(255) NULL,
	[Model] nvarchar(255) NULL,
	[EquipStatus] int NULL,
	[EquipType] int NULL,
	[EquipCategory] int NULL,
	[EquipGroup] int NULL,
	[Capacity] int NULL,
	[ShiftProductionTarget] int NULL,
	[YearProductionTarget] int NULL,
	[ShiftHourTarget] decimal(18, 4) NULL,
	[YearHourTarget] decimal(18, 4) NULL,
	[Location] int NULL,
	[Department] int NULL,
	[EquipBookmark] bit NULL,
	[YearManufactured] nvarchar(255) NULL,
	[AcquireDate] datetime NULL,
	[DestroyDate] datetime NULL,
	[PurchaseValue] decimal(18, 4) NULL,
	[SaleValue] decimal(18, 4) NULL,
	[GLCode] nvarchar(255) NULL,
	[CostCentre] nvarchar(255) NULL,
	[SubAccount] nvarchar(255) NULL,
	[Active] bit NULL,
	[IncludeInReports] bit NULL,
	[IncludeInProjectAssets] bit NULL,
	[IsVehicle] bit NULL,
	[SupplierCode] int NULL,
	[SupplierInvoice] nvarchar(255) NULL,
	[SupplierInvDate] datetime NULL,
	[WarrantyDuration] int NULL,
	[WarrantyExpireDate] datetime NULL,
	[WarrantyType] int NULL,
	[LastJobNum] nvarchar(255) NULL,
	[LastContact] datetime NULL,
	[NextContact] datetime NULL,
	[InspectionDate] datetime NULL,
	[CertificationDate] datetime NULL,
	[InsuranceDate] datetime NULL,
	[TestDate] datetime NULL,
	[PermitDate] datetime NULL,
	[ComplianceDate] datetime NULL,
	[ServiceDate] datetime NULL,
	[LastServiced] datetime NULL,
	[RegoDate] datetime NULL,
	[RegoNum] nvarchar(255) NULL,
	[Longtitude] nvarchar(255) NULL,
	[Latitude] nvarchar(255) NULL,
	[VIN] nvarchar(255) NULL,
	[EngineNum] nvarchar(255) NULL,
	[CurrentHours] decimal(18, 4) NULL,
	[CurrentKilometres] decimal(18, 4) NULL,
	[MaintIntervalMonth] int NULL,
	[MaintIntervalHours] int NULL,
	[MaintIntervalKilometres] int NULL,
	[LastServicedMonths] datetime NULL,
	[LastServicedHours] decimal(18, 4) NULL,
	[LastServicedKilometres] decimal(18, 4) NULL,
	[ChargeRate1] decimal(18, 4) NULL,
	[ChargeRate2] decimal(18, 4) NULL,
	[ChargeRate3] decimal(18, 4) NULL,
	[ChargeRate4] decimal(18, 4) NULL,
	[ChargeRate5] decimal(18, 4) NULL,
	[ChargeRate6] decimal(18, 4) NULL,
	[ChargeRate7] decimal(18, 4) NULL,
	[ChargeRate8] decimal(18, 4) NULL,
	[WeightGross] decimal(18, 4) NULL,
	[WeightTare] decimal(18, 4) NULL,
	[HeightMin] decimal(18, 4) NULL,
	[HeightMax] decimal(18, 4) NULL,
	[WidthMin] decimal(18, 4) NULL,
	[WidthMax] decimal(18, 4) NULL,
	[LengthMin] decimal(18, 4) NULL,
	[LengthMax] decimal(18, 4) NULL,
	[IssuedTo] int NULL,
	[TotalCosts] decimal(18, 4) NULL,
	[TotalSales] decimal(18, 4) NULL,
	[Address] nvarchar(255) NULL,
	[Suburb] nvarchar(255) NULL,
	[State] nvarchar(255) NULL,
	[PostCode] nvarchar(255) NULL,
	[InstallCheckList] bit NULL,
	[Notes] nvarchar(max) NULL,
	[Comments] nvarchar(max) NULL,
	[UpdateUser] nvarchar(255) NULL,
	[Updated] datetime NULL,
	[Photo] varbinary(max) NULL
)
GO

-- EquipmentCategory (NorlaVio)
CREATE TABLE [EquipmentCategory] (
	[ID] int IDENTITY(1,1) NOT NULL PRIMARY KEY,
	[Description] nvarchar(max) NULL,
	[EquipmentType] int NULL
)
GO

-- EquipmentChargeRates (NorlaVio)
CREATE TABLE [EquipmentChargeRates] (
	[ID] int IDENTITY(1,1) NOT NULL PRIMARY KEY,
	[ChargeName] nvarchar(255) NULL,
	[ChargingRate] decimal(18, 4) NULL
)
GO

-- EquipmentDowntimes (NorlaVio)
CREATE TABLE [EquipmentDowntimes] (
	[ID] int IDENTITY(1,1) NOT NULL PRIMARY KEY,
	[EquipmentID] int NULL,
	[EquipmentType] int NULL,
	[DowntimeReason] int NULL,
	[DowntimeDate] datetime NULL,
	[Shift] nvarchar(255) NULL
)
GO

-- EquipmentPhoto (NorlaVio)
CREATE TABLE [EquipmentPhoto] (
	[ID] int IDENTITY(1,1) NOT NULL PRIMARY KEY,
	[EquipmentID] int NULL,
	[Photo] varbinary(max) NULL
)
GO

-- EquipmentServiceStockItems (NorlaVio)
CREATE TABLE [EquipmentServiceStockItems] (
	[ID] int IDENTITY(1,1) NOT NULL PRIMARY KEY,
	[ServiceID] int NULL,
	[StockItemID] int NULL,
	[Qty] decimal(18, 4) NULL
)
GO

-- EquipmentServiceTemplateStockItems (NorlaVio)
CREATE TABLE [EquipmentServiceTemplateStockItems] (
	[ID] int IDENTITY(1,1) NOT NULL PRIMARY KEY,
	[ServiceTemplateID] int NULL,
	[StockItemID] int NULL,
	[Qty] decimal(18, 4) NULL
)
GO

-- EquipmentServiceTemplates (NorlaVio)
CREATE TABLE [EquipmentServiceTemplates] (
	[ID] int IDENTITY(1,1) NOT NULL PRIMARY KEY,
	[ParentID] int NULL,
	[EquipID] int NULL,
	[EquipType] int NULL,
	[ServiceType] nvarchar(255) NULL,
	[ServiceName] nvarchar(255) NULL,
	[IntervalHours] int NULL,
	[IntervalKilometres] int NULL,
	[ServiceDetails] nvarchar(max) NULL,
	[PartsRequired] bit NULL
)
GO

-- EquipmentServices (NorlaVio)
CREATE TABLE [EquipmentServices] (
	[ID] int IDENTITY(1,1) NOT NULL PRIMARY KEY,
	[ParentID] int NULL,
	[EquipID] int NULL,
	[ServiceType] nvarchar(255) NULL,
	[ServiceName] nvarchar(255) NULL,
	[ServiceHours] int NULL,
	[ServiceKilometres] int NULL,
	[ServiceDetails] nvarchar(max) NULL,
	[PartsRequired] bit NULL,
	[JobID] int NULL,
	[PurchaseOrderID] int NULL,
	[ExpectedCost] decimal(18, 4) NULL,
	[ActualCost] decimal(18, 4) NULL
)
GO

-- EquipmentTypeCertifications (NorlaVio)
CREATE TABLE [EquipmentTypeCertifications] (
	[ID] int IDENTITY(1,1) NOT NULL PRIMARY KEY,
	[EquipTypeID] int NULL,
	[CertificationID] int NULL
)
GO

-- EquipmentTypes (NorlaVio)
CREATE TABLE [EquipmentTypes] (
	[ID] int IDENTITY(1,1) NOT NULL PRIMARY KEY,
	[Description] nvarchar(max) NULL,
	[Capacity] int NULL,
	[HourTarget] decimal(18, 4) NULL,
	[HourNotifFlag] int NULL,
	[KilometreNotifFlag] int NULL,
	[MonthNotifFlag] int NULL,
	[ServiceCycleDays] int NULL,
	[AutoRaiseNextJob] bit NULL
)
GO

-- Equipment_Prefs (NorlaVio)
CREATE TABLE [Equipment_Prefs] (
	[ID] int IDENTITY(1,1) NOT NULL PRIMARY KEY,
	[TradingAs] nvarchar(255) NULL,
	[LastPlantID] nvarchar(255) NULL,
	[PlantPrefix] nvarchar(255) NULL,
	[LastEquipContactDate] datetime NULL,
	[DaysNoContact] int NULL,
	[DaysNoPreStart] int NULL,
	[AutomaticUpdates] bit NULL,
	[RoundHours] bit NULL,
	[LocationSpecific] bit NULL,
	[SingleCustomer] bit NULL,
	[EnforceCertification] bit NULL,
	[EnforceServices] bit NULL,
	[UseMetrics] bit NULL,
	[ServiceBase] int NULL,
	[CRUDForm] int NULL,
	[DefaultServiceInterval] int NULL,
	[DefaultTab] nvarchar(255) NULL,
	[UpdateUser] nvarchar(255) NULL,
	[Updated] datetime NULL,
	[NewItemDays] int NULL DEFAULT 0,
	[AssignUserClient] bit NULL DEFAULT 0,
	[CTFromEq] bit NULL DEFAULT 0,
	[UseNotificationService] bit NULL DEFAULT 0
)
GO

-- ExplosiveTypes (NorlaVio)
CREATE TABLE [ExplosiveTypes] (
	[ID] int IDENTITY(1,1) NOT NULL PRIMARY KEY,
	[ExplosiveName] nvarchar(255) NULL
)
GO

-- FailureMode (NorlaVio)
CREATE TABLE [FailureMode] (
	[ID] int IDENTITY(1,1) NOT NULL PRIMARY KEY,
	[FailureCode] nvarchar(255) NULL,
	[Description] nvarchar(max) NULL
)
GO

-- FireEquipments (NorlaVio)
CREATE TABLE [FireEquipments] (
	[ID] int IDENTITY(1,1) NOT NULL PRIMARY KEY,
	[ParentID] int NULL,
	[FireType] nvarchar(255) NULL,
	[Location] nvarchar(255) NULL,
	[Size] nvarchar(255) NULL,
	[Rating] nvarchar(255) NULL,
	[LOC] bit NULL,
	[LastPressureTest] datetime NULL,
	[NextPressureTest] datetime NULL,
	[ServiceLevel] nvarchar(255) NULL,
	[Condition] nvarchar(255) NULL
)
GO

-- GLAccounts (NorlaVio)
CREATE TABLE [GLAccounts] (
	[ID] int IDENTITY(1,1) NOT NULL PRIMARY KEY,
	[GLCode] nvarchar(255) NULL,
	[GLDescrip] nvarchar(255) NULL,
	[Balance] decimal(18, 4) NULL
)
GO

-- Groups (NorlaVio)
CREATE TABLE [Groups] (
	[ID] int IDENTITY(1,1) NOT NULL PRIMARY KEY,
	[GroupDesc] nvarchar(255) NULL,
	[GroupColour] nvarchar(255) NULL,
	[TillID] int NULL
)
GO

-- HazardsNOHSC (NorlaVio)
CREATE TABLE [HazardsNOHSC] (
	[ID] int IDENTITY(1,1) NOT NULL PRIMARY KEY,
	[Description] nvarchar(max) NULL,
	[BackColor1] nvarchar(255) NULL,
	[BackColor2] nvarchar(255) NULL,
	[ForeColor] nvarchar(255) NULL,
	[Font] nvarchar(255) NULL,
	[FontStyle] nvarchar(255) NULL,
	[Symbol] varbinary(max) NULL
)
GO

-- Incident (NorlaVio)
CREATE TABLE [Incident] (
	[ID] int IDENTITY(1,1) NOT NULL PRIMARY KEY,
	[IncidentNum] nvarchar(255) NULL,
	[IncidentTitle] nvarchar(255) NULL,
	[IncidentType] int NULL,
	[IncidentDateTime] datetime NULL,
	[IncidentLocation] nvarchar(255) NULL,
	[IncidentStatus] int NULL,
	[IncidentCategory] int NULL,
	[PersonReportingIncident] int NULL,
	[Supervisor] int NULL,
	[IncidentReviewed] datetime NULL,
	[Shift] int NULL,
	[PersonID] int NULL,
	[ClientID] int NULL,
	[AssetID] int NULL,
	[DepartmentID] int NULL,
	[LocationID] int NULL,
	[CrewID] int NULL,
	[JobID] int NULL,
	[ProjectID] int NULL,
	[InjuryDescription] nvarchar(max) NULL,
	[InjuryResponse] int NULL,
	[InjuryNature] int NULL,
	[SiteExperience] nvarchar(255) NULL,
	[IndustryExperience] nvarchar(255) NULL,
	[ReportedTo] int NULL,
	[Witness] int NULL,
	[WitnessStatement] nvarchar(255) NULL,
	[OtherWitness] nvarchar(255) NULL,
	[OtherWitnessStatement] nvarchar(255) NULL,
	[DrugTest] bit NULL,
	[DrugTestResult] int NULL,
	[AlcoholTest] bit NULL,
	[AlcoholTestResult] int NULL,
	[InjuryType] int NULL,
	[BodyLocation] nvarchar(255) NULL,
	[AssetDamage] nvarchar(255) NULL,
	[DamageType] int NULL,
	[DamageResponse] int NULL,
	[IncidentComments] nvarchar(max) NULL,
	[FollowUpRequired] bit NULL,
	[ActionType] int NULL,
	[SafetyControlType] int NULL,
	[FollowUpDetails] nvarchar(max) NULL
)
GO

-- IncidentCategory (NorlaVio)
CREATE TABLE [IncidentCategory] (
	[ID] int IDENTITY(1,1) NOT NULL PRIMARY KEY,
	[Description] nvarchar(max) NULL,
	[IsActive] bit NULL
)
GO

-- IncidentStatus (NorlaVio)
CREATE TABLE [IncidentStatus] (
	[ID] int IDENTITY(1,1) NOT NULL PRIMARY KEY,
	[TypeCode] nvarchar(255) NULL,
	[Description] nvarchar(max) NULL,
	[IsActive] bit NULL
)
GO

-- IncidentType (NorlaVio)
CREATE TABLE [IncidentType] (
	[ID] int IDENTITY(1,1) NOT NULL PRIMARY KEY,
	[Description] nvarchar(max) NULL,
	[IsActive] bit NULL
)
GO

-- InjuryBodyPart (NorlaVio)
CREATE TABLE [InjuryBodyPart] (
	[ID] int IDENTITY(1,1) NOT NULL PRIMARY KEY,
	[Description] nvarchar(max) NULL,
	[IsActive] bit NULL
)
GO

-- InjuryResponse (NorlaVio)
CREATE TABLE [InjuryResponse] (
	[ID] int IDENTITY(1,1) NOT NULL PRIMARY KEY,
	[Description] nvarchar(max) NULL,
	[IsActive] bit NULL
)
GO

-- InjuryType (NorlaVio)
CREATE TABLE [InjuryType] (
	[ID] int IDENTITY(1,1) NOT NULL PRIMARY KEY,
	[Description] nvarchar(max) NULL,
	[IsActive] bit NULL
)
GO

-- InvoiceHeaders (NorlaVio)
CREATE TABLE [InvoiceHeaders] (
	[ID] int IDENTITY(1,1) NOT NULL PRIMARY KEY,
	[InvoiceNum] nvarchar(255) NULL,
	[CreditNote] bit NULL,
	[InvDate] datetime NULL,
	[InvClient] int NULL,
	[OrderNum] nvarchar(255) NULL,
	[QuoteNum] nvarchar(255) NULL,
	[MasterJobNum] int NULL,
	[ProjectID] int NULL,
	[InvTotal] decimal(18, 4) NULL,
	[InvStatus] int NULL,
	[Paid] bit NULL,
	[BalanceOwing] decimal(18, 4) NULL,
	[RaisedBy] nvarchar(255) NULL,
	[UpdateUser] nvarchar(255) NULL,
	[Updated] datetime NULL
)
GO

-- InvoiceItems (NorlaVio)
CREATE TABLE [InvoiceItems] (
	[ID] int IDENTITY(1,1) NOT NULL PRIMARY KEY,
	[InvoiceID] int NULL,
	[StockCode] int NULL,
	[Qty] decimal(18, 4) NULL,
	[Descrip] nvarchar(255) NULL,
	[Rate] decimal(18, 4) NULL,
	[ItemAmount] decimal(18, 4) NULL,
	[GST] bit NULL,
	[GLCode] int NULL
)
GO

-- InvoiceStatus (NorlaVio)
CREATE TABLE [InvoiceStatus] (
	[ID] int IDENTITY(1,1) NOT NULL PRIMARY KEY,
	[StatusCode] nvarchar(255) NULL,
	[StatusDescription] nvarchar(max) NULL
)
GO

-- Invoice_Prefs (NorlaVio)
CREATE TABLE [Invoice_Prefs] (
	[ID] int IDENTITY(1,1) NOT NULL PRIMARY KEY,
	[TradingAs] nvarchar(255) NULL,
	[LastInvoiceNum] int NULL,
	[InvoiceLimit] decimal(18, 4) NULL,
	[DefaultInvNote] nvarchar(255) NULL,
	[LastInvoiceDate] datetime NULL,
	[DefaultGLAccount] int NULL,
	[Tax] bit NULL,
	[TaxRate] decimal(18, 4) NULL,
	[ExportedAsPaid] bit NULL,
	[InvoiceDisclaimer] nvarchar(255) NULL,
	[ReceiptMessage] nvarchar(max) NULL,
	[EnforceCreditHold] bit NULL,
	[AllowOpenCreditOverride] bit NULL DEFAULT 0,
	[CancelCreditHold] bit NULL DEFAULT 0
)
GO

-- JalnoLor_Sys (NorlaVio)
CREATE TABLE [JalnoLor_Sys] (
	[ID] int IDENTITY(1,1) NOT NULL PRIMARY KEY,
	[AIFormPath] nvarchar(255) NULL,
	[AIDataPath] nvarchar(255) NULL,
	[AIFormName] nvarchar(255) NULL,
	[DefaultFieldEmail] nvarchar(255) NULL,
	[DefaultHQEmail] nvarchar(255) NULL,
	[IncludeJobHistory] bit NULL,
	[StockLookup1] int NULL,
	[StockLookup2] int NULL,
	[StockLookup3] int NULL,
	[StockLookup4] int NULL
)
GO

-- JobCategory (NorlaVio)
CREATE TABLE [JobCategory] (
	[ID] int IDENTITY(1,1) NOT NULL PRIMARY KEY,
	[Description] nvarchar(max) NULL,
	[JobType] int NULL
)
GO

-- JobCauses (NorlaVio)
CREATE TABLE [JobCauses] (
	[ID] int IDENTITY(1,1) NOT NULL PRIMARY KEY,
	[CauseCode] nvarchar(255) NULL,
	[Description] nvarchar(max) NULL
)
GO

-- JobHistory (NorlaVio)
CREATE TABLE [JobHistory] (
	[ID] int IDENTITY(1,1) NOT NULL PRIMARY KEY,
	[JobID] int NULL,
	[CustomerID] int NULL,
	[EquipmentID] int NULL,
	[EmpID] int NULL,
	[ContactWhen] datetime NULL,
	[NewStatus] int NULL,
	[Details] nvarchar(max) NULL,
	[TimeStart] datetime NULL,
	[TimeEnd] datetime NULL
)
GO

-- JobPhotos (NorlaVio)
CREATE TABLE [JobPhotos] (
	[ID] int IDENTITY(1,1) NOT NULL PRIMARY KEY,
	[JobID] int NULL,
	[Photo] varbinary(max) NULL
)
GO

-- JobResponses (NorlaVio)
CREATE TABLE [JobResponses] (
	[ID] int IDENTITY(1,1) NOT NULL PRIMARY KEY,
	[ResponseName] nvarchar(255) NULL,
	[ResponseDuration] decimal(18, 4) NULL,
	[ResponseTag] nvarchar(255) NULL
)
GO

-- JobSources (NorlaVio)
CREATE TABLE [JobSources] (
	[ID] int IDENTITY(1,1) NOT NULL PRIMARY KEY,
	[Description] nvarchar(max) NULL
)
GO

-- JobStatuses (NorlaVio)
CREATE TABLE [JobStatuses] (
	[ID] int NOT NULL PRIMARY KEY,
	[StatusCode] nvarchar(255) NULL,
	[JobStatus] nvarchar(255) NULL,
	[IsActive] bit NULL,
	[OpenJobsList] bit NULL,
	[EscalateTo] int NULL,
	[EscalateTime] int NULL,
	[BackColor1] nvarchar(255) NULL,
	[BackColor2] nvarchar(255) NULL,
	[ForeColor] nvarchar(255) NULL,
	[Font] nvarchar(255) NULL,
	[FontStyle] nvarchar(255) NULL
)
GO

-- JobTypes (NorlaVio)
CREATE TABLE [JobTypes] (
	[ID] int IDENTITY(1,1) NOT NULL PRIMARY KEY,
	[TypeCode] nvarchar(255) NULL,
	[Description] nvarchar(max) NULL,
	[IsActive] bit NULL,
	[Timed] bit NULL,
	[Rate] decimal(18, 4) NULL,
	[GLAccount] nvarchar(255) NULL,
	[AIForm1] nvarchar(255) NULL,
	[AIForm2] nvarchar(255) NULL,
	[AverageDuration] decimal(18, 4) NULL,
	[FillAIFormWithInspectionIssues] bit NULL,
	[AutoRaiseNewJob] bit NULL,
	[SWMSRequired] bit NULL
)
GO

-- Job_Prefs (NorlaVio)
CREATE TABLE [Job_Prefs] (
	[ID] int IDENTITY(1,1) NOT NULL PRIMARY KEY,
	[TradingAs] nvarchar(255) NULL,
	[LastJobNum] nvarchar(255) NULL,
	[LastJobDate] datetime NULL,
	[JobPrefix] nvarchar(255) NULL,
	[AutoJobNum] bit NULL,
	[JobIsTask] bit NULL,
	[RoundHours] bit NULL,
	[DefaultRate] decimal(18, 4) NULL,
	[BillingInterval] int NULL,
	[AutoEscalate] bit NULL,
	[EscalateRate] decimal(18, 4) NULL,
	[TATTarget] decimal(18, 4) NULL,
	[FTFTarget] decimal(18, 4) NULL,
	[RRUWTarget] decimal(18, 4) NULL,
	[AutoEmail] bit NULL,
	[EveryChange] bit NULL,
	[ClientNotif] bit NULL,
	[CustNotif] bit NULL,
	[SuperNotif] bit NULL,
	[TechNotif] bit NULL,
	[OrderLimit] decimal(18, 4) NULL,
	[DefaultOrderNote] nvarchar(255) NULL,
	[GoodsTime] int NULL,
	[JobConditions] nvarchar(max) NULL,
	[JobForm] int NULL,
	[TaskUpdatesJob] bit NULL,
	[UpdateUser] nvarchar(255) NULL,
	[Updated] datetime NULL,
	[UnifyInspectionJobs] bit NULL,
	[NewJobStatus] int NULL,
	[EnforcePartsPOs] bit NULL,
	[CheckPartStocks] bit NULL,
	[DefaultTab] nvarchar(255) NULL,
	[FillAddressPriority] int NULL,
	[UseSWMS] bit NULL,
	[ShowAllPartsOrdering] bit NULL DEFAULT 0,
	[ShowThresholdOnly] bit NULL DEFAULT 0
)
GO

-- Jobs (NorlaVio)
CREATE TABLE [Jobs] (
	[ID] int IDENTITY(1,1) NOT NULL PRIMARY KEY,
	[JobNum] nvarchar(255) NULL,
	[ParentJob] int NULL,
	[QuoteNum] nvarchar(255) NULL,
	[CustomerID] int NULL,
	[CustJobNum] nvarchar(255) NULL,
	[CustContactID] int NULL,
	[ClientID] int NULL,
	[ClientJobNum] nvarchar(255) NULL,
	[ClientContactID] int NULL,
	[SerialNum] int NULL,
	[Descrip] nvarchar(255) NULL,
	[JobType] int NULL,
	[JobCategory] int NULL,
	[JobStatus] int NULL,
	[Response] int NULL,
	[FailureMode] int NULL,
	[Cause] int NULL,
	[Location] int NULL,
	[Department] int NULL,
	[SiteAddress] nvarchar(255) NULL,
	[SiteContact] nvarchar(255) NULL,
	[JobIn] datetime NULL,
	[EquipmentIn] datetime NULL,
	[Quoted] datetime NULL,
	[CustApproved] datetime NULL,
	[DueDate] datetime NULL,
	[Repaired] datetime NULL,
	[CustNotified] datetime NULL,
	[ClientNotified] datetime NULL,
	[PickedUp] datetime NULL,
	[InvoiceRaised] datetime NULL,
	[JobCompleted] datetime NULL,
	[TakenBy] int NULL,
	[RequestedBy] int NULL,
	[AllocatedTo] int NULL,
	[Tech2] int NULL,
	[Supervisor] int NULL,
	[Charge] int NULL,
	[SLAJob] bit NULL,
	[SchedMaintJob] bit NULL,
	[FTF] bit NULL,
	[JobBookmark] bit NULL,
	[CustomerSatisfaction] int NULL,
	[JobNotes] nvarchar(max) NULL,
	[JobComments] nvarchar(max) NULL,
	[SafetyNotes] nvarchar(max) NULL,
	[UpdateUser] nvarchar(255) NULL,
	[Updated] datetime NULL,
	[Longtitude] nvarchar(255) NULL,
	[Latitude] nvarchar(255) NULL
)
GO

-- KeyRegisters (NorlaVio)
CREATE TABLE [KeyRegisters] (
	[ID] int IDENTITY(1,1) NOT NULL PRIMARY KEY,
	[KeyNum] nvarchar(255) NULL,
	[Area] nvarchar(255) NULL,
	[LockNum] nvarchar(255) NULL,
	[Building] nvarchar(255) NULL,
	[Brand] nvarchar(255) NULL,
	[IssuedTo] nvarchar(255) NULL,
	[IssueDate] datetime NULL,
	[ReturnDate] datetime NULL
)
GO

-- Layouts (NorlaVio)
CREATE TABLE [Layouts] (
	[ID] int IDENTITY(1,1) NOT NULL PRIMARY KEY,
	[FileName] nvarchar(255) NULL,
	[LayoutName] nvarchar(255) NULL,
	[XMLFile] nvarchar(255) NULL,
	[EmpID] int NULL,
	[LayoutType] nvarchar(255) NULL,
	[FormWidth] int NULL,
	[FormHeight] int NULL,
	[FormX] int NULL,
	[FormY] int NULL,
	[AllRecords] bit NULL,
	[Refresh] bit NULL
)
GO

-- Licenses (NorlaVio)
CREATE TABLE [Licenses] (
	[ID] int IDENTITY(1,1) NOT NULL PRIMARY KEY,
	[EmpID] int NULL,
	[LicenseType] int NULL,
	[EquipmentTypeID] int NULL,
	[LicenseDetails] nvarchar(max) NULL,
	[AcquiredDate] datetime NULL,
	[RenewalDate] datetime NULL,
	[AuthorisedBy] int NULL,
	[DocID] int NULL
)
GO

-- Locations (NorlaVio)
CREATE TABLE [Locations] (
	[ID] int IDENTITY(1,1) NOT NULL PRIMARY KEY,
	[Name] nvarchar(255) NULL,
	[LocationCode] nvarchar(255) NULL,
	[FuelLocation] bit NULL
)
GO

-- MSDSRegister (NorlaVio)
CREATE TABLE [MSDSRegister] (
	[ID] int IDENTITY(1,1) NOT NULL PRIMARY KEY,
	[StockID] int NULL,
	[SupplierID] int NULL,
	[IssueDate] datetime NULL,
	[EmergencyPhone] nvarchar(255) NULL,
	[NOHSCClass] int NULL,
	[Approved] nvarchar(255) NULL,
	[ApprovalDate] datetime NULL,
	[MSDSDocs] int NULL
)
GO

-- Map_Prefs (NorlaVio)
CREATE TABLE [Map_Prefs] (
	[ID] int IDENTITY(1,1) NOT NULL PRIMARY KEY,
	[AutoCalcGeo] bit NULL,
	[UseAssetAddress] bit NULL,
	[UseCustomerAddress] bit NULL,
	[MapZoomLevel] int NULL,
	[MapProvider] int NULL,
	[MapCentreLocation] nvarchar(255) NULL,
	[MapMarkerImage] nvarchar(255) NULL
)
GO

-- MarketTypes (NorlaVio)
CREATE TABLE [MarketTypes] (
	[ID] int IDENTITY(1,1) NOT NULL PRIMARY KEY,
	[Description] nvarchar(max) NULL
)
GO

-- NorlaVio_Prefs (NorlaVio)
CREATE TABLE [NorlaVio_Prefs] (
	[ID] int IDENTITY(1,1) NOT NULL PRIMARY KEY,
	[TradingAs] nvarchar(255) NULL,
	[AutoEdit] bit NULL,
	[AutoConfirm] bit NULL,
	[AutoEmail] bit NULL,
	[EnforceQA] bit NULL,
	[SimpleJob] bit NULL,
	[AppLaunch] bit NULL,
	[ShowTips] bit NULL,
	[StartJobs] bit NULL,
	[StartDiary] bit NULL,
	[SaveLayouts] bit NULL,
	[UserLayouts] bit NULL,
	[GSTRate] decimal(18, 4) NULL,
	[ManagerRpt] bit NULL,
	[MgrRptFreq] int NULL,
	[DestFax] nvarchar(255) NULL,
	[DestEmail] nvarchar(255) NULL,
	[RptPath] nvarchar(255) NULL,
	[BackupPath] nvarchar(255) NULL,
	[MDFPath] nvarchar(255) NULL,
	[SQLExpress] bit NULL,
	[CloseAfterSaving] bit NULL DEFAULT 0
)
GO

-- NorlaVio_Sys (NorlaVio)
CREATE TABLE [NorlaVio_Sys] (
	[ID] int IDENTITY(1,1) NOT NULL PRIMARY KEY,
	[SystemName] nvarchar(255) NULL,
	[Company] nvarchar(255) NULL,
	[TradingAs] nvarchar(255) NULL,
	[ABN] nvarchar(255) NULL,
	[CustomerName] nvarchar(255) NULL,
	[Address1] nvarchar(255) NULL,
	[Address2] nvarchar(255) NULL,
	[Suburb] nvarchar(255) NULL,
	[State] nvarchar(255) NULL,
	[PostCode] nvarchar(255) NULL,
	[WorkPhone] nvarchar(255) NULL,
	[Fax] nvarchar(255) NULL,
	[Email] nvarchar(255) NULL,
	[RegoNum] nvarchar(255) NULL,
	[KeyCode] nvarchar(255) NULL,
	[Version] nvarchar(255) NULL,
	[DemoDate] datetime NULL,
	[UpdateURL] nvarchar(255) NULL,
	[ClientLogo] varbinary(max) NULL,
	[CurrentLogins] int NULL
)
GO

-- Notifications (NorlaVio)
CREATE TABLE [Notifications] (
	[ID] int IDENTITY(1,1) NOT NULL PRIMARY KEY,
	[NotificationType] nvarchar(255) NULL,
	[NotificationReference] nvarchar(255) NULL,
	[NotificationTo] nvarchar(255) NULL,
	[NotificationAddress] nvarchar(255) NULL,
	[NotificationDateTime] datetime NULL,
	[Message] nvarchar(max) NULL,
	[NotificationResponse] nvarchar(255) NULL
)
GO

-- OperatingHours (NorlaVio)
CREATE TABLE [OperatingHours] (
	[ID] int IDENTITY(1,1) NOT NULL PRIMARY KEY,
	[DocketNumber] int NULL,
	[DocketDate] datetime NULL,
	[Department] int NULL,
	[EquipmentID] int NULL,
	[Operator] int NULL,
	[EquipmentType] int NULL,
	[Shift] int NULL,
	[Crew] int NULL,
	[Employer] int NULL,
	[StartHours] decimal(18, 4) NULL,
	[FinishHours] decimal(18, 4) NULL,
	[MachineStartHours] decimal(18, 4) NULL,
	[MachineFinishHours] decimal(18, 4) NULL,
	[Location] int NULL,
	[Pad] int NULL,
	[Source] int NULL,
	[Destination] int NULL,
	[Stockpile] int NULL,
	[LoadTonnes] decimal(18, 4) NULL,
	[LoadHours] decimal(18, 4) NULL,
	[Material] int NULL,
	[Loads] int NULL,
	[CostCode] int NULL,
	[TruckNumber] int NULL,
	[TonnesPosted] bit NULL,
	[MachineHoursPosted] bit NULL,
	[HoursPosted] bit NULL,
	[Details] nvarchar(max) NULL,
	[Hazards] nvarchar(255) NULL,
	[Comments] nvarchar(max) NULL
)
GO

-- OperatingHoursHeaders (NorlaVio)
CREATE TABLE [OperatingHoursHeaders] (
	[ID] int IDENTITY(1,1) NOT NULL PRIMARY KEY,
	[DocketNumber] int NULL,
	[DocketDate] datetime NULL,
	[Department] int NULL,
	[EquipmentID] int NULL,
	[Operator] int NULL,
	[EquipmentType] int NULL,
	[Shift] int NULL,
	[Crew] int NULL,
	[Employer] int NULL,
	[Comments] nvarchar(max) NULL
)
GO

-- Operations_Prefs (NorlaVio)
CREATE TABLE [Operations_Prefs] (
	[ID] int IDENTITY(1,1) NOT NULL PRIMARY KEY,
	[Organisation] int NULL,
	[TradingAs] nvarchar(255) NULL,
	[LastTimesheetNum] nvarchar(255) NULL,
	[LastTimesheetDate] datetime NULL,
	[TimesheetPrefix] nvarchar(255) NULL,
	[AutoTimesheetNum] bit NULL,
	[AutoTimesheetEmail] bit NULL,
	[TimesheetEveryChange] bit NULL,
	[TimesheetClientNotif] bit NULL,
	[TimesheetCustNotif] bit NULL,
	[TimesheetSuperNotif] bit NULL,
	[TimesheetNotificationEmails] nvarchar(max) NULL,
	[TimesheetForm] int NULL,
	[ShiftHours] decimal(18, 4) NULL,
	[ShiftMaxHours] decimal(18, 4) NULL,
	[OrdinaryHours] decimal(18, 4) NULL,
	[OverTime1] decimal(18, 4) NULL,
	[OverTime2] decimal(18, 4) NULL,
	[OverTimePaid] int NULL,
	[LastPrestartNum] nvarchar(255) NULL,
	[LastPrestartDate] datetime NULL,
	[PrestartPrefix] nvarchar(255) NULL,
	[AutoPrestartNum] bit NULL,
	[AutoPrestartEmail] bit NULL,
	[PrestartEveryChange] bit NULL,
	[PrestartClientNotif] bit NULL,
	[PrestartCustNotif] bit NULL,
	[PrestartSuperNotif] bit NULL,
	[PrestartNotificationEmails] nvarchar(max) NULL,
	[PrestartForm] int NULL,
	[LastIncidentNum] nvarchar(255) NULL,
	[LastIncidentDate] datetime NULL,
	[IncidentPrefix] nvarchar(255) NULL,
	[AutoIncidentNum] bit NULL,
	[AutoIncidentEmail] bit NULL,
	[IncidentEveryChange] bit NULL,
	[IncidentClientNotif] bit NULL,
	[IncidentCustNotif] bit NULL,
	[IncidentSuperNotif] bit NULL,
	[IncidentNotificationEmails] nvarchar(max) NULL,
	[IncidentForm] int NULL,
	[DisplayATM] bit NULL,
	[DisplayInspections] bit NULL,
	[DisplayCertifications] bit NULL,
	[DisplayLicenses] bit NULL,
	[DisplayProjects] bit NULL,
	[DisplaySafety] bit NULL,
	[DisplayServices] bit NULL,
	[DisplaySOPs] bit NULL,
	[UpdateUser] int NULL,
	[Updated] datetime NULL,
	[EQPCheckServiceRequirements] bit NULL,
	[CertAlertsAddress] nvarchar(max) NULL DEFAULT ''
)
GO

-- Opportunity (NorlaVio)
CREATE TABLE [Opportunity] (
	[ID] int IDENTITY(1,1) NOT NULL PRIMARY KEY,
	[OpportunityType] nvarchar(255) NULL,
	[VisitDate] datetime NULL,
	[EmpID] int NULL,
	[ContactID] int NULL,
	[Notes] nvarchar(max) NULL,
	[FollowUpDate] datetime NULL,
	[CustomerID] int NULL,
	[JobID] int NULL,
	[EquipID] int NULL
)
GO

-- Organisation (NorlaVio)
CREATE TABLE [Organisation] (
	[ID] int IDENTITY(1,1) NOT NULL PRIMARY KEY,
	[OrganisationName] nvarchar(255) NULL,
	[TradingName] nvarchar(255) NULL,
	[ABN] nvarchar(255) NULL,
	[Contact] nvarchar(255) NULL,
	[ContactEmail] nvarchar(255) NULL,
	[UserName] nvarchar(255) NULL,
	[Password] nvarchar(255) NULL,
	[Address] nvarchar(255) NULL,
	[Suburb] nvarchar(255) NULL,
	[State] nvarchar(255) NULL,
	[PostCode] nvarchar(255) NULL,
	[Phone] nvarchar(255) NULL,
	[Email] nvarchar(255) NULL,
	[StartDate] datetime NULL,
	[ExpiryDate] datetime NULL,
	[RegoCode] nvarchar(255) NULL,
	[UnlockCode] nvarchar(255) NULL,
	[UserLimit] int NULL,
	[UpdateUser] int NULL,
	[Updated] datetime NULL
)
GO

-- Parts (NorlaVio)
CREATE TABLE [Parts] (
	[ID] int IDENTITY(1,1) NOT NULL PRIMARY KEY,
	[PartParent] int NULL,
	[JobID] int NULL,
	[TaskID] int NULL,
	[GLCostCode] int NULL,
	[BuyPrice] decimal(18, 4) NULL,
	[GLSaleCode] int NULL,
	[OrderNum] nvarchar(255) NULL,
	[Qty] decimal(18, 4) NULL,
	[StockItemID] int NULL,
	[StockSerialID] int NULL,
	[CourierIn] int NULL,
	[InConsignmentNote] nvarchar(255) NULL,
	[DateOut] datetime NULL,
	[CourierOut] int NULL,
	[OutConsignmentNote] nvarchar(255) NULL,
	[LocationID] int NULL,
	[LocationCode] nvarchar(255) NULL,
	[VehicleID] int NULL,
	[Descrip] nvarchar(255) NULL,
	[PartCode] nvarchar(255) NULL,
	[DateOrdered] datetime NULL,
	[DateReceived] datetime NULL,
	[SellPrice] decimal(18, 4) NULL,
	[StockLevel] decimal(18, 4) NULL,
	[SerialNum] nvarchar(255) NULL
)
GO

-- PayType (NorlaVio)
CREATE TABLE [PayType] (
	[ID] int IDENTITY(1,1) NOT NULL PRIMARY KEY,
	[Description] nvarchar(max) NULL,
	[Deposit] bit NULL
)
GO

-- PhoneCalls (NorlaVio)
CREATE TABLE [PhoneCalls] (
	[ID] int IDENTITY(1,1) NOT NULL PRIMARY KEY,
	[CallDate] datetime NULL,
	[CallIn] bit NULL,
	[CallParty] nvarchar(255) NULL,
	[PhoneNumber] nvarchar(255) NULL,
	[TakenBy] int NULL,
	[ReferredTo] int NULL,
	[Duration] int NULL,
	[CallPriority] int NULL,
	[CallStatus] int NULL,
	[CallNotes] nvarchar(max) NULL,
	[JobID] int NULL,
	[ProjectID] int NULL,
	[CustomerID] int NULL
)
GO

-- PhonePriority (NorlaVio)
CREATE TABLE [PhonePriority] (
	[ID] int IDENTITY(1,1) NOT NULL PRIMARY KEY,
	[StatusCode] nvarchar(255) NULL,
	[Description] nvarchar(max) NULL
)
GO

-- PhoneStatus (NorlaVio)
CREATE TABLE [PhoneStatus] (
	[ID] int IDENTITY(1,1) NOT NULL PRIMARY KEY,
	[StatusCode] nvarchar(255) NULL,
	[Description] nvarchar(max) NULL
)
GO

-- Phone_Prefs (NorlaVio)
CREATE TABLE [Phone_Prefs] (
	[ID] int IDENTITY(1,1) NOT NULL PRIMARY KEY,
	[AutoEmail] bit NULL,
	[EmailToCustomer] bit NULL,
	[EmailToReferred] bit NULL,
	[EnforceQA] bit NULL,
	[NotificationEmails] nvarchar(max) NULL
)
GO

-- PostCodes (NorlaVio)
CREATE TABLE [PostCodes] (
	[ID] int IDENTITY(1,1) NOT NULL PRIMARY KEY,
	[Pcode] nvarchar(255) NULL,
	[Locality] nvarchar(255) NULL,
	[State] nvarchar(255) NULL
)
GO

-- PreStartIssues (NorlaVio)
CREATE TABLE [PreStartIssues] (
	[ID] int IDENTITY(1,1) NOT NULL PRIMARY KEY,
	[Title] nvarchar(255) NULL,
	[Description] nvarchar(max) NULL,
	[Severity] nvarchar(255) NULL,
	[ReportForService] bit NULL,
	[Active] bit NULL,
	[AssetTypeID] int NULL,
	[JobTypeID] int NULL,
	[DocID] int NULL,
	[NonBoolean] bit NULL
)
GO

-- ProductSources (NorlaVio)
CREATE TABLE [ProductSources] (
	[ID] int IDENTITY(1,1) NOT NULL PRIMARY KEY,
	[CoalSource] nvarchar(255) NULL
)
GO

-- ProductTypes (NorlaVio)
CREATE TABLE [ProductTypes] (
	[ID] int IDENTITY(1,1) NOT NULL PRIMARY KEY,
	[CoalType] nvarchar(255) NULL,
	[TypeCode] nvarchar(255) NULL,
	[PrintOrder] int NULL,
	[DailyNewspaper] bit NULL
)
GO

-- Products (NorlaVio)
CREATE TABLE [Products] (
	[ID] int IDENTITY(1,1) NOT NULL PRIMARY KEY,
	[ProductDesc] nvarchar(255) NULL,
	[PrintDesc] nvarchar(255) NULL,
	[BarCode] nvarchar(255) NULL,
	[SupplierID] int NULL,
	[SupplierCode] nvarchar(255) NULL,
	[DeptID] int NULL,
	[GroupID] int NULL,
	[AreaID] int NULL,
	[CategoryID] int NULL,
	[Active] bit NULL,
	[TrackStock] bit NULL,
	[Extras] bit NULL,
	[RRPPrice] decimal(18, 4) NULL,
	[SellPrice] decimal(18, 4) NULL,
	[Price4] decimal(18, 4) NULL,
	[Price5] decimal(18, 4) NULL,
	[Price6] decimal(18, 4) NULL,
	[DiscountPrice] decimal(18, 4) NULL,
	[SpecialPrice] decimal(18, 4) NULL,
	[WebPrice] decimal(18, 4) NULL,
	[OnSpecial] bit NULL,
	[AverageSellprice] decimal(18, 4) NULL,
	[NoGST] bit NULL,
	[OnHandQty] decimal(18, 4) NULL,
	[OnOrderQty] decimal(18, 4) NULL,
	[ReOrderQty] decimal(18, 4) NULL,
	[ReOrderLevel] decimal(18, 4) NULL,
	[AutoReOrder] bit NULL,
	[ProductCost] decimal(18, 4) NULL,
	[LastCost] decimal(18, 4) NULL,
	[AverageCost] decimal(18, 4) NULL,
	[TotalPurchased] decimal(18, 4) NULL,
	[LastPurchased] datetime NULL,
	[LastSold] datetime NULL,
	[TotalSold] decimal(18, 4) NULL,
	[Comments] nvarchar(max) NULL,
	[ProductImage] varbinary(max) NULL,
	[SellUnit] int NULL,
	[BuyUnit] int NULL,
	[SellBuyUnits] decimal(18, 4) NULL,
	[LocationRow] int NULL,
	[LocationBin] int NULL,
	[LocationBay] nvarchar(255) NULL,
	[WineID] int NULL,
	[ExciseID] int NULL,
	[AutoAdjustPrice] bit NULL,
	[AdjustPercentage] decimal(18, 4) NULL,
	[NotSoldByWeight] bit NULL,
	[FullDesc] nvarchar(255) NULL,
	[CountDown] bit NULL,
	[CountDownNum] int NULL,
	[DisplayOnWeb] bit NULL,
	[WebID] int NULL,
	[UpdateToWeb] bit NULL,
	[TillID] int NULL,
	[Wholesaled] bit NULL,
	[LinkedProductID] int NULL,
	[LinkQty] decimal(18, 4) NULL
)
GO

-- ProjectBookings (NorlaVio)
CREATE TABLE [ProjectBookings] (
	[ScheduleID] int IDENTITY(1,1) NOT NULL PRIMARY KEY,
	[ResourceID] int NULL,
	[CustomerID] int NULL,
	[JobID] int NULL,
	[Label] int NULL,
	[StartTime] datetime NULL,
	[EndTime] datetime NULL,
	[Subject] nvarchar(255) NULL,
	[Description] nvarchar(max) NULL,
	[Status] int NULL,
	[Location] nvarchar(255) NULL,
	[AllDay] bit NULL,
	[EventType] int NULL,
	[RecurrenceInfo] nvarchar(255) NULL,
	[ReminderInfo] nvarchar(255) NULL,
	[Employee] nvarchar(255) NULL
)
GO

-- ProjectChargeRates (NorlaVio)
CREATE TABLE [ProjectChargeRates] (
	[ID] int IDENTITY(1,1) NOT NULL PRIMARY KEY,
	[ProjectID] int NULL,
	[RateName] nvarchar(255) NULL,
	[ChargeRate] decimal(18, 4) NULL,
	[ClientID] int NULL,
	[LinkedCharge] int NULL,
	[LinkedQty] int NULL,
	[ChargeGroup] int NULL,
	[CostCentre] int NULL
)
GO

-- ProjectEmployees (NorlaVio)
CREATE TABLE [ProjectEmployees] (
	[ID] int IDENTITY(1,1) NOT NULL PRIMARY KEY,
	[ProjectID] int NULL,
	[EmpID] int NULL
)
GO

-- ProjectEquipment (NorlaVio)
CREATE TABLE [ProjectEquipment] (
	[ID] int IDENTITY(1,1) NOT NULL PRIMARY KEY,
	[ProjectID] int NULL,
	[EquipID] int NULL
)
GO

-- ProjectFormulaes (NorlaVio)
CREATE TABLE [ProjectFormulaes] (
	[ID] int IDENTITY(1,1) NOT NULL PRIMARY KEY,
	[ProjectID] int NULL,
	[ActivityID] int NULL,
	[FormulaNum] int NULL,
	[Field1] nvarchar(255) NULL,
	[Operand] nvarchar(255) NULL,
	[Parameter] nvarchar(255) NULL,
	[Parent] int NULL,
	[Connector] nvarchar(255) NULL
)
GO

-- ProjectStatus (NorlaVio)
CREATE TABLE [ProjectStatus] (
	[ID] int NOT NULL PRIMARY KEY,
	[StatusCode] nvarchar(255) NULL,
	[Description] nvarchar(max) NULL,
	[IsActive] bit NULL,
	[OpenProjectsList] bit NULL,
	[BackColor1] nvarchar(255) NULL,
	[BackColor2] nvarchar(255) NULL,
	[ForeColor] nvarchar(255) NULL,
	[Font] nvarchar(255) NULL,
	[FontStyle] nvarchar(255) NULL
)
GO

-- ProjectType (NorlaVio)
CREATE TABLE [ProjectType] (
	[ID] int IDENTITY(1,1) NOT NULL PRIMARY KEY,
	[TypeCode] nvarchar(255) NULL,
	[Description] nvarchar(max) NULL,
	[IsActive] bit NULL,
	[Timed] bit NULL,
	[Rate] decimal(18, 4) NULL,
	[GLAccount] int NULL,
	[AIForm1] nvarchar(255) NULL,
	[AIForm2] nvarchar(255) NULL
)
GO

-- Project_Prefs (NorlaVio)
CREATE TABLE [Project_Prefs] (
	[ID] int IDENTITY(1,1) NOT NULL PRIMARY KEY,
	[TradingAs] nvarchar(255) NULL,
	[LastProjectNum] nvarchar(255) NULL,
	[LastProjectDate] datetime NULL,
	[ProjectPrefix] nvarchar(255) NULL,
	[AutoProjectNum] bit NULL,
	[AutoEmail] bit NULL,
	[EveryChange] bit NULL,
	[ClientNotif] bit NULL,
	[CustNotif] bit NULL,
	[SuperNotif] bit NULL,
	[NotificationEmails] nvarchar(max) NULL,
	[ProjectConditions] nvarchar(max) NULL,
	[ProjectForm] int NULL,
	[ComplexCalculations] bit NULL,
	[UseProjectStores] bit NULL,
	[UpdateUser] nvarchar(255) NULL,
	[Updated] datetime NULL,
	[GetAssetsFromProjectCharges] bit NULL
)
GO

-- Projects (NorlaVio)
CREATE TABLE [Projects] (
	[ID] int IDENTITY(1,1) NOT NULL PRIMARY KEY,
	[ProjectNum] nvarchar(255) NULL,
	[ProjectName] nvarchar(255) NULL,
	[OldProjectNum] nvarchar(255) NULL,
	[Status] int NULL,
	[DateRaised] datetime NULL,
	[Description] nvarchar(max) NULL,
	[TypeID] int NULL,
	[ClientID] int NULL,
	[ContactName] int NULL,
	[SiteID] int NULL,
	[PurchaseOrder] nvarchar(255) NULL,
	[POValue] decimal(18, 4) NULL,
	[PODate] datetime NULL,
	[Supervisor] int NULL,
	[TargetCompletion] datetime NULL,
	[FinishDate] datetime NULL,
	[LabourChargeRate] int NULL,
	[EquipChargeRate] int NULL,
	[StoreID] int NULL,
	[LabourTotal] decimal(18, 4) NULL,
	[EquipTotal] decimal(18, 4) NULL,
	[MaterialsTotal] decimal(18, 4) NULL,
	[AccommodationTotal] decimal(18, 4) NULL,
	[TravelTotal] decimal(18, 4) NULL,
	[Mealstotal] decimal(18, 4) NULL,
	[AllTotal] decimal(18, 4) NULL,
	[InkFieldEmail] nvarchar(255) NULL,
	[Comments] nvarchar(max) NULL,
	[GLCode] int NULL
)
GO

-- PurchaseOrderItems (NorlaVio)
CREATE TABLE [PurchaseOrderItems] (
	[ID] int IDENTITY(1,1) NOT NULL PRIMARY KEY,
	[PurchaseOrderID] int NULL,
	[OrderQty] decimal(18, 4) NULL,
	[ProductID] int NULL,
	[ProductDesc] nvarchar(255) NULL,
	[BarCode] nvarchar(255) NULL,
	[SupplierCode] nvarchar(255) NULL,
	[ItemCost] decimal(18, 4) NULL,
	[ItemTotal] decimal(18, 4) NULL,
	[NoGST] bit NULL,
	[BuyUnits] int NULL,
	[DeliveredQty] decimal(18, 4) NULL,
	[PurchaseOrders] int NULL,
	[GLCode] int NULL
)
GO

-- PurchaseOrders (NorlaVio)
CREATE TABLE [PurchaseOrders] (
	[ID] int IDENTITY(1,1) NOT NULL PRIMARY KEY,
	[PONumber] nvarchar(255) NULL,
	[OrderDate] datetime NULL,
	[OrderTotal] decimal(18, 4) NULL,
	[OrderGST] decimal(18, 4) NULL,
	[DeliveryDate] datetime NULL,
	[SupplierID] int NULL,
	[PaymentTerms] nvarchar(255) NULL,
	[FreightCost] decimal(18, 4) NULL,
	[FreightBy] int NULL,
	[POCompleted] bit NULL,
	[Printed] bit NULL,
	[ProjectID] int NULL,
	[JobID] int NULL,
	[EquipmentID] int NULL,
	[CustomerID] int NULL,
	[Approved] bit NULL,
	[ApprovedBy] int NULL
)
GO

-- Quote (NorlaVio)
CREATE TABLE [Quote] (
	[ID] int IDENTITY(1,1) NOT NULL PRIMARY KEY,
	[QuoteNum] nvarchar(255) NULL,
	[QuoteName] nvarchar(255) NULL,
	[CustomerID] int NULL,
	[RequestedBy] int NULL,
	[CreatedBy] int NULL,
	[Supervisor] int NULL,
	[QuoteStatus] int NULL,
	[QuoteDateTime] datetime NULL,
	[QuoteValue] decimal(18, 4) NULL,
	[Notes] nvarchar(max) NULL,
	[Comments] nvarchar(max) NULL,
	[AdminPercentage] decimal(18, 4) NULL,
	[Margin] decimal(18, 4) NULL,
	[MarginOnCOGSOnly] bit NULL
)
GO

-- QuoteItem (NorlaVio)
CREATE TABLE [QuoteItem] (
	[ID] int IDENTITY(1,1) NOT NULL PRIMARY KEY,
	[QuoteID] int NULL,
	[EmployeeID] int NULL,
	[StockItemID] int NULL,
	[Quantity] decimal(18, 4) NULL,
	[ItemCost] decimal(18, 4) NULL,
	[ItemPrice] decimal(18, 4) NULL,
	[DateToOrderBy] datetime NULL,
	[DateRequiredBy] datetime NULL,
	[ItemNotes] nvarchar(max) NULL
)
GO

-- QuoteStatus (NorlaVio)
CREATE TABLE [QuoteStatus] (
	[ID] int IDENTITY(1,1) NOT NULL PRIMARY KEY,
	[StatusCode] nvarchar(255) NULL,
	[Description] nvarchar(max) NULL,
	[IsActive] bit NULL,
	[OpenQuotesList] bit NULL,
	[BackColor1] nvarchar(255) NULL,
	[BackColor2] nvarchar(255) NULL,
	[ForeColor] nvarchar(255) NULL,
	[Font] nvarchar(255) NULL,
	[FontStyle] nvarchar(255) NULL
)
GO

-- Quote_Prefs (NorlaVio)
CREATE TABLE [Quote_Prefs] (
	[ID] int IDENTITY(1,1) NOT NULL PRIMARY KEY,
	[Organisation] int NULL,
	[LastQuoteNum] nvarchar(255) NULL,
	[LastQuoteDate] datetime NULL,
	[QuotePrefix] nvarchar(255) NULL,
	[AutoQuoteNum] bit NULL,
	[AutoQuoteEmail] bit NULL,
	[QuoteEveryChange] bit NULL,
	[QuoteCustNotif] bit NULL,
	[QuoteSuperNotif] bit NULL,
	[QuoteNotificationEmails] nvarchar(max) NULL,
	[QuoteForm] int NULL,
	[DefaultAdminPercentage] decimal(18, 4) NULL,
	[DefaultMarginPercentage] decimal(18, 4) NULL,
	[MarginOnCOGSOnly] bit NULL
)
GO

-- RailOperations (NorlaVio)
CREATE TABLE [RailOperations] (
	[ID] int IDENTITY(1,1) NOT NULL PRIMARY KEY,
	[RailDate] datetime NULL,
	[ConNote] nvarchar(255) NULL,
	[TimeArrived] datetime NULL,
	[TimeDeparted] datetime NULL,
	[TotalWagons] int NULL,
	[TotalTonnes] int NULL,
	[ProductType] int NULL,
	[Slot] int NULL,
	[PortStockpile] int NULL,
	[MinDelay] int NULL,
	[DelayReason] nvarchar(max) NULL
)
GO

-- Receipts (NorlaVio)
CREATE TABLE [Receipts] (
	[ID] int IDENTITY(1,1) NOT NULL PRIMARY KEY,
	[ReceiptNum] nvarchar(255) NULL,
	[ReceiptDate] datetime NULL,
	[InvoiceNum] nvarchar(255) NULL,
	[PaymentType] int NULL,
	[Banked] bit NULL,
	[UpdateUser] nvarchar(255) NULL,
	[Updated] datetime NULL
)
GO

-- ReturnApprovals (NorlaVio)
CREATE TABLE [ReturnApprovals] (
	[ID] int IDENTITY(1,1) NOT NULL PRIMARY KEY,
	[StockItemID] int NULL,
	[SerialID] int NULL,
	[RANum] nvarchar(255) NULL,
	[RADate] datetime NULL,
	[SupplierID] int NULL,
	[InvoiceID] int NULL,
	[Outcome] nvarchar(255) NULL,
	[Notes] nvarchar(max) NULL,
	[Comments] nvarchar(max) NULL
)
GO

-- RiskAssessment (NorlaVio)
CREATE TABLE [RiskAssessment] (
	[ID] int IDENTITY(1,1) NOT NULL PRIMARY KEY,
	[AssessmentDate] datetime NULL,
	[ProjectID] int NULL,
	[JobID] int NULL,
	[AssetID] int NULL,
	[AssessorID] int NULL,
	[LikelyRisk] int NULL,
	[ConsequenceRisk] int NULL,
	[RiskScore] decimal(18, 4) NULL
)
GO

-- Roles (NorlaVio)
CREATE TABLE [Roles] (
	[ID] int IDENTITY(1,1) NOT NULL PRIMARY KEY,
	[Description] nvarchar(max) NULL,
	[Permissions] int NULL
)
GO

-- Roster (NorlaVio)
CREATE TABLE [Roster] (
	[ID] int IDENTITY(1,1) NOT NULL PRIMARY KEY,
	[RosterName] nvarchar(255) NULL,
	[RosterDate] datetime NULL,
	[EmployeeID] int NULL,
	[ShiftID] int NULL,
	[CrewID] int NULL,
	[StartTime] datetime NULL,
	[EndTime] datetime NULL,
	[Label] int NULL,
	[Subject] nvarchar(255) NULL,
	[Description] nvarchar(max) NULL,
	[Status] int NULL,
	[Location] nvarchar(255) NULL,
	[AllDay] bit NULL,
	[EventType] int NULL,
	[RecurrenceInfo] nvarchar(255) NULL,
	[ReminderInfo] nvarchar(255) NULL
)
GO

-- RosterDays (NorlaVio)
CREATE TABLE [RosterDays] (
	[ID] int IDENTITY(1,1) NOT NULL PRIMARY KEY,
	[RosterTemplateID] int NULL,
	[DayNum] int NULL,
	[ShiftID] int NULL
)
GO

-- RosterTemplate (NorlaVio)
CREATE TABLE [RosterTemplate] (
	[ID] int IDENTITY(1,1) NOT NULL PRIMARY KEY,
	[RosterName] nvarchar(255) NULL,
	[Duration] int NULL
)
GO

-- RunningTotals (NorlaVio)
CREATE TABLE [RunningTotals] (
	[ID] int IDENTITY(1,1) NOT NULL PRIMARY KEY,
	[ActualYear] int NULL,
	[DateUpdated] datetime NULL,
	[Department] int NULL,
	[Activity] nvarchar(255) NULL,
	[OpeningBalance] decimal(18, 4) NULL,
	[MTD] decimal(18, 4) NULL,
	[YTD] decimal(18, 4) NULL,
	[January] decimal(18, 4) NULL,
	[February] decimal(18, 4) NULL,
	[March] decimal(18, 4) NULL,
	[April] decimal(18, 4) NULL,
	[May] decimal(18, 4) NULL,
	[June] decimal(18, 4) NULL,
	[July] decimal(18, 4) NULL,
	[August] decimal(18, 4) NULL,
	[September] decimal(18, 4) NULL,
	[October] decimal(18, 4) NULL,
	[November] decimal(18, 4) NULL,
	[December] decimal(18, 4) NULL
)
GO

-- SOPs (NorlaVio)
CREATE TABLE [SOPs] (
	[ID] int IDENTITY(1,1) NOT NULL PRIMARY KEY,
	[Title] nvarchar(255) NULL,
	[SOPNum] nvarchar(255) NULL,
	[PreRequisite] int NULL,
	[RenewalPeriod] int NULL,
	[ClientID] int NULL,
	[DocID] int NULL
)
GO

-- SWMS (NorlaVio)
CREATE TABLE [SWMS] (
	[ID] int IDENTITY(1,1) NOT NULL PRIMARY KEY,
	[JobID] int NULL,
	[TaskID] int NULL,
	[SOPID] int NULL,
	[DocID] int NULL,
	[Certifications] nvarchar(255) NULL,
	[Equipment] nvarchar(255) NULL,
	[ControlMeasures] nvarchar(255) NULL,
	[Comments] nvarchar(max) NULL
)
GO

-- SafetyControlHierarchy (NorlaVio)
CREATE TABLE [SafetyControlHierarchy] (
	[ID] int IDENTITY(1,1) NOT NULL PRIMARY KEY,
	[ControlCode] nvarchar(255) NULL,
	[Description] nvarchar(max) NULL
)
GO

-- Satisfactions (NorlaVio)
CREATE TABLE [Satisfactions] (
	[ID] int IDENTITY(1,1) NOT NULL PRIMARY KEY,
	[Description] nvarchar(max) NULL,
	[Points] int NULL
)
GO

-- ServiceStockItems (NorlaVio)
CREATE TABLE [ServiceStockItems] (
	[ID] int IDENTITY(1,1) NOT NULL PRIMARY KEY,
	[ServiceTemplateID] int NULL,
	[StockItemID] int NULL,
	[QtyRequired] decimal(18, 4) NULL
)
GO

-- Shifts (NorlaVio)
CREATE TABLE [Shifts] (
	[ID] int IDENTITY(1,1) NOT NULL PRIMARY KEY,
	[ShiftName] nvarchar(255) NULL,
	[ShiftStart] datetime NULL,
	[ShiftEnd] datetime NULL,
	[Active] bit NULL,
	[Display] bit NULL,
	[OnRoster] bit NULL,
	[BackColor1] nvarchar(255) NULL,
	[BackColor2] nvarchar(255) NULL,
	[ForeColor] nvarchar(255) NULL,
	[Font] nvarchar(255) NULL,
	[FontStyle] nvarchar(255) NULL
)
GO

-- Site (NorlaVio)
CREATE TABLE [Site] (
	[ID] int IDENTITY(1,1) NOT NULL PRIMARY KEY,
	[CustomerID] int NULL,
	[SiteNum] nvarchar(255) NULL,
	[Description] nvarchar(max) NULL
)
GO

-- StockControl_Prefs (NorlaVio)
CREATE TABLE [StockControl_Prefs] (
	[ID] int IDENTITY(1,1) NOT NULL PRIMARY KEY,
	[TradingAs] nvarchar(255) NULL,
	[PurchaseOrderLimit] decimal(18, 4) NULL,
	[PODefaultText] nvarchar(max) NULL,
	[LastPONum] nvarchar(255) NULL,
	[LastPODate] datetime NULL,
	[AutoPONum] bit NULL,
	[NotificationEmails] nvarchar(max) NULL,
	[MultiStockLocations] bit NULL
)
GO

-- StockItemType (NorlaVio)
CREATE TABLE [StockItemType] (
	[ID] int IDENTITY(1,1) NOT NULL PRIMARY KEY,
	[Description] nvarchar(max) NULL,
	[UsageType] int NOT NULL
)
GO

-- StockItems (NorlaVio)
CREATE TABLE [StockItems] (
	[ID] int IDENTITY(1,1) NOT NULL PRIMARY KEY,
	[ItemNum] int NULL,
	[ParentID] int NULL,
	[Description] nvarchar(max) NULL,
	[StockLocation] int NULL,
	[IsActive] bit NULL,
	[IncomeAccount] int NULL,
	[AssetAccount] int NULL,
	[COGSAccount] int NULL,
	[UOM] decimal(18, 4) NULL,
	[SupplierID] int NULL,
	[SupplierItemCode] nvarchar(255) NULL,
	[StockCode] nvarchar(255) NULL,
	[PrintDesc] nvarchar(255) NULL,
	[Brand] nvarchar(255) NULL,
	[Model] nvarchar(255) NULL,
	[Size] nvarchar(255) NULL,
	[TrackStock] bit NULL,
	[Tax] bit NULL,
	[Extras] bit NULL,
	[BarCode] nvarchar(255) NULL,
	[DeptID] int NULL,
	[GroupID] int NULL,
	[AreaID] int NULL,
	[CategoryID] int NULL,
	[TypeID] int NULL,
	[RRPPrice] decimal(18, 4) NULL,
	[SellPrice] decimal(18, 4) NULL,
	[Price4] decimal(18, 4) NULL,
	[Price5] decimal(18, 4) NULL,
	[Price6] decimal(18, 4) NULL,
	[DiscountPrice] decimal(18, 4) NULL,
	[SpecialPrice] decimal(18, 4) NULL,
	[WebPrice] decimal(18, 4) NULL,
	[OnSpecial] bit NULL,
	[AverageSellprice] decimal(18, 4) NULL,
	[OnHandQty] decimal(18, 4) NULL,
	[OnOrderQty] decimal(18, 4) NULL,
	[ReservedQty] decimal(18, 4) NULL,
	[ReOrderQty] decimal(18, 4) NULL,
	[ReOrderLevel] int NULL,
	[LeadTime] int NULL,
	[AutoReOrder] bit NULL,
	[ProductCost] decimal(18, 4) NULL,
	[LastCost] decimal(18, 4) NULL,
	[AverageCost] decimal(18, 4) NULL,
	[TotalPurchased] decimal(18, 4) NULL,
	[LastPurchased] datetime NULL,
	[LastSold] datetime NULL,
	[TotalSold] decimal(18, 4) NULL,
	[Comments] nvarchar(max) NULL,
	[ProductImage] varbinary(max) NULL,
	[SellUnit] int NULL,
	[BuyUnit] int NULL,
	[SellBuyUnits] decimal(18, 4) NULL,
	[LocationRow] int NULL,
	[LocationBin] int NULL,
	[LocationBay] nvarchar(255) NULL,
	[AutoAdjustPrice] bit NULL,
	[AdjustPercentage] decimal(18, 4) NULL,
	[SoldByWeight] bit NULL,
	[FullDesc] nvarchar(255) NULL,
	[CountDown] bit NULL,
	[CountDownNum] int NULL,
	[DisplayOnWeb] bit NULL,
	[WebID] int NULL,
	[UpdateToWeb] bit NULL,
	[LinkedProductID] int NULL,
	[LinkQty] decimal(18, 4) NULL,
	[AdjustPrice] decimal(18, 4) NULL,
	[ItemType] nvarchar(255) NULL,
	[AlternativeItem] int NULL,
	[UseByDate] datetime NULL
)
GO

-- StockLocation (NorlaVio)
CREATE TABLE [StockLocation] (
	[ID] int IDENTITY(1,1) NOT NULL PRIMARY KEY,
	[StockItemID] int NULL,
	[LocationID] int NULL,
	[Qty] decimal(18, 4) NULL
)
GO

-- StockSerials (NorlaVio)
CREATE TABLE [StockSerials] (
	[ID] int IDENTITY(1,1) NOT NULL PRIMARY KEY,
	[StockItemID] int NULL,
	[PurchaseOrderID] int NULL,
	[Condition] nvarchar(255) NULL,
	[AmountUsed] decimal(18, 4) NULL,
	[SerialNumber] nvarchar(255) NULL,
	[BatchNumber] nvarchar(255) NULL,
	[StockType] int NULL,
	[SupplierID] int NULL,
	[SupplierInvoiceID] int NULL,
	[ProjectID] int NULL,
	[LocationID] int NULL,
	[Notes] nvarchar(max) NULL
)
GO

-- StockTransfers (NorlaVio)
CREATE TABLE [StockTransfers] (
	[ID] int IDENTITY(1,1) NOT NULL PRIMARY KEY,
	[StockItemID] int NULL,
	[StockCode] nvarchar(255) NULL,
	[QtyTransferred] decimal(18, 4) NULL,
	[FromLocation] int NULL,
	[ToLocation] int NULL,
	[ActivityDate] datetime NULL,
	[EmpID] int NULL,
	[ActivityType] nvarchar(255) NULL
)
GO

-- StockpileAdjustments (NorlaVio)
CREATE TABLE [StockpileAdjustments] (
	[ID] int IDENTITY(1,1) NOT NULL PRIMARY KEY,
	[StockpileParent] int NULL,
	[Tonnes] int NULL,
	[DateAdjusted] datetime NULL,
	[AdjustmentReason] nvarchar(max) NULL
)
GO

-- StockpileType (NorlaVio)
CREATE TABLE [StockpileType] (
	[ID] int IDENTITY(1,1) NOT NULL PRIMARY KEY,
	[TypeName] nvarchar(255) NULL,
	[DailyReport] bit NULL
)
GO

-- Stockpiles (NorlaVio)
CREATE TABLE [Stockpiles] (
	[ID] int IDENTITY(1,1) NOT NULL PRIMARY KEY,
	[StockpileLocation] int NULL,
	[StockpileName] nvarchar(255) NULL,
	[StockpileType] int NULL,
	[OpeningBalance] int NULL,
	[Tonnes] int NULL,
	[DateAdjusted] datetime NULL,
	[PrintOrder] int NULL,
	[RunningTotalID] int NULL
)
GO

-- SupplierInvoiceItems (NorlaVio)
CREATE TABLE [SupplierInvoiceItems] (
	[ID] int IDENTITY(1,1) NOT NULL PRIMARY KEY,
	[InvoiceID] int NULL,
	[StockCode] int NULL,
	[QtyDelivered] decimal(18, 4) NULL,
	[StockItemID] int NULL,
	[ItemAmount] decimal(18, 4) NULL,
	[ItemTotal] decimal(18, 4) NULL,
	[GST] bit NULL,
	[GLCode] int NULL,
	[POItemID] int NULL
)
GO

-- SupplierInvoices (NorlaVio)
CREATE TABLE [SupplierInvoices] (
	[ID] int IDENTITY(1,1) NOT NULL PRIMARY KEY,
	[SupplierID] int NULL,
	[InvoiceNum] nvarchar(255) NULL,
	[InvoiceDate] datetime NULL,
	[PurchaseOrderID] int NULL,
	[InvoiceTotal] decimal(18, 4) NULL,
	[Comments] nvarchar(max) NULL,
	[Invoice] bit NULL,
	[DeliveryDocket] bit NULL,
	[Paid] bit NULL
)
GO

-- SupplierItems (NorlaVio)
CREATE TABLE [SupplierItems] (
	[ID] int IDENTITY(1,1) NOT NULL PRIMARY KEY,
	[SupplierID] int NULL,
	[StockItemID] int NULL,
	[SupplierStockCode] nvarchar(255) NULL
)
GO

-- SupplierType (NorlaVio)
CREATE TABLE [SupplierType] (
	[ID] int IDENTITY(1,1) NOT NULL PRIMARY KEY,
	[Description] nvarchar(max) NULL
)
GO

-- Suppliers (NorlaVio)
CREATE TABLE [Suppliers] (
	[ID] int IDENTITY(1,1) NOT NULL PRIMARY KEY,
	[SupplierCode] nvarchar(255) NULL,
	[ABN] nvarchar(255) NULL,
	[SupplierName] nvarchar(255) NULL,
	[Address1] nvarchar(255) NULL,
	[Address2] nvarchar(255) NULL,
	[Suburb] nvarchar(255) NULL,
	[PostCode] nvarchar(255) NULL,
	[State] nvarchar(255) NULL,
	[Phone] nvarchar(255) NULL,
	[Mobile] nvarchar(255) NULL,
	[Fax] nvarchar(255) NULL,
	[Email] nvarchar(255) NULL,
	[Skype] nvarchar(255) NULL,
	[Web] nvarchar(255) NULL,
	[ContactID] int NULL,
	[Terms] nvarchar(255) NULL,
	[BankBSB] nvarchar(255) NULL,
	[BankAccountNum] nvarchar(255) NULL,
	[Registered4GST] bit NULL,
	[SupplierTypeID] int NULL,
	[Active] bit NULL,
	[NumBeds] int NULL
)
GO

-- TaskStatuses (NorlaVio)
CREATE TABLE [TaskStatuses] (
	[ID] int IDENTITY(1,1) NOT NULL PRIMARY KEY,
	[StatusCode] nvarchar(255) NULL,
	[TaskStatus] nvarchar(255) NULL,
	[IsActive] bit NULL,
	[UpdateJobStatus] bit NULL
)
GO

-- TaskTypes (NorlaVio)
CREATE TABLE [TaskTypes] (
	[ID] int IDENTITY(1,1) NOT NULL PRIMARY KEY,
	[Description] nvarchar(max) NULL,
	[IsActive] bit NULL,
	[Timed] bit NULL,
	[Rate] decimal(18, 4) NULL,
	[GLAccount] nvarchar(255) NULL
)
GO

-- Tasks (NorlaVio)
CREATE TABLE [Tasks] (
	[ID] int IDENTITY(1,1) NOT NULL PRIMARY KEY,
	[JobID] int NULL,
	[ProjectID] int NULL,
	[TaskNum] int NULL,
	[JobNum] nvarchar(255) NULL,
	[ItemID] int NULL,
	[Details] nvarchar(max) NULL,
	[StartDateTime] datetime NULL,
	[EndDateTime] datetime NULL,
	[Duration] decimal(18, 4) NULL,
	[EmpID] int NULL,
	[TaskType] int NULL,
	[TaskStatus] int NULL,
	[EquipID] int NULL,
	[TaskContact] nvarchar(255) NULL,
	[PartsRequired] bit NULL,
	[PartsOrdered] datetime NULL,
	[PartsReceived] datetime NULL,
	[Charge] bit NULL,
	[GLAccount] int NULL,
	[Invoiced] bit NULL,
	[UpdateUser] int NULL,
	[Updated] datetime NULL
)
GO

-- TimeCards (NorlaVio)
CREATE TABLE [TimeCards] (
	[ID] int IDENTITY(1,1) NOT NULL PRIMARY KEY,
	[EmpID] int NULL,
	[EmpCode] nvarchar(255) NULL,
	[CardDate] datetime NULL,
	[GLCostCode] nvarchar(255) NULL,
	[ActivityCode] nvarchar(255) NULL,
	[Description] nvarchar(max) NULL,
	[CardTime] decimal(18, 4) NULL,
	[CostRate] decimal(18, 4) NULL,
	[ChargeRate] decimal(18, 4) NULL,
	[JobID] int NULL,
	[LocationID] int NULL,
	[HoursWorked] decimal(18, 4) NULL,
	[EquipmentID] int NULL,
	[MaterialID] int NULL,
	[MaterialQty] decimal(18, 4) NULL,
	[Exported] bit NULL
)
GO

-- TimeSheetActivity (NorlaVio)
CREATE TABLE [TimeSheetActivity] (
	[ID] int IDENTITY(1,1) NOT NULL PRIMARY KEY,
	[TimeSheetID] int NULL,
	[TimeStart] datetime NULL,
	[TimeEnd] datetime NULL,
	[ActivityID] int NULL,
	[ActivityDescription] nvarchar(max) NULL,
	[Site] int NULL,
	[EquipmentID] int NULL,
	[EmployeeID] int NULL,
	[CostCentre] int NULL,
	[ProjectID] int NULL,
	[JobID] int NULL,
	[Cost] decimal(18, 4) NULL,
	[DistanceStart] decimal(18, 4) NULL,
	[DistanceEnd] decimal(18, 4) NULL,
	[Material1Type] int NULL,
	[Material1Qty] decimal(18, 4) NULL,
	[Material2Type] int NULL,
	[Material2Qty] decimal(18, 4) NULL,
	[SerialType] int NULL,
	[SerialQty] decimal(18, 4) NULL,
	[SerialNum] nvarchar(255) NULL,
	[HoleDia] decimal(18, 4) NULL
)
GO

-- TimeSheets (NorlaVio)
CREATE TABLE [TimeSheets] (
	[ID] int IDENTITY(1,1) NOT NULL PRIMARY KEY,
	[TimeSheetNum] nvarchar(255) NULL,
	[EmployeeID] int NULL,
	[FormDate] datetime NULL,
	[JobID] int NULL,
	[JobLocation] nvarchar(255) NULL,
	[HoursWorked] decimal(18, 4) NULL,
	[EquipmentUsedID] int NULL,
	[Description] nvarchar(max) NULL,
	[MaterialID] int NULL,
	[MaterialQty] decimal(18, 4) NULL,
	[ProjectID] int NULL,
	[UnitOfMeasure] nvarchar(255) NULL,
	[LinkToEquipHistory] bit NULL,
	[Exported] bit NULL,
	[GPSLong] nvarchar(255) NULL,
	[GPSLat] nvarchar(255) NULL,
	[SiteID] int NULL,
	[ShiftID] int NULL,
	[SupervisorID] int NULL,
	[EmpCode] nvarchar(255) NULL,
	[CardTime] decimal(18, 4) NULL,
	[GLCostCode] nvarchar(255) NULL,
	[ActivityCode] nvarchar(255) NULL,
	[CostRate] decimal(18, 4) NULL,
	[ChargeRate] decimal(18, 4) NULL,
	[Comments] nvarchar(max) NULL,
	[Cost] decimal(18, 4) NULL
)
GO

-- ToDoList (NorlaVio)
CREATE TABLE [ToDoList] (
	[ID] int IDENTITY(1,1) NOT NULL PRIMARY KEY,
	[ItemName] nvarchar(255) NULL,
	[DueDate] datetime NULL,
	[PromptDate] datetime NULL,
	[Description] nvarchar(max) NULL,
	[StatusID] int NULL,
	[Active] bit NULL,
	[Priority] nvarchar(255) NULL,
	[AssetID] int NULL,
	[CustomerID] int NULL,
	[DocID] int NULL,
	[EmpID] int NULL,
	[ProjectID] int NULL,
	[JobID] int NULL,
	[StockID] int NULL
)
GO

-- Training (NorlaVio)
CREATE TABLE [Training] (
	[ID] int IDENTITY(1,1) NOT NULL PRIMARY KEY,
	[SOPID] int NULL,
	[EmpID] int NULL,
	[DateCommenced] datetime NULL,
	[DateCompleted] datetime NULL,
	[RenewalDate] datetime NULL,
	[TrainingCode] nvarchar(255) NULL,
	[TrainingLevel] nvarchar(255) NULL,
	[AssessmentIssued] datetime NULL,
	[Assessor] nvarchar(255) NULL,
	[Notes] nvarchar(max) NULL,
	[DocID] int NULL,
	[Competent] bit NULL,
	[Authorised] bit NULL,
	[AuthorisedBy] nvarchar(255) NULL
)
GO

-- TransactionTypes (NorlaVio)
CREATE TABLE [TransactionTypes] (
	[ID] int IDENTITY(1,1) NOT NULL PRIMARY KEY,
	[TransactionTypeGroup] nvarchar(255) NULL,
	[TransactionTypeDescrip] nvarchar(255) NULL
)
GO

-- UOMs (NorlaVio)
CREATE TABLE [UOMs] (
	[ID] int IDENTITY(1,1) NOT NULL PRIMARY KEY,
	[UOMCode] nvarchar(255) NULL,
	[UOMDescrip] nvarchar(255) NULL
)
GO

-- Units (NorlaVio)
CREATE TABLE [Units] (
	[ID] int IDENTITY(1,1) NOT NULL PRIMARY KEY,
	[UnitDesc] nvarchar(255) NULL,
	[UnitValue] decimal(18, 4) NULL,
	[ReferUnit] int NULL,
	[ReferValue] decimal(18, 4) NULL,
	[IsDefault] bit NULL
)
GO

-- VehicleTransactions (NorlaVio)
CREATE TABLE [VehicleTransactions] (
	[ID] int IDENTITY(1,1) NOT NULL PRIMARY KEY,
	[VehicleID] int NULL,
	[TransDate] datetime NULL,
	[TransType] int NULL,
	[GLCode] int NULL,
	[TransTotal] decimal(18, 4) NULL,
	[KeyID] int NULL,
	[LocationID] int NULL,
	[EmpID] int NULL,
	[BowserReading] decimal(18, 4) NULL,
	[Litres] decimal(18, 4) NULL,
	[Hours] decimal(18, 4) NULL,
	[Kilometres] decimal(18, 4) NULL,
	[Tonnes] decimal(18, 4) NULL
)
GO

-- VehicleTypes (NorlaVio)
CREATE TABLE [VehicleTypes] (
	[ID] int IDENTITY(1,1) NOT NULL PRIMARY KEY,
	[VehicleCode] nvarchar(255) NULL,
	[Description] nvarchar(max) NULL
)
GO

-- Vehicles (NorlaVio)
CREATE TABLE [Vehicles] (
	[ID] int IDENTITY(1,1) NOT NULL PRIMARY KEY,
	[VehicleID] nvarchar(255) NULL,
	[ParentID] int NULL,
	[VehicleType] int NULL,
	[GLCode] int NULL,
	[VIN] nvarchar(255) NULL,
	[RegoNum] nvarchar(255) NULL,
	[RegoDue] datetime NULL,
	[EngineNum] nvarchar(255) NULL,
	[StartOdometer] decimal(18, 4) NULL,
	[Hours] decimal(18, 4) NULL,
	[Kilometres] decimal(18, 4) NULL,
	[Litres] decimal(18, 4) NULL,
	[TankLitres] decimal(18, 4) NULL,
	[TankLevel] decimal(18, 4) NULL,
	[FuelType] nvarchar(255) NULL,
	[HourLtrTotal] decimal(18, 4) NULL,
	[KiloLtrTotal] decimal(18, 4) NULL,
	[FuelRebateCategory] nvarchar(255) NULL,
	[UpdateUser] nvarchar(255) NULL,
	[Updated] datetime NULL,
	[EmpID] int NULL
)
GO

-- WAPAuditLog (NorlaVio)
CREATE TABLE [WAPAuditLog] (
	[ID] int IDENTITY(1,1) NOT NULL PRIMARY KEY,
	[ActivityDate] datetime NULL,
	[ActivityType] nvarchar(255) NULL
)
GO

-- WAPFields (NorlaVio)
CREATE TABLE [WAPFields] (
	[ID] int IDENTITY(1,1) NOT NULL PRIMARY KEY,
	[Active] bit NULL,
	[AIFormName] nvarchar(255) NULL,
	[TableName] nvarchar(255) NULL,
	[AIFieldName] nvarchar(255) NULL,
	[AIFieldIndex] int NULL,
	[AllowUpdate] bit NULL,
	[WAPDataSection] nvarchar(255) NULL,
	[WAPFieldName] nvarchar(255) NULL,
	[WAPFieldType] nvarchar(255) NULL,
	[Action] nvarchar(255) NULL
)
GO

-- WAP_Sys (NorlaVio)
CREATE TABLE [WAP_Sys] (
	[ID] int IDENTITY(1,1) NOT NULL PRIMARY KEY,
	[FrequencyMinutes] int NULL,
	[ReceivedJobsFolder] nvarchar(255) NULL,
	[PDFArchiveFolder] nvarchar(255) NULL,
	[ProcessedFormsFolder] nvarchar(255) NULL,
	[JobImportFolder] nvarchar(255) NULL,
	[StockImportFolder] nvarchar(255) NULL,
	[TimesheetImportFolder] nvarchar(255) NULL,
	[JobAdjustImportFolder] nvarchar(255) NULL,
	[OtherImportFolder] nvarchar(255) NULL,
	[QuoteEmails] nvarchar(max) NULL,
	[CustomerEmails] nvarchar(max) NULL,
	[EquipmentEmails] nvarchar(max) NULL,
	[JobEmails] nvarchar(max) NULL,
	[EmployeeEmails] nvarchar(max) NULL,
	[FaxEmails] nvarchar(max) NULL,
	[StockEmails] nvarchar(max) NULL,
	[WorkshopEmails] nvarchar(max) NULL,
	[ProjectEmails] nvarchar(max) NULL,
	[ComplianceEmails] nvarchar(max) NULL,
	[ErrorEmails] nvarchar(max) NULL,
	[UpdateStatus] int NULL,
	[UpdateStatusProj] int NULL,
	[WAPEmployeeID] int NULL,
	[UseExchange] bit NULL
)
GO

-- WebJob_Prefs (NorlaVio)
CREATE TABLE [WebJob_Prefs] (
	[ID] int IDENTITY(1,1) NOT NULL PRIMARY KEY,
	[DisplayQuote] bit NULL,
	[DisplayOrderNum] bit NULL,
	[DisplayAsset] bit NULL,
	[EnforceJobQA] bit NULL,
	[EnforceCustomerQA] bit NULL,
	[EnforceAssetQA] bit NULL,
	[DisplayParent] bit NULL,
	[JobHistoryDepth] int NULL,
	[GetGPS] bit NULL,
	[GetSignature] bit NULL,
	[GetFuel] bit NULL,
	[TimeAudit] bit NULL,
	[SendEmails] bit NULL
)
GO

-- Web_Sys (NorlaVio)
CREATE TABLE [Web_Sys] (
	[ID] int IDENTITY(1,1) NOT NULL PRIMARY KEY,
	[AutoUpdateAccounts] bit NULL,
	[AutoUpdateOrders] bit NULL,
	[AutoUpdateProducts] bit NULL,
	[AutoUpdateStock] bit NULL,
	[UpdateFrequency] nvarchar(255) NULL,
	[UpdateInterval] int NULL,
	[ConfirmEmailText] nvarchar(max) NULL,
	[ConfirmReadyText] nvarchar(max) NULL,
	[AutoStockUpdate] bit NULL,
	[AutoPriceUpdate] bit NULL,
	[UpdateTime] datetime NULL
)
GO

-- CustomerSiteConditions (NorlaVio)
CREATE TABLE [CustomerSiteConditions] (
	[ID] int IDENTITY(1,1) NOT NULL PRIMARY KEY,
	[Description] nvarchar(max) NULL
)
GO

-- CustomerTypes (NorlaVio)
CREATE TABLE [CustomerTypes] (
	[ID] int IDENTITY(1,1) NOT NULL PRIMARY KEY,
	[Description] nvarchar(max) NULL
)
GO

-- DailyShiftReports (NorlaVio)
CREATE TABLE [DailyShiftReports] (
	[ID] int IDENTITY(1,1) NOT NULL PRIMARY KEY,
	[ReportDate] datetime NULL,
	[ReportSection] int NULL,
	[Department] int NULL,
	[Shift] int NULL,
	[Crew] nvarchar(255) NULL,
	[Activity] nvarchar(255) NULL,
	[SubActivty] nvarchar(255) NULL,
	[Actual] decimal(18, 4) NULL,
	[Target] decimal(18, 4) NULL
)
GO

-- DailyStockpileReports (NorlaVio)
CREATE TABLE [DailyStockpileReports] (
	[ID] int IDENTITY(1,1) NOT NULL PRIMARY KEY,
	[ReportDate] datetime NULL,
	[Activity] nvarchar(255) NULL,
	[Stockpile] nvarchar(255) NULL,
	[Amount] int NULL
)
GO

-- PreStarts (NorlaVio)
CREATE TABLE [PreStarts] (
	[ID] int IDENTITY(1,1) NOT NULL PRIMARY KEY,
	[EquipmentID] int NULL,
	[AssetTypeID] int NULL,
	[PreStartDate] datetime NULL,
	[Operator] int NULL,
	[FormNum] nvarchar(255) NULL,
	[EquipHours] decimal(18, 4) NULL,
	[EquipKlms] decimal(18, 4) NULL,
	[FuelUsed] decimal(18, 4) NULL,
	[ProjectID] int NULL,
	[JobID] int NULL,
	[Notes] nvarchar(max) NULL
)
GO

-- ProductCategorys (NorlaVio)
CREATE TABLE [ProductCategorys] (
	[ID] int IDENTITY(1,1) NOT NULL PRIMARY KEY,
	[ParentID] int NULL,
	[WebID] int NULL,
	[Description] nvarchar(max) NULL,
	[Name] nvarchar(255) NULL,
	[Display] bit NULL,
	[DisplayWeb] bit NULL,
	[CategoryPic] varbinary(max) NULL
)
GO

-- Tips (NorlaVio)
CREATE TABLE [Tips] (
	[ID] int IDENTITY(1,1) NOT NULL PRIMARY KEY,
	[Active] bit NULL,
	[Shown] bit NULL,
	[Title] nvarchar(255) NULL,
	[Details] nvarchar(max) NULL
)
GO

-- Settings rows (ID 1), from the entities' defaults

INSERT INTO [Account_Prefs] ([Active], [UseArrow], [UseMYOB], [UseQuicken], [UseXero], [FlagExportedAsPaid], [Licenses], [EnforceCreditHold])
VALUES (0, 0, 0, 0, 0, 0, 2, 0)
GO

INSERT INTO [Comms_Prefs] ([TradingAs], [SMTPServer], [SenderEmail], [BCCEmail], [SQLPort], [CashDrawerPort], [PoleDisplayPort], [DocketPrinterPort], [OrganisationID], [HasEmail], [HasSMS], [SMSUsername], [SMSPassword], [SMSOriginator], [SMSURL], [HasSkype], [HasTwitter], [TwitterAPIKey], [TwitterAccessToken], [TwitterAccessTokenSecret], [TwitterConsumerKey], [TwitterConsumerSecret], [TwitterRequestURI], [TwitterUsername], [TwitterPassword], [HasLinkedIn], [LinkedInAPIKey], [LinkedInAccessToken], [LinkedInAccessTokenSecret], [LinkedInConsumerKey], [LinkedInConsumerSecret], [LinkedInRequestURI], [LinkedInUsername], [LinkedInPassword], [HasFacebook])
VALUES ('', '', '', '', 0, 0, 0, 0, 0, 0, 0, '', '', '', '', 0, 0, '', '', '', '', '', '', '', '', 0, '', '', '', '', '', '', '', '', 0)
GO

INSERT INTO [Customer_Prefs] ([TradingAs], [LastCustomerID], [Prefix], [LastContactDate], [DaysNoContact], [SingleCustomer], [CRUDForm], [DefaultTab], [EnforceQA], [NotificationEmails], [AutoEdit], [AutoConfirm], [AutoEmail], [AutoClose], [EncryptCCDetails], [EncryptionKey])
VALUES ('', '', '', NULL, 0, 0, 0, '', 0, '', 0, 0, 0, 0, 0, '')
GO

INSERT INTO [Doc_Prefs] ([Organisation], [LastDocNum], [LastDocDate], [DocPrefix], [AutoDocNum], [AutoDocEmail], [DocEveryChange], [DocClientNotif], [DocSuperNotif], [DocNotificationEmails], [DocForm], [DeleteFileFromFolder])
VALUES (0, '0', NULL, '', 0, 0, 0, 0, 0, '', 0, 0)
GO

INSERT INTO [Equipment_Prefs] ([TradingAs], [LastPlantID], [PlantPrefix], [LastEquipContactDate], [DaysNoContact], [DaysNoPreStart], [AutomaticUpdates], [RoundHours], [LocationSpecific], [SingleCustomer], [EnforceCertification], [EnforceServices], [UseMetrics], [ServiceBase], [CRUDForm], [DefaultServiceInterval], [DefaultTab], [UpdateUser], [Updated])
VALUES ('', '0', '', NULL, 0, 0, 0, 0, 0, 0, 0, 0, 0, 0, 0, 0, '', '', NULL)
GO

INSERT INTO [Invoice_Prefs] ([TradingAs], [LastInvoiceNum], [InvoiceLimit], [DefaultInvNote], [LastInvoiceDate], [DefaultGLAccount], [Tax], [TaxRate], [ExportedAsPaid], [InvoiceDisclaimer], [ReceiptMessage], [EnforceCreditHold])
VALUES ('', 0, 0, '', NULL, 0, 0, 0, 0, '', '', 0)
GO

INSERT INTO [JalnoLor_Sys] ([AIFormPath], [AIDataPath], [AIFormName], [DefaultFieldEmail], [DefaultHQEmail], [IncludeJobHistory], [StockLookup1], [StockLookup2], [StockLookup3], [StockLookup4])
VALUES ('', '', '', '', '', 0, 0, 0, 0, 0)
GO

-- JobForm 1 (not the entity's 0): jobs open in the first job editor, CRUD1Job; with 0 a job opens as a blank BaseJob
INSERT INTO [Job_Prefs] ([TradingAs], [LastJobNum], [LastJobDate], [JobPrefix], [AutoJobNum], [JobIsTask], [RoundHours], [DefaultRate], [BillingInterval], [AutoEscalate], [EscalateRate], [TATTarget], [FTFTarget], [RRUWTarget], [AutoEmail], [EveryChange], [ClientNotif], [CustNotif], [SuperNotif], [TechNotif], [OrderLimit], [DefaultOrderNote], [GoodsTime], [JobConditions], [JobForm], [TaskUpdatesJob], [UpdateUser], [Updated], [UnifyInspectionJobs], [NewJobStatus], [EnforcePartsPOs], [CheckPartStocks], [DefaultTab], [FillAddressPriority], [UseSWMS])
VALUES ('', '0', NULL, '', 0, 0, 0, 0, 0, 0, 0, 0, 0, 0, 0, 0, 0, 0, 0, 0, 0, '', 0, '', 1, 0, '', NULL, 0, 0, 0, 0, '', 0, 0)
GO

INSERT INTO [Map_Prefs] ([AutoCalcGeo], [UseAssetAddress], [UseCustomerAddress], [MapZoomLevel], [MapProvider], [MapCentreLocation], [MapMarkerImage])
VALUES (0, 0, 0, 0, 1, '', '')
GO

INSERT INTO [NorlaVio_Prefs] ([TradingAs], [AutoEdit], [AutoConfirm], [AutoEmail], [EnforceQA], [SimpleJob], [AppLaunch], [ShowTips], [StartJobs], [StartDiary], [SaveLayouts], [UserLayouts], [GSTRate], [ManagerRpt], [MgrRptFreq], [DestFax], [DestEmail], [RptPath], [BackupPath], [MDFPath], [SQLExpress])
VALUES ('', 0, 0, 0, 0, 0, 0, 0, 0, 0, 1, 0, 0.10, 0, 0, '', '', '', '', '', 0)
GO

INSERT INTO [NorlaVio_Sys] ([SystemName], [Company], [TradingAs], [ABN], [CustomerName], [Address1], [Address2], [Suburb], [State], [PostCode], [WorkPhone], [Fax], [Email], [RegoNum], [KeyCode], [Version], [DemoDate], [UpdateURL], [ClientLogo], [CurrentLogins])
VALUES ('', '', '', '', '', '', '', '', '', '', '', '', '', '', '', '', NULL, '', NULL, 0)
GO

INSERT INTO [Operations_Prefs] ([Organisation], [TradingAs], [LastTimesheetNum], [LastTimesheetDate], [TimesheetPrefix], [AutoTimesheetNum], [AutoTimesheetEmail], [TimesheetEveryChange], [TimesheetClientNotif], [TimesheetCustNotif], [TimesheetSuperNotif], [TimesheetNotificationEmails], [TimesheetForm], [ShiftHours], [ShiftMaxHours], [OrdinaryHours], [OverTime1], [OverTime2], [OverTimePaid], [LastPrestartNum], [LastPrestartDate], [PrestartPrefix], [AutoPrestartNum], [AutoPrestartEmail], [PrestartEveryChange], [PrestartClientNotif], [PrestartCustNotif], [PrestartSuperNotif], [PrestartNotificationEmails], [PrestartForm], [LastIncidentNum], [LastIncidentDate], [IncidentPrefix], [AutoIncidentNum], [AutoIncidentEmail], [IncidentEveryChange], [IncidentClientNotif], [IncidentCustNotif], [IncidentSuperNotif], [IncidentNotificationEmails], [IncidentForm], [DisplayATM], [DisplayInspections], [DisplayCertifications], [DisplayLicenses], [DisplayProjects], [DisplaySafety], [DisplayServices], [DisplaySOPs], [UpdateUser], [Updated], [EQPCheckServiceRequirements])
VALUES (0, '', '0', NULL, '', 0, 0, 0, 0, 0, 0, '', 0, 0.0, 0.0, 0.0, 0.0, 0.0, 0, '0', NULL, '', 0, 0, 0, 0, 0, 0, '', 0, '0', NULL, '', 0, 0, 0, 0, 0, 0, '', 0, 0, 0, 0, 0, 0, 0, 0, 0, 0, NULL, 0)
GO

INSERT INTO [Phone_Prefs] ([AutoEmail], [EmailToCustomer], [EmailToReferred], [EnforceQA], [NotificationEmails])
VALUES (0, 0, 0, 0, '')
GO

INSERT INTO [Project_Prefs] ([TradingAs], [LastProjectNum], [LastProjectDate], [ProjectPrefix], [AutoProjectNum], [AutoEmail], [EveryChange], [ClientNotif], [CustNotif], [SuperNotif], [NotificationEmails], [ProjectConditions], [ProjectForm], [ComplexCalculations], [UseProjectStores], [UpdateUser], [Updated], [GetAssetsFromProjectCharges])
VALUES ('', '0', NULL, '', 0, 0, 0, 0, 0, 0, '', '', 0, 0, 0, '', NULL, 0)
GO

INSERT INTO [Quote_Prefs] ([Organisation], [LastQuoteNum], [LastQuoteDate], [QuotePrefix], [AutoQuoteNum], [AutoQuoteEmail], [QuoteEveryChange], [QuoteCustNotif], [QuoteSuperNotif], [QuoteNotificationEmails], [QuoteForm], [DefaultAdminPercentage], [DefaultMarginPercentage], [MarginOnCOGSOnly])
VALUES (0, '0', NULL, '', 0, 0, 0, 0, 0, '', 0, 0.0, 0.0, 0)
GO

INSERT INTO [StockControl_Prefs] ([TradingAs], [PurchaseOrderLimit], [PODefaultText], [LastPONum], [LastPODate], [AutoPONum], [NotificationEmails], [MultiStockLocations])
VALUES ('', 9999999.00, '', '0', NULL, 1, '', 1)
GO

INSERT INTO [WAP_Sys] ([FrequencyMinutes], [ReceivedJobsFolder], [PDFArchiveFolder], [ProcessedFormsFolder], [JobImportFolder], [StockImportFolder], [TimesheetImportFolder], [JobAdjustImportFolder], [OtherImportFolder], [QuoteEmails], [CustomerEmails], [EquipmentEmails], [JobEmails], [EmployeeEmails], [FaxEmails], [StockEmails], [WorkshopEmails], [ProjectEmails], [ComplianceEmails], [ErrorEmails], [UpdateStatus], [UpdateStatusProj], [WAPEmployeeID], [UseExchange])
VALUES (30, '', '', '', '', '', '', '', '', '', '', '', '', '', '', '', '', '', '', '', 0, 0, 1, 0)
GO

INSERT INTO [WebJob_Prefs] ([DisplayQuote], [DisplayOrderNum], [DisplayAsset], [EnforceJobQA], [EnforceCustomerQA], [EnforceAssetQA], [DisplayParent], [JobHistoryDepth], [GetGPS], [GetSignature], [GetFuel], [TimeAudit], [SendEmails])
VALUES (0, 0, 0, 0, 0, 0, 0, 0, 0, 0, 0, 0, 0)
GO

INSERT INTO [Web_Sys] ([AutoUpdateAccounts], [AutoUpdateOrders], [AutoUpdateProducts], [AutoUpdateStock], [UpdateFrequency], [UpdateInterval], [ConfirmEmailText], [ConfirmReadyText], [AutoStockUpdate], [AutoPriceUpdate], [UpdateTime])
VALUES (0, 0, 0, 0, '', 0, '', '', 0, 0, NULL)
GO

-- The first user for the login (Employees.EmpCode is the user name): admin / admin, active, in the Administrator role, with the permission
-- the business logic layer treats as administrator (Employees.AdministratorPermission)
INSERT INTO [Roles] ([Description], [Permissions])
VALUES ('Administrator', 67108864)
GO

INSERT INTO [Employees] ([EmpCode], [AKA], [Surname], [FirstNames], [Active], [Password], [Permissions], [RoleID],
	[Sex], [Email], [Mobile], [Home], [Skype], [Twitter], [Facebook], [LinkedIn], [Address], [Suburb], [PostCode], [TerminationReason], [PostalAddress], [PostalSuburb], [PostalPostCode], [NextOfKin], [KinRelationship], [KinHome], [KinMobile], [KinWork], [KinAddress], [Doctor], [Dentist], [HealthInsurance], [Allergies], [Medications])
VALUES ('admin', 'admin', 'Administrator', '', 1, 'admin', 67108864, 1,
	'', '', '', '', '', '', '', '', '', '', '', '', '', '', '', '', '', '', '', '', '', '', '', '', '', '')
GO

-- The document category the SWMS screen files its documents under (CRUDSWMS reads the category named 'SWMS')
INSERT INTO [DocCategory] ([Description], [DocType])
VALUES ('SWMS', 0)
GO

-- Stand-in for the SQL Server Compact tablet database (NorlaVioRO.sdf) of UpdateTablets (010): one table per INSERT in UpdateTablets/src/Program.cs, with the
-- columns it names. Types follow the server schema (NorlaVio.DataAccessLayer/src/Schema/NorlaVio.sql) where the column is there too.

CREATE TABLE [Crews] (
	[ID] int NOT NULL PRIMARY KEY,
	[Name] nvarchar(255),
	[Supervisor] int,
	[CrewType] int
);

CREATE TABLE [Customers] (
	[ID] int NOT NULL PRIMARY KEY,
	[ClientID] int,
	[AccountCode] nvarchar(255),
	[CustCode] nvarchar(255),
	[ClientCode] nvarchar(255),
	[MainName] nvarchar(255),
	[Company] nvarchar(255),
	[Surname] nvarchar(255),
	[FirstNames] nvarchar(255),
	[Addr1] nvarchar(255),
	[Addr2] nvarchar(255),
	[Suburb] nvarchar(255),
	[PostCode] nvarchar(255),
	[State] nvarchar(255),
	[Country] nvarchar(255),
	[WorkPhone] nvarchar(255),
	[HomePhone] nvarchar(255),
	[Mobile] nvarchar(255),
	[Fax] nvarchar(255),
	[Email] nvarchar(255),
	[Skype] nvarchar(255),
	[Twitter] nvarchar(255),
	[Facebook] nvarchar(255),
	[CustCategory] int,
	[CustType] int,
	[MarketType] int,
	[Account] bit,
	[Credit] bit,
	[AccountOnHold] bit,
	[GLAccount] int,
	[PriceCode] int,
	[Active] bit,
	[Longtitude] nvarchar(255),
	[Latitude] nvarchar(255)
);

CREATE TABLE [Equipment] (
	[ID] int NOT NULL PRIMARY KEY,
	[ParentID] int,
	[PlantID] nvarchar(255),
	[SerialNum] nvarchar(255),
	[CustomerID] int,
	[ClientID] int,
	[Descrip] nvarchar(255),
	[Brand] nvarchar(255),
	[Model] nvarchar(255),
	[EquipStatus] int,
	[EquipType] int,
	[EquipCategory] int,
	[Location] int,
	[Department] int,
	[GLCode] nvarchar(255),
	[Active] bit,
	[IsVehicle] bit,
	[NextContact] datetime,
	[InspectionDate] datetime,
	[CertificationDate] datetime,
	[InsuranceDate] datetime,
	[TestDate] datetime,
	[Longtitude] nvarchar(255),
	[Latitude] nvarchar(255),
	[Notes] ntext,
	[VIN] nvarchar(255),
	[EngineNum] nvarchar(255),
	[RegoDate] datetime,
	[PermitDate] datetime,
	[RegoNum] nvarchar(255),
	[CurrentHours] decimal(18, 4),
	[CurrentKlms] decimal(18, 4),
	[MaintIntervalHours] int,
	[MaintIntervalKlms] int,
	[LastServicedHours] decimal(18, 4),
	[LastServicedKlms] decimal(18, 4),
	[Address] nvarchar(255),
	[Suburb] nvarchar(255),
	[State] nvarchar(255),
	[PostCode] nvarchar(255),
	[ChargeRate1] decimal(18, 4),
	[ChargeRate2] decimal(18, 4),
	[ChargeRate3] decimal(18, 4),
	[ChargeRate4] decimal(18, 4),
	[ChargeRate5] decimal(18, 4),
	[ChargeRate6] decimal(18, 4),
	[ChargeRate7] decimal(18, 4),
	[ChargeRate8] decimal(18, 4),
	[InstallCheckList] bit
);

CREATE TABLE [Employees] (
	[ID] int NOT NULL PRIMARY KEY,
	[EmpCode] nvarchar(255),
	[Surname] nvarchar(255),
	[FirstNames] nvarchar(255),
	[AKA] nvarchar(255),
	[Sex] nvarchar(255),
	[DoB] datetime,
	[Active] bit,
	[Password] nvarchar(255),
	[SecurityLevel] int,
	[Crew] int,
	[Department] int,
	[Supervisor] int,
	[Email] nvarchar(255),
	[Mobile] nvarchar(255),
	[Home] nvarchar(255),
	[Address] nvarchar(255),
	[Suburb] nvarchar(255),
	[PostCode] nvarchar(255),
	[NextOfKin] nvarchar(255),
	[KinRelationship] nvarchar(255),
	[KinHome] nvarchar(255),
	[KinMobile] nvarchar(255),
	[KinWork] nvarchar(255),
	[KinAddress] nvarchar(255),
	[Allergies] nvarchar(255),
	[Medications] nvarchar(255),
	[CostRate] decimal(18, 4),
	[ChargeRate1] decimal(18, 4),
	[ChargeRate2] decimal(18, 4),
	[ChargeRate3] decimal(18, 4),
	[ChargeRate4] decimal(18, 4),
	[ChargeRate5] decimal(18, 4),
	[ChargeRate6] decimal(18, 4),
	[ChargeRate7] decimal(18, 4),
	[ChargeRate8] decimal(18, 4),
	[Skype] nvarchar(255),
	[Twitter] nvarchar(255),
	[Facebook] nvarchar(255),
	[LinkedIn] nvarchar(255),
	[Permissions] bigint,
	[RoleID] int
);

CREATE TABLE [ProjectChargeRates] (
	[ID] int NOT NULL PRIMARY KEY,
	[ProjectID] int,
	[RateName] nvarchar(255),
	[ChargeRate] decimal(18, 4),
	[ClientID] int,
	[LinkedCharge] int,
	[LinkedQty] int
);

CREATE TABLE [PreStartIssues] (
	[ID] int NOT NULL PRIMARY KEY,
	[Title] nvarchar(255),
	[Description] ntext,
	[Severity] nvarchar(255),
	[ReportForService] bit,
	[Active] bit,
	[DocID] int
);

CREATE TABLE [Projects] (
	[ID] int NOT NULL PRIMARY KEY,
	[ProjectNum] nvarchar(255),
	[DateRaised] datetime,
	[Description] ntext,
	[Status] int,
	[ClientID] int,
	[ContactName] int,
	[SiteID] int,
	[PurchaseOrder] nvarchar(255),
	[POValue] decimal(18, 4),
	[PODate] datetime,
	[Supervisor] int,
	[TargetCompletion] datetime,
	[FinishDate] datetime,
	[LarbourChargeRate] int,
	[EquipChargeRate] int,
	[LabourTotal] decimal(18, 4),
	[EquipTotal] decimal(18, 4),
	[MaterialsTotal] decimal(18, 4),
	[AccommodationTotal] decimal(18, 4),
	[TravelTotal] decimal(18, 4),
	[MealsTotal] decimal(18, 4),
	[AllTotal] decimal(18, 4),
	[Comments] ntext
);

CREATE TABLE [Shifts] (
	[ID] int NOT NULL PRIMARY KEY,
	[ShiftName] nvarchar(255),
	[ShiftStart] datetime,
	[ShiftEnd] datetime,
	[Active] bit,
	[Display] bit,
	[OnRoster] bit
);

CREATE TABLE [Site] (
	[ID] int NOT NULL PRIMARY KEY,
	[CustomerID] int,
	[SiteNum] nvarchar(255),
	[Description] ntext
);

CREATE TABLE [StockItems] (
	[ID] int NOT NULL PRIMARY KEY,
	[ItemNum] int,
	[ParentID] int,
	[StockCode] nvarchar(255),
	[TypeID] int,
	[Description] ntext,
	[Brand] nvarchar(255),
	[Model] nvarchar(255),
	[Size] nvarchar(255),
	[StockLocation] int,
	[IsActive] bit,
	[TrackStock] bit,
	[Tax] bit,
	[SupplierID] int,
	[SupplierItemCode] nvarchar(255),
	[BarCode] nvarchar(255),
	[DeptID] int,
	[GroupID] int,
	[AreaID] int,
	[CategoryID] int,
	[ItemType] nvarchar(255),
	[RRPPrice] decimal(18, 4),
	[SellPrice] decimal(18, 4),
	[DiscountPrice] decimal(18, 4),
	[Price4] decimal(18, 4),
	[Price5] decimal(18, 4),
	[Price6] decimal(18, 4),
	[SpecialPrice] decimal(18, 4),
	[WebPrice] decimal(18, 4),
	[OnSpecial] bit,
	[OnHandQty] decimal(18, 4),
	[OnOrderQty] decimal(18, 4)
);

CREATE TABLE [StockItemType] (
	[ID] int NOT NULL PRIMARY KEY,
	[Description] ntext,
	[UsageType] int
);

CREATE TABLE [StockLocation] (
	[ID] int NOT NULL PRIMARY KEY,
	[StockItemID] int,
	[LocationID] int,
	[Qty] decimal(18, 4)
);

CREATE TABLE [StockSerials] (
	[ID] int NOT NULL PRIMARY KEY,
	[StockItemID] int,
	[StockType] int,
	[PurchaseOrderID] int,
	[Condition] nvarchar(255),
	[AmountUsed] decimal(18, 4),
	[SerialNumber] nvarchar(255),
	[BatchNumber] nvarchar(255),
	[SupplierID] int,
	[SupplierInvoiceID] int,
	[ProjectID] int,
	[LocationID] int,
	[Notes] ntext
);

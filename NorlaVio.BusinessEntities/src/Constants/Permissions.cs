/*
 * Gives each module's rights a distinct power of two in a long. Modules take consecutive bits:
 * NorlaVio bits 1 to 5, Admin 6 to 9, Operations 10 to 13, Employees 14 to 17, Compliance 18 to
 * 21, Configuration 22 to 24 and Management 25 to 30. Screen-facing names then alias these bits.
 */
using System;

using BrideRa.BusinessTier.BusinessEntities.Constants;

namespace NorlaVio.BusinessEntities.Constants
{
	/// <summary>
	/// Each right is a single bit, so a user's rights are combined with | and tested with (value
	/// &amp; flag) == flag.
	/// </summary>
	[FlagsAttribute]
	public enum Permissions : long
	{
		/// <summary>
		/// No member has the value 1, so the lowest right is bit 1.
		/// </summary>
		NorlaVioRead = 2,
		NorlaVioUpdate = 4,
		NorlaVioDelete = 8,
		NorlaVioPrint = 16,
		NorlaVioSocialMedia = 32,
		
		AdminRead = 64,
		AdminUpdate = 128,
		AdminDelete = 256,
		AdminApprove = 512,
		
		OperationsRead = 1024,
		OperationsUpdate = 2048,
		OperationsDelete = 4096,
		OperationsApprove = 8192,
		
		EmployeesRead = 16384,
		EmployeesUpdate = 32768,
		EmployeesDelete = 65536,
		EmployeesApprove = 131072,
		
		ComplianceRead = 262144,
		ComplianceUpdate = 524288,
		ComplianceDelete = 1048576,
		ComplianceApprove = 2097152,
		
		/// <summary>
		/// Configuration has no approve right, so Management starts right after
		/// ConfigurationDelete.
		/// </summary>
		ConfigurationRead = 4194304,
		ConfigurationUpdate = 8388608,
		ConfigurationDelete = 16777216,
		
		ManagementRead = 33554432,
		ManagementUpdate = 67108864,
		ManagementDelete = 134217728,
		/// <summary>
		/// Management has three separate approve bits, 2^28 to 2^30.
		/// </summary>
		ManagementApprove1 = 268435456,
		ManagementApprove2 = 536870912,
		ManagementApprove3 = 1073741824,

		// The names the screens ask for, each one of the rights above.
		Nothing = 0,
		/// <summary>
		/// With a value of 0, Nothing and Empty pass (value &amp; flag) == flag for any user.
		/// </summary>
		Empty = 0,
		/// <summary>
		/// Aliases share their target's value, so they cannot be told apart at run time, and
		/// Enum.ToString may print any of the names for that value. For example, OperationsRead |
		/// OperationsUpdate is 3072. Testing JobCreate gives 3072 &amp; 2048 = 2048, so it passes,
		/// while JobDelete gives 3072 &amp; 4096 = 0, so it fails.
		/// </summary>
		Read = NorlaVioRead,
		BrowseCRM = NorlaVioRead,
		Update = NorlaVioUpdate,
		CanAdd = NorlaVioUpdate,
		ItemAdd = NorlaVioUpdate,
		Copy = NorlaVioUpdate,
		CreateDocument = NorlaVioUpdate,
		NEW_RECORDS_ALLOWED = NorlaVioUpdate,
		Delete = NorlaVioDelete,
		AllowDelete = NorlaVioDelete,
		CanDelete = NorlaVioDelete,
		ItemDelete = NorlaVioDelete,
		PhotoDelete = NorlaVioDelete,
		DELETE_RECORDS_ALLOWED = NorlaVioDelete,
		JobPrint = NorlaVioPrint,
		PrintWorkPacks = NorlaVioPrint,
		PURCHASE_ORDER_ENTRY = AdminUpdate,
		Approve = AdminApprove,
		PURCHASE_ORDER_REVIEW = AdminApprove,
		ViewJob = OperationsRead,
		AccessEquipment = OperationsRead,
		BrowseEquipment = OperationsRead,
		EQUIPMENT_ENQUIRY = OperationsRead,
		JobCreate = OperationsUpdate,
		Jobs_Add = OperationsUpdate,
		JobWrite = OperationsUpdate,
		CreateEquipment = OperationsUpdate,
		EditAssets = OperationsUpdate,
		ModifyEquipmentServices = OperationsUpdate,
		CanCreateAssetRegister = OperationsUpdate,
		CreateProject = OperationsUpdate,
		notWatch = OperationsUpdate,
		ApplicationActivInk = OperationsUpdate,
		JalnoLorMobile = OperationsUpdate,
		JobDelete = OperationsDelete,
		DeleteAssets = OperationsDelete,
		DeleteEquipmentServices = OperationsDelete,
		CanDeleteAssetRegister = OperationsDelete,
		notAdmin = OperationsDelete,
		AccessEmployees = EmployeesRead,
		EMPLOYEE_ENTRY = EmployeesUpdate,
		EMPLOYEE_TRAINING = EmployeesUpdate,
		AddRoster = EmployeesUpdate,
		TIMESHEET_CREATION = EmployeesUpdate,
		EMPLOYEE_REVIEW = EmployeesApprove,
		TIMESHEET_RECONCILIATION = EmployeesApprove,
		ViewSafety = ComplianceRead,
		ViewInspection = ComplianceRead,
		AddInspection = ComplianceUpdate,
		NewPrestarts = ComplianceUpdate,
		DeletePrestarts = ComplianceDelete,
		ManageSetup = ConfigurationUpdate,
		SettingsModuleActive = ConfigurationUpdate,
		AddReferenceData = ConfigurationUpdate,
		EditJobCauseResponses = ConfigurationUpdate,
		EditNotification = ConfigurationUpdate,
		ImportNorlaVio = ConfigurationUpdate,
		DATABASE_MAINTENANCE = ConfigurationUpdate,
		DeleteReferenceData = ConfigurationDelete,
		DeletePhonePriority = ConfigurationDelete,
		/// <summary>
		/// These three map to separate single bits, so holding Administrator does not grant
		/// Admin_Supervisor.
		/// </summary>
		Admin_Supervisor = ManagementRead,
		Administrator = ManagementUpdate,
		SuperUser = ManagementDelete
	}
}

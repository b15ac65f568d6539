/*
 * Edits one timesheet record in a Windows Forms window. RefreshData reads the timesheet, its
 * activities and the lookup lists, then binds them. BindDataToControls and GetDataFromControls
 * copy values between the TimeSheet object and the editors. SaveTime checks input through
 * CheckMandatory and saves the record. On the first save of a new sheet it can also create a
 * completed job for the asset, or pass the hours to the asset's hour meter, and it may then run
 * certification checks that warn and email. Closing the form compares hours worked with the
 * configured shift limits and sends notices, while the project, job and asset lookups narrow or
 * clear one another as the user leaves each field.
 */
using System;
using System.Collections.Generic;
using System.ComponentModel;
using System.Drawing;
using System.Linq;
using System.Windows.Forms;
using DevExpress.XtraEditors;
using NorlaVio.BusinessEntities;
using NorlaVio.BusinessEntities.Constants;
using DevExpress.XtraEditors.Controls;
using NorlaVio.BusinessLogicLayer;
using NorlaVio.UserInterface.Maps;

namespace NorlaVio.UserInterface {
	/// <summary>
	/// Timesheet editor built on BaseCRUD. The shared state between its handlers is the Timesheet
	/// object, the flags boolNew, isCopy and isSaved, and the cached IDs EmpID and assetID.
	/// </summary>
	public class CRUD1Timesheet : BaseCRUD {

		/// <summary>
		/// EmpID and assetID are refreshed by GetEmployeeData, GetEquipmentData and each successful
		/// SaveTime, and are the pair CheckCertifications queries with. daysToExpiry is only
		/// meaningful after CheckCertifications has run.
		/// </summary>
		private int EmpID;
		private int assetID;
		private int daysToExpiry;

		private static int formCounter = 1;
		/// <summary>
		/// Set by CheckCertifications from whether any certification row matched the employee and
		/// asset pair.
		/// </summary>
		private bool boolIsCertified;
		/// <summary>
		/// Filled only by the two-argument constructor; Save &amp; New passes it on to the next
		/// form it opens.
		/// </summary>
		private string formNumber;
		/// <summary>
		/// Raised only for the span of btnCopy_ItemClick and lowered again after its second save.
		/// </summary>
		private bool isCopy;
		/// <summary>
		/// Set by every successful SaveTime and never cleared, so btnClose runs its hour checks if
		/// any save on this form succeeded.
		/// </summary>
		private bool isSaved;

		/// <summary>
		/// Public and read here only by SaveTime, where true blocks the hour-meter update on a
		/// first save; Load sets it false for a new sheet.
		/// </summary>
		public bool hasActivities;
		/// <summary>
		/// The hours figure CheckMandatory tests against shift limits. It is 0 for a new sheet
		/// until a save copies HoursWorked into it, so the warnings use the hours from load or the
		/// last save rather than the value now in spinHoursWorked.
		/// </summary>
		public decimal decTotalHours;

		private TimeSheet _Timesheet;

		/// <summary>
		/// Created lazily, so reads before RefreshData get an empty TimeSheet with ID 0 rather than
		/// null.
		/// </summary>
		public TimeSheet Timesheet {
			get {
				if (_Timesheet == null) {
					_Timesheet = new TimeSheet();
				}
				return _Timesheet;
			}
			set { _Timesheet = value; }
		}

		/// <summary>
		/// Entities for the current employee, asset and project selections; Project drives the text
		/// of lblProjectNum.
		/// </summary>
		private Employee Employee;
		private Equipment Equipment;
		private Project Project;
		
		/// <summary>
		/// Lookup lists filled by RefreshData and bound to the matching binding sources; each
		/// RefreshData call replaces all of them.
		/// </summary>
		private List<Job> jobs;
		private List<Equipment> equipments;
		private List<StockItem> materials;
		private List<StockItem> allMaterials;
		private List<Employee> employees;
		private List<Project> projects;
		private List<Customer> customers;
		private List<EquipmentCategory> categories;
		private List<EquipmentType> eTypes;
		private List<EquipStatu> eStatus;
		/// <summary>
		/// Activities whose TimeSheetID equals the loaded sheet's ID, shown in the xdg grid.
		/// </summary>
		private List<TimeSheetActivity> tsActivities;
		private List<ProjectChargeRate> projectChargeRates;
		private List<Shift> shifts;

		/// <summary>
		/// The id is later passed to TimeSheets.FindByID in RefreshData. btnAdd and Save &amp; New
		/// pass 0, and Load treats a Timesheet with ID 0 as a new sheet.
		/// </summary>
		public CRUD1Timesheet(int id) {
			InitializeComponent();
			u = id;
		}

		/// <summary>
		/// Same as the one-argument form, and also keeps the form number handed over by Save &amp;
		/// New.
		/// </summary>
		public CRUD1Timesheet(int id, string num) {
			InitializeComponent();
			u = id;
			formNumber = num;
		}

		/// <summary>
		/// The checks below read Timesheet.ID and the editor texts after LoadForm returns, so
		/// anything they test must already be in place by then.
		/// </summary>
		private void CRUD1Timesheet_Load(object sender, EventArgs e) {
			LoadForm();
			// lblDay takes the weekday of whatever date the editor holds at this point, and is
			// refreshed again only when the date popup closes.
			DisplayDay();
			if (Timesheet.ID == 0) {
				boolNew = true;
				hasActivities = false;
				// Only a new sheet is unlocked here; an existing one keeps the lock state it
				// already has.
				LockControls(false);
				// New timesheets default to yesterday's date, since sheets record a day already
				// worked.
				dteFormDate.DateTime = DateTime.Now.AddDays(-1);
				decTotalHours = 0.0M;
			} else {
				boolNew = false;
				// For an existing record, each field that has a value shows its button for opening
				// the linked record.
				if (!string.IsNullOrEmpty(xcbJobs.Text)) {
					btnJob.Visible = true;
					btnJob.BringToFront();
				}
				if (!string.IsNullOrEmpty(xcbEquipment.Text)) {
					btnEquip.Visible = true;
					btnEquip.BringToFront();
				}
				if (!string.IsNullOrEmpty(xcbMaterial.Text)) {
					btnMaterials.Visible = true;
					btnMaterials.BringToFront();
				}
				if (!string.IsNullOrEmpty(xcbEmployees.Text)) {
					btnEmployee.Visible = true;
					btnEmployee.BringToFront();
				}
				if (!string.IsNullOrEmpty(xcbProjects.Text)) {
					btnProject.Visible = true;
					btnProject.BringToFront();
				}
				if (!string.IsNullOrEmpty(txtFormNum.Text)) {
					btnFormNum.Visible = true;
					btnFormNum.BringToFront();
				}
				// These fill EmpID, assetID and the matching entities from the bound editor
				// values, so CheckCertifications has IDs even before any save on this form.
				GetEmployeeData();
				GetEquipmentData();
				// decTotalHours is seeded from the stored hours so the CheckMandatory comparisons
				// have a baseline.
				decTotalHours = Timesheet.HoursWorked;
				// Project was looked up by RefreshData from the stored ProjectID and may be null
				// when no project matches.
				if (Project != null) {
					lblProjectNum.Text = Project.ProjectNum;
				}
			}
		}

		/// <summary>
		/// Calling this replaces the Timesheet object with a fresh read of the stored row, and
		/// rebinds every binding source. The ProcessNewValue handlers call it again after a new
		/// employee or asset is created.
		/// </summary>
		public override void RefreshData() {
			// Uses PK to set Object
			Timesheet = TimeSheets.FindByID(u);
			// Uses the ID of the row just read, so the grid shows that row's activities.
			tsActivities = NorlaVio.BusinessLogicLayer.TimeSheetActivitys.FindBy(TimeSheetActivityFields.TimeSheetID, Timesheet.ID);
			Project = Projects.FindByID(Timesheet.ProjectID);
			// Only jobs with a status of 200 or below, and projects with a status of 35 or below,
			// are listed. A record linked to a job or project outside these ranges will not find
			// it in the list.
			jobs = Jobs.FindBy(JobFields.JobStatus, "<=", 200);
			equipments = Equipments.Find();
			// Only stock items of the "Materials" type are offered. When that type does not exist,
			// every stock item is offered instead.
			List<StockItemType> sit = StockItemTypes.FindBy(StockItemTypeFields.Description, "Materials");
			if (sit.Count > 0) {
				// When several stock types share the description, the first one returned is used.
				materials = StockItems.FindBy(StockItemFields.TypeID, sit[0].ID);
			} else {
				materials = StockItems.Find();
			}
			// Only active employees are listed. xcbSupervisors and the grid's employee column
			// share bsEmployees, so the same filter limits them too.
			employees = Employees.FindBy(EmployeeFields.Active, true);
			projects = Projects.FindBy(ProjectFields.Status, "<=", 35);
			customers = Customers.Find();
			eStatus = NorlaVio.BusinessLogicLayer.EquipStatus.Find();
			eTypes = NorlaVio.BusinessLogicLayer.EquipmentTypes.Find();
			categories = NorlaVio.BusinessLogicLayer.EquipmentCategorys.Find();
			projectChargeRates = ProjectChargeRates.Find();
			// The activity grid shows materials from every stock type, so it is bound to this
			// unfiltered list instead of materials.
			allMaterials = StockItems.Find();
			shifts = Shifts.Find();

			// Bind Controls
			bsTimesheet.DataSource = Timesheet;
			bsJobs.DataSource = jobs;
			// bsEquip also backs the activity grid's equipment lookup, so narrowing it to project
			// equipment in the project handlers changes that column's lookups too.
			bsEquip.DataSource = equipments;
			bsMaterials.DataSource = materials;
			bsEmployees.DataSource = employees;
			bsProjects.DataSource = projects;
			bsCustomers.DataSource = customers;
			bsTypes.DataSource = eTypes;
			bsCategories.DataSource = categories;
			bsStatus.DataSource = eStatus;
			bsTimeSheetActivities.DataSource = tsActivities;
			bsProjectChargeRates.DataSource = projectChargeRates;
			bsAllMaterials.DataSource = allMaterials;
			bsShifts.DataSource = shifts;
		}

		/// <summary>
		/// AddRecord is the base step. The blank form, opened with id 0, appears alongside this
		/// one, which stays open.
		/// </summary>
		protected override void btnAdd_ItemClick(object sender, DevExpress.XtraBars.ItemClickEventArgs e) {
			AddRecord();
			CRUD1Timesheet frmCRUDUser = new CRUD1Timesheet(0);
			frmCRUDUser.Show();
		}

		/// <summary>
		/// Copy makes two saves. The first persists any pending changes to the current record.
		/// Clearing ID and taking a new number makes the second save insert a new record holding
		/// the same values.
		/// </summary>
		protected override void btnCopy_ItemClick(object sender, DevExpress.XtraBars.ItemClickEventArgs e) {
			// With isCopy set, SaveTime skips GetDataFromControls, so the copy is saved from the
			// in-memory Timesheet rather than from the controls.
			isCopy = true;
			SaveTime();
			Timesheet.ID = 0;
			Timesheet.TimeSheetNum = Operations_Prefs.GetNextTimesheetNum();
			SaveTime();
			// isCopy is lowered before any new form opens, so later saves on this form read the
			// controls again.
			isCopy = false;
			// The configured timesheet layout decides which form opens the new copy. Any value
			// other than 1 or 2 opens no form.
			int sID = System.Convert.ToInt32(Operations_Prefs.GetField(Operations_PrefsFields.TimesheetForm));
			switch (sID) {
				case 1:
					// Timesheet.ID now holds the copy's ID, because SaveTime wrote it back after
					// the second save.
					CRUD1Timesheet frmCRUDUser = new CRUD1Timesheet(Timesheet.ID);
					frmCRUDUser.Show();
					break;
				case 2:
					CRUD2Timesheet c2 = new CRUD2Timesheet(Timesheet.ID);
					c2.Show();
					break;
			}
			base.btnCopy_ItemClick(sender, e);
		}

		protected override void btnEdit_ItemClick(object sender, DevExpress.XtraBars.ItemClickEventArgs e) {
			// EditRecord is the base step. The audit entry pairs the employee code with the form
			// date.
			EditRecord();
			Utils.UpdateAudit("Edit Timesheet: " + Timesheet.EmpCode + " " + Timesheet.FormDate);
		}

		protected override void btnDelete_ItemClick(object sender, DevExpress.XtraBars.ItemClickEventArgs e) {
			DeleteRecord();
			// Button2 makes No the default, so pressing Enter on the prompt does not delete.
			DialogResult Dialog = XtraMessageBox.Show("Are you sure you want to delete this Timesheet?", "Are you sure", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button2);
			if (Dialog == DialogResult.Yes) {
				TimeSheets.Delete(Timesheet);
				// The audit text is built from the in-memory object after the delete, so it still
				// carries the removed sheet's values.
				Utils.UpdateAudit("Delete Timesheet: " + Timesheet.EmpCode + " " + Timesheet.FormDate);
				CloseForm();
			}
		}

		/// <summary>
		/// Saving here refreshes the record first; the shared Save path then runs with the controls
		/// already locked.
		/// </summary>
		protected override void btnSave_ItemClick(object sender, DevExpress.XtraBars.ItemClickEventArgs e) {
			SaveTime();
			Save();
		}

		protected override void btnSaveAdd_ItemClick(object sender, DevExpress.XtraBars.ItemClickEventArgs e) {
			// The form number is carried into the next form. Nothing is opened when the save
			// fails.
			if (SaveTime()) {
				// formCounter is static, so the count is shared by every open timesheet form.
				formCounter++;
				// The new form gets id 0, so it opens as a blank sheet.
				CRUD1Timesheet frmCRUDUser = new CRUD1Timesheet(0, formNumber);
				frmCRUDUser.Show();
				Close();
			}
		}

		/// <summary>
		/// All hour checks run before the form closes, so the user sees the warnings first. They
		/// run only when the timesheet was saved on this form and compliance addresses are configured.
		/// </summary>
		protected override void btnClose_ItemClick(object sender, DevExpress.XtraBars.ItemClickEventArgs e) {

			//*** Do all backend checks first, so user can view - before closing. ***//

			//*** Send emails for compliance reasons ***//
			NorlaVio.BusinessEntities.WAP_Sys rWap = NorlaVio.BusinessLogicLayer.WAP_Sys.FindByID(1);// Get compliance emails  
			if (isSaved && !string.IsNullOrEmpty(rWap.ComplianceEmails.Trim())) {

				//*** Check hours worked versus Shift Hours ***//
				if (Timesheet.HoursWorked < System.Convert.ToDecimal(Operations_Prefs.GetField(Operations_PrefsFields.ShiftHours))) {
					// HoursWorked here is the in-memory value that GetDataFromControls set at the
					// last save. For example, with ShiftHours 8, a sheet saved at 7.5 hours gives
					// this notice.
					XtraMessageBox.Show("Working hours are less than Shift Hours", "Small problem");
					//*** Sends email to Manager ***//
					NorlaVio.BusinessEntities.Notification SMSAlert = new Notification();
					// Both address fields take the same preference value, and the email is skipped
					// when that value is empty.
					SMSAlert.NotificationAddress = Operations_Prefs.GetField(Operations_PrefsFields.TimesheetNotificationEmails).ToString();
					SMSAlert.NotificationTo = Operations_Prefs.GetField(Operations_PrefsFields.TimesheetNotificationEmails).ToString();
					if (!string.IsNullOrEmpty(SMSAlert.NotificationAddress)) {
						// body becomes the first line of Message and is also passed again as
						// SendEmail's second argument.
						string body = "Working hours did not match Shift Hours";
						string message = xcbEmployees.Text + " has submitted a timesheet (" + Timesheet.TimeSheetNum + ") that indicates he/she worked less hours than the shift hours.  " + "These details should be reviewed.";
						SMSAlert.Message = body + Environment.NewLine + message;
						Notifications.SendEmail(SMSAlert, body, null);
					} else {
						SMSAlert = null;
					}
					//*** Overtime checks ***//
				}

				// Hours above the maximum also exceed the shift hours. For example, with shift 8
				// and max 12, 13 hours gives both the overtime notice and the maximum warning.
				if (Timesheet.HoursWorked > System.Convert.ToDecimal(Operations_Prefs.GetField(Operations_PrefsFields.ShiftHours))) {
					// Hours exactly equal to the shift hours, such as 8 against ShiftHours 8,
					// trigger neither this notice nor the shortfall notice.
					XtraMessageBox.Show("Working hours are greater than Shift Hours", "Has overtime been approved?");
					//*** Sends email to Manager ***//
					NorlaVio.BusinessEntities.Notification SMSAlert = new Notification();
					SMSAlert.NotificationAddress = Operations_Prefs.GetField(Operations_PrefsFields.TimesheetNotificationEmails).ToString();
					SMSAlert.NotificationTo = Operations_Prefs.GetField(Operations_PrefsFields.TimesheetNotificationEmails).ToString();
					if (!string.IsNullOrEmpty(SMSAlert.NotificationAddress)) {
						string body = "Working hours exceeded Shift Hours";
						string message = xcbEmployees.Text + " has submitted a timesheet (" + Timesheet.TimeSheetNum + ") that indicates he/she worked longer hours than the shift hours.  " + "Overtime rates may apply to the extra time.";
						SMSAlert.Message = body + Environment.NewLine + message;
						Notifications.SendEmail(SMSAlert, body, null);
					} else {
						SMSAlert = null;
					}
				}

				//*** Check hours worked versus Maximum Shift Hours ***//
				if (Timesheet.HoursWorked > System.Convert.ToDecimal(Operations_Prefs.GetField(Operations_PrefsFields.ShiftMaxHours))) {
					XtraMessageBox.Show("Working hours are more than the maximum allowed Shift Hours", "WARNING !");

					//*** Sends email to Compliance ***//
					NorlaVio.BusinessEntities.Notification SMSAlert = new Notification();
					SMSAlert.NotificationAddress = Operations_Prefs.GetField(Operations_PrefsFields.TimesheetNotificationEmails).ToString();
					SMSAlert.NotificationTo = Operations_Prefs.GetField(Operations_PrefsFields.TimesheetNotificationEmails).ToString();
					if (!string.IsNullOrEmpty(SMSAlert.NotificationAddress)) {
						string body = "Maximum working hours exceeded !";
						string message = xcbEmployees.Text + " has submitted a timesheet (" + Timesheet.TimeSheetNum + ") that indicates he/she exceeded the maximum working hours allowed.  " + "These details should be reviewed.";
						SMSAlert.Message = body + Environment.NewLine + message;
						// Unlike the two notices above, this one goes through CRUDNotification
						// using the GlobalVars SMTP server and sender, with the compliance
						// addresses added.
						using (CRUDNotification crud = new CRUDNotification(0, 0, "EMAIL", SMSAlert.Message, SMSAlert.NotificationTo, rWap.ComplianceEmails)) {
							crud.SendEmail(GlobalVars.gstrSMTPServer, GlobalVars.gstrSenderEmail, SMSAlert, body, null);
						}
					} else {
						SMSAlert = null;
					}

				}

			}
			rWap = null;
			//*** Close this time sheet ***//
			CloseForm();
		}

		/// <summary>
		/// Sets ReadOnly on every listed editor together. chkExported and the activity grid are not
		/// touched here.
		/// </summary>
		protected override void LockControls(bool boolLock) {
			txtFormNum.Properties.ReadOnly = boolLock;
			dteFormDate.Properties.ReadOnly = boolLock;
			xcbShifts.Properties.ReadOnly = boolLock;
			xcbEmployees.Properties.ReadOnly = boolLock;
			xcbSupervisors.Properties.ReadOnly = boolLock;
			xcbProjects.Properties.ReadOnly = boolLock;
			xcbJobs.Properties.ReadOnly = boolLock;
			txtJobLocation.Properties.ReadOnly = boolLock;
			spinHoursWorked.Properties.ReadOnly = boolLock;
			xcbEquipment.Properties.ReadOnly = boolLock;
			txtDescription.Properties.ReadOnly = boolLock;
			xcbMaterial.Properties.ReadOnly = boolLock;
			spinMaterialQty.Properties.ReadOnly = boolLock;
			txtUnitOfMeasure.Properties.ReadOnly = boolLock;
			chkCreateJob.Properties.ReadOnly = boolLock;
			txtLong.Properties.ReadOnly = boolLock;
			txtLat.Properties.ReadOnly = boolLock;
			// btnAddActivities starts disabled in InitializeComponent, so it only becomes usable
			// once an unlock call reaches this line.
			btnAddActivities.Enabled = !boolLock;
			// Save & New is only offered while the form is editable.
			if (!boolLock) {
				btnSaveAdd.Visibility = DevExpress.XtraBars.BarItemVisibility.Always;
			} else {
				btnSaveAdd.Visibility = DevExpress.XtraBars.BarItemVisibility.Never;
			}
			// The base call runs last, after this form's own fields are set.
			base.LockControls(boolLock);
		}

		/// <summary>
		/// Copies each TimeSheet field into its editor. GetDataFromControls is the mirror of this,
		/// and the two lists must stay in step when a field is added.
		/// </summary>
		protected override void BindDataToControls() {
			// Populate form controls with data from Object
			txtFormNum.Text = Timesheet.TimeSheetNum;
			dteFormDate.DateTime = Timesheet.FormDate;
			xcbEmployees.EditValue = Timesheet.EmployeeID;
			xcbSupervisors.EditValue = Timesheet.SupervisorID;
			xcbShifts.EditValue = Timesheet.ShiftID;
			xcbProjects.EditValue = Timesheet.ProjectID;
			xcbJobs.EditValue = Timesheet.JobID;
			txtJobLocation.Text = Timesheet.JobLocation;
			// Hours and material quantity go in as decimal, matching the decimal values the spin
			// editors hold.
			spinHoursWorked.EditValue = System.Convert.ToDecimal(Timesheet.HoursWorked);
			xcbEquipment.EditValue = Timesheet.EquipmentUsedID;
			txtDescription.Text = Timesheet.Description;
			xcbMaterial.EditValue = Timesheet.MaterialID;
			spinMaterialQty.EditValue = System.Convert.ToDecimal(Timesheet.MaterialQty);
			txtUnitOfMeasure.EditValue = Timesheet.UnitOfMeasure;
			chkCreateJob.Checked = Timesheet.LinkToEquipHistory;
			chkExported.Checked = Timesheet.Exported;
			// txtLat and txtLong are also data-bound to bsTimesheet, so these assignments and the
			// bindings touch the same properties.
			txtLat.Text = Timesheet.GPSLat;
			txtLong.Text = Timesheet.GPSLong;
			// The link-to-history option only applies when an asset is set, so it is hidden
			// otherwise.
			if (Timesheet.EquipmentUsedID != 0) {
				chkCreateJob.Visible = true;
			} else {
				chkCreateJob.Visible = false;
			}
			base.BindDataToControls();
		}

		/// <summary>
		/// An editor whose EditValue is null converts to 0 through Convert.ToInt32, and 0 is the
		/// "none" value tested elsewhere, as in EquipmentUsedID != 0 and ProjectID != 0.
		/// </summary>
		protected override void GetDataFromControls() {
			// Populate Timesheet with data from Controls
			Timesheet.TimeSheetNum = txtFormNum.Text;
			Timesheet.FormDate = dteFormDate.DateTime;
			Timesheet.EmployeeID = System.Convert.ToInt32(xcbEmployees.EditValue);
			Timesheet.SupervisorID = System.Convert.ToInt32(xcbSupervisors.EditValue);
			Timesheet.ShiftID = System.Convert.ToInt32(xcbShifts.EditValue);
			Timesheet.ProjectID = System.Convert.ToInt32(xcbProjects.EditValue);
			Timesheet.JobID = System.Convert.ToInt32(xcbJobs.EditValue);
			Timesheet.JobLocation = txtJobLocation.Text;
			Timesheet.HoursWorked = System.Convert.ToDecimal(spinHoursWorked.EditValue);
			Timesheet.EquipmentUsedID = System.Convert.ToInt32(xcbEquipment.EditValue);
			Timesheet.Description = txtDescription.Text;
			Timesheet.MaterialID = System.Convert.ToInt32(xcbMaterial.EditValue);
			Timesheet.MaterialQty = System.Convert.ToDecimal(spinMaterialQty.EditValue);
			Timesheet.UnitOfMeasure = txtUnitOfMeasure.Text;
			Timesheet.LinkToEquipHistory = chkCreateJob.Checked;
			Timesheet.Exported = chkExported.Checked;
			Timesheet.GPSLat = txtLat.Text;
			Timesheet.GPSLong = txtLong.Text;
			base.GetDataFromControls();
		}

		/// <summary>
		/// Returns false only for the material rule. The form number and shift defaults are written
		/// back into the editors, and the two hour checks just show messages.
		/// </summary>
		private bool CheckMandatory() {
			// A blank form number takes the next number from preferences. Note that this consumes
			// a number even when the save is blocked afterwards.
			if (string.IsNullOrWhiteSpace(txtFormNum.Text)) {
				txtFormNum.Text = Operations_Prefs.GetNextTimesheetNum();
			}
			// An empty shift falls back to shift ID 1.
			if (string.IsNullOrWhiteSpace(xcbShifts.Text)) {
				xcbShifts.EditValue = 1;
			}
			//*** Inform user on shift hours problems - No Action ***//
			if (decTotalHours < System.Convert.ToDecimal(Operations_Prefs.GetField(Operations_PrefsFields.ShiftHours))) {
				// For example, with ShiftHours 8, a new sheet's decTotalHours of 0 makes this
				// message appear on every first save.
				XtraMessageBox.Show("Hours for this timesheet do not match the total hours for this shift", "Small problem");
			}
			if (decTotalHours > System.Convert.ToDecimal(Operations_Prefs.GetField(Operations_PrefsFields.ShiftMaxHours))) {
				XtraMessageBox.Show("Hours for this timesheet exceed the total hours allowed for this shift", "Small problem");
			}
			// Material is the only mandatory rule here. Choosing a material with a quantity of 0
			// or less blocks the save.
			if (xcbMaterial.Text.Trim().Length > 0 && spinMaterialQty.Value <= 0) {
				// xcbMaterial.Text is the display text, so any shown material counts;
				// spinMaterialQty starts at 1 in InitializeComponent.
				XtraMessageBox.Show("You have selected material used so you must enter a value for Quantity", "Small problem");
				spinMaterialQty.Focus();
				return false;
			}
			return true;
		}

		/// <summary>
		/// This bypasses the LockControls functionality for saving activities
		/// </summary>
		internal bool SaveTime() {
			if (CheckMandatory()) {
				// CheckMandatory has usually filled a blank number already, so this test only
				// matters if the editor is still blank.
				if (string.IsNullOrWhiteSpace(txtFormNum.Text)) {
					txtFormNum.Text = Operations_Prefs.GetNextTimesheetNum();
				}
				if (!isCopy) {
					GetDataFromControls();
				}
				TimeSheet newTs = Timesheet;
				// The save fills in the new ID through the ref parameter. ID and u are copied back
				// so later saves update this row instead of inserting another.
				TimeSheets.Save(ref newTs);
				Timesheet.ID = newTs.ID;
				u = Timesheet.ID;
				// assetID and EmpID are refreshed from the saved values for the
				// CheckCertifications query that follows.
				assetID = newTs.EquipmentUsedID;
				EmpID = newTs.EmployeeID;
				Utils.UpdateAudit("Save Timesheet: " + newTs.EmpCode + " " + newTs.FormDate);
				// decTotalHours now follows the saved hours, so the next CheckMandatory compares
				// against them.
				decTotalHours = newTs.HoursWorked;
				isSaved = true;
				// The linked job and the meter update only run on the first save of a new
				// timesheet. Saving again after an edit never repeats them.
				if (boolNew) {
					// A linked job is recorded as already completed on the form date, so it
					// appears in the asset's history and not as open work.
					if (chkCreateJob.Checked) {// Create linked Job for Equipment History
						Job_Prefs.FindByID(1);
						Job newJob = new Job();
						// The timesheet's employee becomes both the taker and the person
						// allocated; an ID of 0 stays 0.
						newJob.TakenBy = newTs.EmployeeID == 0 ? 0 : newTs.EmployeeID;
						newJob.AllocatedTo = newTs.EmployeeID == 0 ? 0 : newTs.EmployeeID;
						// These locals hide the Project and Equipment fields, so the lookups here
						// leave the form's fields unchanged.
						Project Project;
						Equipment Equipment;
						// The customer comes from the project when one is set. Otherwise, when a
						// job is selected, it comes from the chosen asset. With neither set, the
						// job has no customer.
						if (newTs.ProjectID != 0) {
							Project = Projects.FindByID(newTs.ProjectID);
							newJob.CustomerID = Project.ClientID;
							newJob.ClientID = Project.ClientID;
						} else if (newTs.JobID != 0) {
							Equipment = Equipments.FindByID(newTs.EquipmentUsedID);
							newJob.CustomerID = Equipment.CustomerID;
							newJob.ClientID = Equipment.ClientID;
						}
						// The description gets a second line with the location: "Fix pump" with
						// location "Yard 2" gives "Fix pump", a line break, then "Location: Yard
						// 2".
						newJob.Descrip = newTs.Description + Environment.NewLine + "Location: " + newTs.JobLocation;
						// Every date on the job is the timesheet's form date.
						newJob.DueDate = newTs.FormDate;
						newJob.EquipmentIn = newTs.FormDate;
						newJob.JobCompleted = newTs.FormDate;
						newJob.EquipmentIn = newTs.FormDate;
						newJob.Repaired = newTs.FormDate;
						newJob.JobNotes = "Added from Timesheet #: " + newTs.TimeSheetNum;
						newJob.JobIn = newTs.FormDate;
						newJob.JobNum = Job_Prefs.GetNextJobNum();
						// The type, status and response are looked up by description. When no row
						// matches, the field keeps the Job's default value.
						List<JobType> jType = JobTypes.FindBy(JobTypeFields.Description, "TSJ");// Timesheet Job type
						if (jType.Count != 0) {
							newJob.JobType = jType[0].ID;
						}
						List<NorlaVio.BusinessEntities.JobStatuses> jStat = NorlaVio.BusinessLogicLayer.JobStatuses.FindBy(JobStatusesFields.JobStatus, "C");// Completed job status
						if (jStat.Count != 0) {
							newJob.JobStatus = jStat[0].ID;
						}
						List<JobResponse> jResp = JobResponses.FindBy(JobResponseFields.ResponseName, "Normal");// Normal job response
						if (jResp.Count != 0) {
							newJob.Response = jResp[0].ID;
						}
						// SerialNum holds the asset's ID, which ties the job to that equipment
						// record.
						newJob.SerialNum = newTs.EquipmentUsedID;
						newJob.SiteAddress = newTs.JobLocation;
						// Updated holds today's date with no time part, and UpdateUser holds the
						// current user ID as text.
						newJob.Updated = DateTime.Today;
						newJob.UpdateUser = GlobalVars.gintUserID.ToString();
						Jobs.Save(ref newJob);
						Utils.UpdateAudit("Save Job: " + newJob.ID, GlobalVars.gintUserID);

					} else if (!hasActivities && System.Convert.ToInt32(xcbEquipment.EditValue) > 0 && spinHoursWorked.Value > 0.0M) {// no job but equipment and hours
						// Reached only when no linked job is created, hasActivities is false, an
						// asset is chosen and hours are above zero. For example, 7.5 hours on
						// asset 12 passes 7.5 with meter kind "HOUR" to UpdateMeter for that
						// asset.
						int equipID = System.Convert.ToInt32(xcbEquipment.EditValue);
						Equipment e = Equipments.FindByID(equipID);
						// When no equipment row is found, the meter step is silently skipped.
						if (e != null) {
							Equipments.UpdateMeter(e, "HOUR", System.Convert.ToDecimal(spinHoursWorked.EditValue));
						}
					}
				}
				// Cleared even when neither the job step nor the meter step ran.
				boolNew = false;
				// This is the Project field, set by RefreshData or by
				// xcbProjects_EditValueChanged.
				if (Project != null) {
					lblProjectNum.Text = Project.ProjectNum;
				}
				// Certification checks run only when the notification service preference is on.
				if (System.Convert.ToBoolean(Equipment_Prefs.GetField(Equipment_PrefFields.UseNotificationService))) {
					CheckCertifications();
				}
				// Locking after a successful save hides Save & New and returns the form to view
				// mode.
				LockControls(true);
				return true;
			}
			// False means nothing was read from the controls and nothing was saved; btnSaveAdd
			// relies on this to stay on the current form.
			return false;
		}

		/// <summary>
		/// Warns and emails when the employee on the form has no certification for the chosen
		/// asset, or when a certification expires within 30 days. It only runs when both an
		/// employee and an asset are selected.
		/// </summary>
		private void CheckCertifications() {
			// The editors are read only for this gate: zero in either one means no check runs.
			if (System.Convert.ToInt32(xcbEmployees.EditValue) != 0 && System.Convert.ToInt32(xcbEquipment.EditValue) != 0) {
				// The query uses EmpID and assetID as captured at the last save or selection, not
				// values read from the controls at this point.
				List<Certification> certs = Certifications.FindBy(CertificationFields.EmployeeID, "=", this.EmpID, CertificationFields.AssetID, "=", this.assetID);
				if (certs.Count > 0) {
					boolIsCertified = true;
					// 99 acts as a sentinel meaning "nothing due soon". It stays 99 when every
					// certification expires more than 30 days out, and then no notice is sent.
					daysToExpiry = 99;
					foreach (Certification cert in certs) {
						// An expired certification forces the value to 0 or below, so the renewal
						// branch always fires for it.
						if (DateTime.Today >= cert.ExpiryDate && daysToExpiry >= 0) {
							daysToExpiry = 0;
						}
						// The value keeps the smallest day count among certifications expiring
						// within 30 days. For example, certificates due in 40, 12 and -3 days give
						// -3. Certificates due in 40 and 12 days give 12.
						if (DateTime.Today.AddDays(30) >= cert.ExpiryDate) {
							// TimeSpan.Days gives whole days truncated toward zero. For example,
							// an expiry at 18:00 tomorrow gives 1, and one at 06:00 today gives 0.
							if (daysToExpiry > (cert.ExpiryDate - DateTime.Today).Days) {
								daysToExpiry = (cert.ExpiryDate - DateTime.Today).Days;
							}
						}
					}
				} else {
					boolIsCertified = false;
				}
				if (boolIsCertified) {
					// Nothing is shown or sent when no manager address is configured.
					if (daysToExpiry <= 30 && !string.IsNullOrEmpty(Operations_Prefs.GetField(Operations_PrefsFields.TimesheetNotificationEmails).ToString())) {
						XtraMessageBox.Show("This employee's certification to use the selected equipment is due for renewal!" + Environment.NewLine + "An email will be sent to the appropriate people", "Small problem");
						//Get emails for compliance reasons
						NorlaVio.BusinessEntities.WAP_Sys rWap = NorlaVio.BusinessLogicLayer.WAP_Sys.FindByID(1);
						// This assigns the Equipment field, replacing the entity GetEquipmentData
						// stored.
						Equipment = Equipments.FindByID(System.Convert.ToInt32(xcbEquipment.EditValue));
						Notification SMSAlert = new Notification();
						SMSAlert.NotificationAddress = Operations_Prefs.GetField(Operations_PrefsFields.TimesheetNotificationEmails).ToString();
						string body = "Employee certification due for renewal.";
						// The date in the message comes from the first certification returned,
						// which is not necessarily the one closest to expiry.
						string message = xcbEmployees.Text + "'s certification/license for " + Equipment.PlantID + " " + Equipment.Descrip + " is due for renewal on: " + certs[0].ExpiryDate.Date + Environment.NewLine + "Please arrange for appropriate training/licensing.";
						SMSAlert.Message = body + Environment.NewLine + message;
						// With the notification service on, the message goes through
						// Notifications. Otherwise it is sent directly over SMTP with the
						// compliance addresses added.
						if (System.Convert.ToBoolean(Equipment_Prefs.GetField(Equipment_PrefFields.UseNotificationService))) {
							Notifications.SendEmail(SMSAlert, body, null);
						} else {
							using (CRUDNotification crud = new CRUDNotification(0, 0, "EMAIL", SMSAlert.Message, SMSAlert.NotificationAddress, rWap.ComplianceEmails)) {
								crud.SendEmail(GlobalVars.gstrSMTPServer, GlobalVars.gstrSenderEmail, SMSAlert, body, null);
							}
						}
						rWap = null;
					}
				} else {
					// The not-certified warning needs only a manager address; there is no day
					// count to test.
					if (!string.IsNullOrEmpty(Operations_Prefs.GetField(Operations_PrefsFields.TimesheetNotificationEmails).ToString())) {
						XtraMessageBox.Show("This employee is NOT certified to use the selected equipment!" + Environment.NewLine + "An email will be sent to the appropriate people", "Small problem");
						//Get emails for compliance reasons
						NorlaVio.BusinessEntities.WAP_Sys rWap = NorlaVio.BusinessLogicLayer.WAP_Sys.FindByID(1);
						Equipment = Equipments.FindByID(System.Convert.ToInt32(xcbEquipment.EditValue));
						//Sends email to Manager
						Notification SMSAlert = new Notification();
						SMSAlert.NotificationAddress = Operations_Prefs.GetField(Operations_PrefsFields.TimesheetNotificationEmails).ToString();
						string body = "Employee NOT certified for machine";
						string message = xcbEmployees.Text + " has submitted a timesheet that indicates he/she worked with equipment " + Equipment.PlantID + " " + Equipment.Descrip + " while not licensed." + Environment.NewLine + "Please arrange for appropriate training/licensing.";
						SMSAlert.Message = body + Environment.NewLine + message;
						if (System.Convert.ToBoolean(Equipment_Prefs.GetField(Equipment_PrefFields.UseNotificationService))) {
							Notifications.SendEmail(SMSAlert, body, null);
						} else {
							using (CRUDNotification crud = new CRUDNotification(0, 0, "EMAIL", SMSAlert.Message, SMSAlert.NotificationAddress, rWap.ComplianceEmails)) {
								crud.SendEmail(GlobalVars.gstrSMTPServer, GlobalVars.gstrSenderEmail, SMSAlert, body, null);
							}
						}
						rWap = null;
					}
				}
			}
		}

		/// <summary>
		/// With text present, this reloads assetID and Equipment and shows the history option; an
		/// empty field hides the option, as BindDataToControls does.
		/// </summary>
		private void xcbEquipment_Leave(object sender, EventArgs e) {
			if (xcbEquipment.Text != string.Empty) {
				GetEquipmentData();
				chkCreateJob.Visible = true;
			} else {
				chkCreateJob.Visible = false;
			}
		}

		/// <summary>
		/// Runs the same steps as xcbProjects_Closed, so the project rule applies whether the user
		/// picks from the popup or tabs away.
		/// </summary>
		private void xcbProjects_Leave(object sender, EventArgs e) {
			// Choosing a project clears the job, so a timesheet keeps a project or a job but not
			// both.
			if (xcbProjects.EditValue.ToString() != string.Empty) {
				xcbJobs.EditValue = 0;
				// This bracketed form differs from the bare number that
				// xcbProjects_EditValueChanged and SaveTime write into the same label.
				lblProjectNum.Text = string.Format("({0})", xcbProjects.GetColumnValue("ProjectNum"));
				List<Equipment> equipList = new List<Equipment>();
				int id = System.Convert.ToInt32(xcbProjects.EditValue);
				// Each link row is resolved with its own Equipments.FindByID call, so the list
				// keeps the order the links come back in.
				var uu = NorlaVio.BusinessLogicLayer.ProjectEquipments.FindBy(ProjectEquipmentFields.ProjectID, id);
				// The asset list narrows to the project's equipment only when the project has
				// some. Otherwise the previous list stays in place.
				if (uu.Count > 0) {
					Equipment equip;
					foreach (var u in uu) {
						equip = Equipments.FindByID(u.EquipID);
						equipList.Add(equip);
					}
					// The full asset list is not restored when the project is later cleared; only
					// RefreshData rebinds it.
					bsEquip.DataSource = equipList;
					btnEquip.Text = "Project Equipment:";
				}
			}
		}

		/// <summary>
		/// The same body as the Leave handler, fired when the project popup closes.
		/// </summary>
		private void xcbProjects_Closed(object sender, ClosedEventArgs e) {
			if (xcbProjects.EditValue.ToString() != string.Empty) {
				xcbJobs.EditValue = 0;
				lblProjectNum.Text = "(" + xcbProjects.GetColumnValue("ProjectNum") + ")";
				List<Equipment> equipList = new List<Equipment>();
				int id = System.Convert.ToInt32(xcbProjects.EditValue);
				var uu = NorlaVio.BusinessLogicLayer.ProjectEquipments.FindBy(ProjectEquipmentFields.ProjectID, id);
				if (uu.Count > 0) {
					Equipment equip;
					foreach (var u in uu) {
						equip = Equipments.FindByID(u.EquipID);
						equipList.Add(equip);
					}
					bsEquip.DataSource = equipList;
					btnEquip.Text = "Project Equipment:";
				}
			}
		}

		private void xcbJobs_Leave(object sender, EventArgs e) {
			if (xcbJobs.Text != string.Empty) {
				// Choosing a job clears the project, for the same reason.
				xcbProjects.EditValue = 0;
			}
			// The asset button caption is set to the project wording on every leave, whether or
			// not a job was chosen.
			btnEquip.Text = "Project Equipment:";
		}

		private void xcbJobs_Closed(object sender, ClosedEventArgs e) {
		}

		/// <summary>
		/// Reloads EmpID and Employee and shows the button that opens the employee record.
		/// </summary>
		private void xcbEmployees_Closed(object sender, ClosedEventArgs e) {
			GetEmployeeData();
			btnEmployee.Visible = true;
			btnEmployee.BringToFront();
		}

		private void btnAddActivities_Click(object sender, EventArgs e) {
			// An activity needs a saved parent ID, so an unsaved timesheet is saved first. When
			// that save fails, the ID stays 0.
			if (Timesheet.ID <= 0) {
				SaveTime();
			}
			// This form is handed to the activity editor; its public members include
			// hasActivities, decTotalHours, spinHoursWorked and xcbEmployees.
			using (CRUDTimeSheetActivity cn = new CRUDTimeSheetActivity(0, Timesheet.ID, this)) {
				cn.ShowDialog();
			}
		}

		private void btnMap_Click(object sender, EventArgs e) {
			List<string> locations = new List<string>();
			string loc = string.Empty;
			// A latitude of "0" and the pair "0,0" are treated as having no position.
			if (!string.IsNullOrWhiteSpace(txtLat.Text) && txtLat.Text != "0") {
				// Coordinates go to Map as one "lat,long" string, such as "-33.86,151.21".
				loc = txtLat.Text.Trim() + "," + txtLong.Text.Trim();
				// When the pair is "0,0", nothing opens and no message is shown.
				if (loc != "0,0") {
					locations.Add(loc);
					Map map = new Map(locations);
					map.Show();
				} 
			
			} else {
				XtraMessageBox.Show("No valid address or GPS co-ordinates to map", "Small problem");
			}
			locations = null;
		}

		private void btnFormNum_Click(object sender, EventArgs e) {
			// Only the first document linked to this timesheet is opened.
			List<NorlaVio.BusinessEntities.DocManagement> dms = NorlaVio.BusinessLogicLayer.DocManagement.FindBy(DocManagementFields.TimeSheetID, Timesheet.ID);
			if (dms.Count > 0) {
				// ShowDialog blocks this form until the document form closes.
				CRUDDoc uc = new CRUDDoc(dms[0].ID);
				uc.ShowDialog();
			} 
		}

		/// <summary>
		/// Either the employee permission or a security level above standard user is enough to open
		/// the record.
		/// </summary>
		private void btnEmployee_Click(object sender, EventArgs e) {
			if (Employees.Authorise(GlobalVars.gcEffectivePermissions, Permissions.AccessEmployees) || GlobalVars.gintSecurityLevel > (byte)Constants.SecurityLevels.StandardUser) {
				using (CRUDEmployee cb = new CRUDEmployee(System.Convert.ToInt32(xcbEmployees.EditValue))) {
					cb.ShowDialog();
				}
			} else {
				XtraMessageBox.Show("You do not have authority to access this information", "Small Problem");
			}
		}

		/// <summary>
		/// The same gate as btnEmployee_Click, but using the equipment permission.
		/// </summary>
		private void btnEquip_Click(object sender, EventArgs e) {
			if (Employees.Authorise(GlobalVars.gcEffectivePermissions, Permissions.AccessEquipment) || GlobalVars.gintSecurityLevel > (byte)Constants.SecurityLevels.StandardUser) {
				using (CRUDEquipment cn = new CRUDEquipment(System.Convert.ToInt32(xcbEquipment.EditValue))) {
					cn.ShowDialog();
				}
			} else {
				XtraMessageBox.Show("You do not have authority to access this information", "Small Problem");
			}
		}

		private void btnJob_Click(object sender, EventArgs e) {
			// Jobs, projects and materials are gated on the equipment permission.
			if (Employees.Authorise(GlobalVars.gcEffectivePermissions, Permissions.AccessEquipment) || GlobalVars.gintSecurityLevel > (byte)Constants.SecurityLevels.StandardUser) {
				// The preference chooses which job form replaces this one. A JobForm value that
				// matches no case leaves this plain BaseJob to be shown.
				BaseJob baseJob = new BaseJob();
				int sID = System.Convert.ToInt32(Job_Prefs.GetField(Job_PrefFields.JobForm));
				switch (sID) {
					case (Int32)JobForms.Job1:
						baseJob = new CRUD1Job(System.Convert.ToInt32(xcbJobs.EditValue));
						break;
					case (Int32)JobForms.Job2:
						baseJob = new CRUD2Job(System.Convert.ToInt32(xcbJobs.EditValue));
						break;
					case (Int32)JobForms.Job3:
						baseJob = new CRUD3Job(System.Convert.ToInt32(xcbJobs.EditValue));
						break;
					case (Int32)JobForms.Job4:
						baseJob = new CRUD4Job(System.Convert.ToInt32(xcbJobs.EditValue));
						break;
					case (Int32)JobForms.Job5:
						baseJob = new CRUD5Job(System.Convert.ToInt32(xcbJobs.EditValue));
						break;
				}
				baseJob.ShowDialog();
			} else {
				XtraMessageBox.Show("You do not have authority to access this information", "Small Problem");
			}
		}

		private void btnProject_Click(object sender, EventArgs e) {
			if (Employees.Authorise(GlobalVars.gcEffectivePermissions, Permissions.AccessEquipment) || GlobalVars.gintSecurityLevel > (byte)Constants.SecurityLevels.StandardUser) {// AccessProjects is not role-able
				using (CRUDProject cn = new CRUDProject(System.Convert.ToInt32(xcbProjects.EditValue))) {
					cn.ShowDialog();
				}
			} else {
				XtraMessageBox.Show("You do not have authority to access this information", "Small Problem");
			}
		}

		private void btnMaterials_Click(object sender, EventArgs e) {
			if (Employees.Authorise(GlobalVars.gcEffectivePermissions, Permissions.AccessEquipment) || GlobalVars.gintSecurityLevel > (byte)Constants.SecurityLevels.StandardUser) {// AccessStock is not role-able
				using (CRUDStockItem cn = new CRUDStockItem(System.Convert.ToInt32(xcbMaterial.EditValue))) {
					cn.ShowDialog();
				}
			} else {
				XtraMessageBox.Show("You do not have authority to access this information", "Small Problem");
			}
		}

		/// <summary>
		/// Fires on every change of the project value, including changes made in code such as
		/// BindDataToControls and the job handler. It keeps Project in step with the editor.
		/// </summary>
		private void xcbProjects_EditValueChanged(object sender, EventArgs e) {
			Project = Projects.FindByID(System.Convert.ToInt32(xcbProjects.EditValue));
			if (Project != null) {
				lblProjectNum.Text = Project.ProjectNum;
			}
		}

		private void xcbMaterial_Closed(object sender, ClosedEventArgs e) {
			// The unit of measure follows the material's SellUnit. It is left unchanged when that
			// unit is not found.
			int eID = System.Convert.ToInt32(xcbMaterial.GetColumnValue("SellUnit"));
			// If SellUnit comes back null, Convert.ToInt32 gives 0 and that ID is looked up.
			Unit material = Units.FindByID(eID);
			if (material != null) {
				txtUnitOfMeasure.Text = material.UnitDesc;
			}
		}

		private void xcbEmployees_ProcessNewValue(object sender, ProcessNewValueEventArgs e) {
			// Properties supplies the NullText used by the blank-input test below.
			DevExpress.XtraEditors.Repository.RepositoryItemGridLookUpEdit edit = ((DevExpress.XtraEditors.GridLookUpEdit)sender).Properties;
			// Empty or null-text input is ignored. Any other unknown text opens a new employee
			// form prefilled with that text.
			if (e.DisplayValue == null || edit.NullText.Equals(e.DisplayValue) || string.Empty.Equals(e.DisplayValue)) {
				return;
			}
			// The typed text is handed to the employee form as its second argument.
			using (CRUDEmployee cn = new CRUDEmployee(0, e.DisplayValue.ToString())) {
				cn.ShowDialog();
			}
			// The lists are reloaded so the newly created record can be selected. Handled stops
			// the editor from rejecting the typed value.
			RefreshData();
			e.Handled = true;
		}

		/// <summary>
		/// Keeps EmpID and Employee in step with the employee editor; called from Load and when the
		/// employee popup closes.
		/// </summary>
		private void GetEmployeeData() {
			EmpID = System.Convert.ToInt32(xcbEmployees.EditValue);
			Employee = Employees.FindByID(EmpID);
		}

		private void xcbEquipment_ProcessNewValue(object sender, ProcessNewValueEventArgs e) {
			DevExpress.XtraEditors.Repository.RepositoryItemGridLookUpEdit edit = ((DevExpress.XtraEditors.GridLookUpEdit)sender).Properties;
			// The same flow applies to typed asset names: blank input is ignored, and other text
			// opens a new equipment form.
			if (e.DisplayValue == null || edit.NullText.Equals(e.DisplayValue) || string.Empty.Equals(e.DisplayValue)) {
				return;
			}
			using (CRUDEquipment cn = new CRUDEquipment(0, e.DisplayValue.ToString())) {
				cn.ShowDialog();
			}
			RefreshData();
			e.Handled = true;
		}

		/// <summary>
		/// Keeps assetID and Equipment in step with the asset editor; called from Load and when a
		/// non-empty asset field loses focus.
		/// </summary>
		private void GetEquipmentData() {
			assetID = System.Convert.ToInt32(xcbEquipment.EditValue);
			Equipment = Equipments.FindByID(assetID);
		}

		/// <summary>
		/// Opens the focused row's activity using its hidden ID column. A null cell value converts
		/// to 0, the same id btnAddActivities_Click passes for a new activity.
		/// </summary>
		private void gvw_DoubleClick(object sender, EventArgs e) {
			int activityID = System.Convert.ToInt32(gvw.GetFocusedRowCellValue(colID2));
			using (CRUDTimeSheetActivity cn = new CRUDTimeSheetActivity(activityID, Timesheet.ID, this)) {
				cn.ShowDialog();
			}
		}

		private void dteFormDate_Closed(object sender, ClosedEventArgs e) {
			DisplayDay();
		}

		/// <summary>
		/// Shows the DayOfWeek enum name, such as "Monday", which does not change with the display
		/// language.
		/// </summary>
		private void DisplayDay() {
			lblDay.Text = dteFormDate.DateTime.DayOfWeek.ToString();
		}

		/// <summary>
		/// base.Dispose still runs when components is null.
		/// </summary>
		protected override void Dispose(bool disposing) {
			if (disposing && (components != null)) {
				components.Dispose();
			}
			base.Dispose(disposing);
		}

		/// <summary>
		/// Builds the editors, lookup grids and binding sources. The text, date, spin and lookup
		/// editors all start ReadOnly, so the form stays view-only until LockControls(false). The
		/// activity view gvw is not editable and adds footer sums of unbound totals: Total Distance
		/// is DistanceEnd minus DistanceStart when DistanceEnd is above 0, otherwise 0, so 120 to
		/// 175 gives 55. Total Time is the minutes between TimeStart and TimeEnd.
		/// </summary>
		private void InitializeComponent() {
			System.Windows.Forms.Label gPSLongLabel;
			System.Windows.Forms.Label gPSLatLabel;
			System.ComponentModel.ComponentResourceManager resources = new System.ComponentModel.ComponentResourceManager(typeof(CRUD1Timesheet));
			DevExpress.Utils.SuperToolTip superToolTip1 = new DevExpress.Utils.SuperToolTip();
			DevExpress.Utils.ToolTipTitleItem toolTipTitleItem1 = new DevExpress.Utils.ToolTipTitleItem();
			DevExpress.Utils.ToolTipItem toolTipItem1 = new DevExpress.Utils.ToolTipItem();
			DevExpress.Utils.ToolTipSeparatorItem toolTipSeparatorItem1 = new DevExpress.Utils.ToolTipSeparatorItem();
			DevExpress.Utils.ToolTipTitleItem toolTipTitleItem2 = new DevExpress.Utils.ToolTipTitleItem();
			DevExpress.Utils.SuperToolTip superToolTip2 = new DevExpress.Utils.SuperToolTip();
			DevExpress.Utils.ToolTipTitleItem toolTipTitleItem3 = new DevExpress.Utils.ToolTipTitleItem();
			DevExpress.Utils.ToolTipItem toolTipItem2 = new DevExpress.Utils.ToolTipItem();
			DevExpress.Utils.ToolTipSeparatorItem toolTipSeparatorItem2 = new DevExpress.Utils.ToolTipSeparatorItem();
			DevExpress.Utils.ToolTipTitleItem toolTipTitleItem4 = new DevExpress.Utils.ToolTipTitleItem();
			DevExpress.Utils.SuperToolTip superToolTip3 = new DevExpress.Utils.SuperToolTip();
			DevExpress.Utils.ToolTipTitleItem toolTipTitleItem5 = new DevExpress.Utils.ToolTipTitleItem();
			DevExpress.Utils.ToolTipItem toolTipItem3 = new DevExpress.Utils.ToolTipItem();
			DevExpress.Utils.ToolTipSeparatorItem toolTipSeparatorItem3 = new DevExpress.Utils.ToolTipSeparatorItem();
			DevExpress.Utils.ToolTipTitleItem toolTipTitleItem6 = new DevExpress.Utils.ToolTipTitleItem();
			this.bsTimesheet = new System.Windows.Forms.BindingSource();
			this.btnSaveAdd = new DevExpress.XtraBars.BarButtonItem();
			this.spinHoursWorked = new DevExpress.XtraEditors.SpinEdit();
			this.txtDescription = new DevExpress.XtraEditors.TextEdit();
			this.lblHoursWorked = new DevExpress.XtraEditors.LabelControl();
			this.lblDescription = new DevExpress.XtraEditors.LabelControl();
			this.bsEquip = new System.Windows.Forms.BindingSource();
			this.bsMaterials = new System.Windows.Forms.BindingSource();
			this.bsJobs = new System.Windows.Forms.BindingSource();
			this.lblFormNo = new DevExpress.XtraEditors.LabelControl();
			this.txtFormNum = new DevExpress.XtraEditors.TextEdit();
			this.lblFormDate = new DevExpress.XtraEditors.LabelControl();
			this.dteFormDate = new DevExpress.XtraEditors.DateEdit();
			this.lblEmployee = new DevExpress.XtraEditors.LabelControl();
			this.bsEmployees = new System.Windows.Forms.BindingSource();
			this.bsProjects = new System.Windows.Forms.BindingSource();
			this.grpProject = new DevExpress.XtraEditors.GroupControl();
			this.lblProjectNum = new DevExpress.XtraEditors.LabelControl();
			this.btnProject = new DevExpress.XtraEditors.SimpleButton();
			this.btnJob = new DevExpress.XtraEditors.SimpleButton();
			this.xcbProjects = new DevExpress.XtraEditors.LookUpEdit();
			this.lblProject = new DevExpress.XtraEditors.LabelControl();
			this.xcbJobs = new DevExpress.XtraEditors.LookUpEdit();
			this.lblJobID = new DevExpress.XtraEditors.LabelControl();
			this.grpEquip = new DevExpress.XtraEditors.GroupControl();
			this.btnMaterials = new DevExpress.XtraEditors.SimpleButton();
			this.xcbEquipment = new DevExpress.XtraEditors.GridLookUpEdit();
			this.lupCustomer = new DevExpress.XtraEditors.Repository.RepositoryItemLookUpEdit();
			this.bsCustomers = new System.Windows.Forms.BindingSource();
			this.lupStatus = new DevExpress.XtraEditors.Repository.RepositoryItemLookUpEdit();
			this.bsStatus = new System.Windows.Forms.BindingSource();
			this.lupType = new DevExpress.XtraEditors.Repository.RepositoryItemLookUpEdit();
			this.bsTypes = new System.Windows.Forms.BindingSource();
			this.lupCategory = new DevExpress.XtraEditors.Repository.RepositoryItemLookUpEdit();
			this.gridView1 = new DevExpress.XtraGrid.Views.Grid.GridView();
			this.colID1 = new DevExpress.XtraGrid.Columns.GridColumn();
			this.colPlantID = new DevExpress.XtraGrid.Columns.GridColumn();
			this.colSerialNum = new DevExpress.XtraGrid.Columns.GridColumn();
			this.colCustomerID = new DevExpress.XtraGrid.Columns.GridColumn();
			this.colDescrip = new DevExpress.XtraGrid.Columns.GridColumn();
			this.colBrand = new DevExpress.XtraGrid.Columns.GridColumn();
			this.colModel = new DevExpress.XtraGrid.Columns.GridColumn();
			this.colEquipStatus = new DevExpress.XtraGrid.Columns.GridColumn();
			this.colEquipType = new DevExpress.XtraGrid.Columns.GridColumn();
			this.colEquipCategory = new DevExpress.XtraGrid.Columns.GridColumn();
			this.colIsVehicle = new DevExpress.XtraGrid.Columns.GridColumn();
			this.colRegoNum = new DevExpress.XtraGrid.Columns.GridColumn();
			this.btnEquip = new DevExpress.XtraEditors.SimpleButton();
			this.labelControl1 = new DevExpress.XtraEditors.LabelControl();
			this.txtUnitOfMeasure = new DevExpress.XtraEditors.TextEdit();
			this.chkCreateJob = new DevExpress.XtraEditors.CheckEdit();
			this.lblEquipmentUsedID = new DevExpress.XtraEditors.LabelControl();
			this.xcbMaterial = new DevExpress.XtraEditors.LookUpEdit();
			this.lblMaterialID = new DevExpress.XtraEditors.LabelControl();
			this.spinMaterialQty = new DevExpress.XtraEditors.SpinEdit();
			this.lblMaterialQty = new DevExpress.XtraEditors.LabelControl();
			this.btnEmployee = new DevExpress.XtraEditors.SimpleButton();
			this.chkExported = new DevExpress.XtraEditors.CheckEdit();
			this.xcbEmployees = new DevExpress.XtraEditors.GridLookUpEdit();
			this.gridLookUpEdit1View = new DevExpress.XtraGrid.Views.Grid.GridView();
			this.colID = new DevExpress.XtraGrid.Columns.GridColumn();
			this.colEmpCode = new DevExpress.XtraGrid.Columns.GridColumn();
			this.colRoleID = new DevExpress.XtraGrid.Columns.GridColumn();
			this.colSurname = new DevExpress.XtraGrid.Columns.GridColumn();
			this.colFirstNames = new DevExpress.XtraGrid.Columns.GridColumn();
			this.colAKA = new DevExpress.XtraGrid.Columns.GridColumn();
			this.colSex = new DevExpress.XtraGrid.Columns.GridColumn();
			this.colCrew = new DevExpress.XtraGrid.Columns.GridColumn();
			this.colDepartment = new DevExpress.XtraGrid.Columns.GridColumn();
			this.colMobile = new DevExpress.XtraGrid.Columns.GridColumn();
			this.bsCategories = new System.Windows.Forms.BindingSource();
			this.xdg = new DevExpress.XtraGrid.GridControl();
			this.bsTimeSheetActivities = new System.Windows.Forms.BindingSource();
			this.gvw = new DevExpress.XtraGrid.Views.Grid.GridView();
			this.colID2 = new DevExpress.XtraGrid.Columns.GridColumn();
			this.colTimeSheetID = new DevExpress.XtraGrid.Columns.GridColumn();
			this.colTimeStart = new DevExpress.XtraGrid.Columns.GridColumn();
			this.colTimeEnd = new DevExpress.XtraGrid.Columns.GridColumn();
			this.colActivityID = new DevExpress.XtraGrid.Columns.GridColumn();
			this.lupPCRates = new DevExpress.XtraEditors.Repository.RepositoryItemLookUpEdit();
			this.bsProjectChargeRates = new System.Windows.Forms.BindingSource();
			this.colActivityDesc = new DevExpress.XtraGrid.Columns.GridColumn();
			this.colSite = new DevExpress.XtraGrid.Columns.GridColumn();
			this.colEquipmentID = new DevExpress.XtraGrid.Columns.GridColumn();
			this.lupEquips = new DevExpress.XtraEditors.Repository.RepositoryItemLookUpEdit();
			this.colEmployeeID = new DevExpress.XtraGrid.Columns.GridColumn();
			this.lupEmps = new DevExpress.XtraEditors.Repository.RepositoryItemLookUpEdit();
			this.colDistanceStart = new DevExpress.XtraGrid.Columns.GridColumn();
			this.colDistanceEnd = new DevExpress.XtraGrid.Columns.GridColumn();
			this.colMaterial1Type = new DevExpress.XtraGrid.Columns.GridColumn();
			this.lupStockItems = new DevExpress.XtraEditors.Repository.RepositoryItemLookUpEdit();
			this.bsAllMaterials = new System.Windows.Forms.BindingSource();
			this.colMaterial1Qty = new DevExpress.XtraGrid.Columns.GridColumn();
			this.colMaterial2Type = new DevExpress.XtraGrid.Columns.GridColumn();
			this.colMaterial2Qty = new DevExpress.XtraGrid.Columns.GridColumn();
			this.colSerialType = new DevExpress.XtraGrid.Columns.GridColumn();
			this.colSerialQty = new DevExpress.XtraGrid.Columns.GridColumn();
			this.colSerialNum1 = new DevExpress.XtraGrid.Columns.GridColumn();
			this.colTotalDistance = new DevExpress.XtraGrid.Columns.GridColumn();
			this.colTotalTime = new DevExpress.XtraGrid.Columns.GridColumn();
			this.colTotalHours = new DevExpress.XtraGrid.Columns.GridColumn();
			this.repositoryItemTimeEdit1 = new DevExpress.XtraEditors.Repository.RepositoryItemTimeEdit();
			this.btnFormNum = new DevExpress.XtraEditors.SimpleButton();
			this.lblDay = new DevExpress.XtraEditors.LabelControl();
			this.labelControl2 = new DevExpress.XtraEditors.LabelControl();
			this.xcbShifts = new DevExpress.XtraEditors.LookUpEdit();
			this.bsShifts = new System.Windows.Forms.BindingSource();
			this.labelControl3 = new DevExpress.XtraEditors.LabelControl();
			this.grpLocation = new DevExpress.XtraEditors.GroupControl();
			this.txtJobLocation = new DevExpress.XtraEditors.TextEdit();
			this.lblJobLocation = new DevExpress.XtraEditors.LabelControl();
			this.btnMap = new DevExpress.XtraEditors.SimpleButton();
			this.txtLong = new DevExpress.XtraEditors.TextEdit();
			this.txtLat = new DevExpress.XtraEditors.TextEdit();
			this.xcbSupervisors = new DevExpress.XtraEditors.LookUpEdit();
			this.btnAddActivities = new DevExpress.XtraEditors.SimpleButton();
			gPSLongLabel = new System.Windows.Forms.Label();
			gPSLatLabel = new System.Windows.Forms.Label();
			((System.ComponentModel.ISupportInitialize)(this.bsTimesheet)).BeginInit();
			((System.ComponentModel.ISupportInitialize)(this.spinHoursWorked.Properties)).BeginInit();
			((System.ComponentModel.ISupportInitialize)(this.txtDescription.Properties)).BeginInit();
			((System.ComponentModel.ISupportInitialize)(this.bsEquip)).BeginInit();
			((System.ComponentModel.ISupportInitialize)(this.bsMaterials)).BeginInit();
			((System.ComponentModel.ISupportInitialize)(this.bsJobs)).BeginInit();
			((System.ComponentModel.ISupportInitialize)(this.txtFormNum.Properties)).BeginInit();
			((System.ComponentModel.ISupportInitialize)(this.dteFormDate.Properties.CalendarTimeProperties)).BeginInit();
			((System.ComponentModel.ISupportInitialize)(this.dteFormDate.Properties)).BeginInit();
			((System.ComponentModel.ISupportInitialize)(this.bsEmployees)).BeginInit();
			((System.ComponentModel.ISupportInitialize)(this.bsProjects)).BeginInit();
			((System.ComponentModel.ISupportInitialize)(this.grpProject)).BeginInit();
			this.grpProject.SuspendLayout();
			((System.ComponentModel.ISupportInitialize)(this.xcbProjects.Properties)).BeginInit();
			((System.ComponentModel.ISupportInitialize)(this.xcbJobs.Properties)).BeginInit();
			((System.ComponentModel.ISupportInitialize)(this.grpEquip)).BeginInit();
			this.grpEquip.SuspendLayout();
			((System.ComponentModel.ISupportInitialize)(this.xcbEquipment.Properties)).BeginInit();
			((System.ComponentModel.ISupportInitialize)(this.lupCustomer)).BeginInit();
			((System.ComponentModel.ISupportInitialize)(this.bsCustomers)).BeginInit();
			((System.ComponentModel.ISupportInitialize)(this.lupStatus)).BeginInit();
			((System.ComponentModel.ISupportInitialize)(this.bsStatus)).BeginInit();
			((System.ComponentModel.ISupportInitialize)(this.lupType)).BeginInit();
			((System.ComponentModel.ISupportInitialize)(this.bsTypes)).BeginInit();
			((System.ComponentModel.ISupportInitialize)(this.lupCategory)).BeginInit();
			((System.ComponentModel.ISupportInitialize)(this.gridView1)).BeginInit();
			((System.ComponentModel.ISupportInitialize)(this.txtUnitOfMeasure.Properties)).BeginInit();
			((System.ComponentModel.ISupportInitialize)(this.chkCreateJob.Properties)).BeginInit();
			((System.ComponentModel.ISupportInitialize)(this.xcbMaterial.Properties)).BeginInit();
			((System.ComponentModel.ISupportInitialize)(this.spinMaterialQty.Properties)).BeginInit();
			((System.ComponentModel.ISupportInitialize)(this.chkExported.Properties)).BeginInit();
			((System.ComponentModel.ISupportInitialize)(this.xcbEmployees.Properties)).BeginInit();
			((System.ComponentModel.ISupportInitialize)(this.gridLookUpEdit1View)).BeginInit();
			((System.ComponentModel.ISupportInitialize)(this.bsCategories)).BeginInit();
			((System.ComponentModel.ISupportInitialize)(this.xdg)).BeginInit();
			((System.ComponentModel.ISupportInitialize)(this.bsTimeSheetActivities)).BeginInit();
			((System.ComponentModel.ISupportInitialize)(this.gvw)).BeginInit();
			((System.ComponentModel.ISupportInitialize)(this.lupPCRates)).BeginInit();
			((System.ComponentModel.ISupportInitialize)(this.bsProjectChargeRates)).BeginInit();
			((System.ComponentModel.ISupportInitialize)(this.lupEquips)).BeginInit();
			((System.ComponentModel.ISupportInitialize)(this.lupEmps)).BeginInit();
			((System.ComponentModel.ISupportInitialize)(this.lupStockItems)).BeginInit();
			((System.ComponentModel.ISupportInitialize)(this.bsAllMaterials)).BeginInit();
			((System.ComponentModel.ISupportInitialize)(this.repositoryItemTimeEdit1)).BeginInit();
			((System.ComponentModel.ISupportInitialize)(this.xcbShifts.Properties)).BeginInit();
			((System.ComponentModel.ISupportInitialize)(this.bsShifts)).BeginInit();
			((System.ComponentModel.ISupportInitialize)(this.grpLocation)).BeginInit();
			this.grpLocation.SuspendLayout();
			((System.ComponentModel.ISupportInitialize)(this.txtJobLocation.Properties)).BeginInit();
			((System.ComponentModel.ISupportInitialize)(this.txtLong.Properties)).BeginInit();
			((System.ComponentModel.ISupportInitialize)(this.txtLat.Properties)).BeginInit();
			((System.ComponentModel.ISupportInitialize)(this.xcbSupervisors.Properties)).BeginInit();
			this.SuspendLayout();
			// 
			// gPSLongLabel
			// 
			gPSLongLabel.AutoSize = true;
			gPSLongLabel.ForeColor = System.Drawing.SystemColors.ControlDarkDark;
			gPSLongLabel.Location = new System.Drawing.Point(8, 85);
			gPSLongLabel.Name = "gPSLongLabel";
			gPSLongLabel.Size = new System.Drawing.Size(58, 13);
			gPSLongLabel.TabIndex = 104;
			gPSLongLabel.Text = "Longitude:";
			// 
			// gPSLatLabel
			// 
			gPSLatLabel.AutoSize = true;
			gPSLatLabel.ForeColor = System.Drawing.SystemColors.ControlDarkDark;
			gPSLatLabel.Location = new System.Drawing.Point(17, 57);
			gPSLatLabel.Name = "gPSLatLabel";
			gPSLatLabel.Size = new System.Drawing.Size(50, 13);
			gPSLatLabel.TabIndex = 103;
			gPSLatLabel.Text = "Latitude:";
			// 
			// bsTimesheet
			// 
			this.bsTimesheet.DataSource = typeof(NorlaVio.BusinessEntities.TimeSheet);
			// 
			// btnSaveAdd
			// 
			this.btnSaveAdd.Alignment = DevExpress.XtraBars.BarItemLinkAlignment.Left;
			this.btnSaveAdd.Caption = "Save & New";
			this.btnSaveAdd.Glyph = ((System.Drawing.Image)(resources.GetObject("btnSaveAdd.Glyph")));
			this.btnSaveAdd.Id = 7;
			this.btnSaveAdd.ItemShortcut = new DevExpress.XtraBars.BarShortcut((System.Windows.Forms.Keys.Control | System.Windows.Forms.Keys.Oemplus));
			this.btnSaveAdd.Name = "btnSaveAdd";
			this.btnSaveAdd.Visibility = DevExpress.XtraBars.BarItemVisibility.Never;
			this.btnSaveAdd.ItemClick += new DevExpress.XtraBars.ItemClickEventHandler(this.btnSaveAdd_ItemClick);
			// 
			// spinHoursWorked
			// 
			this.spinHoursWorked.EditValue = new decimal(new int[] { 0, 0, 0, 0 });
			this.spinHoursWorked.Location = new System.Drawing.Point(848, 46);
			this.spinHoursWorked.Name = "spinHoursWorked";
			this.spinHoursWorked.Properties.Appearance.Font = new System.Drawing.Font("Tahoma", 10F);
			this.spinHoursWorked.Properties.Appearance.Options.UseFont = true;
			this.spinHoursWorked.Properties.Buttons.AddRange(new DevExpress.XtraEditors.Controls.EditorButton[] {
				new DevExpress.XtraEditors.Controls.EditorButton()});
			this.spinHoursWorked.Properties.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric;
			this.spinHoursWorked.Properties.Mask.EditMask = "f";
			this.spinHoursWorked.Properties.ReadOnly = true;
			this.spinHoursWorked.Size = new System.Drawing.Size(100, 22);
			toolTipTitleItem1.Text = "Hours Worked";
			toolTipItem1.LeftIndent = 6;
			toolTipItem1.Text = "The number of hours (in quarter hour increments) that will be added to the selected employee.";
			toolTipTitleItem2.LeftIndent = 6;
			toolTipTitleItem2.Text = "If equipment is selected, these hours will also be added to it's Current hours value.";
			superToolTip1.Items.Add(toolTipTitleItem1);
			superToolTip1.Items.Add(toolTipItem1);
			superToolTip1.Items.Add(toolTipSeparatorItem1);
			superToolTip1.Items.Add(toolTipTitleItem2);
			this.spinHoursWorked.SuperTip = superToolTip1;
			this.spinHoursWorked.TabIndex = 3;
			// 
			// txtDescription
			// 
			this.txtDescription.EditValue = "Description";
			this.txtDescription.Location = new System.Drawing.Point(108, 102);
			this.txtDescription.Name = "txtDescription";
			this.txtDescription.Properties.Appearance.Font = new System.Drawing.Font("Tahoma", 10F);
			this.txtDescription.Properties.Appearance.Options.UseFont = true;
			this.txtDescription.Properties.ReadOnly = true;
			this.txtDescription.Size = new System.Drawing.Size(668, 22);
			this.txtDescription.TabIndex = 7;
			// 
			// lblHoursWorked
			// 
			this.lblHoursWorked.Appearance.Font = new System.Drawing.Font("Tahoma", 10F);
			this.lblHoursWorked.Location = new System.Drawing.Point(752, 49);
			this.lblHoursWorked.Name = "lblHoursWorked";
			this.lblHoursWorked.Size = new System.Drawing.Size(90, 16);
			this.lblHoursWorked.TabIndex = 4;
			this.lblHoursWorked.Text = "Hours Worked: ";
			// 
			// lblDescription
			// 
			this.lblDescription.Appearance.Font = new System.Drawing.Font("Tahoma", 10F);
			this.lblDescription.Location = new System.Drawing.Point(30, 105);
			this.lblDescription.Name = "lblDescription";
			this.lblDescription.Size = new System.Drawing.Size(72, 16);
			this.lblDescription.TabIndex = 6;
			this.lblDescription.Text = "Description: ";
			// 
			// bsEquip
			// 
			this.bsEquip.DataSource = typeof(NorlaVio.BusinessEntities.Equipment);
			// 
			// bsMaterials
			// 
			this.bsMaterials.DataSource = typeof(NorlaVio.BusinessEntities.StockItem);
			// 
			// bsJobs
			// 
			this.bsJobs.DataSource = typeof(NorlaVio.BusinessEntities.Job);
			// 
			// lblFormNo
			// 
			this.lblFormNo.Appearance.Font = new System.Drawing.Font("Tahoma", 10F);
			this.lblFormNo.Location = new System.Drawing.Point(44, 49);
			this.lblFormNo.Name = "lblFormNo";
			this.lblFormNo.Size = new System.Drawing.Size(58, 16);
			this.lblFormNo.TabIndex = 2;
			this.lblFormNo.Text = "Form No: ";
			// 
			// txtFormNum
			// 
			this.txtFormNum.EditValue = "";
			this.txtFormNum.Location = new System.Drawing.Point(108, 46);
			this.txtFormNum.Name = "txtFormNum";
			this.txtFormNum.Properties.Appearance.Font = new System.Drawing.Font("Tahoma", 10F);
			this.txtFormNum.Properties.Appearance.Options.UseFont = true;
			this.txtFormNum.Properties.EditValueChangedFiringMode = DevExpress.XtraEditors.Controls.EditValueChangedFiringMode.Buffered;
			this.txtFormNum.Properties.Mask.EditMask = "n0";
			this.txtFormNum.Properties.Mask.ShowPlaceHolders = false;
			this.txtFormNum.Properties.ReadOnly = true;
			this.txtFormNum.Size = new System.Drawing.Size(116, 22);
			this.txtFormNum.TabIndex = 0;
			// 
			// lblFormDate
			// 
			this.lblFormDate.Appearance.Font = new System.Drawing.Font("Tahoma", 10F);
			this.lblFormDate.Location = new System.Drawing.Point(238, 49);
			this.lblFormDate.Name = "lblFormDate";
			this.lblFormDate.Size = new System.Drawing.Size(69, 16);
			this.lblFormDate.TabIndex = 72;
			this.lblFormDate.Text = "Form Date: ";
			// 
			// dteFormDate
			// 
			this.dteFormDate.EditValue = new System.DateTime(2013, 2, 28, 0, 0, 0, 0);
			this.dteFormDate.Location = new System.Drawing.Point(313, 46);
			this.dteFormDate.Name = "dteFormDate";
			this.dteFormDate.Properties.Appearance.Font = new System.Drawing.Font("Tahoma", 10F);
			this.dteFormDate.Properties.Appearance.Options.UseFont = true;
			this.dteFormDate.Properties.Buttons.AddRange(new DevExpress.XtraEditors.Controls.EditorButton[] {
				new DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)});
			this.dteFormDate.Properties.CalendarTimeProperties.Buttons.AddRange(new DevExpress.XtraEditors.Controls.EditorButton[] {
				new DevExpress.XtraEditors.Controls.EditorButton()});
			this.dteFormDate.Properties.CalendarTimeProperties.CloseUpKey = new DevExpress.Utils.KeyShortcut(System.Windows.Forms.Keys.F4);
			this.dteFormDate.Properties.CalendarTimeProperties.PopupBorderStyle = DevExpress.XtraEditors.Controls.PopupBorderStyles.Default;
			this.dteFormDate.Properties.ReadOnly = true;
			this.dteFormDate.Size = new System.Drawing.Size(91, 22);
			this.dteFormDate.TabIndex = 1;
			this.dteFormDate.Closed += new DevExpress.XtraEditors.Controls.ClosedEventHandler(this.dteFormDate_Closed);
			// 
			// lblEmployee
			// 
			this.lblEmployee.Appearance.Font = new System.Drawing.Font("Tahoma", 10F);
			this.lblEmployee.Location = new System.Drawing.Point(38, 78);
			this.lblEmployee.Name = "lblEmployee";
			this.lblEmployee.Size = new System.Drawing.Size(64, 16);
			this.lblEmployee.TabIndex = 74;
			this.lblEmployee.Text = "Employee: ";
			// 
			// bsEmployees
			// 
			this.bsEmployees.DataSource = typeof(NorlaVio.BusinessEntities.Employee);
			// 
			// bsProjects
			// 
			this.bsProjects.DataSource = typeof(NorlaVio.BusinessEntities.Project);
			// 
			// grpProject
			// 
			this.grpProject.Controls.Add(this.lblProjectNum);
			this.grpProject.Controls.Add(this.btnProject);
			this.grpProject.Controls.Add(this.btnJob);
			this.grpProject.Controls.Add(this.xcbProjects);
			this.grpProject.Controls.Add(this.lblProject);
			this.grpProject.Controls.Add(this.xcbJobs);
			this.grpProject.Controls.Add(this.lblJobID);
			this.grpProject.Location = new System.Drawing.Point(108, 130);
			this.grpProject.LookAndFeel.SkinName = "London Liquid Sky";
			this.grpProject.LookAndFeel.UseDefaultLookAndFeel = false;
			this.grpProject.Name = "grpProject";
			this.grpProject.Size = new System.Drawing.Size(315, 88);
			this.grpProject.TabIndex = 8;
			this.grpProject.Text = "Project/Job";
			// 
			// lblProjectNum
			// 
			this.lblProjectNum.Location = new System.Drawing.Point(285, 30);
			this.lblProjectNum.Name = "lblProjectNum";
			this.lblProjectNum.Size = new System.Drawing.Size(11, 13);
			this.lblProjectNum.TabIndex = 95;
			this.lblProjectNum.Text = "( )";
			// 
			// btnProject
			// 
			this.btnProject.Appearance.BackColor = System.Drawing.Color.FromArgb(255, 255, 192);
			this.btnProject.Appearance.BackColor2 = System.Drawing.Color.Sienna;
			this.btnProject.Appearance.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.Vertical;
			this.btnProject.Appearance.Options.UseBackColor = true;
			this.btnProject.Location = new System.Drawing.Point(6, 25);
			this.btnProject.LookAndFeel.Style = DevExpress.LookAndFeel.LookAndFeelStyle.Style3D;
			this.btnProject.LookAndFeel.UseDefaultLookAndFeel = false;
			this.btnProject.Name = "btnProject";
			this.btnProject.Size = new System.Drawing.Size(53, 21);
			this.btnProject.TabIndex = 2;
			this.btnProject.Text = "Project:";
			this.btnProject.Visible = false;
			this.btnProject.Click += new System.EventHandler(this.btnProject_Click);
			// 
			// btnJob
			// 
			this.btnJob.Appearance.BackColor = System.Drawing.Color.FromArgb(255, 255, 192);
			this.btnJob.Appearance.BackColor2 = System.Drawing.Color.Yellow;
			this.btnJob.Appearance.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.Vertical;
			this.btnJob.Appearance.Options.UseBackColor = true;
			this.btnJob.Location = new System.Drawing.Point(22, 52);
			this.btnJob.LookAndFeel.Style = DevExpress.LookAndFeel.LookAndFeelStyle.Style3D;
			this.btnJob.LookAndFeel.UseDefaultLookAndFeel = false;
			this.btnJob.Name = "btnJob";
			this.btnJob.Size = new System.Drawing.Size(37, 21);
			this.btnJob.TabIndex = 3;
			this.btnJob.Text = "Job:";
			this.btnJob.Visible = false;
			this.btnJob.Click += new System.EventHandler(this.btnJob_Click);
			// 
			// xcbProjects
			// 
			this.xcbProjects.Location = new System.Drawing.Point(60, 25);
			this.xcbProjects.Name = "xcbProjects";
			this.xcbProjects.Properties.Appearance.Font = new System.Drawing.Font("Tahoma", 10F);
			this.xcbProjects.Properties.Appearance.Options.UseFont = true;
			this.xcbProjects.Properties.Buttons.AddRange(new DevExpress.XtraEditors.Controls.EditorButton[] {
				new DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)});
			this.xcbProjects.Properties.Columns.AddRange(new DevExpress.XtraEditors.Controls.LookUpColumnInfo[] {
				new DevExpress.XtraEditors.Controls.LookUpColumnInfo("ID", "ID", 35, DevExpress.Utils.FormatType.Numeric, "", false, DevExpress.Utils.HorzAlignment.Far),
				new DevExpress.XtraEditors.Controls.LookUpColumnInfo("ProjectNum", "Project Num", 50, DevExpress.Utils.FormatType.None, "", true, DevExpress.Utils.HorzAlignment.Near),
				new DevExpress.XtraEditors.Controls.LookUpColumnInfo("Description", "Description", 150, DevExpress.Utils.FormatType.None, "", true, DevExpress.Utils.HorzAlignment.Near)});
			this.xcbProjects.Properties.DataSource = this.bsProjects;
			this.xcbProjects.Properties.DisplayMember = "Description";
			this.xcbProjects.Properties.DropDownRows = 35;
			this.xcbProjects.Properties.NullText = "";
			this.xcbProjects.Properties.PopupWidth = 200;
			this.xcbProjects.Properties.ReadOnly = true;
			this.xcbProjects.Properties.SearchMode = DevExpress.XtraEditors.Controls.SearchMode.AutoComplete;
			this.xcbProjects.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.Standard;
			this.xcbProjects.Properties.ValueMember = "ID";
			this.xcbProjects.Size = new System.Drawing.Size(222, 22);
			this.xcbProjects.TabIndex = 0;
			this.xcbProjects.Closed += new DevExpress.XtraEditors.Controls.ClosedEventHandler(this.xcbProjects_Closed);
			this.xcbProjects.EditValueChanged += new System.EventHandler(this.xcbProjects_EditValueChanged);
			this.xcbProjects.Leave += new System.EventHandler(this.xcbProjects_Leave);
			// 
			// lblProject
			// 
			this.lblProject.Appearance.Font = new System.Drawing.Font("Tahoma", 10F);
			this.lblProject.Location = new System.Drawing.Point(5, 28);
			this.lblProject.Name = "lblProject";
			this.lblProject.Size = new System.Drawing.Size(49, 16);
			this.lblProject.TabIndex = 85;
			this.lblProject.Text = "Project: ";
			// 
			// xcbJobs
			// 
			this.xcbJobs.EditValue = new decimal(new int[] { 1, 0, 0, 0 });
			this.xcbJobs.Location = new System.Drawing.Point(60, 52);
			this.xcbJobs.Name = "xcbJobs";
			this.xcbJobs.Properties.Appearance.Font = new System.Drawing.Font("Tahoma", 10F);
			this.xcbJobs.Properties.Appearance.Options.UseFont = true;
			this.xcbJobs.Properties.Buttons.AddRange(new DevExpress.XtraEditors.Controls.EditorButton[] {
				new DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)});
			this.xcbJobs.Properties.Columns.AddRange(new DevExpress.XtraEditors.Controls.LookUpColumnInfo[] {
				new DevExpress.XtraEditors.Controls.LookUpColumnInfo("ID", "ID", 34, DevExpress.Utils.FormatType.Numeric, "", false, DevExpress.Utils.HorzAlignment.Far),
				new DevExpress.XtraEditors.Controls.LookUpColumnInfo("JobNum", "Job Num", 100, DevExpress.Utils.FormatType.None, "", true, DevExpress.Utils.HorzAlignment.Near),
				new DevExpress.XtraEditors.Controls.LookUpColumnInfo("Descrip", "Descrip", 300, DevExpress.Utils.FormatType.None, "", true, DevExpress.Utils.HorzAlignment.Near)});
			this.xcbJobs.Properties.DataSource = this.bsJobs;
			this.xcbJobs.Properties.DisplayMember = "JobNum";
			this.xcbJobs.Properties.DropDownRows = 20;
			this.xcbJobs.Properties.NullText = "";
			this.xcbJobs.Properties.PopupWidth = 400;
			this.xcbJobs.Properties.ReadOnly = true;
			this.xcbJobs.Properties.SearchMode = DevExpress.XtraEditors.Controls.SearchMode.AutoComplete;
			this.xcbJobs.Properties.SortColumnIndex = 1;
			this.xcbJobs.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.Standard;
			this.xcbJobs.Properties.ValueMember = "ID";
			this.xcbJobs.Size = new System.Drawing.Size(222, 22);
			this.xcbJobs.TabIndex = 1;
			this.xcbJobs.Closed += new DevExpress.XtraEditors.Controls.ClosedEventHandler(this.xcbJobs_Closed);
			this.xcbJobs.Leave += new System.EventHandler(this.xcbJobs_Leave);
			// 
			// lblJobID
			// 
			this.lblJobID.Appearance.Font = new System.Drawing.Font("Tahoma", 10F);
			this.lblJobID.Location = new System.Drawing.Point(26, 55);
			this.lblJobID.Name = "lblJobID";
			this.lblJobID.Size = new System.Drawing.Size(28, 16);
			this.lblJobID.TabIndex = 82;
			this.lblJobID.Text = "Job: ";
			// 
			// grpEquip
			// 
			this.grpEquip.Controls.Add(this.btnMaterials);
			this.grpEquip.Controls.Add(this.xcbEquipment);
			this.grpEquip.Controls.Add(this.btnEquip);
			this.grpEquip.Controls.Add(this.labelControl1);
			this.grpEquip.Controls.Add(this.txtUnitOfMeasure);
			this.grpEquip.Controls.Add(this.chkCreateJob);
			this.grpEquip.Controls.Add(this.lblEquipmentUsedID);
			this.grpEquip.Controls.Add(this.xcbMaterial);
			this.grpEquip.Controls.Add(this.lblMaterialID);
			this.grpEquip.Controls.Add(this.spinMaterialQty);
			this.grpEquip.Controls.Add(this.lblMaterialQty);
			this.grpEquip.Location = new System.Drawing.Point(429, 130);
			this.grpEquip.LookAndFeel.SkinName = "London Liquid Sky";
			this.grpEquip.LookAndFeel.UseDefaultLookAndFeel = false;
			this.grpEquip.Name = "grpEquip";
			this.grpEquip.Size = new System.Drawing.Size(347, 140);
			this.grpEquip.TabIndex = 9;
			this.grpEquip.Text = "Asset/Materials";
			// 
			// btnMaterials
			// 
			this.btnMaterials.Appearance.BackColor = System.Drawing.Color.DarkGray;
			this.btnMaterials.Appearance.BackColor2 = System.Drawing.Color.DarkGray;
			this.btnMaterials.Appearance.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.Vertical;
			this.btnMaterials.Appearance.Options.UseBackColor = true;
			this.btnMaterials.Location = new System.Drawing.Point(66, 53);
			this.btnMaterials.LookAndFeel.Style = DevExpress.LookAndFeel.LookAndFeelStyle.Style3D;
			this.btnMaterials.LookAndFeel.UseDefaultLookAndFeel = false;
			this.btnMaterials.Name = "btnMaterials";
			this.btnMaterials.Size = new System.Drawing.Size(59, 20);
			this.btnMaterials.TabIndex = 6;
			this.btnMaterials.Text = "Material:";
			this.btnMaterials.Visible = false;
			this.btnMaterials.Click += new System.EventHandler(this.btnMaterials_Click);
			// 
			// xcbEquipment
			// 
			this.xcbEquipment.Location = new System.Drawing.Point(127, 26);
			this.xcbEquipment.Name = "xcbEquipment";
			this.xcbEquipment.Properties.Buttons.AddRange(new DevExpress.XtraEditors.Controls.EditorButton[] {
				new DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)});
			this.xcbEquipment.Properties.DataSource = this.bsEquip;
			this.xcbEquipment.Properties.DisplayMember = "PlantID";
			this.xcbEquipment.Properties.NullText = "";
			this.xcbEquipment.Properties.PopupFormSize = new System.Drawing.Size(950, 400);
			this.xcbEquipment.Properties.ReadOnly = true;
			this.xcbEquipment.Properties.RepositoryItems.AddRange(new DevExpress.XtraEditors.Repository.RepositoryItem[] {
				this.lupCustomer,
				this.lupStatus,
				this.lupType,
				this.lupCategory});
			this.xcbEquipment.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.Standard;
			this.xcbEquipment.Properties.ValueMember = "ID";
			this.xcbEquipment.Properties.View = this.gridView1;
			this.xcbEquipment.Size = new System.Drawing.Size(200, 20);
			toolTipTitleItem3.Text = "Asset";
			toolTipItem2.LeftIndent = 6;
			toolTipItem2.Text = "Select an asset from this list if you want to allocate ALL activities to the same asset. If left blank, you may choose to allocate an asset (or not) for individual time period activities";
			toolTipTitleItem4.LeftIndent = 6;
			toolTipTitleItem4.Text = "Do this if the worker is using the same machinery for the whole shift.";
			superToolTip2.Items.Add(toolTipTitleItem3);
			superToolTip2.Items.Add(toolTipItem2);
			superToolTip2.Items.Add(toolTipSeparatorItem2);
			superToolTip2.Items.Add(toolTipTitleItem4);
			this.xcbEquipment.SuperTip = superToolTip2;
			this.xcbEquipment.TabIndex = 0;
			this.xcbEquipment.ProcessNewValue += new DevExpress.XtraEditors.Controls.ProcessNewValueEventHandler(this.xcbEquipment_ProcessNewValue);
			this.xcbEquipment.Leave += new System.EventHandler(this.xcbEquipment_Leave);
			// 
			// lupCustomer
			// 
			this.lupCustomer.AutoHeight = false;
			this.lupCustomer.Buttons.AddRange(new DevExpress.XtraEditors.Controls.EditorButton[] {
				new DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)});
			this.lupCustomer.DataSource = this.bsCustomers;
			this.lupCustomer.DisplayMember = "MainName";
			this.lupCustomer.DropDownRows = 20;
			this.lupCustomer.Name = "lupCustomer";
			this.lupCustomer.NullText = "";
			this.lupCustomer.ValueMember = "ID";
			// 
			// bsCustomers
			// 
			this.bsCustomers.DataSource = typeof(NorlaVio.BusinessEntities.Customer);
			// 
			// lupStatus
			// 
			this.lupStatus.AutoHeight = false;
			this.lupStatus.Buttons.AddRange(new DevExpress.XtraEditors.Controls.EditorButton[] {
				new DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)});
			this.lupStatus.DataSource = this.bsStatus;
			this.lupStatus.DisplayMember = "StatusDescription";
			this.lupStatus.DropDownRows = 10;
			this.lupStatus.Name = "lupStatus";
			this.lupStatus.NullText = "";
			this.lupStatus.ValueMember = "ID";
			// 
			// bsStatus
			// 
			this.bsStatus.DataSource = typeof(NorlaVio.BusinessEntities.EquipStatu);
			// 
			// lupType
			// 
			this.lupType.AutoHeight = false;
			this.lupType.Buttons.AddRange(new DevExpress.XtraEditors.Controls.EditorButton[] {
				new DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)});
			this.lupType.DataSource = this.bsTypes;
			this.lupType.DisplayMember = "Description";
			this.lupType.DropDownRows = 10;
			this.lupType.Name = "lupType";
			this.lupType.NullText = "";
			this.lupType.ValueMember = "ID";
			// 
			// bsTypes
			// 
			this.bsTypes.DataSource = typeof(NorlaVio.BusinessEntities.EquipmentType);
			// 
			// lupCategory
			// 
			this.lupCategory.AutoHeight = false;
			this.lupCategory.Buttons.AddRange(new DevExpress.XtraEditors.Controls.EditorButton[] {
				new DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)});
			this.lupCategory.Name = "lupCategory";
			// 
			// gridView1
			// 
			this.gridView1.Columns.AddRange(new DevExpress.XtraGrid.Columns.GridColumn[] {
				this.colID1,
				this.colPlantID,
				this.colSerialNum,
				this.colCustomerID,
				this.colDescrip,
				this.colBrand,
				this.colModel,
				this.colEquipStatus,
				this.colEquipType,
				this.colEquipCategory,
				this.colIsVehicle,
				this.colRegoNum});
			this.gridView1.FocusRectStyle = DevExpress.XtraGrid.Views.Grid.DrawFocusRectStyle.RowFocus;
			this.gridView1.Name = "gridView1";
			this.gridView1.OptionsSelection.EnableAppearanceFocusedCell = false;
			this.gridView1.OptionsView.ColumnAutoWidth = false;
			this.gridView1.OptionsView.EnableAppearanceEvenRow = true;
			this.gridView1.OptionsView.EnableAppearanceOddRow = true;
			this.gridView1.OptionsView.ShowGroupPanel = false;
			// 
			// colID1
			// 
			this.colID1.FieldName = "ID";
			this.colID1.Name = "colID1";
			// 
			// colPlantID
			// 
			this.colPlantID.FieldName = "PlantID";
			this.colPlantID.Name = "colPlantID";
			this.colPlantID.Visible = true;
			this.colPlantID.VisibleIndex = 0;
			this.colPlantID.Width = 70;
			// 
			// colSerialNum
			// 
			this.colSerialNum.FieldName = "SerialNum";
			this.colSerialNum.Name = "colSerialNum";
			this.colSerialNum.Visible = true;
			this.colSerialNum.VisibleIndex = 8;
			this.colSerialNum.Width = 68;
			// 
			// colCustomerID
			// 
			this.colCustomerID.Caption = "Customer";
			this.colCustomerID.ColumnEdit = this.lupCustomer;
			this.colCustomerID.FieldName = "CustomerID";
			this.colCustomerID.Name = "colCustomerID";
			this.colCustomerID.Visible = true;
			this.colCustomerID.VisibleIndex = 10;
			this.colCustomerID.Width = 86;
			// 
			// colDescrip
			// 
			this.colDescrip.Caption = "Description";
			this.colDescrip.FieldName = "Descrip";
			this.colDescrip.Name = "colDescrip";
			this.colDescrip.Visible = true;
			this.colDescrip.VisibleIndex = 1;
			this.colDescrip.Width = 142;
			// 
			// colBrand
			// 
			this.colBrand.FieldName = "Brand";
			this.colBrand.Name = "colBrand";
			this.colBrand.Visible = true;
			this.colBrand.VisibleIndex = 2;
			this.colBrand.Width = 62;
			// 
			// colModel
			// 
			this.colModel.FieldName = "Model";
			this.colModel.Name = "colModel";
			this.colModel.Visible = true;
			this.colModel.VisibleIndex = 3;
			this.colModel.Width = 62;
			// 
			// colEquipStatus
			// 
			this.colEquipStatus.ColumnEdit = this.lupStatus;
			this.colEquipStatus.FieldName = "EquipStatus";
			this.colEquipStatus.Name = "colEquipStatus";
			this.colEquipStatus.Visible = true;
			this.colEquipStatus.VisibleIndex = 4;
			this.colEquipStatus.Width = 73;
			// 
			// colEquipType
			// 
			this.colEquipType.ColumnEdit = this.lupType;
			this.colEquipType.FieldName = "EquipType";
			this.colEquipType.Name = "colEquipType";
			this.colEquipType.Visible = true;
			this.colEquipType.VisibleIndex = 5;
			this.colEquipType.Width = 60;
			// 
			// colEquipCategory
			// 
			this.colEquipCategory.ColumnEdit = this.lupCategory;
			this.colEquipCategory.FieldName = "EquipCategory";
			this.colEquipCategory.Name = "colEquipCategory";
			this.colEquipCategory.Visible = true;
			this.colEquipCategory.VisibleIndex = 6;
			this.colEquipCategory.Width = 81;
			// 
			// colIsVehicle
			// 
			this.colIsVehicle.Caption = "Vehicle";
			this.colIsVehicle.FieldName = "IsVehicle";
			this.colIsVehicle.Name = "colIsVehicle";
			this.colIsVehicle.Visible = true;
			this.colIsVehicle.VisibleIndex = 7;
			this.colIsVehicle.Width = 49;
			// 
			// colRegoNum
			// 
			this.colRegoNum.FieldName = "RegoNum";
			this.colRegoNum.Name = "colRegoNum";
			this.colRegoNum.Visible = true;
			this.colRegoNum.VisibleIndex = 9;
			this.colRegoNum.Width = 86;
			// 
			// btnEquip
			// 
			this.btnEquip.Appearance.BackColor = System.Drawing.Color.LightGreen;
			this.btnEquip.Appearance.BackColor2 = System.Drawing.Color.LightGreen;
			this.btnEquip.Appearance.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.Vertical;
			this.btnEquip.Appearance.Options.UseBackColor = true;
			this.btnEquip.Location = new System.Drawing.Point(43, 26);
			this.btnEquip.LookAndFeel.Style = DevExpress.LookAndFeel.LookAndFeelStyle.Style3D;
			this.btnEquip.LookAndFeel.UseDefaultLookAndFeel = false;
			this.btnEquip.Name = "btnEquip";
			this.btnEquip.Size = new System.Drawing.Size(82, 20);
			this.btnEquip.TabIndex = 5;
			this.btnEquip.Text = "Asset:";
			this.btnEquip.Visible = false;
			this.btnEquip.Click += new System.EventHandler(this.btnEquip_Click);
			// 
			// labelControl1
			// 
			this.labelControl1.Appearance.Font = new System.Drawing.Font("Tahoma", 7F);
			this.labelControl1.Location = new System.Drawing.Point(288, 90);
			this.labelControl1.Name = "labelControl1";
			this.labelControl1.Size = new System.Drawing.Size(32, 11);
			this.labelControl1.TabIndex = 86;
			this.labelControl1.Text = "e.g. KG";
			// 
			// txtUnitOfMeasure
			// 
			this.txtUnitOfMeasure.EditValue = "";
			this.txtUnitOfMeasure.Location = new System.Drawing.Point(233, 81);
			this.txtUnitOfMeasure.Name = "txtUnitOfMeasure";
			this.txtUnitOfMeasure.Properties.Appearance.Font = new System.Drawing.Font("Tahoma", 10F);
			this.txtUnitOfMeasure.Properties.Appearance.Options.UseFont = true;
			this.txtUnitOfMeasure.Properties.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper;
			this.txtUnitOfMeasure.Properties.ReadOnly = true;
			this.txtUnitOfMeasure.Size = new System.Drawing.Size(49, 22);
			this.txtUnitOfMeasure.TabIndex = 3;
			// 
			// chkCreateJob
			// 
			this.chkCreateJob.Location = new System.Drawing.Point(125, 112);
			this.chkCreateJob.Name = "chkCreateJob";
			this.chkCreateJob.Properties.Appearance.Font = new System.Drawing.Font("Tahoma", 10F);
			this.chkCreateJob.Properties.Appearance.ForeColor = System.Drawing.SystemColors.ControlDarkDark;
			this.chkCreateJob.Properties.Appearance.Options.UseFont = true;
			this.chkCreateJob.Properties.Appearance.Options.UseForeColor = true;
			this.chkCreateJob.Properties.Caption = "Link to Equipment History?";
			this.chkCreateJob.Size = new System.Drawing.Size(189, 21);
			toolTipTitleItem5.Text = "Link to Equipment history";
			toolTipItem3.LeftIndent = 6;
			toolTipItem3.Text = "Ticking this box will create a completed job which will be linked against the selected equipment history.";
			toolTipTitleItem6.LeftIndent = 6;
			toolTipTitleItem6.Text = "If this box is left un-ticked, the Hours Worked value will be added to the selected equipment's Current Hours.";
			superToolTip3.Items.Add(toolTipTitleItem5);
			superToolTip3.Items.Add(toolTipItem3);
			superToolTip3.Items.Add(toolTipSeparatorItem3);
			superToolTip3.Items.Add(toolTipTitleItem6);
			this.chkCreateJob.SuperTip = superToolTip3;
			this.chkCreateJob.TabIndex = 4;
			this.chkCreateJob.Visible = false;
			// 
			// lblEquipmentUsedID
			// 
			this.lblEquipmentUsedID.Appearance.Font = new System.Drawing.Font("Tahoma", 10F);
			this.lblEquipmentUsedID.Location = new System.Drawing.Point(49, 29);
			this.lblEquipmentUsedID.Name = "lblEquipmentUsedID";
			this.lblEquipmentUsedID.Size = new System.Drawing.Size(72, 16);
			this.lblEquipmentUsedID.TabIndex = 81;
			this.lblEquipmentUsedID.Text = "Asset Used: ";
			// 
			// xcbMaterial
			// 
			this.xcbMaterial.EditValue = new decimal(new int[] { 1, 0, 0, 0 });
			this.xcbMaterial.Location = new System.Drawing.Point(127, 52);
			this.xcbMaterial.Name = "xcbMaterial";
			this.xcbMaterial.Properties.Appearance.Font = new System.Drawing.Font("Tahoma", 10F);
			this.xcbMaterial.Properties.Appearance.Options.UseFont = true;
			this.xcbMaterial.Properties.Buttons.AddRange(new DevExpress.XtraEditors.Controls.EditorButton[] {
				new DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)});
			this.xcbMaterial.Properties.Columns.AddRange(new DevExpress.XtraEditors.Controls.LookUpColumnInfo[] {
				new DevExpress.XtraEditors.Controls.LookUpColumnInfo("ID", "ID", 34, DevExpress.Utils.FormatType.Numeric, "", false, DevExpress.Utils.HorzAlignment.Far),
				new DevExpress.XtraEditors.Controls.LookUpColumnInfo("Description", "Description", 200, DevExpress.Utils.FormatType.None, "", true, DevExpress.Utils.HorzAlignment.Near),
				new DevExpress.XtraEditors.Controls.LookUpColumnInfo("IsActive", 50, "Active"),
				new DevExpress.XtraEditors.Controls.LookUpColumnInfo("SellPrice", 50, "$"),
				new DevExpress.XtraEditors.Controls.LookUpColumnInfo("SellUnit", "SellUnit", 20, DevExpress.Utils.FormatType.None, "", false, DevExpress.Utils.HorzAlignment.Default)});
			this.xcbMaterial.Properties.DataSource = this.bsMaterials;
			this.xcbMaterial.Properties.DisplayMember = "Description";
			this.xcbMaterial.Properties.NullText = "";
			this.xcbMaterial.Properties.PopupWidth = 200;
			this.xcbMaterial.Properties.ReadOnly = true;
			this.xcbMaterial.Properties.SearchMode = DevExpress.XtraEditors.Controls.SearchMode.AutoComplete;
			this.xcbMaterial.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.Standard;
			this.xcbMaterial.Properties.ValueMember = "ID";
			this.xcbMaterial.Size = new System.Drawing.Size(200, 22);
			this.xcbMaterial.TabIndex = 1;
			this.xcbMaterial.Closed += new DevExpress.XtraEditors.Controls.ClosedEventHandler(this.xcbMaterial_Closed);
			// 
			// lblMaterialID
			// 
			this.lblMaterialID.Appearance.Font = new System.Drawing.Font("Tahoma", 10F);
			this.lblMaterialID.Location = new System.Drawing.Point(66, 56);
			this.lblMaterialID.Name = "lblMaterialID";
			this.lblMaterialID.Size = new System.Drawing.Size(55, 16);
			this.lblMaterialID.TabIndex = 83;
			this.lblMaterialID.Text = "Material: ";
			// 
			// spinMaterialQty
			// 
			this.spinMaterialQty.EditValue = new decimal(new int[] { 1, 0, 0, 0 });
			this.spinMaterialQty.Location = new System.Drawing.Point(127, 81);
			this.spinMaterialQty.Name = "spinMaterialQty";
			this.spinMaterialQty.Properties.Appearance.Font = new System.Drawing.Font("Tahoma", 10F);
			this.spinMaterialQty.Properties.Appearance.Options.UseFont = true;
			this.spinMaterialQty.Properties.Buttons.AddRange(new DevExpress.XtraEditors.Controls.EditorButton[] {
				new DevExpress.XtraEditors.Controls.EditorButton()});
			this.spinMaterialQty.Properties.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric;
			this.spinMaterialQty.Properties.Mask.EditMask = "f";
			this.spinMaterialQty.Properties.ReadOnly = true;
			this.spinMaterialQty.Size = new System.Drawing.Size(100, 22);
			this.spinMaterialQty.TabIndex = 2;
			// 
			// lblMaterialQty
			// 
			this.lblMaterialQty.Appearance.Font = new System.Drawing.Font("Tahoma", 10F);
			this.lblMaterialQty.Appearance.ForeColor = System.Drawing.SystemColors.ControlDarkDark;
			this.lblMaterialQty.Location = new System.Drawing.Point(43, 84);
			this.lblMaterialQty.Name = "lblMaterialQty";
			this.lblMaterialQty.Size = new System.Drawing.Size(78, 16);
			this.lblMaterialQty.TabIndex = 84;
			this.lblMaterialQty.Text = "Material Qty: ";
			// 
			// btnEmployee
			// 
			this.btnEmployee.Appearance.BackColor = System.Drawing.Color.PeachPuff;
			this.btnEmployee.Appearance.BackColor2 = System.Drawing.Color.IndianRed;
			this.btnEmployee.Appearance.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.Vertical;
			this.btnEmployee.Appearance.Options.UseBackColor = true;
			this.btnEmployee.Location = new System.Drawing.Point(34, 76);
			this.btnEmployee.LookAndFeel.Style = DevExpress.LookAndFeel.LookAndFeelStyle.Style3D;
			this.btnEmployee.LookAndFeel.UseDefaultLookAndFeel = false;
			this.btnEmployee.Name = "btnEmployee";
			this.btnEmployee.Size = new System.Drawing.Size(72, 20);
			this.btnEmployee.TabIndex = 13;
			this.btnEmployee.Text = "Employee:";
			this.btnEmployee.Visible = false;
			this.btnEmployee.Click += new System.EventHandler(this.btnEmployee_Click);
			// 
			// chkExported
			// 
			this.chkExported.Location = new System.Drawing.Point(996, 48);
			this.chkExported.Name = "chkExported";
			this.chkExported.Properties.Caption = "Exported";
			this.chkExported.Size = new System.Drawing.Size(75, 18);
			this.chkExported.TabIndex = 4;
			// 
			// xcbEmployees
			// 
			this.xcbEmployees.Location = new System.Drawing.Point(108, 76);
			this.xcbEmployees.Name = "xcbEmployees";
			this.xcbEmployees.Properties.Buttons.AddRange(new DevExpress.XtraEditors.Controls.EditorButton[] {
				new DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)});
			this.xcbEmployees.Properties.DataSource = this.bsEmployees;
			this.xcbEmployees.Properties.DisplayMember = "AKA";
			this.xcbEmployees.Properties.NullText = "";
			this.xcbEmployees.Properties.PopupFormSize = new System.Drawing.Size(550, 400);
			this.xcbEmployees.Properties.ReadOnly = true;
			this.xcbEmployees.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.Standard;
			this.xcbEmployees.Properties.ValueMember = "ID";
			this.xcbEmployees.Properties.View = this.gridLookUpEdit1View;
			this.xcbEmployees.Size = new System.Drawing.Size(292, 20);
			this.xcbEmployees.TabIndex = 5;
			this.xcbEmployees.ProcessNewValue += new DevExpress.XtraEditors.Controls.ProcessNewValueEventHandler(this.xcbEmployees_ProcessNewValue);
			// 
			// gridLookUpEdit1View
			// 
			this.gridLookUpEdit1View.Columns.AddRange(new DevExpress.XtraGrid.Columns.GridColumn[] {
				this.colID,
				this.colEmpCode,
				this.colRoleID,
				this.colSurname,
				this.colFirstNames,
				this.colAKA,
				this.colSex,
				this.colCrew,
				this.colDepartment,
				this.colMobile});
			this.gridLookUpEdit1View.FocusRectStyle = DevExpress.XtraGrid.Views.Grid.DrawFocusRectStyle.RowFocus;
			this.gridLookUpEdit1View.Name = "gridLookUpEdit1View";
			this.gridLookUpEdit1View.OptionsSelection.EnableAppearanceFocusedCell = false;
			this.gridLookUpEdit1View.OptionsView.ShowGroupPanel = false;
			// 
			// colID
			// 
			this.colID.FieldName = "ID";
			this.colID.Name = "colID";
			// 
			// colEmpCode
			// 
			this.colEmpCode.FieldName = "EmpCode";
			this.colEmpCode.Name = "colEmpCode";
			this.colEmpCode.Visible = true;
			this.colEmpCode.VisibleIndex = 0;
			this.colEmpCode.Width = 76;
			// 
			// colRoleID
			// 
			this.colRoleID.Caption = "Role";
			this.colRoleID.FieldName = "RoleID";
			this.colRoleID.Name = "colRoleID";
			this.colRoleID.Visible = true;
			this.colRoleID.VisibleIndex = 6;
			this.colRoleID.Width = 117;
			// 
			// colSurname
			// 
			this.colSurname.FieldName = "Surname";
			this.colSurname.Name = "colSurname";
			this.colSurname.Visible = true;
			this.colSurname.VisibleIndex = 2;
			this.colSurname.Width = 87;
			// 
			// colFirstNames
			// 
			this.colFirstNames.FieldName = "FirstNames";
			this.colFirstNames.Name = "colFirstNames";
			this.colFirstNames.Visible = true;
			this.colFirstNames.VisibleIndex = 3;
			this.colFirstNames.Width = 87;
			// 
			// colAKA
			// 
			this.colAKA.FieldName = "AKA";
			this.colAKA.Name = "colAKA";
			this.colAKA.Visible = true;
			this.colAKA.VisibleIndex = 1;
			this.colAKA.Width = 202;
			// 
			// colSex
			// 
			this.colSex.Caption = "Gender";
			this.colSex.FieldName = "Sex";
			this.colSex.Name = "colSex";
			this.colSex.Visible = true;
			this.colSex.VisibleIndex = 4;
			this.colSex.Width = 53;
			// 
			// colCrew
			// 
			this.colCrew.FieldName = "Crew";
			this.colCrew.Name = "colCrew";
			this.colCrew.Visible = true;
			this.colCrew.VisibleIndex = 5;
			this.colCrew.Width = 74;
			// 
			// colDepartment
			// 
			this.colDepartment.FieldName = "Department";
			this.colDepartment.Name = "colDepartment";
			this.colDepartment.Width = 78;
			// 
			// colMobile
			// 
			this.colMobile.FieldName = "Mobile";
			this.colMobile.Name = "colMobile";
			this.colMobile.Visible = true;
			this.colMobile.VisibleIndex = 7;
			this.colMobile.Width = 148;
			// 
			// bsCategories
			// 
			this.bsCategories.DataSource = typeof(NorlaVio.BusinessEntities.EquipmentCategory);
			// 
			// xdg
			// 
			this.xdg.Anchor = ((System.Windows.Forms.AnchorStyles)((((System.Windows.Forms.AnchorStyles.Top | System.Windows.Forms.AnchorStyles.Bottom) 
				| System.Windows.Forms.AnchorStyles.Left) 
				| System.Windows.Forms.AnchorStyles.Right)));
			this.xdg.DataSource = this.bsTimeSheetActivities;
			this.xdg.Location = new System.Drawing.Point(0, 276);
			this.xdg.MainView = this.gvw;
			this.xdg.Name = "xdg";
			this.xdg.RepositoryItems.AddRange(new DevExpress.XtraEditors.Repository.RepositoryItem[] {
				this.repositoryItemTimeEdit1,
				this.lupPCRates,
				this.lupEmps,
				this.lupEquips,
				this.lupStockItems});
			this.xdg.Size = new System.Drawing.Size(1069, 265);
			this.xdg.TabIndex = 11;
			this.xdg.ViewCollection.AddRange(new DevExpress.XtraGrid.Views.Base.BaseView[] {
				this.gvw});
			// 
			// bsTimeSheetActivities
			// 
			this.bsTimeSheetActivities.DataSource = typeof(NorlaVio.BusinessEntities.TimeSheetActivity);
			// 
			// gvw
			// 
			this.gvw.Appearance.HeaderPanel.Options.UseTextOptions = true;
			this.gvw.Appearance.HeaderPanel.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center;
			this.gvw.Appearance.HeaderPanel.TextOptions.WordWrap = DevExpress.Utils.WordWrap.Wrap;
			this.gvw.ColumnPanelRowHeight = 35;
			this.gvw.Columns.AddRange(new DevExpress.XtraGrid.Columns.GridColumn[] {
				this.colID2,
				this.colTimeSheetID,
				this.colTimeStart,
				this.colTimeEnd,
				this.colActivityID,
				this.colActivityDesc,
				this.colSite,
				this.colEquipmentID,
				this.colEmployeeID,
				this.colDistanceStart,
				this.colDistanceEnd,
				this.colMaterial1Type,
				this.colMaterial1Qty,
				this.colMaterial2Type,
				this.colMaterial2Qty,
				this.colSerialType,
				this.colSerialQty,
				this.colSerialNum1,
				this.colTotalDistance,
				this.colTotalTime,
				this.colTotalHours});
			this.gvw.FocusRectStyle = DevExpress.XtraGrid.Views.Grid.DrawFocusRectStyle.RowFocus;
			this.gvw.GridControl = this.xdg;
			this.gvw.GroupFormat = "[#image]{1} {2}";
			this.gvw.Name = "gvw";
			this.gvw.OptionsBehavior.AllowIncrementalSearch = true;
			this.gvw.OptionsBehavior.Editable = false;
			this.gvw.OptionsView.ColumnAutoWidth = false;
			this.gvw.OptionsView.EnableAppearanceEvenRow = true;
			this.gvw.OptionsView.EnableAppearanceOddRow = true;
			this.gvw.OptionsView.ShowFooter = true;
			this.gvw.SortInfo.AddRange(new DevExpress.XtraGrid.Columns.GridColumnSortInfo[] {
				new DevExpress.XtraGrid.Columns.GridColumnSortInfo(this.colTimeStart, DevExpress.Data.ColumnSortOrder.Ascending)});
			this.gvw.DoubleClick += new System.EventHandler(this.gvw_DoubleClick);
			// 
			// colID2
			// 
			this.colID2.FieldName = "ID";
			this.colID2.Name = "colID2";
			// 
			// colTimeSheetID
			// 
			this.colTimeSheetID.FieldName = "TimeSheetID";
			this.colTimeSheetID.Name = "colTimeSheetID";
			// 
			// colTimeStart
			// 
			this.colTimeStart.DisplayFormat.FormatString = "t";
			this.colTimeStart.DisplayFormat.FormatType = DevExpress.Utils.FormatType.DateTime;
			this.colTimeStart.FieldName = "TimeStart";
			this.colTimeStart.Name = "colTimeStart";
			this.colTimeStart.Visible = true;
			this.colTimeStart.VisibleIndex = 0;
			this.colTimeStart.Width = 57;
			// 
			// colTimeEnd
			// 
			this.colTimeEnd.DisplayFormat.FormatString = "t";
			this.colTimeEnd.DisplayFormat.FormatType = DevExpress.Utils.FormatType.DateTime;
			this.colTimeEnd.FieldName = "TimeEnd";
			this.colTimeEnd.Name = "colTimeEnd";
			this.colTimeEnd.Visible = true;
			this.colTimeEnd.VisibleIndex = 1;
			this.colTimeEnd.Width = 60;
			// 
			// colActivityID
			// 
			this.colActivityID.Caption = "Activity";
			this.colActivityID.ColumnEdit = this.lupPCRates;
			this.colActivityID.FieldName = "ActivityID";
			this.colActivityID.Name = "colActivityID";
			this.colActivityID.Visible = true;
			this.colActivityID.VisibleIndex = 3;
			this.colActivityID.Width = 149;
			// 
			// lupPCRates
			// 
			this.lupPCRates.AutoHeight = false;
			this.lupPCRates.Buttons.AddRange(new DevExpress.XtraEditors.Controls.EditorButton[] {
				new DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)});
			this.lupPCRates.DataSource = this.bsProjectChargeRates;
			this.lupPCRates.DisplayMember = "RateName";
			this.lupPCRates.DropDownRows = 10;
			this.lupPCRates.Name = "lupPCRates";
			this.lupPCRates.NullText = "";
			this.lupPCRates.ValueMember = "ID";
			// 
			// bsProjectChargeRates
			// 
			this.bsProjectChargeRates.DataSource = typeof(NorlaVio.BusinessEntities.ProjectChargeRate);
			// 
			// colActivityDesc
			// 
			this.colActivityDesc.Caption = "Details";
			this.colActivityDesc.FieldName = "ActivityDescription";
			this.colActivityDesc.Name = "colActivityDesc";
			this.colActivityDesc.Visible = true;
			this.colActivityDesc.VisibleIndex = 4;
			this.colActivityDesc.Width = 202;
			// 
			// colSite
			// 
			this.colSite.FieldName = "Site";
			this.colSite.Name = "colSite";
			this.colSite.Visible = true;
			this.colSite.VisibleIndex = 6;
			this.colSite.Width = 58;
			// 
			// colEquipmentID
			// 
			this.colEquipmentID.Caption = "Equipment";
			this.colEquipmentID.ColumnEdit = this.lupEquips;
			this.colEquipmentID.FieldName = "EquipmentID";
			this.colEquipmentID.Name = "colEquipmentID";
			this.colEquipmentID.Visible = true;
			this.colEquipmentID.VisibleIndex = 5;
			this.colEquipmentID.Width = 119;
			// 
			// lupEquips
			// 
			this.lupEquips.AutoHeight = false;
			this.lupEquips.Buttons.AddRange(new DevExpress.XtraEditors.Controls.EditorButton[] {
				new DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)});
			this.lupEquips.DataSource = this.bsEquip;
			this.lupEquips.DisplayMember = "PlantID";
			this.lupEquips.DropDownRows = 20;
			this.lupEquips.Name = "lupEquips";
			this.lupEquips.NullText = "";
			this.lupEquips.ValueMember = "ID";
			// 
			// colEmployeeID
			// 
			this.colEmployeeID.Caption = "Employee";
			this.colEmployeeID.ColumnEdit = this.lupEmps;
			this.colEmployeeID.FieldName = "EmployeeID";
			this.colEmployeeID.Name = "colEmployeeID";
			this.colEmployeeID.Width = 97;
			// 
			// lupEmps
			// 
			this.lupEmps.AutoHeight = false;
			this.lupEmps.Buttons.AddRange(new DevExpress.XtraEditors.Controls.EditorButton[] {
				new DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)});
			this.lupEmps.DataSource = this.bsEmployees;
			this.lupEmps.DisplayMember = "AKA";
			this.lupEmps.DropDownRows = 20;
			this.lupEmps.Name = "lupEmps";
			this.lupEmps.NullText = "";
			this.lupEmps.ValueMember = "ID";
			// 
			// colDistanceStart
			// 
			this.colDistanceStart.FieldName = "DistanceStart";
			this.colDistanceStart.Name = "colDistanceStart";
			this.colDistanceStart.Visible = true;
			this.colDistanceStart.VisibleIndex = 8;
			this.colDistanceStart.Width = 76;
			// 
			// colDistanceEnd
			// 
			this.colDistanceEnd.FieldName = "DistanceEnd";
			this.colDistanceEnd.Name = "colDistanceEnd";
			this.colDistanceEnd.Visible = true;
			this.colDistanceEnd.VisibleIndex = 9;
			// 
			// colMaterial1Type
			// 
			this.colMaterial1Type.Caption = "Material 1";
			this.colMaterial1Type.ColumnEdit = this.lupStockItems;
			this.colMaterial1Type.FieldName = "Material1Type";
			this.colMaterial1Type.Name = "colMaterial1Type";
			this.colMaterial1Type.Visible = true;
			this.colMaterial1Type.VisibleIndex = 10;
			// 
			// lupStockItems
			// 
			this.lupStockItems.AutoHeight = false;
			this.lupStockItems.Buttons.AddRange(new DevExpress.XtraEditors.Controls.EditorButton[] {
				new DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)});
			this.lupStockItems.DataSource = this.bsAllMaterials;
			this.lupStockItems.DisplayMember = "Description";
			this.lupStockItems.DropDownRows = 20;
			this.lupStockItems.Name = "lupStockItems";
			this.lupStockItems.NullText = "";
			this.lupStockItems.ValueMember = "ID";
			// 
			// bsAllMaterials
			// 
			this.bsAllMaterials.DataSource = typeof(NorlaVio.BusinessEntities.StockItem);
			// 
			// colMaterial1Qty
			// 
			this.colMaterial1Qty.Caption = "Material 1 Qty";
			this.colMaterial1Qty.FieldName = "Material1Qty";
			this.colMaterial1Qty.Name = "colMaterial1Qty";
			this.colMaterial1Qty.Visible = true;
			this.colMaterial1Qty.VisibleIndex = 11;
			this.colMaterial1Qty.Width = 47;
			// 
			// colMaterial2Type
			// 
			this.colMaterial2Type.Caption = "Material 2";
			this.colMaterial2Type.ColumnEdit = this.lupStockItems;
			this.colMaterial2Type.FieldName = "Material2Type";
			this.colMaterial2Type.Name = "colMaterial2Type";
			this.colMaterial2Type.Visible = true;
			this.colMaterial2Type.VisibleIndex = 12;
			// 
			// colMaterial2Qty
			// 
			this.colMaterial2Qty.Caption = "Material 2 Qty";
			this.colMaterial2Qty.FieldName = "Material2Qty";
			this.colMaterial2Qty.Name = "colMaterial2Qty";
			this.colMaterial2Qty.Visible = true;
			this.colMaterial2Qty.VisibleIndex = 13;
			this.colMaterial2Qty.Width = 46;
			// 
			// colSerialType
			// 
			this.colSerialType.Caption = "Serial Stock";
			this.colSerialType.ColumnEdit = this.lupStockItems;
			this.colSerialType.FieldName = "SerialType";
			this.colSerialType.Name = "colSerialType";
			this.colSerialType.Visible = true;
			this.colSerialType.VisibleIndex = 14;
			// 
			// colSerialQty
			// 
			this.colSerialQty.Caption = "Serial Qty";
			this.colSerialQty.FieldName = "SerialQty";
			this.colSerialQty.Name = "colSerialQty";
			this.colSerialQty.Visible = true;
			this.colSerialQty.VisibleIndex = 15;
			// 
			// colSerialNum1
			// 
			this.colSerialNum1.Caption = "Serial #";
			this.colSerialNum1.FieldName = "SerialNum";
			this.colSerialNum1.Name = "colSerialNum1";
			this.colSerialNum1.Visible = true;
			this.colSerialNum1.VisibleIndex = 16;
			// 
			// colTotalDistance
			// 
			this.colTotalDistance.Caption = "Total Distance";
			this.colTotalDistance.FieldName = "colTotalDistance";
			this.colTotalDistance.Name = "colTotalDistance";
			this.colTotalDistance.Summary.AddRange(new DevExpress.XtraGrid.GridSummaryItem[] {
				new DevExpress.XtraGrid.GridColumnSummaryItem(DevExpress.Data.SummaryItemType.Sum, "colTotalDistance", "SUM={0:0.##}")});
			this.colTotalDistance.UnboundExpression = "Iif([DistanceEnd]  > 0, [DistanceEnd] - [DistanceStart] , 0.0)";
			this.colTotalDistance.UnboundType = DevExpress.Data.UnboundColumnType.Decimal;
			this.colTotalDistance.Visible = true;
			this.colTotalDistance.VisibleIndex = 7;
			// 
			// colTotalTime
			// 
			this.colTotalTime.Caption = "Total Time (Minutes)";
			this.colTotalTime.DisplayFormat.FormatString = "{0:#0.00}";
			this.colTotalTime.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Custom;
			this.colTotalTime.FieldName = "colTotalTime";
			this.colTotalTime.Name = "colTotalTime";
			this.colTotalTime.Summary.AddRange(new DevExpress.XtraGrid.GridSummaryItem[] {
				new DevExpress.XtraGrid.GridColumnSummaryItem(DevExpress.Data.SummaryItemType.Sum, "colTotalTime", "SUM={0:0.##}")});
			this.colTotalTime.UnboundExpression = "DateDiffMinute([TimeStart], [TimeEnd])";
			this.colTotalTime.UnboundType = DevExpress.Data.UnboundColumnType.Decimal;
			this.colTotalTime.Visible = true;
			this.colTotalTime.VisibleIndex = 2;
			// 
			// colTotalHours
			// 
			this.colTotalHours.Caption = "Total Hours";
			this.colTotalHours.DisplayFormat.FormatString = "{0:##.##}";
			this.colTotalHours.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Custom;
			this.colTotalHours.FieldName = "colTotalHours";
			this.colTotalHours.Name = "colTotalHours";
			this.colTotalHours.UnboundExpression = "DateDiffHour([TimeStart], [TimeEnd])";
			this.colTotalHours.UnboundType = DevExpress.Data.UnboundColumnType.DateTime;
			// 
			// repositoryItemTimeEdit1
			// 
			this.repositoryItemTimeEdit1.AutoHeight = false;
			this.repositoryItemTimeEdit1.Buttons.AddRange(new DevExpress.XtraEditors.Controls.EditorButton[] {
				new DevExpress.XtraEditors.Controls.EditorButton()});
			this.repositoryItemTimeEdit1.CloseUpKey = new DevExpress.Utils.KeyShortcut(System.Windows.Forms.Keys.F4);
			this.repositoryItemTimeEdit1.Name = "repositoryItemTimeEdit1";
			this.repositoryItemTimeEdit1.PopupBorderStyle = DevExpress.XtraEditors.Controls.PopupBorderStyles.Default;
			// 
			// btnFormNum
			// 
			this.btnFormNum.Appearance.BackColor = System.Drawing.Color.PeachPuff;
			this.btnFormNum.Appearance.BackColor2 = System.Drawing.Color.BurlyWood;
			this.btnFormNum.Appearance.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.Vertical;
			this.btnFormNum.Appearance.Options.UseBackColor = true;
			this.btnFormNum.Location = new System.Drawing.Point(34, 47);
			this.btnFormNum.LookAndFeel.Style = DevExpress.LookAndFeel.LookAndFeelStyle.Style3D;
			this.btnFormNum.LookAndFeel.UseDefaultLookAndFeel = false;
			this.btnFormNum.Name = "btnFormNum";
			this.btnFormNum.Size = new System.Drawing.Size(72, 20);
			this.btnFormNum.TabIndex = 104;
			this.btnFormNum.Text = "Form No:";
			this.btnFormNum.Visible = false;
			this.btnFormNum.Click += new System.EventHandler(this.btnFormNum_Click);
			// 
			// lblDay
			// 
			this.lblDay.Appearance.Font = new System.Drawing.Font("Tahoma", 8.25F, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
			this.lblDay.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None;
			this.lblDay.Location = new System.Drawing.Point(410, 50);
			this.lblDay.Name = "lblDay";
			this.lblDay.Size = new System.Drawing.Size(55, 13);
			this.lblDay.TabIndex = 109;
			// 
			// labelControl2
			// 
			this.labelControl2.Appearance.Font = new System.Drawing.Font("Tahoma", 10F);
			this.labelControl2.Location = new System.Drawing.Point(490, 49);
			this.labelControl2.Name = "labelControl2";
			this.labelControl2.Size = new System.Drawing.Size(35, 16);
			this.labelControl2.TabIndex = 4;
			this.labelControl2.Text = "Shift: ";
			// 
			// xcbShifts
			// 
			this.xcbShifts.EditValue = new decimal(new int[] { 1, 0, 0, 0 });
			this.xcbShifts.Location = new System.Drawing.Point(531, 46);
			this.xcbShifts.Name = "xcbShifts";
			this.xcbShifts.Properties.Appearance.Font = new System.Drawing.Font("Tahoma", 10F);
			this.xcbShifts.Properties.Appearance.Options.UseFont = true;
			this.xcbShifts.Properties.Buttons.AddRange(new DevExpress.XtraEditors.Controls.EditorButton[] {
				new DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)});
			this.xcbShifts.Properties.Columns.AddRange(new DevExpress.XtraEditors.Controls.LookUpColumnInfo[] {
				new DevExpress.XtraEditors.Controls.LookUpColumnInfo("ID", "ID", 35, DevExpress.Utils.FormatType.Numeric, "", false, DevExpress.Utils.HorzAlignment.Far),
				new DevExpress.XtraEditors.Controls.LookUpColumnInfo("ShiftName", "Shift Name", 150, DevExpress.Utils.FormatType.None, "", true, DevExpress.Utils.HorzAlignment.Near),
				new DevExpress.XtraEditors.Controls.LookUpColumnInfo("ShiftStart", "Shift Start", 75, DevExpress.Utils.FormatType.DateTime, "HH:mm", true, DevExpress.Utils.HorzAlignment.Near),
				new DevExpress.XtraEditors.Controls.LookUpColumnInfo("ShiftEnd", "Shift End", 75, DevExpress.Utils.FormatType.DateTime, "HH:mm", true, DevExpress.Utils.HorzAlignment.Near)});
			this.xcbShifts.Properties.DataSource = this.bsShifts;
			this.xcbShifts.Properties.DisplayMember = "ShiftName";
			this.xcbShifts.Properties.DropDownRows = 20;
			this.xcbShifts.Properties.NullText = "";
			this.xcbShifts.Properties.PopupWidth = 400;
			this.xcbShifts.Properties.ReadOnly = true;
			this.xcbShifts.Properties.SearchMode = DevExpress.XtraEditors.Controls.SearchMode.AutoComplete;
			this.xcbShifts.Properties.SortColumnIndex = 1;
			this.xcbShifts.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.Standard;
			this.xcbShifts.Properties.ValueMember = "ID";
			this.xcbShifts.Size = new System.Drawing.Size(128, 22);
			this.xcbShifts.TabIndex = 2;
			// 
			// bsShifts
			// 
			this.bsShifts.DataSource = typeof(NorlaVio.BusinessEntities.Shift);
			// 
			// labelControl3
			// 
			this.labelControl3.Appearance.Font = new System.Drawing.Font("Tahoma", 10F);
			this.labelControl3.Location = new System.Drawing.Point(772, 78);
			this.labelControl3.Name = "labelControl3";
			this.labelControl3.Size = new System.Drawing.Size(70, 16);
			this.labelControl3.TabIndex = 4;
			this.labelControl3.Text = "Supervisor: ";
			// 
			// grpLocation
			// 
			this.grpLocation.Controls.Add(this.txtJobLocation);
			this.grpLocation.Controls.Add(this.lblJobLocation);
			this.grpLocation.Controls.Add(this.btnMap);
			this.grpLocation.Controls.Add(gPSLongLabel);
			this.grpLocation.Controls.Add(this.txtLong);
			this.grpLocation.Controls.Add(gPSLatLabel);
			this.grpLocation.Controls.Add(this.txtLat);
			this.grpLocation.Location = new System.Drawing.Point(784, 130);
			this.grpLocation.LookAndFeel.SkinName = "London Liquid Sky";
			this.grpLocation.LookAndFeel.UseDefaultLookAndFeel = false;
			this.grpLocation.Name = "grpLocation";
			this.grpLocation.Size = new System.Drawing.Size(276, 112);
			this.grpLocation.TabIndex = 10;
			this.grpLocation.Text = "Location";
			// 
			// txtJobLocation
			// 
			this.txtJobLocation.EditValue = "";
			this.txtJobLocation.Location = new System.Drawing.Point(71, 25);
			this.txtJobLocation.Name = "txtJobLocation";
			this.txtJobLocation.Properties.Appearance.Font = new System.Drawing.Font("Tahoma", 10F);
			this.txtJobLocation.Properties.Appearance.Options.UseFont = true;
			this.txtJobLocation.Properties.ReadOnly = true;
			this.txtJobLocation.Size = new System.Drawing.Size(200, 22);
			this.txtJobLocation.TabIndex = 0;
			// 
			// lblJobLocation
			// 
			this.lblJobLocation.Appearance.Font = new System.Drawing.Font("Tahoma", 10F);
			this.lblJobLocation.Appearance.ForeColor = System.Drawing.SystemColors.ControlDarkDark;
			this.lblJobLocation.Location = new System.Drawing.Point(9, 28);
			this.lblJobLocation.Name = "lblJobLocation";
			this.lblJobLocation.Size = new System.Drawing.Size(56, 16);
			this.lblJobLocation.TabIndex = 106;
			this.lblJobLocation.Text = "Location: ";
			// 
			// btnMap
			// 
			this.btnMap.Appearance.BackColor = System.Drawing.Color.PaleGreen;
			this.btnMap.Appearance.BackColor2 = System.Drawing.Color.Green;
			this.btnMap.Appearance.Font = new System.Drawing.Font("Tahoma", 8.25F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)(1)), true);
			this.btnMap.Appearance.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.Vertical;
			this.btnMap.Appearance.Options.UseBackColor = true;
			this.btnMap.Appearance.Options.UseFont = true;
			this.btnMap.Appearance.Options.UseTextOptions = true;
			this.btnMap.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center;
			this.btnMap.Appearance.TextOptions.VAlignment = DevExpress.Utils.VertAlignment.Center;
			this.btnMap.Location = new System.Drawing.Point(172, 53);
			this.btnMap.LookAndFeel.Style = DevExpress.LookAndFeel.LookAndFeelStyle.Style3D;
			this.btnMap.LookAndFeel.UseDefaultLookAndFeel = false;
			this.btnMap.Name = "btnMap";
			this.btnMap.Size = new System.Drawing.Size(26, 45);
			this.btnMap.TabIndex = 3;
			this.btnMap.Text = "M";
			this.btnMap.Click += new System.EventHandler(this.btnMap_Click);
			// 
			// txtLong
			// 
			this.txtLong.DataBindings.Add(new System.Windows.Forms.Binding("EditValue", this.bsTimesheet, "GPSLong", true));
			this.txtLong.Location = new System.Drawing.Point(71, 78);
			this.txtLong.Name = "txtLong";
			this.txtLong.Properties.ReadOnly = true;
			this.txtLong.Size = new System.Drawing.Size(100, 20);
			this.txtLong.TabIndex = 2;
			// 
			// txtLat
			// 
			this.txtLat.DataBindings.Add(new System.Windows.Forms.Binding("EditValue", this.bsTimesheet, "GPSLat", true));
			this.txtLat.Location = new System.Drawing.Point(71, 53);
			this.txtLat.Name = "txtLat";
			this.txtLat.Properties.ReadOnly = true;
			this.txtLat.Size = new System.Drawing.Size(100, 20);
			this.txtLat.TabIndex = 1;
			// 
			// xcbSupervisors
			// 
			this.xcbSupervisors.EditValue = new decimal(new int[] { 1, 0, 0, 0 });
			this.xcbSupervisors.Location = new System.Drawing.Point(848, 75);
			this.xcbSupervisors.Name = "xcbSupervisors";
			this.xcbSupervisors.Properties.Appearance.Font = new System.Drawing.Font("Tahoma", 10F);
			this.xcbSupervisors.Properties.Appearance.Options.UseFont = true;
			this.xcbSupervisors.Properties.Buttons.AddRange(new DevExpress.XtraEditors.Controls.EditorButton[] {
				new DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)});
			this.xcbSupervisors.Properties.Columns.AddRange(new DevExpress.XtraEditors.Controls.LookUpColumnInfo[] {
				new DevExpress.XtraEditors.Controls.LookUpColumnInfo("ID", "ID", 35, DevExpress.Utils.FormatType.Numeric, "", false, DevExpress.Utils.HorzAlignment.Far),
				new DevExpress.XtraEditors.Controls.LookUpColumnInfo("AKA", "AKA", 150, DevExpress.Utils.FormatType.None, "", true, DevExpress.Utils.HorzAlignment.Near),
				new DevExpress.XtraEditors.Controls.LookUpColumnInfo("EmpCode", "Emp Code", 50, DevExpress.Utils.FormatType.None, "", true, DevExpress.Utils.HorzAlignment.Near),
				new DevExpress.XtraEditors.Controls.LookUpColumnInfo("Surname", "Surname", 75, DevExpress.Utils.FormatType.None, "", true, DevExpress.Utils.HorzAlignment.Near),
				new DevExpress.XtraEditors.Controls.LookUpColumnInfo("FirstNames", "First Names", 75, DevExpress.Utils.FormatType.None, "", true, DevExpress.Utils.HorzAlignment.Near),
				new DevExpress.XtraEditors.Controls.LookUpColumnInfo("Sex", "Sex", 50, DevExpress.Utils.FormatType.None, "", true, DevExpress.Utils.HorzAlignment.Near),
				new DevExpress.XtraEditors.Controls.LookUpColumnInfo("Mobile", "Mobile", 75, DevExpress.Utils.FormatType.None, "", true, DevExpress.Utils.HorzAlignment.Near)});
			this.xcbSupervisors.Properties.DataSource = this.bsEmployees;
			this.xcbSupervisors.Properties.DisplayMember = "AKA";
			this.xcbSupervisors.Properties.DropDownRows = 20;
			this.xcbSupervisors.Properties.NullText = "";
			this.xcbSupervisors.Properties.PopupWidth = 475;
			this.xcbSupervisors.Properties.ReadOnly = true;
			this.xcbSupervisors.Properties.SearchMode = DevExpress.XtraEditors.Controls.SearchMode.AutoComplete;
			this.xcbSupervisors.Properties.SortColumnIndex = 1;
			this.xcbSupervisors.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.Standard;
			this.xcbSupervisors.Properties.ValueMember = "ID";
			this.xcbSupervisors.Size = new System.Drawing.Size(212, 22);
			this.xcbSupervisors.TabIndex = 6;
			// 
			// btnAddActivities
			// 
			this.btnAddActivities.Appearance.Font = new System.Drawing.Font("Tahoma", 9.75F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
			this.btnAddActivities.Appearance.Options.UseFont = true;
			this.btnAddActivities.Enabled = false;
			this.btnAddActivities.Location = new System.Drawing.Point(108, 225);
			this.btnAddActivities.LookAndFeel.SkinName = "DevExpress Dark Style";
			this.btnAddActivities.LookAndFeel.UseDefaultLookAndFeel = false;
			this.btnAddActivities.Name = "btnAddActivities";
			this.btnAddActivities.Size = new System.Drawing.Size(315, 45);
			this.btnAddActivities.TabIndex = 12;
			this.btnAddActivities.Text = "Add Activities";
			this.btnAddActivities.Click += new System.EventHandler(this.btnAddActivities_Click);
			// 
			// CRUD1Timesheet
			// 
			this.AutoScaleDimensions = new System.Drawing.SizeF(6F, 13F);
			this.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font;
			this.ClientSize = new System.Drawing.Size(1069, 541);
			this.ControlBox = false;
			this.Controls.Add(this.btnAddActivities);
			this.Controls.Add(this.grpLocation);
			this.Controls.Add(this.xcbSupervisors);
			this.Controls.Add(this.xcbShifts);
			this.Controls.Add(this.lblDay);
			this.Controls.Add(this.btnFormNum);
			this.Controls.Add(this.xdg);
			this.Controls.Add(this.xcbEmployees);
			this.Controls.Add(this.chkExported);
			this.Controls.Add(this.btnEmployee);
			this.Controls.Add(this.grpEquip);
			this.Controls.Add(this.grpProject);
			this.Controls.Add(this.lblEmployee);
			this.Controls.Add(this.dteFormDate);
			this.Controls.Add(this.lblFormDate);
			this.Controls.Add(this.lblFormNo);
			this.Controls.Add(this.spinHoursWorked);
			this.Controls.Add(this.labelControl2);
			this.Controls.Add(this.labelControl3);
			this.Controls.Add(this.lblHoursWorked);
			this.Controls.Add(this.txtDescription);
			this.Controls.Add(this.lblDescription);
			this.Controls.Add(this.txtFormNum);
			this.MaximizeBox = false;
			this.MinimizeBox = false;
			this.Name = "CRUD1Timesheet";
			this.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen;
			this.Text = "Timesheet Details";
			this.Load += new System.EventHandler(this.CRUD1Timesheet_Load);
			((System.ComponentModel.ISupportInitialize)(this.bsTimesheet)).EndInit();
			((System.ComponentModel.ISupportInitialize)(this.spinHoursWorked.Properties)).EndInit();
			((System.ComponentModel.ISupportInitialize)(this.txtDescription.Properties)).EndInit();
			((System.ComponentModel.ISupportInitialize)(this.bsEquip)).EndInit();
			((System.ComponentModel.ISupportInitialize)(this.bsMaterials)).EndInit();
			((System.ComponentModel.ISupportInitialize)(this.bsJobs)).EndInit();
			((System.ComponentModel.ISupportInitialize)(this.txtFormNum.Properties)).EndInit();
			((System.ComponentModel.ISupportInitialize)(this.dteFormDate.Properties.CalendarTimeProperties)).EndInit();
			((System.ComponentModel.ISupportInitialize)(this.dteFormDate.Properties)).EndInit();
			((System.ComponentModel.ISupportInitialize)(this.bsEmployees)).EndInit();
			((System.ComponentModel.ISupportInitialize)(this.bsProjects)).EndInit();
			((System.ComponentModel.ISupportInitialize)(this.grpProject)).EndInit();
			this.grpProject.ResumeLayout(false);
			this.grpProject.PerformLayout();
			((System.ComponentModel.ISupportInitialize)(this.xcbProjects.Properties)).EndInit();
			((System.ComponentModel.ISupportInitialize)(this.xcbJobs.Properties)).EndInit();
			((System.ComponentModel.ISupportInitialize)(this.grpEquip)).EndInit();
			this.grpEquip.ResumeLayout(false);
			this.grpEquip.PerformLayout();
			((System.ComponentModel.ISupportInitialize)(this.xcbEquipment.Properties)).EndInit();
			((System.ComponentModel.ISupportInitialize)(this.lupCustomer)).EndInit();
			((System.ComponentModel.ISupportInitialize)(this.bsCustomers)).EndInit();
			((System.ComponentModel.ISupportInitialize)(this.lupStatus)).EndInit();
			((System.ComponentModel.ISupportInitialize)(this.bsStatus)).EndInit();
			((System.ComponentModel.ISupportInitialize)(this.lupType)).EndInit();
			((System.ComponentModel.ISupportInitialize)(this.bsTypes)).EndInit();
			((System.ComponentModel.ISupportInitialize)(this.lupCategory)).EndInit();
			((System.ComponentModel.ISupportInitialize)(this.gridView1)).EndInit();
			((System.ComponentModel.ISupportInitialize)(this.txtUnitOfMeasure.Properties)).EndInit();
			((System.ComponentModel.ISupportInitialize)(this.chkCreateJob.Properties)).EndInit();
			((System.ComponentModel.ISupportInitialize)(this.xcbMaterial.Properties)).EndInit();
			((System.ComponentModel.ISupportInitialize)(this.spinMaterialQty.Properties)).EndInit();
			((System.ComponentModel.ISupportInitialize)(this.chkExported.Properties)).EndInit();
			((System.ComponentModel.ISupportInitialize)(this.xcbEmployees.Properties)).EndInit();
			((System.ComponentModel.ISupportInitialize)(this.gridLookUpEdit1View)).EndInit();
			((System.ComponentModel.ISupportInitialize)(this.bsCategories)).EndInit();
			((System.ComponentModel.ISupportInitialize)(this.xdg)).EndInit();
			((System.ComponentModel.ISupportInitialize)(this.bsTimeSheetActivities)).EndInit();
			((System.ComponentModel.ISupportInitialize)(this.gvw)).EndInit();
			((System.ComponentModel.ISupportInitialize)(this.lupPCRates)).EndInit();
			((System.ComponentModel.ISupportInitialize)(this.bsProjectChargeRates)).EndInit();
			((System.ComponentModel.ISupportInitialize)(this.lupEquips)).EndInit();
			((System.ComponentModel.ISupportInitialize)(this.lupEmps)).EndInit();
			((System.ComponentModel.ISupportInitialize)(this.lupStockItems)).EndInit();
			((System.ComponentModel.ISupportInitialize)(this.bsAllMaterials)).EndInit();
			((System.ComponentModel.ISupportInitialize)(this.repositoryItemTimeEdit1)).EndInit();
			((System.ComponentModel.ISupportInitialize)(this.xcbShifts.Properties)).EndInit();
			((System.ComponentModel.ISupportInitialize)(this.bsShifts)).EndInit();
			((System.ComponentModel.ISupportInitialize)(this.grpLocation)).EndInit();
			this.grpLocation.ResumeLayout(false);
			this.grpLocation.PerformLayout();
			((System.ComponentModel.ISupportInitialize)(this.txtJobLocation.Properties)).EndInit();
			((System.ComponentModel.ISupportInitialize)(this.txtLong.Properties)).EndInit();
			((System.ComponentModel.ISupportInitialize)(this.txtLat.Properties)).EndInit();
			((System.ComponentModel.ISupportInitialize)(this.xcbSupervisors.Properties)).EndInit();
			this.ResumeLayout(false);
			this.PerformLayout();
		}

		private System.ComponentModel.IContainer components = null;
		private System.Windows.Forms.BindingSource bsTimesheet;
		private DevExpress.XtraEditors.TextEdit txtDescription;
		private DevExpress.XtraEditors.LabelControl lblHoursWorked;
		private DevExpress.XtraEditors.LabelControl lblDescription;
		private DevExpress.XtraEditors.LabelControl lblFormNo;
		private System.Windows.Forms.BindingSource bsJobs;
		private System.Windows.Forms.BindingSource bsEquip;
		private System.Windows.Forms.BindingSource bsMaterials;
		private DevExpress.XtraEditors.TextEdit txtFormNum;
		private DevExpress.XtraEditors.DateEdit dteFormDate;
		private DevExpress.XtraEditors.LabelControl lblFormDate;
		private DevExpress.XtraEditors.LabelControl lblEmployee;
		private System.Windows.Forms.BindingSource bsEmployees;
		private DevExpress.XtraEditors.GroupControl grpProject;
		private DevExpress.XtraEditors.GroupControl grpEquip;
		private System.Windows.Forms.BindingSource bsProjects;
		private DevExpress.XtraEditors.CheckEdit chkCreateJob;
		private DevExpress.XtraEditors.LabelControl lblEquipmentUsedID;
		private DevExpress.XtraEditors.LookUpEdit xcbMaterial;
		private DevExpress.XtraEditors.LabelControl lblMaterialID;
		private DevExpress.XtraEditors.SpinEdit spinMaterialQty;
		private DevExpress.XtraEditors.LabelControl lblMaterialQty;
		private DevExpress.XtraEditors.LookUpEdit xcbProjects;
		private DevExpress.XtraEditors.LabelControl lblProject;
		private DevExpress.XtraEditors.LookUpEdit xcbJobs;
		private DevExpress.XtraEditors.LabelControl lblJobID;
		private DevExpress.XtraEditors.LabelControl labelControl1;
		private DevExpress.XtraEditors.TextEdit txtUnitOfMeasure;
		private DevExpress.XtraEditors.SimpleButton btnEquip;
		private DevExpress.XtraEditors.SimpleButton btnJob;
		private DevExpress.XtraEditors.SimpleButton btnEmployee;
		private DevExpress.XtraEditors.CheckEdit chkExported;
		private DevExpress.XtraEditors.SimpleButton btnProject;
		private DevExpress.XtraEditors.LabelControl lblProjectNum;
		/// <summary>
		/// Popup grid for the employee lookup, showing code, AKA, names, role, crew and mobile from
		/// bsEmployees.
		/// </summary>
		private DevExpress.XtraGrid.Views.Grid.GridView gridLookUpEdit1View;
		private DevExpress.XtraGrid.Columns.GridColumn colID;
		private DevExpress.XtraGrid.Columns.GridColumn colEmpCode;
		private DevExpress.XtraGrid.Columns.GridColumn colRoleID;
		private DevExpress.XtraGrid.Columns.GridColumn colSurname;
		private DevExpress.XtraGrid.Columns.GridColumn colFirstNames;
		private DevExpress.XtraGrid.Columns.GridColumn colAKA;
		private DevExpress.XtraGrid.Columns.GridColumn colSex;
		private DevExpress.XtraGrid.Columns.GridColumn colCrew;
		private DevExpress.XtraGrid.Columns.GridColumn colDepartment;
		private DevExpress.XtraGrid.Columns.GridColumn colMobile;
		private DevExpress.XtraEditors.GridLookUpEdit xcbEquipment;
		/// <summary>
		/// Popup grid for the asset lookup; its status, type and customer columns turn IDs into
		/// text through lupStatus, lupType and lupCustomer.
		/// </summary>
		private DevExpress.XtraGrid.Views.Grid.GridView gridView1;
		private DevExpress.XtraGrid.Columns.GridColumn colID1;
		private DevExpress.XtraGrid.Columns.GridColumn colPlantID;
		private DevExpress.XtraGrid.Columns.GridColumn colSerialNum;
		private DevExpress.XtraGrid.Columns.GridColumn colCustomerID;
		private DevExpress.XtraGrid.Columns.GridColumn colDescrip;
		private DevExpress.XtraGrid.Columns.GridColumn colBrand;
		private DevExpress.XtraGrid.Columns.GridColumn colModel;
		private DevExpress.XtraGrid.Columns.GridColumn colEquipStatus;
		private DevExpress.XtraGrid.Columns.GridColumn colEquipType;
		private DevExpress.XtraGrid.Columns.GridColumn colEquipCategory;
		private DevExpress.XtraGrid.Columns.GridColumn colIsVehicle;
		private DevExpress.XtraGrid.Columns.GridColumn colRegoNum;
		private DevExpress.XtraEditors.Repository.RepositoryItemLookUpEdit lupCustomer;
		private DevExpress.XtraEditors.Repository.RepositoryItemLookUpEdit lupStatus;
		private DevExpress.XtraEditors.Repository.RepositoryItemLookUpEdit lupType;
		private DevExpress.XtraEditors.Repository.RepositoryItemLookUpEdit lupCategory;
		private System.Windows.Forms.BindingSource bsCustomers;
		private System.Windows.Forms.BindingSource bsStatus;
		private System.Windows.Forms.BindingSource bsTypes;
		private System.Windows.Forms.BindingSource bsCategories;
		private DevExpress.XtraEditors.SimpleButton btnMaterials;
		/// <summary>
		/// Activity grid bound to bsTimeSheetActivities, shown through the read-only view gvw.
		/// </summary>
		private DevExpress.XtraGrid.GridControl xdg;
		private System.Windows.Forms.BindingSource bsTimeSheetActivities;
		private DevExpress.XtraGrid.Views.Grid.GridView gvw;
		private DevExpress.XtraGrid.Columns.GridColumn colID2;
		private DevExpress.XtraGrid.Columns.GridColumn colTimeSheetID;
		private DevExpress.XtraGrid.Columns.GridColumn colTimeStart;
		private DevExpress.XtraGrid.Columns.GridColumn colTimeEnd;
		private DevExpress.XtraGrid.Columns.GridColumn colActivityID;
		private DevExpress.XtraGrid.Columns.GridColumn colSite;
		private DevExpress.XtraGrid.Columns.GridColumn colEquipmentID;
		private DevExpress.XtraGrid.Columns.GridColumn colEmployeeID;
		private DevExpress.XtraGrid.Columns.GridColumn colDistanceStart;
		private DevExpress.XtraGrid.Columns.GridColumn colDistanceEnd;
		private DevExpress.XtraGrid.Columns.GridColumn colMaterial1Type;
		private DevExpress.XtraGrid.Columns.GridColumn colMaterial1Qty;
		private DevExpress.XtraGrid.Columns.GridColumn colMaterial2Type;
		private DevExpress.XtraGrid.Columns.GridColumn colMaterial2Qty;
		private DevExpress.XtraGrid.Columns.GridColumn colSerialType;
		private DevExpress.XtraGrid.Columns.GridColumn colSerialQty;
		private DevExpress.XtraGrid.Columns.GridColumn colSerialNum1;
		private DevExpress.XtraEditors.Repository.RepositoryItemLookUpEdit lupPCRates;
		private System.Windows.Forms.BindingSource bsProjectChargeRates;
		private DevExpress.XtraEditors.Repository.RepositoryItemLookUpEdit lupEquips;
		private DevExpress.XtraEditors.Repository.RepositoryItemLookUpEdit lupEmps;
		private DevExpress.XtraEditors.Repository.RepositoryItemLookUpEdit lupStockItems;
		private DevExpress.XtraEditors.Repository.RepositoryItemTimeEdit repositoryItemTimeEdit1;
		private System.Windows.Forms.BindingSource bsAllMaterials;
		private DevExpress.XtraEditors.SimpleButton btnFormNum;
		private DevExpress.XtraGrid.Columns.GridColumn colTotalDistance;
		private DevExpress.XtraGrid.Columns.GridColumn colTotalTime;
		private DevExpress.XtraEditors.LabelControl lblDay;
		private DevExpress.XtraEditors.LabelControl labelControl2;
		private DevExpress.XtraEditors.LookUpEdit xcbShifts;
		private System.Windows.Forms.BindingSource bsShifts;
		private DevExpress.XtraEditors.GroupControl grpLocation;
		private DevExpress.XtraEditors.TextEdit txtJobLocation;
		private DevExpress.XtraEditors.LabelControl lblJobLocation;
		private DevExpress.XtraEditors.SimpleButton btnMap;
		private DevExpress.XtraEditors.TextEdit txtLong;
		private DevExpress.XtraEditors.TextEdit txtLat;
		private DevExpress.XtraEditors.LabelControl labelControl3;
		private DevExpress.XtraEditors.LookUpEdit xcbSupervisors;
		private DevExpress.XtraEditors.SimpleButton btnAddActivities;
		private DevExpress.XtraGrid.Columns.GridColumn colActivityDesc;
		private DevExpress.XtraGrid.Columns.GridColumn colTotalHours;
		/// <summary>
		/// spinHoursWorked and xcbEmployees are public, so any class holding this form, such as the
		/// activity editor opened with it, can reach them.
		/// </summary>
		public DevExpress.XtraEditors.SpinEdit spinHoursWorked;
		public DevExpress.XtraEditors.GridLookUpEdit xcbEmployees;
	}
}

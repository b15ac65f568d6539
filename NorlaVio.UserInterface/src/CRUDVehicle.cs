/*
 * Shows one vehicle record in a form and lets the user view, add, edit, save or delete it. The
 * constructor stores the id, and when the form loads, RefreshData fetches the vehicle, the lookup
 * lists and the parts, then hands them to the binding sources. BindDataToControls copies the
 * entity's fields into the editors, and GetDataFromControls copies them back just before
 * Vehicles.Save. Edit unlocks the editors and Save locks them again. Delete asks for confirmation,
 * then deletes the record and closes the form. Each lookup stores an integer ID but displays a
 * text column.
 */
using System;
using System.Collections.Generic;
using System.ComponentModel;
using System.Drawing;
using System.Windows.Forms;
using DevExpress.XtraEditors;
using NorlaVio.BusinessEntities;
using NorlaVio.BusinessLogicLayer;

namespace NorlaVio.UserInterface
{
    /// <summary>
    /// Detail form for one vehicle, with lookups for parent vehicle, category, G/L account and
    /// employee, and tabs for metrics and parts. The id given to the constructor decides which
    /// vehicle is loaded.
    /// </summary>
    public class CRUDVehicle : BaseCRUD
    {
        #region Declairations

        /// <summary>
        /// Backing field for Vehicle. It stays null until RefreshData assigns it or the getter
        /// creates an empty Vehicle, and btnClose sets it back to null.
        /// </summary>
        private Vehicle _Vehicle;

        /// <summary>
        /// Each of these lists is fetched whole on every RefreshData and becomes the data source of
        /// a lookup editor or the parts grid.
        /// </summary>
        private List<Employee> employees = null;
        private List<GLAccount> glCodes = null;
        private List<VehicleType> VehicleTypes = null;
        private List<Job> jobs = null;
        private List<Part> parts = null;
        private List<Vehicle> vehicles = null;

        
        #endregion

        #region StandardMethods

        /// <summary>
        /// Never returns null. When no vehicle has been set, or the lookup in RefreshData gave
        /// null, an empty Vehicle is created, so binding and saving always have an object to work
        /// on.
        /// </summary>
        public Vehicle Vehicle
        {
            get
            {
                if (_Vehicle == null)
                {
                    _Vehicle = new Vehicle();
                }
                return _Vehicle;
            }
            // The setter accepts null, and the next read then replaces it with a new empty
            // Vehicle.
            set { _Vehicle = value; }
        }

        public CRUDVehicle(int id)
        {
            InitializeComponent();
            // The id is kept in the base field u, which RefreshData passes to Vehicles.FindByID
            // and also tests to choose the parts query.
            u = id;
        }

        private void CRUDVehicle_Load(object sender, EventArgs e)
        {
            // Loading waits for the Load event, so every control and binding source built by
            // InitializeComponent already exists when the base LoadForm runs.
            LoadForm();
        }

        /// <summary>
        /// Vehicle is loaded first because the parts query below reads Vehicle.ID.
        /// </summary>
        public override void RefreshData()
        {
            // The result goes through the property, so a null from FindByID becomes an empty
            // Vehicle on the next read.
            Vehicle = Vehicles.FindByID(u);

            employees = Employees.Find();
            glCodes = GLAccounts.Find();
            VehicleTypes = NorlaVio.BusinessLogicLayer.VehicleTypes.Find();
            vehicles = Vehicles.Find();
            
            // A positive id lists only the parts booked to this vehicle; zero or less lists every
            // part.
            if (u > 0)
                parts = Parts.FindBy(BusinessEntities.Constants.PartFields.VehicleID, Vehicle.ID);
            else
                parts = Parts.Find();

            // No control of its own shows the jobs; they feed JobLUP, which displays each part's
            // JobNum in place of its JobID in the grid.
            jobs = Jobs.Find();

            // The parent list holds all vehicles, so the current vehicle also appears as a choice
            // for its own parent.
            bsVehicle.DataSource = Vehicle;
            // The designer typed these binding sources but gave them no rows; assigning the lists
            // here fills the lookups and the grid.
            bsEmployees.DataSource = employees;
            bsGLCodes.DataSource = glCodes;
            bsVehTypes.DataSource = VehicleTypes;
            bsParts.DataSource = parts;
            bsJobs.DataSource = jobs;
            bsParents.DataSource = vehicles;
        }

        #endregion

        #region FormEvents

        /// <summary>
        /// Opens a second, independent form with id 0; this form stays open and unchanged.
        /// </summary>
        protected override void btnAdd_ItemClick(object sender, DevExpress.XtraBars.ItemClickEventArgs e)
        {
            // The new form gets id 0, so its FindByID is asked for 0 and its parts tab lists every
            // part.
            base.AddRecord();
            CRUDVehicle frm = new CRUDVehicle(0);
            frm.Show();
        }

        protected override void btnEdit_ItemClick(object sender, DevExpress.XtraBars.ItemClickEventArgs e)
        {
            // base.EditRecord runs before this form's editors are unlocked.
            base.EditRecord();
            LockControls(false);
            // This audit entry records Vehicle.ID, while the delete entry records
            // Vehicle.VehicleID.
            Utils.UpdateAudit("Edit Vehicle: " + Vehicle.ID, GlobalVars.gintUserID);
        }

        protected override void btnDelete_ItemClick(object sender, DevExpress.XtraBars.ItemClickEventArgs e)
        {
            // base.DeleteRecord runs before the question is asked, so it also runs when the user
            // answers No.
            base.DeleteRecord();
            // No is the default button, so pressing Enter does not delete.
            if (XtraMessageBox.Show("Are you sure you want to delete this Vehicle?", "Are you sure", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button2) == DialogResult.Yes)
            {
                Vehicles.Delete(Vehicle);
                // Written after the delete, from the copy still held in memory.
                Utils.UpdateAudit("DELETE Vehicle: " + Vehicle.VehicleID, GlobalVars.gintUserID);
                // OK tells a caller that opened this form modally that the record is gone.
                this.DialogResult = DialogResult.OK;
                this.Close();
            }
        }

        private void btnPrint_ItemClick(object sender, DevExpress.XtraBars.ItemClickEventArgs e)
        {

        }

        /// <summary>
        /// Control values must be copied into the entity before Save, or the stored record would
        /// lack the edits.
        /// </summary>
        protected override void btnSave_ItemClick(object sender, DevExpress.XtraBars.ItemClickEventArgs e)
        {
            GetDataFromControls();
            // A property cannot be passed by ref, so Save receives a local variable.
            Vehicle vehicle = Vehicle;
            Vehicles.Save(ref vehicle);
            // The editors return to read-only once Save returns, which is the state the designer
            // gives the header fields.
            LockControls(true);
            base.Save();
        }

        protected override void btnClose_ItemClick(object sender, DevExpress.XtraBars.ItemClickEventArgs e)
        {
            // The backing field is cleared directly, so any later read of Vehicle yields a new
            // empty object.
            _Vehicle = null;
            vehicles = null;
            VehicleTypes = null;
            employees = null;
            glCodes = null;
            jobs = null;
            // The lookup lists are dropped before base.CloseForm runs, and a later RefreshData
            // would fetch them again.
            base.CloseForm();
        }

        /// <summary>
        /// True makes every editor read-only and false opens them for editing. The update user and
        /// date are included, but GetDataFromControls overwrites both on save.
        /// </summary>
        protected override void LockControls(bool boolLock)
        {
            // txtVehicleID is in the list, so the vehicle code itself can be changed while
            // editing.
            txtVehicleID.Properties.ReadOnly = boolLock;
            xcbParents.Properties.ReadOnly = boolLock;
            xcbTypes.Properties.ReadOnly = boolLock;
            xcbGLCodes.Properties.ReadOnly = boolLock;
            xcbEmployees.Properties.ReadOnly = boolLock;
            txtVIN.Properties.ReadOnly = boolLock;
            txtRegoNum.Properties.ReadOnly = boolLock;
            dateRegoDue.Properties.ReadOnly = boolLock;
            txtEngineNum.Properties.ReadOnly = boolLock;
            spinStartOdometer.Properties.ReadOnly = boolLock;
            spinHours.Properties.ReadOnly = boolLock;
            spinKilometres.Properties.ReadOnly = boolLock;
            spinLitres.Properties.ReadOnly = boolLock;
            spinTankLitres.Properties.ReadOnly = boolLock;
            spinTankLevel.Properties.ReadOnly = boolLock;
            txtFuelType.Properties.ReadOnly = boolLock;
            spinHourLtrTotal.Properties.ReadOnly = boolLock;
            spinKiloLtrTotal.Properties.ReadOnly = boolLock;
            txtFuelRebateCategory.Properties.ReadOnly = boolLock;
            txtUpdateUser.Properties.ReadOnly = boolLock;
            dateUpdated.Properties.ReadOnly = boolLock;
            // The base runs last, after this form's editors have been set.
            base.LockControls(boolLock);
        }

        #endregion

        #region DataBinding
        /// <summary>
        /// The lookups match on their ValueMember "ID". A stored id that is not in the loaded list
        /// shows as blank, because NullText is "".
        /// </summary>
        protected override void BindDataToControls()
        {
            // The lookup editors below get raw integer ids, and each one shows the DisplayMember
            // of the row whose ID matches.
            txtVehicleID.Text = Vehicle.VehicleID;
            xcbParents.EditValue = Vehicle.ParentID;
            xcbTypes.EditValue = Vehicle.VehicleType;
            xcbGLCodes.EditValue = Vehicle.GLCode;
            xcbEmployees.EditValue = Vehicle.EmpID;
            txtVIN.Text = Vehicle.VIN;
            txtRegoNum.Text = Vehicle.RegoNum;
            dateRegoDue.DateTime = Vehicle.RegoDue;
            txtEngineNum.Text = Vehicle.EngineNum;
            // Each metric is converted because SpinEdit.Value is a decimal, whatever numeric type
            // the entity uses.
            spinStartOdometer.Value = Convert.ToDecimal(Vehicle.StartOdometer);
            spinHours.Value = Convert.ToDecimal(Vehicle.Hours);
            spinKilometres.Value = Convert.ToDecimal(Vehicle.Kilometres);
            spinLitres.Value = Convert.ToDecimal(Vehicle.Litres);
            spinTankLitres.Value = Convert.ToDecimal(Vehicle.TankLitres);
            spinTankLevel.Value = Convert.ToDecimal(Vehicle.TankLevel);
            txtFuelType.Text = Vehicle.FuelType;
            spinHourLtrTotal.Value = Convert.ToDecimal(Vehicle.HourLtrTotal);
            spinKiloLtrTotal.Value = Convert.ToDecimal(Vehicle.KiloLtrTotal);
            txtFuelRebateCategory.Text = Vehicle.FuelRebateCategory;
            txtUpdateUser.Text = Vehicle.UpdateUser;
            // This date is set through EditValue, while dateRegoDue is set through its DateTime
            // property.
            dateUpdated.EditValue = Vehicle.Updated;

            base.BindDataToControls();
        }

        /// <summary>
        /// Convert.ToInt32(null) gives 0, so a cleared lookup saves 0 rather than failing.
        /// Convert.ToDateTime(null) gives DateTime.MinValue for an empty rego date.
        /// </summary>
        protected override void GetDataFromControls()
        {
            // Text fields are trimmed, so "  ABC123 " is stored as "ABC123".
            Vehicle.VehicleID = txtVehicleID.Text.Trim();
            // A lookup with no choice made has a null EditValue, so for example a vehicle with no
            // parent is saved with ParentID 0.
            Vehicle.ParentID = Convert.ToInt32(xcbParents.EditValue);
            Vehicle.VehicleType = Convert.ToInt32(xcbTypes.EditValue);
            Vehicle.EmpID = Convert.ToInt32(xcbEmployees.EditValue);
            Vehicle.GLCode = Convert.ToInt32(xcbGLCodes.EditValue);
            Vehicle.VIN = txtVIN.Text.Trim();
            Vehicle.RegoNum = txtRegoNum.Text.Trim();
            Vehicle.RegoDue = Convert.ToDateTime(dateRegoDue.EditValue);
            Vehicle.EngineNum = txtEngineNum.Text.Trim();
            Vehicle.StartOdometer = Convert.ToDecimal(spinStartOdometer.Value);
            Vehicle.Hours = Convert.ToDecimal(spinHours.Value);
            Vehicle.Kilometres = Convert.ToDecimal(spinKilometres.Value);
            Vehicle.Litres = Convert.ToDecimal(spinLitres.Value);
            Vehicle.TankLitres = Convert.ToDecimal(spinTankLitres.Value);
            Vehicle.TankLevel = Convert.ToDecimal(spinTankLevel.Value);
            Vehicle.FuelType = txtFuelType.Text.Trim();
            Vehicle.HourLtrTotal = Convert.ToDecimal(spinHourLtrTotal.Value);
            Vehicle.KiloLtrTotal = Convert.ToDecimal(spinKiloLtrTotal.Value);
            Vehicle.FuelRebateCategory = txtFuelRebateCategory.Text.Trim();
            // The user and time are stamped on every save, whatever the two controls show.
            Vehicle.UpdateUser = GlobalVars.gstrUserCode;
            // DateTime.Now is the local machine time, not UTC.
            Vehicle.Updated = DateTime.Now;

            // The base call comes after every field is copied, so it sees the finished entity.
            base.GetDataFromControls();
        }

        #endregion

        #region codeFromDesigner

        /// <summary>
        /// Container that owns the binding sources created with it; Dispose releases it.
        /// </summary>
        private IContainer components;
        private BindingSource bsVehicle;
        private TextEdit txtVehicleID;
        private TextEdit txtVIN;
        private TextEdit txtRegoNum;
        private DateEdit dateRegoDue;
        private TextEdit txtEngineNum;
        private LabelControl labelControl8;
        private LabelControl labelControl7;
        private LabelControl labelControl6;
        private LabelControl labelControl5;
        private LabelControl labelControl4;
        private LabelControl labelControl3;
        private LabelControl labelControl2;
        private LabelControl labelControl1;
        private LookUpEdit xcbGLCodes;
        private BindingSource bsGLCodes;
        private LookUpEdit xcbParents;
        private BindingSource bsParents;
        private BindingSource bsEmployees;
        private LookUpEdit xcbTypes;
        private BindingSource bsVehTypes;
        /// <summary>
        /// The designer selects the Parts page, so it is the tab shown when the form opens.
        /// </summary>
        private DevExpress.XtraTab.XtraTabControl xtabVehicles;
        private DevExpress.XtraTab.XtraTabPage xtabParts;
        private DevExpress.XtraGrid.GridControl xdgParts;
        private BindingSource bsParts;
        /// <summary>
        /// The parts view is read-only because Editable is false. Its only sort entry is colJobID
        /// and GroupCount is 1, so the rows are grouped by job.
        /// </summary>
        private DevExpress.XtraGrid.Views.Grid.GridView gvwParts;
        private DevExpress.XtraGrid.Columns.GridColumn colID;
        private DevExpress.XtraGrid.Columns.GridColumn colPartCode;
        private DevExpress.XtraGrid.Columns.GridColumn colDescrip;
        private DevExpress.XtraGrid.Columns.GridColumn colJobID;
        /// <summary>
        /// Matches each part's JobID against Job.ID in bsJobs and shows JobNum. A JobID with no
        /// match shows as blank because NullText is empty.
        /// </summary>
        private DevExpress.XtraEditors.Repository.RepositoryItemLookUpEdit JobLUP;
        private DevExpress.XtraGrid.Columns.GridColumn colQty;
        private DevExpress.XtraGrid.Columns.GridColumn colStockLevel;
        private DevExpress.XtraGrid.Columns.GridColumn colLocationID;
        private DevExpress.XtraGrid.Columns.GridColumn colLocationCode;
        private DevExpress.XtraTab.XtraTabPage xtabMetrics;
        private DevExpress.XtraEditors.GroupControl grpUse;
        private DevExpress.XtraEditors.LabelControl labelControl11;
        private DevExpress.XtraEditors.LabelControl labelControl10;
        private DevExpress.XtraEditors.LabelControl labelControl9;
        /// <summary>
        /// Each spin editor starts at 1 until data is bound. Its mask N00 shows whole numbers with
        /// no decimal places.
        /// </summary>
        private SpinEdit spinStartOdometer;
        private SpinEdit spinHours;
        private SpinEdit spinKilometres;
        private DevExpress.XtraEditors.GroupControl grpMetrics;
        private DevExpress.XtraEditors.LabelControl labelControl18;
        private DevExpress.XtraEditors.LabelControl labelControl17;
        private DevExpress.XtraEditors.LabelControl labelControl16;
        private DevExpress.XtraEditors.LabelControl labelControl15;
        private DevExpress.XtraEditors.LabelControl labelControl14;
        private DevExpress.XtraEditors.LabelControl labelControl13;
        private DevExpress.XtraEditors.LabelControl labelControl12;
        private SpinEdit spinLitres;
        private SpinEdit spinTankLitres;
        private SpinEdit spinTankLevel;
        private TextEdit txtFuelType;
        private SpinEdit spinHourLtrTotal;
        private SpinEdit spinKiloLtrTotal;
        private TextEdit txtFuelRebateCategory;
        private DevExpress.XtraEditors.LabelControl labelControl20;
        private DevExpress.XtraEditors.LabelControl labelControl19;
        private TextEdit txtUpdateUser;
        private DateEdit dateUpdated;
        private BindingSource bsJobs;
        private DevExpress.XtraEditors.LabelControl labelControl21;
        /// <summary>
        /// Shows the employee's AKA while its value is the employee ID that BindDataToControls and
        /// GetDataFromControls exchange with Vehicle.EmpID.
        /// </summary>
        private LookUpEdit xcbEmployees;

        /// <summary>
        /// The header editors start read-only here. The spin and metric editors start editable
        /// until LockControls runs.
        /// </summary>
        private void InitializeComponent()
        {
            this.components = new System.ComponentModel.Container();
            this.bsVehicle = new System.Windows.Forms.BindingSource(this.components);
            this.txtVehicleID = new DevExpress.XtraEditors.TextEdit();
            this.txtVIN = new DevExpress.XtraEditors.TextEdit();
            this.txtRegoNum = new DevExpress.XtraEditors.TextEdit();
            this.dateRegoDue = new DevExpress.XtraEditors.DateEdit();
            this.txtEngineNum = new DevExpress.XtraEditors.TextEdit();
            this.bsEmployees = new System.Windows.Forms.BindingSource(this.components);
            this.labelControl1 = new DevExpress.XtraEditors.LabelControl();
            this.labelControl2 = new DevExpress.XtraEditors.LabelControl();
            this.labelControl3 = new DevExpress.XtraEditors.LabelControl();
            this.labelControl4 = new DevExpress.XtraEditors.LabelControl();
            this.labelControl5 = new DevExpress.XtraEditors.LabelControl();
            this.labelControl6 = new DevExpress.XtraEditors.LabelControl();
            this.labelControl7 = new DevExpress.XtraEditors.LabelControl();
            this.labelControl8 = new DevExpress.XtraEditors.LabelControl();
            this.xcbParents = new DevExpress.XtraEditors.LookUpEdit();
            this.bsParents = new System.Windows.Forms.BindingSource(this.components);
            this.xcbGLCodes = new DevExpress.XtraEditors.LookUpEdit();
            this.bsGLCodes = new System.Windows.Forms.BindingSource(this.components);
            this.xcbTypes = new DevExpress.XtraEditors.LookUpEdit();
            this.bsVehTypes = new System.Windows.Forms.BindingSource(this.components);
            this.xtabVehicles = new DevExpress.XtraTab.XtraTabControl();
            this.xtabMetrics = new DevExpress.XtraTab.XtraTabPage();
            this.grpUse = new DevExpress.XtraEditors.GroupControl();
            this.labelControl11 = new DevExpress.XtraEditors.LabelControl();
            this.labelControl10 = new DevExpress.XtraEditors.LabelControl();
            this.labelControl9 = new DevExpress.XtraEditors.LabelControl();
            this.spinStartOdometer = new DevExpress.XtraEditors.SpinEdit();
            this.spinHours = new DevExpress.XtraEditors.SpinEdit();
            this.spinKilometres = new DevExpress.XtraEditors.SpinEdit();
            this.grpMetrics = new DevExpress.XtraEditors.GroupControl();
            this.labelControl18 = new DevExpress.XtraEditors.LabelControl();
            this.labelControl17 = new DevExpress.XtraEditors.LabelControl();
            this.labelControl16 = new DevExpress.XtraEditors.LabelControl();
            this.labelControl15 = new DevExpress.XtraEditors.LabelControl();
            this.labelControl14 = new DevExpress.XtraEditors.LabelControl();
            this.labelControl13 = new DevExpress.XtraEditors.LabelControl();
            this.labelControl12 = new DevExpress.XtraEditors.LabelControl();
            this.spinLitres = new DevExpress.XtraEditors.SpinEdit();
            this.spinTankLitres = new DevExpress.XtraEditors.SpinEdit();
            this.spinTankLevel = new DevExpress.XtraEditors.SpinEdit();
            this.txtFuelType = new DevExpress.XtraEditors.TextEdit();
            this.spinHourLtrTotal = new DevExpress.XtraEditors.SpinEdit();
            this.spinKiloLtrTotal = new DevExpress.XtraEditors.SpinEdit();
            this.txtFuelRebateCategory = new DevExpress.XtraEditors.TextEdit();
            this.labelControl20 = new DevExpress.XtraEditors.LabelControl();
            this.labelControl19 = new DevExpress.XtraEditors.LabelControl();
            this.txtUpdateUser = new DevExpress.XtraEditors.TextEdit();
            this.dateUpdated = new DevExpress.XtraEditors.DateEdit();
            this.xtabParts = new DevExpress.XtraTab.XtraTabPage();
            this.xdgParts = new DevExpress.XtraGrid.GridControl();
            this.bsParts = new System.Windows.Forms.BindingSource(this.components);
            this.gvwParts = new DevExpress.XtraGrid.Views.Grid.GridView();
            this.colID = new DevExpress.XtraGrid.Columns.GridColumn();
            this.colPartCode = new DevExpress.XtraGrid.Columns.GridColumn();
            this.colDescrip = new DevExpress.XtraGrid.Columns.GridColumn();
            this.colJobID = new DevExpress.XtraGrid.Columns.GridColumn();
            this.JobLUP = new DevExpress.XtraEditors.Repository.RepositoryItemLookUpEdit();
            this.colQty = new DevExpress.XtraGrid.Columns.GridColumn();
            this.colStockLevel = new DevExpress.XtraGrid.Columns.GridColumn();
            this.colLocationID = new DevExpress.XtraGrid.Columns.GridColumn();
            this.colLocationCode = new DevExpress.XtraGrid.Columns.GridColumn();
            this.bsJobs = new System.Windows.Forms.BindingSource(this.components);
            this.xcbEmployees = new DevExpress.XtraEditors.LookUpEdit();
            this.labelControl21 = new DevExpress.XtraEditors.LabelControl();
            ((System.ComponentModel.ISupportInitialize)(this.bsVehicle)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.txtVehicleID.Properties)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.txtVIN.Properties)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.txtRegoNum.Properties)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.dateRegoDue.Properties.VistaTimeProperties)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.dateRegoDue.Properties)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.txtEngineNum.Properties)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.bsEmployees)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.xcbParents.Properties)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.bsParents)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.xcbGLCodes.Properties)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.bsGLCodes)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.xcbTypes.Properties)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.bsVehTypes)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.xtabVehicles)).BeginInit();
            this.xtabVehicles.SuspendLayout();
            this.xtabMetrics.SuspendLayout();
            ((System.ComponentModel.ISupportInitialize)(this.grpUse)).BeginInit();
            this.grpUse.SuspendLayout();
            ((System.ComponentModel.ISupportInitialize)(this.spinStartOdometer.Properties)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.spinHours.Properties)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.spinKilometres.Properties)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.grpMetrics)).BeginInit();
            this.grpMetrics.SuspendLayout();
            ((System.ComponentModel.ISupportInitialize)(this.spinLitres.Properties)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.spinTankLitres.Properties)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.spinTankLevel.Properties)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.txtFuelType.Properties)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.spinHourLtrTotal.Properties)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.spinKiloLtrTotal.Properties)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.txtFuelRebateCategory.Properties)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.txtUpdateUser.Properties)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.dateUpdated.Properties.VistaTimeProperties)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.dateUpdated.Properties)).BeginInit();
            this.xtabParts.SuspendLayout();
            ((System.ComponentModel.ISupportInitialize)(this.xdgParts)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.bsParts)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.gvwParts)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.JobLUP)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.bsJobs)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.xcbEmployees.Properties)).BeginInit();
            this.SuspendLayout();
            // 
            // bsVehicle
            // 
            this.bsVehicle.DataSource = typeof(NorlaVio.BusinessEntities.Vehicle);
            // 
            // txtVehicleID
            // 
            this.txtVehicleID.EditValue = "";
            this.txtVehicleID.Location = new System.Drawing.Point(76, 45);
            this.txtVehicleID.MenuManager = this.v;
            this.txtVehicleID.Name = "txtVehicleID";
            this.txtVehicleID.Properties.ReadOnly = true;
            this.txtVehicleID.Size = new System.Drawing.Size(191, 20);
            this.txtVehicleID.TabIndex = 1;
            // 
            // txtVIN
            // 
            this.txtVIN.EditValue = "";
            this.txtVIN.Location = new System.Drawing.Point(76, 171);
            this.txtVIN.MenuManager = this.v;
            this.txtVIN.Name = "txtVIN";
            this.txtVIN.Properties.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper;
            this.txtVIN.Properties.ReadOnly = true;
            this.txtVIN.Size = new System.Drawing.Size(191, 20);
            this.txtVIN.TabIndex = 8;
            // 
            // txtRegoNum
            // 
            this.txtRegoNum.EditValue = "";
            this.txtRegoNum.Location = new System.Drawing.Point(76, 104);
            this.txtRegoNum.MenuManager = this.v;
            this.txtRegoNum.Name = "txtRegoNum";
            this.txtRegoNum.Properties.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper;
            this.txtRegoNum.Properties.ReadOnly = true;
            this.txtRegoNum.Size = new System.Drawing.Size(100, 20);
            this.txtRegoNum.TabIndex = 4;
            // 
            // dateRegoDue
            // 
            this.dateRegoDue.EditValue = null;
            this.dateRegoDue.Location = new System.Drawing.Point(346, 104);
            this.dateRegoDue.MenuManager = this.v;
            this.dateRegoDue.Name = "dateRegoDue";
            this.dateRegoDue.Properties.Buttons.AddRange(new DevExpress.XtraEditors.Controls.EditorButton[] {
            new DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)});
            this.dateRegoDue.Properties.ReadOnly = true;
            this.dateRegoDue.Properties.VistaTimeProperties.Buttons.AddRange(new DevExpress.XtraEditors.Controls.EditorButton[] {
            new DevExpress.XtraEditors.Controls.EditorButton(),
            new DevExpress.XtraEditors.Controls.EditorButton()});
            this.dateRegoDue.Size = new System.Drawing.Size(100, 20);
            this.dateRegoDue.TabIndex = 5;
            // 
            // txtEngineNum
            // 
            this.txtEngineNum.EditValue = "";
            this.txtEngineNum.Location = new System.Drawing.Point(346, 171);
            this.txtEngineNum.MenuManager = this.v;
            this.txtEngineNum.Name = "txtEngineNum";
            this.txtEngineNum.Properties.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper;
            this.txtEngineNum.Properties.ReadOnly = true;
            this.txtEngineNum.Size = new System.Drawing.Size(191, 20);
            this.txtEngineNum.TabIndex = 9;
            // 
            // bsEmployees
            // 
            this.bsEmployees.DataSource = typeof(NorlaVio.BusinessEntities.Employee);
            // 
            // labelControl1
            // 
            this.labelControl1.Location = new System.Drawing.Point(18, 48);
            this.labelControl1.Name = "labelControl1";
            this.labelControl1.Size = new System.Drawing.Size(54, 13);
            this.labelControl1.TabIndex = 26;
            this.labelControl1.Text = "Vehicle ID: ";
            // 
            // labelControl2
            // 
            this.labelControl2.Location = new System.Drawing.Point(302, 48);
            this.labelControl2.Name = "labelControl2";
            this.labelControl2.Size = new System.Drawing.Size(39, 13);
            this.labelControl2.TabIndex = 26;
            this.labelControl2.Text = "Parent: ";
            // 
            // labelControl3
            // 
            this.labelControl3.Location = new System.Drawing.Point(20, 139);
            this.labelControl3.Name = "labelControl3";
            this.labelControl3.Size = new System.Drawing.Size(52, 13);
            this.labelControl3.TabIndex = 26;
            this.labelControl3.Text = "Category: ";
            // 
            // labelControl4
            // 
            this.labelControl4.Location = new System.Drawing.Point(291, 139);
            this.labelControl4.Name = "labelControl4";
            this.labelControl4.Size = new System.Drawing.Size(51, 13);
            this.labelControl4.TabIndex = 26;
            this.labelControl4.Text = "G/L Code: ";
            // 
            // labelControl5
            // 
            this.labelControl5.Location = new System.Drawing.Point(48, 174);
            this.labelControl5.Name = "labelControl5";
            this.labelControl5.Size = new System.Drawing.Size(24, 13);
            this.labelControl5.TabIndex = 26;
            this.labelControl5.Text = "VIN: ";
            // 
            // labelControl6
            // 
            this.labelControl6.Location = new System.Drawing.Point(288, 107);
            this.labelControl6.Name = "labelControl6";
            this.labelControl6.Size = new System.Drawing.Size(54, 13);
            this.labelControl6.TabIndex = 26;
            this.labelControl6.Text = "Rego Due: ";
            // 
            // labelControl7
            // 
            this.labelControl7.Location = new System.Drawing.Point(16, 107);
            this.labelControl7.Name = "labelControl7";
            this.labelControl7.Size = new System.Drawing.Size(56, 13);
            this.labelControl7.TabIndex = 26;
            this.labelControl7.Text = "Rego Num: ";
            // 
            // labelControl8
            // 
            this.labelControl8.Location = new System.Drawing.Point(279, 174);
            this.labelControl8.Name = "labelControl8";
            this.labelControl8.Size = new System.Drawing.Size(63, 13);
            this.labelControl8.TabIndex = 26;
            this.labelControl8.Text = "Engine Num: ";
            // 
            // xcbParents
            // 
            this.xcbParents.Location = new System.Drawing.Point(346, 45);
            this.xcbParents.Name = "xcbParents";
            this.xcbParents.Properties.Buttons.AddRange(new DevExpress.XtraEditors.Controls.EditorButton[] {
            new DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)});
            this.xcbParents.Properties.Columns.AddRange(new DevExpress.XtraEditors.Controls.LookUpColumnInfo[] {
            new DevExpress.XtraEditors.Controls.LookUpColumnInfo("ID", "ID", 34, DevExpress.Utils.FormatType.Numeric, "", false, DevExpress.Utils.HorzAlignment.Far),
            new DevExpress.XtraEditors.Controls.LookUpColumnInfo("VehicleID", "Vehicle ID", 57, DevExpress.Utils.FormatType.None, "", true, DevExpress.Utils.HorzAlignment.Near),
            new DevExpress.XtraEditors.Controls.LookUpColumnInfo("ParentID", "Parent ID", 56, DevExpress.Utils.FormatType.Numeric, "", true, DevExpress.Utils.HorzAlignment.Far),
            new DevExpress.XtraEditors.Controls.LookUpColumnInfo("RegoNum", "Rego Num", 59, DevExpress.Utils.FormatType.None, "", true, DevExpress.Utils.HorzAlignment.Near)});
            this.xcbParents.Properties.DataSource = this.bsParents;
            this.xcbParents.Properties.DisplayMember = "VehicleID";
            this.xcbParents.Properties.DropDownRows = 20;
            this.xcbParents.Properties.NullText = "";
            this.xcbParents.Properties.PopupWidth = 450;
            this.xcbParents.Properties.ReadOnly = true;
            this.xcbParents.Properties.ValueMember = "ID";
            this.xcbParents.Size = new System.Drawing.Size(191, 20);
            this.xcbParents.TabIndex = 2;
            // 
            // bsParents
            // 
            this.bsParents.DataSource = typeof(NorlaVio.BusinessEntities.Vehicle);
            // 
            // xcbGLCodes
            // 
            this.xcbGLCodes.Location = new System.Drawing.Point(346, 136);
            this.xcbGLCodes.Name = "xcbGLCodes";
            this.xcbGLCodes.Properties.Buttons.AddRange(new DevExpress.XtraEditors.Controls.EditorButton[] {
            new DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)});
            this.xcbGLCodes.Properties.Columns.AddRange(new DevExpress.XtraEditors.Controls.LookUpColumnInfo[] {
            new DevExpress.XtraEditors.Controls.LookUpColumnInfo("ID", "ID", 34, DevExpress.Utils.FormatType.Numeric, "", false, DevExpress.Utils.HorzAlignment.Far),
            new DevExpress.XtraEditors.Controls.LookUpColumnInfo("GLCode", "G/L Code", 75, DevExpress.Utils.FormatType.None, "", true, DevExpress.Utils.HorzAlignment.Near),
            new DevExpress.XtraEditors.Controls.LookUpColumnInfo("GLDescrip", "Description", 150, DevExpress.Utils.FormatType.None, "", true, DevExpress.Utils.HorzAlignment.Near)});
            this.xcbGLCodes.Properties.DataSource = this.bsGLCodes;
            this.xcbGLCodes.Properties.DisplayMember = "GLCode";
            this.xcbGLCodes.Properties.DropDownRows = 20;
            this.xcbGLCodes.Properties.NullText = "";
            this.xcbGLCodes.Properties.PopupWidth = 450;
            this.xcbGLCodes.Properties.ReadOnly = true;
            this.xcbGLCodes.Properties.ValueMember = "ID";
            this.xcbGLCodes.Size = new System.Drawing.Size(145, 20);
            this.xcbGLCodes.TabIndex = 7;
            // 
            // bsGLCodes
            // 
            this.bsGLCodes.DataSource = typeof(NorlaVio.BusinessEntities.GLAccount);
            // 
            // xcbTypes
            // 
            this.xcbTypes.Location = new System.Drawing.Point(76, 136);
            this.xcbTypes.Name = "xcbTypes";
            this.xcbTypes.Properties.Buttons.AddRange(new DevExpress.XtraEditors.Controls.EditorButton[] {
            new DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)});
            this.xcbTypes.Properties.Columns.AddRange(new DevExpress.XtraEditors.Controls.LookUpColumnInfo[] {
            new DevExpress.XtraEditors.Controls.LookUpColumnInfo("ID", "ID", 34, DevExpress.Utils.FormatType.Numeric, "", false, DevExpress.Utils.HorzAlignment.Far),
            new DevExpress.XtraEditors.Controls.LookUpColumnInfo("VehicleCode", "Vehicle Code", 75, DevExpress.Utils.FormatType.None, "", true, DevExpress.Utils.HorzAlignment.Near),
            new DevExpress.XtraEditors.Controls.LookUpColumnInfo("Description", 100, "Category")});
            this.xcbTypes.Properties.DataSource = this.bsVehTypes;
            this.xcbTypes.Properties.DisplayMember = "Description";
            this.xcbTypes.Properties.DropDownRows = 20;
            this.xcbTypes.Properties.NullText = "";
            this.xcbTypes.Properties.PopupWidth = 450;
            this.xcbTypes.Properties.ReadOnly = true;
            this.xcbTypes.Properties.ValueMember = "ID";
            this.xcbTypes.Size = new System.Drawing.Size(145, 20);
            this.xcbTypes.TabIndex = 6;
            // 
            // bsVehTypes
            // 
            this.bsVehTypes.DataSource = typeof(NorlaVio.BusinessEntities.VehicleType);
            // 
            // xtabVehicles
            // 
            this.xtabVehicles.Dock = System.Windows.Forms.DockStyle.Bottom;
            this.xtabVehicles.Location = new System.Drawing.Point(0, 208);
            this.xtabVehicles.Name = "xtabVehicles";
            this.xtabVehicles.SelectedTabPage = this.xtabParts;
            this.xtabVehicles.Size = new System.Drawing.Size(549, 269);
            this.xtabVehicles.TabIndex = 10;
            this.xtabVehicles.TabPages.AddRange(new DevExpress.XtraTab.XtraTabPage[] {
            this.xtabMetrics,
            this.xtabParts});
            // 
            // xtabMetrics
            // 
            this.xtabMetrics.Controls.Add(this.grpUse);
            this.xtabMetrics.Controls.Add(this.grpMetrics);
            this.xtabMetrics.Controls.Add(this.labelControl20);
            this.xtabMetrics.Controls.Add(this.labelControl19);
            this.xtabMetrics.Controls.Add(this.txtUpdateUser);
            this.xtabMetrics.Controls.Add(this.dateUpdated);
            this.xtabMetrics.Name = "xtabMetrics";
            this.xtabMetrics.Size = new System.Drawing.Size(543, 241);
            this.xtabMetrics.Text = "Metrics";
            // 
            // grpUse
            // 
            this.grpUse.Controls.Add(this.labelControl11);
            this.grpUse.Controls.Add(this.labelControl10);
            this.grpUse.Controls.Add(this.labelControl9);
            this.grpUse.Controls.Add(this.spinStartOdometer);
            this.grpUse.Controls.Add(this.spinHours);
            this.grpUse.Controls.Add(this.spinKilometres);
            this.grpUse.Location = new System.Drawing.Point(275, 9);
            this.grpUse.Name = "grpUse";
            this.grpUse.Size = new System.Drawing.Size(204, 107);
            this.grpUse.TabIndex = 34;
            this.grpUse.Text = "Use";
            // 
            // labelControl11
            // 
            this.labelControl11.Location = new System.Drawing.Point(36, 54);
            this.labelControl11.Name = "labelControl11";
            this.labelControl11.Size = new System.Drawing.Size(55, 13);
            this.labelControl11.TabIndex = 30;
            this.labelControl11.Text = "Odometer: ";
            // 
            // labelControl10
            // 
            this.labelControl10.Location = new System.Drawing.Point(36, 80);
            this.labelControl10.Name = "labelControl10";
            this.labelControl10.Size = new System.Drawing.Size(35, 13);
            this.labelControl10.TabIndex = 31;
            this.labelControl10.Text = "Hours: ";
            // 
            // labelControl9
            // 
            this.labelControl9.Location = new System.Drawing.Point(9, 28);
            this.labelControl9.Name = "labelControl9";
            this.labelControl9.Size = new System.Drawing.Size(82, 13);
            this.labelControl9.TabIndex = 32;
            this.labelControl9.Text = "Start Odometer: ";
            // 
            // spinStartOdometer
            // 
            this.spinStartOdometer.EditValue = new decimal(new int[] {
            1,
            0,
            0,
            0});
            this.spinStartOdometer.Location = new System.Drawing.Point(96, 25);
            this.spinStartOdometer.MenuManager = this.v;
            this.spinStartOdometer.Name = "spinStartOdometer";
            this.spinStartOdometer.Properties.Buttons.AddRange(new DevExpress.XtraEditors.Controls.EditorButton[] {
            new DevExpress.XtraEditors.Controls.EditorButton()});
            this.spinStartOdometer.Properties.Mask.EditMask = "N00";
            this.spinStartOdometer.Size = new System.Drawing.Size(100, 20);
            this.spinStartOdometer.TabIndex = 27;
            // 
            // spinHours
            // 
            this.spinHours.EditValue = new decimal(new int[] {
            1,
            0,
            0,
            0});
            this.spinHours.Location = new System.Drawing.Point(96, 77);
            this.spinHours.MenuManager = this.v;
            this.spinHours.Name = "spinHours";
            this.spinHours.Properties.Buttons.AddRange(new DevExpress.XtraEditors.Controls.EditorButton[] {
            new DevExpress.XtraEditors.Controls.EditorButton()});
            this.spinHours.Properties.Mask.EditMask = "N00";
            this.spinHours.Size = new System.Drawing.Size(100, 20);
            this.spinHours.TabIndex = 28;
            // 
            // spinKilometres
            // 
            this.spinKilometres.EditValue = new decimal(new int[] {
            1,
            0,
            0,
            0});
            this.spinKilometres.Location = new System.Drawing.Point(96, 51);
            this.spinKilometres.MenuManager = this.v;
            this.spinKilometres.Name = "spinKilometres";
            this.spinKilometres.Properties.Buttons.AddRange(new DevExpress.XtraEditors.Controls.EditorButton[] {
            new DevExpress.XtraEditors.Controls.EditorButton()});
            this.spinKilometres.Properties.Mask.EditMask = "N00";
            this.spinKilometres.Size = new System.Drawing.Size(100, 20);
            this.spinKilometres.TabIndex = 29;
            // 
            // grpMetrics
            // 
            this.grpMetrics.Controls.Add(this.labelControl18);
            this.grpMetrics.Controls.Add(this.labelControl17);
            this.grpMetrics.Controls.Add(this.labelControl16);
            this.grpMetrics.Controls.Add(this.labelControl15);
            this.grpMetrics.Controls.Add(this.labelControl14);
            this.grpMetrics.Controls.Add(this.labelControl13);
            this.grpMetrics.Controls.Add(this.labelControl12);
            this.grpMetrics.Controls.Add(this.spinLitres);
            this.grpMetrics.Controls.Add(this.spinTankLitres);
            this.grpMetrics.Controls.Add(this.spinTankLevel);
            this.grpMetrics.Controls.Add(this.txtFuelType);
            this.grpMetrics.Controls.Add(this.spinHourLtrTotal);
            this.grpMetrics.Controls.Add(this.spinKiloLtrTotal);
            this.grpMetrics.Controls.Add(this.txtFuelRebateCategory);
            this.grpMetrics.Location = new System.Drawing.Point(13, 9);
            this.grpMetrics.Name = "grpMetrics";
            this.grpMetrics.Size = new System.Drawing.Size(237, 199);
            this.grpMetrics.TabIndex = 33;
            this.grpMetrics.Text = "Metrics";
            // 
            // labelControl18
            // 
            this.labelControl18.Location = new System.Drawing.Point(10, 172);
            this.labelControl18.Name = "labelControl18";
            this.labelControl18.Size = new System.Drawing.Size(113, 13);
            this.labelControl18.TabIndex = 34;
            this.labelControl18.Text = "Fuel Rebate Category: ";
            // 
            // labelControl17
            // 
            this.labelControl17.Location = new System.Drawing.Point(28, 148);
            this.labelControl17.Name = "labelControl17";
            this.labelControl17.Size = new System.Drawing.Size(95, 13);
            this.labelControl17.TabIndex = 37;
            this.labelControl17.Text = "Kilometre/Ltr Total: ";
            // 
            // labelControl16
            // 
            this.labelControl16.Location = new System.Drawing.Point(41, 124);
            this.labelControl16.Name = "labelControl16";
            this.labelControl16.Size = new System.Drawing.Size(82, 13);
            this.labelControl16.TabIndex = 36;
            this.labelControl16.Text = "Hour/Litre Total: ";
            // 
            // labelControl15
            // 
            this.labelControl15.Location = new System.Drawing.Point(69, 100);
            this.labelControl15.Name = "labelControl15";
            this.labelControl15.Size = new System.Drawing.Size(54, 13);
            this.labelControl15.TabIndex = 35;
            this.labelControl15.Text = "Fuel Type: ";
            // 
            // labelControl14
            // 
            this.labelControl14.Location = new System.Drawing.Point(65, 76);
            this.labelControl14.Name = "labelControl14";
            this.labelControl14.Size = new System.Drawing.Size(58, 13);
            this.labelControl14.TabIndex = 40;
            this.labelControl14.Text = "Tank Level: ";
            // 
            // labelControl13
            // 
            this.labelControl13.Location = new System.Drawing.Point(64, 52);
            this.labelControl13.Name = "labelControl13";
            this.labelControl13.Size = new System.Drawing.Size(59, 13);
            this.labelControl13.TabIndex = 39;
            this.labelControl13.Text = "Tank Litres: ";
            // 
            // labelControl12
            // 
            this.labelControl12.Location = new System.Drawing.Point(90, 28);
            this.labelControl12.Name = "labelControl12";
            this.labelControl12.Size = new System.Drawing.Size(33, 13);
            this.labelControl12.TabIndex = 38;
            this.labelControl12.Text = "Litres: ";
            // 
            // spinLitres
            // 
            this.spinLitres.EditValue = new decimal(new int[] {
            1,
            0,
            0,
            0});
            this.spinLitres.Location = new System.Drawing.Point(129, 25);
            this.spinLitres.MenuManager = this.v;
            this.spinLitres.Name = "spinLitres";
            this.spinLitres.Properties.Buttons.AddRange(new DevExpress.XtraEditors.Controls.EditorButton[] {
            new DevExpress.XtraEditors.Controls.EditorButton()});
            this.spinLitres.Properties.Mask.EditMask = "N00";
            this.spinLitres.Size = new System.Drawing.Size(100, 20);
            this.spinLitres.TabIndex = 27;
            // 
            // spinTankLitres
            // 
            this.spinTankLitres.EditValue = new decimal(new int[] {
            1,
            0,
            0,
            0});
            this.spinTankLitres.Location = new System.Drawing.Point(129, 49);
            this.spinTankLitres.MenuManager = this.v;
            this.spinTankLitres.Name = "spinTankLitres";
            this.spinTankLitres.Properties.Buttons.AddRange(new DevExpress.XtraEditors.Controls.EditorButton[] {
            new DevExpress.XtraEditors.Controls.EditorButton()});
            this.spinTankLitres.Properties.Mask.EditMask = "N00";
            this.spinTankLitres.Size = new System.Drawing.Size(100, 20);
            this.spinTankLitres.TabIndex = 28;
            // 
            // spinTankLevel
            // 
            this.spinTankLevel.EditValue = new decimal(new int[] {
            1,
            0,
            0,
            0});
            this.spinTankLevel.Location = new System.Drawing.Point(129, 73);
            this.spinTankLevel.MenuManager = this.v;
            this.spinTankLevel.Name = "spinTankLevel";
            this.spinTankLevel.Properties.Buttons.AddRange(new DevExpress.XtraEditors.Controls.EditorButton[] {
            new DevExpress.XtraEditors.Controls.EditorButton()});
            this.spinTankLevel.Properties.Mask.EditMask = "N00";
            this.spinTankLevel.Size = new System.Drawing.Size(100, 20);
            this.spinTankLevel.TabIndex = 29;
            // 
            // txtFuelType
            // 
            this.txtFuelType.EditValue = "";
            this.txtFuelType.Location = new System.Drawing.Point(129, 97);
            this.txtFuelType.MenuManager = this.v;
            this.txtFuelType.Name = "txtFuelType";
            this.txtFuelType.Size = new System.Drawing.Size(100, 20);
            this.txtFuelType.TabIndex = 30;
            // 
            // spinHourLtrTotal
            // 
            this.spinHourLtrTotal.EditValue = new decimal(new int[] {
            1,
            0,
            0,
            0});
            this.spinHourLtrTotal.Location = new System.Drawing.Point(129, 121);
            this.spinHourLtrTotal.MenuManager = this.v;
            this.spinHourLtrTotal.Name = "spinHourLtrTotal";
            this.spinHourLtrTotal.Properties.Buttons.AddRange(new DevExpress.XtraEditors.Controls.EditorButton[] {
            new DevExpress.XtraEditors.Controls.EditorButton()});
            this.spinHourLtrTotal.Properties.Mask.EditMask = "N00";
            this.spinHourLtrTotal.Size = new System.Drawing.Size(100, 20);
            this.spinHourLtrTotal.TabIndex = 31;
            // 
            // spinKiloLtrTotal
            // 
            this.spinKiloLtrTotal.EditValue = new decimal(new int[] {
            1,
            0,
            0,
            0});
            this.spinKiloLtrTotal.Location = new System.Drawing.Point(129, 145);
            this.spinKiloLtrTotal.MenuManager = this.v;
            this.spinKiloLtrTotal.Name = "spinKiloLtrTotal";
            this.spinKiloLtrTotal.Properties.Buttons.AddRange(new DevExpress.XtraEditors.Controls.EditorButton[] {
            new DevExpress.XtraEditors.Controls.EditorButton()});
            this.spinKiloLtrTotal.Properties.Mask.EditMask = "N00";
            this.spinKiloLtrTotal.Size = new System.Drawing.Size(100, 20);
            this.spinKiloLtrTotal.TabIndex = 32;
            // 
            // txtFuelRebateCategory
            // 
            this.txtFuelRebateCategory.Location = new System.Drawing.Point(129, 169);
            this.txtFuelRebateCategory.MenuManager = this.v;
            this.txtFuelRebateCategory.Name = "txtFuelRebateCategory";
            this.txtFuelRebateCategory.Size = new System.Drawing.Size(100, 20);
            this.txtFuelRebateCategory.TabIndex = 33;
            // 
            // labelControl20
            // 
            this.labelControl20.Location = new System.Drawing.Point(294, 181);
            this.labelControl20.Name = "labelControl20";
            this.labelControl20.Size = new System.Drawing.Size(71, 13);
            this.labelControl20.TabIndex = 32;
            this.labelControl20.Text = "Last Updated: ";
            // 
            // labelControl19
            // 
            this.labelControl19.Location = new System.Drawing.Point(302, 157);
            this.labelControl19.Name = "labelControl19";
            this.labelControl19.Size = new System.Drawing.Size(63, 13);
            this.labelControl19.TabIndex = 31;
            this.labelControl19.Text = "Updated By: ";
            // 
            // txtUpdateUser
            // 
            this.txtUpdateUser.EditValue = "";
            this.txtUpdateUser.Location = new System.Drawing.Point(371, 154);
            this.txtUpdateUser.MenuManager = this.v;
            this.txtUpdateUser.Name = "txtUpdateUser";
            this.txtUpdateUser.Size = new System.Drawing.Size(100, 20);
            this.txtUpdateUser.TabIndex = 29;
            // 
            // dateUpdated
            // 
            this.dateUpdated.EditValue = null;
            this.dateUpdated.Location = new System.Drawing.Point(371, 178);
            this.dateUpdated.MenuManager = this.v;
            this.dateUpdated.Name = "dateUpdated";
            this.dateUpdated.Properties.Buttons.AddRange(new DevExpress.XtraEditors.Controls.EditorButton[] {
            new DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)});
            this.dateUpdated.Properties.VistaTimeProperties.Buttons.AddRange(new DevExpress.XtraEditors.Controls.EditorButton[] {
            new DevExpress.XtraEditors.Controls.EditorButton(),
            new DevExpress.XtraEditors.Controls.EditorButton()});
            this.dateUpdated.Size = new System.Drawing.Size(100, 20);
            this.dateUpdated.TabIndex = 30;
            // 
            // xtabParts
            // 
            this.xtabParts.Controls.Add(this.xdgParts);
            this.xtabParts.Name = "xtabParts";
            this.xtabParts.Size = new System.Drawing.Size(543, 241);
            this.xtabParts.Text = "Parts";
            // 
            // xdgParts
            // 
            this.xdgParts.DataSource = this.bsParts;
            this.xdgParts.Dock = System.Windows.Forms.DockStyle.Fill;
            this.xdgParts.Location = new System.Drawing.Point(0, 0);
            this.xdgParts.MainView = this.gvwParts;
            this.xdgParts.MenuManager = this.v;
            this.xdgParts.Name = "xdgParts";
            this.xdgParts.RepositoryItems.AddRange(new DevExpress.XtraEditors.Repository.RepositoryItem[] {
            this.JobLUP});
            this.xdgParts.Size = new System.Drawing.Size(543, 241);
            this.xdgParts.TabIndex = 0;
            this.xdgParts.ViewCollection.AddRange(new DevExpress.XtraGrid.Views.Base.BaseView[] {
            this.gvwParts});
            // 
            // bsParts
            // 
            this.bsParts.DataSource = typeof(NorlaVio.BusinessEntities.Part);
            // 
            // gvwParts
            // 
            this.gvwParts.Appearance.ColumnFilterButton.BackColor = System.Drawing.Color.FromArgb(((int)(((byte)(236)))), ((int)(((byte)(213)))), ((int)(((byte)(157)))));
            this.gvwParts.Appearance.ColumnFilterButton.BackColor2 = System.Drawing.Color.FromArgb(((int)(((byte)(255)))), ((int)(((byte)(233)))), ((int)(((byte)(177)))));
            this.gvwParts.Appearance.ColumnFilterButton.BorderColor = System.Drawing.Color.FromArgb(((int)(((byte)(236)))), ((int)(((byte)(213)))), ((int)(((byte)(157)))));
            this.gvwParts.Appearance.ColumnFilterButton.ForeColor = System.Drawing.Color.Gray;
            this.gvwParts.Appearance.ColumnFilterButton.Options.UseBackColor = true;
            this.gvwParts.Appearance.ColumnFilterButton.Options.UseBorderColor = true;
            this.gvwParts.Appearance.ColumnFilterButton.Options.UseForeColor = true;
            this.gvwParts.Appearance.ColumnFilterButtonActive.BackColor = System.Drawing.Color.FromArgb(((int)(((byte)(255)))), ((int)(((byte)(233)))), ((int)(((byte)(177)))));
            this.gvwParts.Appearance.ColumnFilterButtonActive.BackColor2 = System.Drawing.Color.FromArgb(((int)(((byte)(255)))), ((int)(((byte)(239)))), ((int)(((byte)(196)))));
            this.gvwParts.Appearance.ColumnFilterButtonActive.BorderColor = System.Drawing.Color.FromArgb(((int)(((byte)(255)))), ((int)(((byte)(233)))), ((int)(((byte)(177)))));
            this.gvwParts.Appearance.ColumnFilterButtonActive.ForeColor = System.Drawing.Color.Blue;
            this.gvwParts.Appearance.ColumnFilterButtonActive.Options.UseBackColor = true;
            this.gvwParts.Appearance.ColumnFilterButtonActive.Options.UseBorderColor = true;
            this.gvwParts.Appearance.ColumnFilterButtonActive.Options.UseForeColor = true;
            this.gvwParts.Appearance.Empty.BackColor = System.Drawing.Color.FromArgb(((int)(((byte)(255)))), ((int)(((byte)(233)))), ((int)(((byte)(177)))));
            this.gvwParts.Appearance.Empty.Options.UseBackColor = true;
            this.gvwParts.Appearance.EvenRow.BackColor = System.Drawing.Color.FromArgb(((int)(((byte)(236)))), ((int)(((byte)(213)))), ((int)(((byte)(157)))));
            this.gvwParts.Appearance.EvenRow.BackColor2 = System.Drawing.Color.GhostWhite;
            this.gvwParts.Appearance.EvenRow.Font = new System.Drawing.Font("Tahoma", 10F);
            this.gvwParts.Appearance.EvenRow.ForeColor = System.Drawing.Color.Black;
            this.gvwParts.Appearance.EvenRow.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.ForwardDiagonal;
            this.gvwParts.Appearance.EvenRow.Options.UseBackColor = true;
            this.gvwParts.Appearance.EvenRow.Options.UseFont = true;
            this.gvwParts.Appearance.EvenRow.Options.UseForeColor = true;
            this.gvwParts.Appearance.FilterCloseButton.BackColor = System.Drawing.Color.FromArgb(((int)(((byte)(212)))), ((int)(((byte)(208)))), ((int)(((byte)(200)))));
            this.gvwParts.Appearance.FilterCloseButton.BackColor2 = System.Drawing.Color.FromArgb(((int)(((byte)(156)))), ((int)(((byte)(90)))), ((int)(((byte)(156)))));
            this.gvwParts.Appearance.FilterCloseButton.BorderColor = System.Drawing.Color.FromArgb(((int)(((byte)(212)))), ((int)(((byte)(208)))), ((int)(((byte)(200)))));
            this.gvwParts.Appearance.FilterCloseButton.ForeColor = System.Drawing.Color.Black;
            this.gvwParts.Appearance.FilterCloseButton.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.ForwardDiagonal;
            this.gvwParts.Appearance.FilterCloseButton.Options.UseBackColor = true;
            this.gvwParts.Appearance.FilterCloseButton.Options.UseBorderColor = true;
            this.gvwParts.Appearance.FilterCloseButton.Options.UseForeColor = true;
            this.gvwParts.Appearance.FilterPanel.BackColor = System.Drawing.Color.FromArgb(((int)(((byte)(66)))), ((int)(((byte)(0)))), ((int)(((byte)(66)))));
            this.gvwParts.Appearance.FilterPanel.BackColor2 = System.Drawing.Color.FromArgb(((int)(((byte)(212)))), ((int)(((byte)(208)))), ((int)(((byte)(200)))));
            this.gvwParts.Appearance.FilterPanel.ForeColor = System.Drawing.Color.White;
            this.gvwParts.Appearance.FilterPanel.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.ForwardDiagonal;
            this.gvwParts.Appearance.FilterPanel.Options.UseBackColor = true;
            this.gvwParts.Appearance.FilterPanel.Options.UseForeColor = true;
            this.gvwParts.Appearance.FixedLine.BackColor = System.Drawing.Color.FromArgb(((int)(((byte)(64)))), ((int)(((byte)(64)))), ((int)(((byte)(64)))));
            this.gvwParts.Appearance.FixedLine.Options.UseBackColor = true;
            this.gvwParts.Appearance.FocusedCell.BackColor = System.Drawing.Color.White;
            this.gvwParts.Appearance.FocusedCell.Font = new System.Drawing.Font("Tahoma", 10F);
            this.gvwParts.Appearance.FocusedCell.ForeColor = System.Drawing.Color.Purple;
            this.gvwParts.Appearance.FocusedCell.Options.UseBackColor = true;
            this.gvwParts.Appearance.FocusedCell.Options.UseFont = true;
            this.gvwParts.Appearance.FocusedCell.Options.UseForeColor = true;
            this.gvwParts.Appearance.FocusedRow.BackColor = System.Drawing.Color.Purple;
            this.gvwParts.Appearance.FocusedRow.BackColor2 = System.Drawing.Color.FromArgb(((int)(((byte)(178)))), ((int)(((byte)(50)))), ((int)(((byte)(178)))));
            this.gvwParts.Appearance.FocusedRow.Font = new System.Drawing.Font("Tahoma", 10F);
            this.gvwParts.Appearance.FocusedRow.ForeColor = System.Drawing.Color.White;
            this.gvwParts.Appearance.FocusedRow.Options.UseBackColor = true;
            this.gvwParts.Appearance.FocusedRow.Options.UseFont = true;
            this.gvwParts.Appearance.FocusedRow.Options.UseForeColor = true;
            this.gvwParts.Appearance.FooterPanel.BackColor = System.Drawing.Color.FromArgb(((int)(((byte)(236)))), ((int)(((byte)(213)))), ((int)(((byte)(157)))));
            this.gvwParts.Appearance.FooterPanel.BorderColor = System.Drawing.Color.FromArgb(((int)(((byte)(236)))), ((int)(((byte)(213)))), ((int)(((byte)(157)))));
            this.gvwParts.Appearance.FooterPanel.Font = new System.Drawing.Font("Tahoma", 10F);
            this.gvwParts.Appearance.FooterPanel.ForeColor = System.Drawing.Color.Black;
            this.gvwParts.Appearance.FooterPanel.Options.UseBackColor = true;
            this.gvwParts.Appearance.FooterPanel.Options.UseBorderColor = true;
            this.gvwParts.Appearance.FooterPanel.Options.UseFont = true;
            this.gvwParts.Appearance.FooterPanel.Options.UseForeColor = true;
            this.gvwParts.Appearance.GroupButton.BackColor = System.Drawing.Color.FromArgb(((int)(((byte)(236)))), ((int)(((byte)(213)))), ((int)(((byte)(157)))));
            this.gvwParts.Appearance.GroupButton.BorderColor = System.Drawing.Color.FromArgb(((int)(((byte)(236)))), ((int)(((byte)(213)))), ((int)(((byte)(157)))));
            this.gvwParts.Appearance.GroupButton.ForeColor = System.Drawing.Color.Black;
            this.gvwParts.Appearance.GroupButton.Options.UseBackColor = true;
            this.gvwParts.Appearance.GroupButton.Options.UseBorderColor = true;
            this.gvwParts.Appearance.GroupButton.Options.UseForeColor = true;
            this.gvwParts.Appearance.GroupFooter.BackColor = System.Drawing.Color.FromArgb(((int)(((byte)(246)))), ((int)(((byte)(223)))), ((int)(((byte)(167)))));
            this.gvwParts.Appearance.GroupFooter.BorderColor = System.Drawing.Color.FromArgb(((int)(((byte)(246)))), ((int)(((byte)(223)))), ((int)(((byte)(167)))));
            this.gvwParts.Appearance.GroupFooter.ForeColor = System.Drawing.Color.Black;
            this.gvwParts.Appearance.GroupFooter.Options.UseBackColor = true;
            this.gvwParts.Appearance.GroupFooter.Options.UseBorderColor = true;
            this.gvwParts.Appearance.GroupFooter.Options.UseForeColor = true;
            this.gvwParts.Appearance.GroupPanel.BackColor = System.Drawing.Color.FromArgb(((int)(((byte)(66)))), ((int)(((byte)(0)))), ((int)(((byte)(66)))));
            this.gvwParts.Appearance.GroupPanel.BackColor2 = System.Drawing.Color.White;
            this.gvwParts.Appearance.GroupPanel.Font = new System.Drawing.Font("Tahoma", 10F, System.Drawing.FontStyle.Bold);
            this.gvwParts.Appearance.GroupPanel.ForeColor = System.Drawing.Color.White;
            this.gvwParts.Appearance.GroupPanel.Options.UseBackColor = true;
            this.gvwParts.Appearance.GroupPanel.Options.UseFont = true;
            this.gvwParts.Appearance.GroupPanel.Options.UseForeColor = true;
            this.gvwParts.Appearance.GroupRow.BackColor = System.Drawing.Color.FromArgb(((int)(((byte)(215)))), ((int)(((byte)(165)))), ((int)(((byte)(47)))));
            this.gvwParts.Appearance.GroupRow.Font = new System.Drawing.Font("Tahoma", 10F);
            this.gvwParts.Appearance.GroupRow.ForeColor = System.Drawing.Color.FromArgb(((int)(((byte)(245)))), ((int)(((byte)(234)))), ((int)(((byte)(207)))));
            this.gvwParts.Appearance.GroupRow.Options.UseBackColor = true;
            this.gvwParts.Appearance.GroupRow.Options.UseFont = true;
            this.gvwParts.Appearance.GroupRow.Options.UseForeColor = true;
            this.gvwParts.Appearance.HeaderPanel.BackColor = System.Drawing.Color.FromArgb(((int)(((byte)(236)))), ((int)(((byte)(213)))), ((int)(((byte)(157)))));
            this.gvwParts.Appearance.HeaderPanel.BorderColor = System.Drawing.Color.FromArgb(((int)(((byte)(236)))), ((int)(((byte)(213)))), ((int)(((byte)(157)))));
            this.gvwParts.Appearance.HeaderPanel.Font = new System.Drawing.Font("Tahoma", 10F, System.Drawing.FontStyle.Bold);
            this.gvwParts.Appearance.HeaderPanel.ForeColor = System.Drawing.Color.Black;
            this.gvwParts.Appearance.HeaderPanel.Options.UseBackColor = true;
            this.gvwParts.Appearance.HeaderPanel.Options.UseBorderColor = true;
            this.gvwParts.Appearance.HeaderPanel.Options.UseFont = true;
            this.gvwParts.Appearance.HeaderPanel.Options.UseForeColor = true;
            this.gvwParts.Appearance.HeaderPanel.Options.UseTextOptions = true;
            this.gvwParts.Appearance.HeaderPanel.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center;
            this.gvwParts.Appearance.HeaderPanel.TextOptions.WordWrap = DevExpress.Utils.WordWrap.Wrap;
            this.gvwParts.Appearance.HideSelectionRow.BackColor = System.Drawing.Color.Gray;
            this.gvwParts.Appearance.HideSelectionRow.Font = new System.Drawing.Font("Tahoma", 10F);
            this.gvwParts.Appearance.HideSelectionRow.ForeColor = System.Drawing.Color.FromArgb(((int)(((byte)(212)))), ((int)(((byte)(208)))), ((int)(((byte)(200)))));
            this.gvwParts.Appearance.HideSelectionRow.Options.UseBackColor = true;
            this.gvwParts.Appearance.HideSelectionRow.Options.UseFont = true;
            this.gvwParts.Appearance.HideSelectionRow.Options.UseForeColor = true;
            this.gvwParts.Appearance.HorzLine.BackColor = System.Drawing.Color.FromArgb(((int)(((byte)(236)))), ((int)(((byte)(213)))), ((int)(((byte)(157)))));
            this.gvwParts.Appearance.HorzLine.Options.UseBackColor = true;
            this.gvwParts.Appearance.OddRow.BackColor = System.Drawing.Color.FromArgb(((int)(((byte)(245)))), ((int)(((byte)(234)))), ((int)(((byte)(207)))));
            this.gvwParts.Appearance.OddRow.BackColor2 = System.Drawing.Color.White;
            this.gvwParts.Appearance.OddRow.Font = new System.Drawing.Font("Tahoma", 10F);
            this.gvwParts.Appearance.OddRow.ForeColor = System.Drawing.Color.Black;
            this.gvwParts.Appearance.OddRow.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.BackwardDiagonal;
            this.gvwParts.Appearance.OddRow.Options.UseBackColor = true;
            this.gvwParts.Appearance.OddRow.Options.UseFont = true;
            this.gvwParts.Appearance.OddRow.Options.UseForeColor = true;
            this.gvwParts.Appearance.Preview.BackColor = System.Drawing.Color.FromArgb(((int)(((byte)(255)))), ((int)(((byte)(255)))), ((int)(((byte)(217)))));
            this.gvwParts.Appearance.Preview.BackColor2 = System.Drawing.Color.White;
            this.gvwParts.Appearance.Preview.Font = new System.Drawing.Font("Tahoma", 10F);
            this.gvwParts.Appearance.Preview.ForeColor = System.Drawing.Color.FromArgb(((int)(((byte)(215)))), ((int)(((byte)(165)))), ((int)(((byte)(47)))));
            this.gvwParts.Appearance.Preview.Options.UseBackColor = true;
            this.gvwParts.Appearance.Preview.Options.UseFont = true;
            this.gvwParts.Appearance.Preview.Options.UseForeColor = true;
            this.gvwParts.Appearance.Row.BackColor = System.Drawing.Color.White;
            this.gvwParts.Appearance.Row.Font = new System.Drawing.Font("Tahoma", 10F);
            this.gvwParts.Appearance.Row.ForeColor = System.Drawing.Color.Black;
            this.gvwParts.Appearance.Row.Options.UseBackColor = true;
            this.gvwParts.Appearance.Row.Options.UseFont = true;
            this.gvwParts.Appearance.Row.Options.UseForeColor = true;
            this.gvwParts.Appearance.RowSeparator.BackColor = System.Drawing.Color.White;
            this.gvwParts.Appearance.RowSeparator.BackColor2 = System.Drawing.Color.FromArgb(((int)(((byte)(255)))), ((int)(((byte)(233)))), ((int)(((byte)(177)))));
            this.gvwParts.Appearance.RowSeparator.Options.UseBackColor = true;
            this.gvwParts.Appearance.SelectedRow.BackColor = System.Drawing.Color.FromArgb(((int)(((byte)(138)))), ((int)(((byte)(10)))), ((int)(((byte)(138)))));
            this.gvwParts.Appearance.SelectedRow.Font = new System.Drawing.Font("Tahoma", 10F);
            this.gvwParts.Appearance.SelectedRow.ForeColor = System.Drawing.Color.White;
            this.gvwParts.Appearance.SelectedRow.Options.UseBackColor = true;
            this.gvwParts.Appearance.SelectedRow.Options.UseFont = true;
            this.gvwParts.Appearance.SelectedRow.Options.UseForeColor = true;
            this.gvwParts.Appearance.TopNewRow.Font = new System.Drawing.Font("Tahoma", 10F);
            this.gvwParts.Appearance.TopNewRow.Options.UseFont = true;
            this.gvwParts.Appearance.VertLine.BackColor = System.Drawing.Color.FromArgb(((int)(((byte)(236)))), ((int)(((byte)(213)))), ((int)(((byte)(157)))));
            this.gvwParts.Appearance.VertLine.Options.UseBackColor = true;
            this.gvwParts.ColumnPanelRowHeight = 35;
            this.gvwParts.Columns.AddRange(new DevExpress.XtraGrid.Columns.GridColumn[] {
            this.colID,
            this.colPartCode,
            this.colDescrip,
            this.colJobID,
            this.colQty,
            this.colStockLevel,
            this.colLocationID,
            this.colLocationCode});
            this.gvwParts.FocusRectStyle = DevExpress.XtraGrid.Views.Grid.DrawFocusRectStyle.RowFocus;
            this.gvwParts.GridControl = this.xdgParts;
            this.gvwParts.GroupCount = 1;
            this.gvwParts.GroupFormat = "[#image]{1} {2}";
            this.gvwParts.Name = "gvwParts";
            this.gvwParts.OptionsBehavior.AllowIncrementalSearch = true;
            this.gvwParts.OptionsBehavior.Editable = false;
            this.gvwParts.OptionsView.ColumnAutoWidth = false;
            this.gvwParts.OptionsView.EnableAppearanceEvenRow = true;
            this.gvwParts.OptionsView.EnableAppearanceOddRow = true;
            this.gvwParts.OptionsView.ShowFooter = true;
            this.gvwParts.SortInfo.AddRange(new DevExpress.XtraGrid.Columns.GridColumnSortInfo[] {
            new DevExpress.XtraGrid.Columns.GridColumnSortInfo(this.colJobID, DevExpress.Data.ColumnSortOrder.Ascending)});
            // 
            // colID
            // 
            this.colID.FieldName = "ID";
            this.colID.Name = "colID";
            this.colID.Visible = true;
            this.colID.VisibleIndex = 0;
            // 
            // colPartCode
            // 
            this.colPartCode.FieldName = "PartCode";
            this.colPartCode.Name = "colPartCode";
            this.colPartCode.Visible = true;
            this.colPartCode.VisibleIndex = 1;
            // 
            // colDescrip
            // 
            this.colDescrip.FieldName = "Descrip";
            this.colDescrip.Name = "colDescrip";
            this.colDescrip.Visible = true;
            this.colDescrip.VisibleIndex = 3;
            this.colDescrip.Width = 244;
            // 
            // colJobID
            // 
            this.colJobID.Caption = "Job";
            this.colJobID.ColumnEdit = this.JobLUP;
            this.colJobID.FieldName = "JobID";
            this.colJobID.Name = "colJobID";
            this.colJobID.Visible = true;
            this.colJobID.VisibleIndex = 4;
            // 
            // JobLUP
            // 
            this.JobLUP.AutoHeight = false;
            this.JobLUP.Buttons.AddRange(new DevExpress.XtraEditors.Controls.EditorButton[] {
            new DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)});
            this.JobLUP.DataSource = this.bsJobs;
            this.JobLUP.DisplayMember = "JobNum";
            this.JobLUP.DropDownRows = 30;
            this.JobLUP.Name = "JobLUP";
            this.JobLUP.NullText = "";
            this.JobLUP.ValueMember = "ID";
            // 
            // colQty
            // 
            this.colQty.FieldName = "Qty";
            this.colQty.Name = "colQty";
            this.colQty.Visible = true;
            this.colQty.VisibleIndex = 2;
            // 
            // colStockLevel
            // 
            this.colStockLevel.FieldName = "StockLevel";
            this.colStockLevel.Name = "colStockLevel";
            this.colStockLevel.Visible = true;
            this.colStockLevel.VisibleIndex = 4;
            // 
            // colLocationID
            // 
            this.colLocationID.FieldName = "LocationID";
            this.colLocationID.Name = "colLocationID";
            this.colLocationID.Visible = true;
            this.colLocationID.VisibleIndex = 5;
            // 
            // colLocationCode
            // 
            this.colLocationCode.FieldName = "LocationCode";
            this.colLocationCode.Name = "colLocationCode";
            this.colLocationCode.Visible = true;
            this.colLocationCode.VisibleIndex = 6;
            // 
            // bsJobs
            // 
            this.bsJobs.DataSource = typeof(NorlaVio.BusinessEntities.Job);
            // 
            // xcbEmployees
            // 
            this.xcbEmployees.Location = new System.Drawing.Point(76, 74);
            this.xcbEmployees.Name = "xcbEmployees";
            this.xcbEmployees.Properties.Buttons.AddRange(new DevExpress.XtraEditors.Controls.EditorButton[] {
            new DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)});
            this.xcbEmployees.Properties.Columns.AddRange(new DevExpress.XtraEditors.Controls.LookUpColumnInfo[] {
            new DevExpress.XtraEditors.Controls.LookUpColumnInfo("ID", "ID", 34, DevExpress.Utils.FormatType.Numeric, "", false, DevExpress.Utils.HorzAlignment.Far),
            new DevExpress.XtraEditors.Controls.LookUpColumnInfo("EmpCode", "Emp Code", 100, DevExpress.Utils.FormatType.None, "", true, DevExpress.Utils.HorzAlignment.Near),
            new DevExpress.XtraEditors.Controls.LookUpColumnInfo("AKA", "AKA", 200, DevExpress.Utils.FormatType.None, "", true, DevExpress.Utils.HorzAlignment.Near),
            new DevExpress.XtraEditors.Controls.LookUpColumnInfo("Sex", "Sex", 50, DevExpress.Utils.FormatType.None, "", true, DevExpress.Utils.HorzAlignment.Near),
            new DevExpress.XtraEditors.Controls.LookUpColumnInfo("Active", "Active", 50, DevExpress.Utils.FormatType.None, "", true, DevExpress.Utils.HorzAlignment.Near)});
            this.xcbEmployees.Properties.DataSource = this.bsEmployees;
            this.xcbEmployees.Properties.DisplayMember = "AKA";
            this.xcbEmployees.Properties.DropDownRows = 20;
            this.xcbEmployees.Properties.NullText = "";
            this.xcbEmployees.Properties.PopupWidth = 450;
            this.xcbEmployees.Properties.ReadOnly = true;
            this.xcbEmployees.Properties.ValueMember = "ID";
            this.xcbEmployees.Size = new System.Drawing.Size(145, 20);
            this.xcbEmployees.TabIndex = 3;
            // 
            // labelControl21
            // 
            this.labelControl21.Location = new System.Drawing.Point(19, 77);
            this.labelControl21.Name = "labelControl21";
            this.labelControl21.Size = new System.Drawing.Size(53, 13);
            this.labelControl21.TabIndex = 26;
            this.labelControl21.Text = "Employee: ";
            // 
            // CRUDVehicle
            // 
            this.AutoScaleDimensions = new System.Drawing.SizeF(6F, 13F);
            this.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font;
            this.ClientSize = new System.Drawing.Size(549, 477);
            this.ControlBox = false;
            this.Controls.Add(this.xtabVehicles);
            this.Controls.Add(this.labelControl8);
            this.Controls.Add(this.labelControl21);
            this.Controls.Add(this.labelControl7);
            this.Controls.Add(this.labelControl6);
            this.Controls.Add(this.labelControl5);
            this.Controls.Add(this.labelControl4);
            this.Controls.Add(this.labelControl3);
            this.Controls.Add(this.labelControl2);
            this.Controls.Add(this.labelControl1);
            this.Controls.Add(this.xcbGLCodes);
            this.Controls.Add(this.xcbParents);
            this.Controls.Add(this.xcbEmployees);
            this.Controls.Add(this.xcbTypes);
            this.Controls.Add(this.txtVehicleID);
            this.Controls.Add(this.txtVIN);
            this.Controls.Add(this.txtRegoNum);
            this.Controls.Add(this.dateRegoDue);
            this.Controls.Add(this.txtEngineNum);
            this.MinimizeBox = false;
            this.Name = "CRUDVehicle";
            this.Text = "Vehicle Details";
            this.Load += new System.EventHandler(this.CRUDVehicle_Load);
            ((System.ComponentModel.ISupportInitialize)(this.bsVehicle)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.txtVehicleID.Properties)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.txtVIN.Properties)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.txtRegoNum.Properties)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.dateRegoDue.Properties.VistaTimeProperties)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.dateRegoDue.Properties)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.txtEngineNum.Properties)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.bsEmployees)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.xcbParents.Properties)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.bsParents)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.xcbGLCodes.Properties)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.bsGLCodes)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.xcbTypes.Properties)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.bsVehTypes)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.xtabVehicles)).EndInit();
            this.xtabVehicles.ResumeLayout(false);
            this.xtabMetrics.ResumeLayout(false);
            this.xtabMetrics.PerformLayout();
            ((System.ComponentModel.ISupportInitialize)(this.grpUse)).EndInit();
            this.grpUse.ResumeLayout(false);
            this.grpUse.PerformLayout();
            ((System.ComponentModel.ISupportInitialize)(this.spinStartOdometer.Properties)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.spinHours.Properties)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.spinKilometres.Properties)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.grpMetrics)).EndInit();
            this.grpMetrics.ResumeLayout(false);
            this.grpMetrics.PerformLayout();
            ((System.ComponentModel.ISupportInitialize)(this.spinLitres.Properties)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.spinTankLitres.Properties)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.spinTankLevel.Properties)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.txtFuelType.Properties)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.spinHourLtrTotal.Properties)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.spinKiloLtrTotal.Properties)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.txtFuelRebateCategory.Properties)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.txtUpdateUser.Properties)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.dateUpdated.Properties.VistaTimeProperties)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.dateUpdated.Properties)).EndInit();
            this.xtabParts.ResumeLayout(false);
            ((System.ComponentModel.ISupportInitialize)(this.xdgParts)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.bsParts)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.gvwParts)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.JobLUP)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.bsJobs)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.xcbEmployees.Properties)).EndInit();
            this.ResumeLayout(false);
            this.PerformLayout();

        }

        protected override void Dispose(bool disposing)
        {
            // Only the components container is disposed here, and the controls on the form are
            // left to the base Form.Dispose.
            if (disposing && (components != null))
                components.Dispose();
            base.Dispose(disposing);
        }

        #endregion
    }
}

/*
 * Shows one Activity record in a DevExpress form and saves, deletes or adds records through the
 * business layer. The constructor stores the record ID, and the Load event calls LoadForm from the
 * base form. RefreshData fetches the Activity and the lookup lists into binding sources.
 * BindDataToControls copies the record's fields into the editors, and GetDataFromControls copies
 * the editor values back before a save. Each toolbar handler first calls a base state method
 * (AddRecord, EditRecord, DeleteRecord or Save), then does its business-layer work and writes an
 * audit entry.
 */
using System;
using System.Collections.Generic;
using System.ComponentModel;
using System.Drawing;
using System.Windows.Forms;
using NorlaVio.BusinessEntities;
using DevExpress.XtraEditors;
using NorlaVio.BusinessLogicLayer;

namespace NorlaVio.UserInterface
{
    /// <summary>
    /// Overrides the base CRUD form's refresh, bind, read-back and lock hooks for the Activity
    /// fields. The base form decides when each hook runs.
    /// </summary>
    public class CRUDActivity : NorlaVio.UserInterface.BaseCRUD
    {
        /// <summary>
        /// Stays null until the property is first read or RefreshData assigns a record.
        /// </summary>
        private NorlaVio.BusinessEntities.Activity _Activity;
        /// <summary>
        /// These four lookup lists are kept in fields as well as set on their binding sources, but
        /// in this class they are only read to feed those sources. Activity types are bound without
        /// a field.
        /// </summary>
        private List<Employee> employees;
        private List<Customer> customers;
        private List<Job> jobs;
        private List<Equipment> equipments;

        /// <summary>
        /// Never returns null: reading the property before any record is assigned creates an empty
        /// Activity, so the bind and read-back methods can always dereference it.
        /// </summary>
        public Activity Activity
        {
            get
            {
                if (_Activity == null)
                {
                    _Activity = new Activity();
                }
                return _Activity;
            }
            set { _Activity = value; }
        }

        /// <summary>
        /// The ID is stored only here; RefreshData uses it to load the record, and 0 means a new
        /// Activity.
        /// </summary>
        public CRUDActivity(int id)
        {
            // Builds the editors and binding sources and wires the Load event to
            // CRUDActivity_Load, so the controls exist before any data is bound.
            InitializeComponent();
            
            this.ID = id;
        }

        /// <summary>
        /// Loading is deferred to the Load event so the lookups and the record are read only when
        /// the form is shown.
        /// </summary>
        private void CRUDActivity_Load(object sender, EventArgs e)
        {
            LoadForm();
        }

        /// <summary>
        /// The record and every lookup list are fetched again on each call, so entries added
        /// elsewhere appear after a refresh.
        /// </summary>
        public override void RefreshData()
        {
            // If nothing matches this ID the lookup result replaces the current record, and the
            // getter then supplies a fresh empty Activity on the next read.
            Activity = Activitys.FindByID(this.ID);           
            // The binding source holds the single Activity object. The designer gave it only the
            // Activity type, so until this line it has a schema but no data.
            bsActivity.DataSource = Activity;

            employees = Employees.Find();
            customers = Customers.Find();
            jobs = Jobs.Find();
            equipments =Equipments.Find();

            bsEmployees.DataSource = employees;
            bsCustomers.DataSource = customers;
            bsJobs.DataSource = jobs;
            bsEquips.DataSource = equipments;
            // The activity type list goes straight to its binding source without being kept in a
            // field.
            bsActivityType.DataSource = ActivityTypes.Find();

        }

        protected override void  btnAdd_ItemClick(object sender, DevExpress.XtraBars.ItemClickEventArgs e)
        {
            AddRecord();
            // An ID of 0 opens a separate modal dialog for the new record; this form does not
            // reload when it closes.
            using (CRUDActivity f = new CRUDActivity(0)) //0 indicates a create operation
            {

                // ShowDialog blocks until the new-record dialog closes, and the using block then
                // disposes it.
                f.ShowDialog();

            }

        }

        /// <summary>
        /// EditRecord runs before the controls are unlocked, so the base form's state switches
        /// before the editors become writable.
        /// </summary>
        protected override void btnEdit_ItemClick(object sender, DevExpress.XtraBars.ItemClickEventArgs e)
        {
            EditRecord(); // update the form's state
            LockControls(false); // unlock all controls
            // This audit entry records entering edit mode, before any change is saved.
            Utils.UpdateAudit("Edit Activity: " + Activity.Details);
        }

        /// <summary>
        /// The base DeleteRecord state change happens before the confirmation, so it has already
        /// run even when the user answers No.
        /// </summary>
        protected override void btnDelete_ItemClick(object sender, DevExpress.XtraBars.ItemClickEventArgs e)
        {
            DeleteRecord();
            // ask the are you sure question
            if (XtraMessageBox.Show("Are you sure you want to delete this Activity?", "Are you sure?", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button2) == DialogResult.Yes)
            {

                //delete the record from the database           
                if (NorlaVio.BusinessLogicLayer.Activitys.Delete(Activity))
                {
                    // Only a successful delete is audited, but once the user confirms, the form
                    // closes whether or not the delete succeeded.
                    NorlaVio.BusinessLogicLayer.Utils.UpdateAudit("Delete Activity: " + Activity.Details);
                }
                CloseForm();
            }
        }

        /// <summary>
        /// GetDataFromControls must run first, because Save and the audit text both read the
        /// Activity object rather than the editors.
        /// </summary>
        protected override void btnSave_ItemClick(object sender, DevExpress.XtraBars.ItemClickEventArgs e)
        {
            GetDataFromControls();

            // A property cannot be passed by ref, so the record is copied into a local for the
            // Save call.
            Activity obj = Activity;
            // The boolean result controls only the audit line below; Save() on the form runs
            // whatever the result.
            if(NorlaVio.BusinessLogicLayer.Activitys.Save(ref obj))
            {
                // The audit entry is written only when the business layer reports success; the
                // form state below is updated either way.
                NorlaVio.BusinessLogicLayer.Utils.UpdateAudit("Save Activity: " + Activity.Details);
            }            
            // update the state of the form
            Save();
        }

        /// <summary>
        /// Every editor starts read-only in the designer, so this is what enables editing; the base
        /// call follows so shared controls are set after the field editors.
        /// </summary>
        protected override void LockControls(bool boolLock)
        {
            // Any editor added to the form needs a line here, or edit mode will not change its
            // read-only state.
            dateActivityDate.Properties.ReadOnly = boolLock;
            xcbEmployees.Properties.ReadOnly = boolLock;
            xcbActivityTypes.Properties.ReadOnly = boolLock;
            xcbCustomers.Properties.ReadOnly = boolLock;
            xcbJobs.Properties.ReadOnly = boolLock;
            xcbEquips.Properties.ReadOnly = boolLock;
            txtDetails.Properties.ReadOnly = boolLock;
            base.LockControls(boolLock);
        }

         protected override void BindDataToControls()
        {
            // Each lookup receives an ID and shows the DisplayMember of the row whose ID matches
            // it. An ID with no matching row, such as 0 for a new record, shows the empty
            // NullText.
            dateActivityDate.EditValue = Activity.ActivityDate;
            xcbEmployees.EditValue = Activity.ActivityUser;
            xcbActivityTypes.EditValue = Activity.ActivityType;
            xcbCustomers.EditValue = Activity.CustomerID;
            xcbJobs.EditValue = Activity.JobID;
            xcbEquips.EditValue = Activity.EquipID;
            txtDetails.Text = Activity.Details;

            // The base call runs after the Activity fields, so anything the base form binds comes
            // after these values.
            base.BindDataToControls();
        }

        protected override void GetDataFromControls()
        {           
            // A null editor value converts to DateTime.MinValue rather than throwing, so a cleared
            // date is saved as that value.
            Activity.ActivityDate = Convert.ToDateTime(dateActivityDate.EditValue);
            // A lookup with nothing selected has a null EditValue, which Convert.ToInt32 turns
            // into 0; all five IDs below are stored as 0 when left empty.
            Activity.ActivityUser = Convert.ToInt32(xcbEmployees.EditValue);
            Activity.ActivityType = Convert.ToInt32(xcbActivityTypes.EditValue);
            Activity.CustomerID = Convert.ToInt32(xcbCustomers.EditValue);
            Activity.JobID = Convert.ToInt32(xcbJobs.EditValue);
            Activity.EquipID = Convert.ToInt32(xcbEquips.EditValue);
            // Leading and trailing whitespace is dropped, so a details box holding only spaces is
            // saved as an empty string.
            Activity.Details = txtDetails.Text.Trim();

            // The base hook runs after the Activity fields are filled, so the base form sees the
            // updated record.
            base.GetDataFromControls();
            
        }

        

        /// <summary>
        /// The components container owns the binding sources and the image collection, because
        /// InitializeComponent creates them with it, so disposing it releases them.
        /// </summary>
        protected override void Dispose(bool disposing)
        {
            if (disposing && (components != null))
            {
                components.Dispose();
            }
            base.Dispose(disposing);
        }

        #region Windows Form Designer generated code

        /// <summary>
        /// Required method for Designer support - do not modify
        /// the contents of this method with the code editor.
        /// </summary>
        private void InitializeComponent()
        {
            this.components = new System.ComponentModel.Container();
            System.ComponentModel.ComponentResourceManager resources = new System.ComponentModel.ComponentResourceManager(typeof(CRUDActivity));
            this.bsActivity = new System.Windows.Forms.BindingSource(this.components);
            this.dateActivityDate = new DevExpress.XtraEditors.DateEdit();
            this.lblID = new DevExpress.XtraEditors.LabelControl();
            this.lblActivityDate = new DevExpress.XtraEditors.LabelControl();
            this.lblActivityUser = new DevExpress.XtraEditors.LabelControl();
            this.lblActivityType = new DevExpress.XtraEditors.LabelControl();
            this.lblCustomerID = new DevExpress.XtraEditors.LabelControl();
            this.lblJobID = new DevExpress.XtraEditors.LabelControl();
            this.lblEquipID = new DevExpress.XtraEditors.LabelControl();
            this.lblDetails = new DevExpress.XtraEditors.LabelControl();
            this.xcbEmployees = new DevExpress.XtraEditors.LookUpEdit();
            this.bsEmployees = new System.Windows.Forms.BindingSource(this.components);
            this.xcbActivityTypes = new DevExpress.XtraEditors.LookUpEdit();
            this.xcbCustomers = new DevExpress.XtraEditors.LookUpEdit();
            this.bsCustomers = new System.Windows.Forms.BindingSource(this.components);
            this.xcbJobs = new DevExpress.XtraEditors.LookUpEdit();
            this.bsJobs = new System.Windows.Forms.BindingSource(this.components);
            this.xcbEquips = new DevExpress.XtraEditors.LookUpEdit();
            this.bsEquips = new System.Windows.Forms.BindingSource(this.components);
            this.txtDetails = new DevExpress.XtraEditors.MemoEdit();
            this.bsActivityType = new System.Windows.Forms.BindingSource(this.components);
            this.sharedImageCollection = new DevExpress.Utils.SharedImageCollection(this.components);
            ((System.ComponentModel.ISupportInitialize)(this.bsActivity)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.dateActivityDate.Properties.VistaTimeProperties)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.dateActivityDate.Properties)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.xcbEmployees.Properties)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.bsEmployees)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.xcbActivityTypes.Properties)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.xcbCustomers.Properties)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.bsCustomers)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.xcbJobs.Properties)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.bsJobs)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.xcbEquips.Properties)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.bsEquips)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.txtDetails.Properties)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.bsActivityType)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.sharedImageCollection)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.sharedImageCollection.ImageSource)).BeginInit();
            this.SuspendLayout();
            // 
            // bsActivity
            // 
            this.bsActivity.DataSource = typeof(NorlaVio.BusinessEntities.Activity);
            // 
            // dateActivityDate
            // 
            this.dateActivityDate.EditValue = null;
            this.dateActivityDate.Location = new System.Drawing.Point(305, 43);
            this.dateActivityDate.MenuManager = this.barManager;
            this.dateActivityDate.Name = "dateActivityDate";
            this.dateActivityDate.Properties.Buttons.AddRange(new DevExpress.XtraEditors.Controls.EditorButton[] {
            new DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)});
            this.dateActivityDate.Properties.Mask.EditMask = "g";
            this.dateActivityDate.Properties.ReadOnly = true;
            this.dateActivityDate.Properties.VistaTimeProperties.Buttons.AddRange(new DevExpress.XtraEditors.Controls.EditorButton[] {
            new DevExpress.XtraEditors.Controls.EditorButton(),
            new DevExpress.XtraEditors.Controls.EditorButton()});
            this.dateActivityDate.Size = new System.Drawing.Size(149, 20);
            this.dateActivityDate.TabIndex = 0;
            // 
            // lblID
            // 
            this.lblID.Location = new System.Drawing.Point(86, 48);
            this.lblID.Name = "lblID";
            this.lblID.Size = new System.Drawing.Size(18, 13);
            this.lblID.TabIndex = 1;
            this.lblID.Text = "ID: ";
            // 
            // lblActivityDate
            // 
            this.lblActivityDate.Location = new System.Drawing.Point(232, 49);
            this.lblActivityDate.Name = "lblActivityDate";
            this.lblActivityDate.Size = new System.Drawing.Size(69, 13);
            this.lblActivityDate.TabIndex = 2;
            this.lblActivityDate.Text = "Activity Date: ";
            // 
            // lblActivityUser
            // 
            this.lblActivityUser.Location = new System.Drawing.Point(50, 74);
            this.lblActivityUser.Name = "lblActivityUser";
            this.lblActivityUser.Size = new System.Drawing.Size(53, 13);
            this.lblActivityUser.TabIndex = 3;
            this.lblActivityUser.Text = "Employee: ";
            // 
            // lblActivityType
            // 
            this.lblActivityType.Location = new System.Drawing.Point(35, 102);
            this.lblActivityType.Name = "lblActivityType";
            this.lblActivityType.Size = new System.Drawing.Size(70, 13);
            this.lblActivityType.TabIndex = 4;
            this.lblActivityType.Text = "Activity Type: ";
            // 
            // lblCustomerID
            // 
            this.lblCustomerID.Location = new System.Drawing.Point(51, 129);
            this.lblCustomerID.Name = "lblCustomerID";
            this.lblCustomerID.Size = new System.Drawing.Size(53, 13);
            this.lblCustomerID.TabIndex = 5;
            this.lblCustomerID.Text = "Customer: ";
            // 
            // lblJobID
            // 
            this.lblJobID.Location = new System.Drawing.Point(80, 156);
            this.lblJobID.Name = "lblJobID";
            this.lblJobID.Size = new System.Drawing.Size(24, 13);
            this.lblJobID.TabIndex = 6;
            this.lblJobID.Text = "Job: ";
            // 
            // lblEquipID
            // 
            this.lblEquipID.Location = new System.Drawing.Point(50, 183);
            this.lblEquipID.Name = "lblEquipID";
            this.lblEquipID.Size = new System.Drawing.Size(54, 13);
            this.lblEquipID.TabIndex = 7;
            this.lblEquipID.Text = "Equipment:";
            // 
            // lblDetails
            // 
            this.lblDetails.Location = new System.Drawing.Point(260, 73);
            this.lblDetails.Name = "lblDetails";
            this.lblDetails.Size = new System.Drawing.Size(39, 13);
            this.lblDetails.TabIndex = 8;
            this.lblDetails.Text = "Details: ";
            // 
            // xcbEmployees
            // 
            this.xcbEmployees.Location = new System.Drawing.Point(109, 69);
            this.xcbEmployees.MenuManager = this.barManager;
            this.xcbEmployees.Name = "xcbEmployees";
            this.xcbEmployees.Properties.Buttons.AddRange(new DevExpress.XtraEditors.Controls.EditorButton[] {
            new DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)});
            this.xcbEmployees.Properties.DataSource = this.bsEmployees;
            this.xcbEmployees.Properties.DisplayMember = "AKA";
            this.xcbEmployees.Properties.NullText = "";
            this.xcbEmployees.Properties.ReadOnly = true;
            this.xcbEmployees.Properties.ValueMember = "ID";
            this.xcbEmployees.Size = new System.Drawing.Size(134, 20);
            this.xcbEmployees.TabIndex = 1;
            // 
            // bsEmployees
            // 
            this.bsEmployees.DataSource = typeof(NorlaVio.BusinessEntities.Employee);
            // 
            // xcbActivityTypes
            // 
            this.xcbActivityTypes.Location = new System.Drawing.Point(109, 96);
            this.xcbActivityTypes.Name = "xcbActivityTypes";
            this.xcbActivityTypes.Properties.Buttons.AddRange(new DevExpress.XtraEditors.Controls.EditorButton[] {
            new DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)});
            this.xcbActivityTypes.Properties.DataSource = this.bsActivityType;
            this.xcbActivityTypes.Properties.DisplayMember = "Description";
            this.xcbActivityTypes.Properties.NullText = "";
            this.xcbActivityTypes.Properties.ReadOnly = true;
            this.xcbActivityTypes.Properties.ValueMember = "ID";
            this.xcbActivityTypes.Size = new System.Drawing.Size(134, 20);
            this.xcbActivityTypes.TabIndex = 2;
            // 
            // xcbCustomers
            // 
            this.xcbCustomers.Location = new System.Drawing.Point(109, 123);
            this.xcbCustomers.Name = "xcbCustomers";
            this.xcbCustomers.Properties.Buttons.AddRange(new DevExpress.XtraEditors.Controls.EditorButton[] {
            new DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)});
            this.xcbCustomers.Properties.DataSource = this.bsCustomers;
            this.xcbCustomers.Properties.DisplayMember = "MainName";
            this.xcbCustomers.Properties.NullText = "";
            this.xcbCustomers.Properties.ReadOnly = true;
            this.xcbCustomers.Properties.ValueMember = "ID";
            this.xcbCustomers.Size = new System.Drawing.Size(134, 20);
            this.xcbCustomers.TabIndex = 3;
            // 
            // bsCustomers
            // 
            this.bsCustomers.DataSource = typeof(NorlaVio.BusinessEntities.Customer);
            // 
            // xcbJobs
            // 
            this.xcbJobs.Location = new System.Drawing.Point(109, 150);
            this.xcbJobs.Name = "xcbJobs";
            this.xcbJobs.Properties.Buttons.AddRange(new DevExpress.XtraEditors.Controls.EditorButton[] {
            new DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)});
            this.xcbJobs.Properties.DataSource = this.bsJobs;
            this.xcbJobs.Properties.DisplayMember = "JobNum";
            this.xcbJobs.Properties.NullText = "";
            this.xcbJobs.Properties.ReadOnly = true;
            this.xcbJobs.Properties.ValueMember = "ID";
            this.xcbJobs.Size = new System.Drawing.Size(134, 20);
            this.xcbJobs.TabIndex = 4;
            // 
            // bsJobs
            // 
            this.bsJobs.DataSource = typeof(NorlaVio.BusinessEntities.Job);
            // 
            // xcbEquips
            // 
            this.xcbEquips.Location = new System.Drawing.Point(109, 177);
            this.xcbEquips.Name = "xcbEquips";
            this.xcbEquips.Properties.Buttons.AddRange(new DevExpress.XtraEditors.Controls.EditorButton[] {
            new DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)});
            this.xcbEquips.Properties.DataSource = this.bsEquips;
            this.xcbEquips.Properties.DisplayMember = "PlantID";
            this.xcbEquips.Properties.NullText = "";
            this.xcbEquips.Properties.ReadOnly = true;
            this.xcbEquips.Properties.ValueMember = "ID";
            this.xcbEquips.Size = new System.Drawing.Size(134, 20);
            this.xcbEquips.TabIndex = 5;
            // 
            // bsEquips
            // 
            this.bsEquips.DataSource = typeof(NorlaVio.BusinessEntities.Equipment);
            // 
            // txtDetails
            // 
            this.txtDetails.Anchor = ((System.Windows.Forms.AnchorStyles)((((System.Windows.Forms.AnchorStyles.Top | System.Windows.Forms.AnchorStyles.Bottom) 
            | System.Windows.Forms.AnchorStyles.Left) 
            | System.Windows.Forms.AnchorStyles.Right)));
            this.txtDetails.Location = new System.Drawing.Point(305, 72);
            this.txtDetails.MenuManager = this.barManager;
            this.txtDetails.Name = "txtDetails";
            this.txtDetails.Size = new System.Drawing.Size(211, 128);
            this.txtDetails.TabIndex = 6;
            // 
            // bsActivityType
            // 
            this.bsActivityType.DataSource = typeof(NorlaVio.BusinessEntities.ActivityType);
            // 
            // sharedImageCollection
            // 
            this.sharedImageCollection.ImageSource.ImageStream = ((DevExpress.Utils.ImageCollectionStreamer)(resources.GetObject("sharedImageCollection.ImageSource.ImageStream")));
            this.sharedImageCollection.ImageSource.Images.SetKeyName(0, "Add.png");
            this.sharedImageCollection.ImageSource.Images.SetKeyName(1, "Admin.png");
            this.sharedImageCollection.ImageSource.Images.SetKeyName(2, "Clock.png");
            this.sharedImageCollection.ImageSource.Images.SetKeyName(3, "Delete.png");
            this.sharedImageCollection.ImageSource.Images.SetKeyName(4, "DeleteAdmin.png");
            this.sharedImageCollection.ImageSource.Images.SetKeyName(5, "Document.png");
            this.sharedImageCollection.ImageSource.Images.SetKeyName(6, "Edit.png");
            this.sharedImageCollection.ImageSource.Images.SetKeyName(7, "Finger.png");
            this.sharedImageCollection.ImageSource.Images.SetKeyName(8, "Note.png");
            this.sharedImageCollection.ImageSource.Images.SetKeyName(9, "Refresh.png");
            this.sharedImageCollection.ImageSource.Images.SetKeyName(10, "Save.png");
            this.sharedImageCollection.ImageSource.Images.SetKeyName(11, "Search.png");
            this.sharedImageCollection.ImageSource.Images.SetKeyName(12, "ActualSizeHS.png");
            this.sharedImageCollection.ImageSource.Images.SetKeyName(13, "AddContact16.jpg");
            this.sharedImageCollection.ImageSource.Images.SetKeyName(14, "AddDoc.jpg");
            this.sharedImageCollection.ImageSource.Images.SetKeyName(15, "AddTableHS.png");
            this.sharedImageCollection.ImageSource.Images.SetKeyName(16, "All3.jpg");
            this.sharedImageCollection.ImageSource.Images.SetKeyName(17, "AttachmentHS.png");
            this.sharedImageCollection.ImageSource.Images.SetKeyName(18, "backhoe.jpg");
            this.sharedImageCollection.ImageSource.Images.SetKeyName(19, "backover.jpg");
            this.sharedImageCollection.ImageSource.Images.SetKeyName(20, "Backup.bmp");
            this.sharedImageCollection.ImageSource.Images.SetKeyName(21, "BrowseEquip1.jpg");
            this.sharedImageCollection.ImageSource.Images.SetKeyName(22, "BrowseEquip24.jpg");
            this.sharedImageCollection.ImageSource.Images.SetKeyName(23, "CalculatorHS.png");
            this.sharedImageCollection.ImageSource.Images.SetKeyName(24, "Calendar_scheduleHS.png");
            this.sharedImageCollection.ImageSource.Images.SetKeyName(25, "Calendar-32.png");
            this.sharedImageCollection.ImageSource.Images.SetKeyName(26, "calendr2.gif");
            this.sharedImageCollection.ImageSource.Images.SetKeyName(27, "Camera Small.jpg");
            this.sharedImageCollection.ImageSource.Images.SetKeyName(28, "certificate2-16.jpg");
            this.sharedImageCollection.ImageSource.Images.SetKeyName(29, "certificate2-24.jpg");
            this.sharedImageCollection.ImageSource.Images.SetKeyName(30, "certificate2-32.jpg");
            this.sharedImageCollection.ImageSource.Images.SetKeyName(31, "CheckGrammarHS.png");
            this.sharedImageCollection.ImageSource.Images.SetKeyName(32, "chklst.gif");
            this.sharedImageCollection.ImageSource.Images.SetKeyName(33, "Client-32.png");
            this.sharedImageCollection.ImageSource.Images.SetKeyName(34, "CommentHS.png");
            this.sharedImageCollection.ImageSource.Images.SetKeyName(35, "config-1.gif");
            this.sharedImageCollection.ImageSource.Images.SetKeyName(36, "connect.gif");
            this.sharedImageCollection.ImageSource.Images.SetKeyName(37, "Contacts24.jpg");
            this.sharedImageCollection.ImageSource.Images.SetKeyName(38, "Copy16.jpg");
            this.sharedImageCollection.ImageSource.Images.SetKeyName(39, "Copy24.jpg");
            this.sharedImageCollection.ImageSource.Images.SetKeyName(40, "CopyHS.png");
            this.sharedImageCollection.ImageSource.Images.SetKeyName(41, "Courier.bmp");
            this.sharedImageCollection.ImageSource.Images.SetKeyName(42, "Crew16.jpg");
            this.sharedImageCollection.ImageSource.Images.SetKeyName(43, "Crew24.jpg");
            this.sharedImageCollection.ImageSource.Images.SetKeyName(44, "Crew32.jpg");
            this.sharedImageCollection.ImageSource.Images.SetKeyName(45, "Customers.bmp");
            this.sharedImageCollection.ImageSource.Images.SetKeyName(46, "DayOfWeekHeader.bmp");
            this.sharedImageCollection.ImageSource.Images.SetKeyName(47, "DeleteDoc.jpg");
            this.sharedImageCollection.ImageSource.Images.SetKeyName(48, "DeleteDocument.jpg");
            this.sharedImageCollection.ImageSource.Images.SetKeyName(49, "DialHS.png");
            this.sharedImageCollection.ImageSource.Images.SetKeyName(50, "doc03.gif");
            this.sharedImageCollection.ImageSource.Images.SetKeyName(51, "DocCategories16.jpg");
            this.sharedImageCollection.ImageSource.Images.SetKeyName(52, "DocCategories24.jpg");
            this.sharedImageCollection.ImageSource.Images.SetKeyName(53, "Document.png");
            this.sharedImageCollection.ImageSource.Images.SetKeyName(54, "DocumentHS.png");
            this.sharedImageCollection.ImageSource.Images.SetKeyName(55, "Dump Truck.jpg");
            this.sharedImageCollection.ImageSource.Images.SetKeyName(56, "EditInformationHS.png");
            this.sharedImageCollection.ImageSource.Images.SetKeyName(57, "EditTableHS.png");
            this.sharedImageCollection.ImageSource.Images.SetKeyName(58, "email.jpg");
            this.sharedImageCollection.ImageSource.Images.SetKeyName(59, "E-mail-Entourage.bmp");
            this.sharedImageCollection.ImageSource.Images.SetKeyName(60, "Employees.png");
            this.sharedImageCollection.ImageSource.Images.SetKeyName(61, "EnvelopeHS.png");
            this.sharedImageCollection.ImageSource.Images.SetKeyName(62, "eps_closedHS.png");
            this.sharedImageCollection.ImageSource.Images.SetKeyName(63, "eps_open_largelHS.png");
            this.sharedImageCollection.ImageSource.Images.SetKeyName(64, "EquipCategories24.jpg");
            this.sharedImageCollection.ImageSource.Images.SetKeyName(65, "eTicket.bmp");
            this.sharedImageCollection.ImageSource.Images.SetKeyName(66, "Exceptions.png");
            this.sharedImageCollection.ImageSource.Images.SetKeyName(67, "Exclamation16.jpg");
            this.sharedImageCollection.ImageSource.Images.SetKeyName(68, "Exclamation24.jpg");
            this.sharedImageCollection.ImageSource.Images.SetKeyName(69, "Exclamation32.jpg");
            this.sharedImageCollection.ImageSource.Images.SetKeyName(70, "Exit.png");
            this.sharedImageCollection.ImageSource.Images.SetKeyName(71, "ExpirationHS.png");
            this.sharedImageCollection.ImageSource.Images.SetKeyName(72, "ExportToFile16.jpg");
            this.sharedImageCollection.ImageSource.Images.SetKeyName(73, "ExportToFile24.jpg");
            this.sharedImageCollection.ImageSource.Images.SetKeyName(74, "ExportToFile32.jpg");
            this.sharedImageCollection.ImageSource.Images.SetKeyName(75, "f01.gif");
            this.sharedImageCollection.ImageSource.Images.SetKeyName(76, "Facebook Small.jpg");
            this.sharedImageCollection.ImageSource.Images.SetKeyName(77, "family_tree_icon.jpg");
            this.sharedImageCollection.ImageSource.Images.SetKeyName(78, "FaxHS.png");
            this.sharedImageCollection.ImageSource.Images.SetKeyName(79, "file01.gif");
            this.sharedImageCollection.ImageSource.Images.SetKeyName(80, "FileTypes24.jpg");
            this.sharedImageCollection.ImageSource.Images.SetKeyName(81, "Filter16.jpg");
            this.sharedImageCollection.ImageSource.Images.SetKeyName(82, "Filter24.jpg");
            this.sharedImageCollection.ImageSource.Images.SetKeyName(83, "FindHS.png");
            this.sharedImageCollection.ImageSource.Images.SetKeyName(84, "Flag_blueHS.png");
            this.sharedImageCollection.ImageSource.Images.SetKeyName(85, "Flag_greenHS.png");
            this.sharedImageCollection.ImageSource.Images.SetKeyName(86, "Flag_redHS.png");
            this.sharedImageCollection.ImageSource.Images.SetKeyName(87, "Gannt16.jpg");
            this.sharedImageCollection.ImageSource.Images.SetKeyName(88, "Gannt24.jpg");
            this.sharedImageCollection.ImageSource.Images.SetKeyName(89, "Gannt32.jpg");
            this.sharedImageCollection.ImageSource.Images.SetKeyName(90, "graphhs.png");
            this.sharedImageCollection.ImageSource.Images.SetKeyName(91, "Haul1.jpg");
            this.sharedImageCollection.ImageSource.Images.SetKeyName(92, "Help24.jpg");
            this.sharedImageCollection.ImageSource.Images.SetKeyName(93, "IDCard.bmp");
            this.sharedImageCollection.ImageSource.Images.SetKeyName(94, "ImportantFiles.bmp");
            this.sharedImageCollection.ImageSource.Images.SetKeyName(95, "ImportExport.bmp");
            this.sharedImageCollection.ImageSource.Images.SetKeyName(96, "invoice.jpg");
            this.sharedImageCollection.ImageSource.Images.SetKeyName(97, "KnowledgeBase1.bmp");
            this.sharedImageCollection.ImageSource.Images.SetKeyName(98, "Labels.bmp");
            this.sharedImageCollection.ImageSource.Images.SetKeyName(99, "Leads.jpg");
            this.sharedImageCollection.ImageSource.Images.SetKeyName(100, "Leads24.jpg");
            this.sharedImageCollection.ImageSource.Images.SetKeyName(101, "Leads32.jpg");
            this.sharedImageCollection.ImageSource.Images.SetKeyName(102, "LegendHS.png");
            this.sharedImageCollection.ImageSource.Images.SetKeyName(103, "LinkedIn32.jpg");
            this.sharedImageCollection.ImageSource.Images.SetKeyName(104, "List_BulletsHS.png");
            this.sharedImageCollection.ImageSource.Images.SetKeyName(105, "minimize.jpg");
            this.sharedImageCollection.ImageSource.Images.SetKeyName(106, "Modules.bmp");
            this.sharedImageCollection.ImageSource.Images.SetKeyName(107, "Modules2.bmp");
            this.sharedImageCollection.ImageSource.Images.SetKeyName(108, "Money1.bmp");
            this.sharedImageCollection.ImageSource.Images.SetKeyName(109, "money16.jpg");
            this.sharedImageCollection.ImageSource.Images.SetKeyName(110, "money24.jpg");
            this.sharedImageCollection.ImageSource.Images.SetKeyName(111, "money32.jpg");
            this.sharedImageCollection.ImageSource.Images.SetKeyName(112, "MonthlyViewHS.png");
            this.sharedImageCollection.ImageSource.Images.SetKeyName(113, "NewCardHS.png");
            this.sharedImageCollection.ImageSource.Images.SetKeyName(114, "NewDocumentHS.png");
            this.sharedImageCollection.ImageSource.Images.SetKeyName(115, "NewReportHS.png");
            this.sharedImageCollection.ImageSource.Images.SetKeyName(116, "nextover.jpg");
            this.sharedImageCollection.ImageSource.Images.SetKeyName(117, "Note.png");
            this.sharedImageCollection.ImageSource.Images.SetKeyName(118, "Old-Phone-32.png");
            this.sharedImageCollection.ImageSource.Images.SetKeyName(119, "OptionsHS.png");
            this.sharedImageCollection.ImageSource.Images.SetKeyName(120, "Orange Down Arrow.jpg");
            this.sharedImageCollection.ImageSource.Images.SetKeyName(121, "Overview.png");
            this.sharedImageCollection.ImageSource.Images.SetKeyName(122, "People.gif");
            this.sharedImageCollection.ImageSource.Images.SetKeyName(123, "Phone.bmp");
            this.sharedImageCollection.ImageSource.Images.SetKeyName(124, "Phone2.bmp");
            this.sharedImageCollection.ImageSource.Images.SetKeyName(125, "PhoneBook.bmp");
            this.sharedImageCollection.ImageSource.Images.SetKeyName(126, "Prefs.bmp");
            this.sharedImageCollection.ImageSource.Images.SetKeyName(127, "Prefs1.bmp");
            this.sharedImageCollection.ImageSource.Images.SetKeyName(128, "Prefs2.bmp");
            this.sharedImageCollection.ImageSource.Images.SetKeyName(129, "Prefs3.gif");
            this.sharedImageCollection.ImageSource.Images.SetKeyName(130, "Print.png");
            this.sharedImageCollection.ImageSource.Images.SetKeyName(131, "PrintHS.png");
            this.sharedImageCollection.ImageSource.Images.SetKeyName(132, "PrintPreviewHS.png");
            this.sharedImageCollection.ImageSource.Images.SetKeyName(133, "Profile1.bmp");
            this.sharedImageCollection.ImageSource.Images.SetKeyName(134, "Radio Tower 3.jpg");
            this.sharedImageCollection.ImageSource.Images.SetKeyName(135, "Radio Tower.jpg");
            this.sharedImageCollection.ImageSource.Images.SetKeyName(136, "Recurring.png");
            this.sharedImageCollection.ImageSource.Images.SetKeyName(137, "RelationshipsHS.png");
            this.sharedImageCollection.ImageSource.Images.SetKeyName(138, "RepeatHS.png");
            this.sharedImageCollection.ImageSource.Images.SetKeyName(139, "report.jpg");
            this.sharedImageCollection.ImageSource.Images.SetKeyName(140, "Reports.png");
            this.sharedImageCollection.ImageSource.Images.SetKeyName(141, "ServiceTemplate16.jpg");
            this.sharedImageCollection.ImageSource.Images.SetKeyName(142, "ServiceTemplate24.jpg");
            this.sharedImageCollection.ImageSource.Images.SetKeyName(143, "ServiceTemplate32.jpg");
            this.sharedImageCollection.ImageSource.Images.SetKeyName(144, "Skype Small.jpg");
            this.sharedImageCollection.ImageSource.Images.SetKeyName(145, "SMS Small.jpg");
            this.sharedImageCollection.ImageSource.Images.SetKeyName(146, "Spanner.gif");
            this.sharedImageCollection.ImageSource.Images.SetKeyName(147, "Stats1.bmp");
            this.sharedImageCollection.ImageSource.Images.SetKeyName(148, "Suppliers16.jpg");
            this.sharedImageCollection.ImageSource.Images.SetKeyName(149, "Suppliers24.jpg");
            this.sharedImageCollection.ImageSource.Images.SetKeyName(150, "SychronizeListHS.png");
            this.sharedImageCollection.ImageSource.Images.SetKeyName(151, "TableHS.png");
            this.sharedImageCollection.ImageSource.Images.SetKeyName(152, "Tablet 1.jpg");
            this.sharedImageCollection.ImageSource.Images.SetKeyName(153, "TaskHS.png");
            this.sharedImageCollection.ImageSource.Images.SetKeyName(154, "Tools.jpg");
            this.sharedImageCollection.ImageSource.Images.SetKeyName(155, "Tools1.bmp");
            this.sharedImageCollection.ImageSource.Images.SetKeyName(156, "Tools4.bmp");
            this.sharedImageCollection.ImageSource.Images.SetKeyName(157, "TrafficLights.bmp");
            this.sharedImageCollection.ImageSource.Images.SetKeyName(158, "Transactions.png");
            this.sharedImageCollection.ImageSource.Images.SetKeyName(159, "TruckYellow.png");
            this.sharedImageCollection.ImageSource.Images.SetKeyName(160, "Twitter Small.jpg");
            this.sharedImageCollection.ImageSource.Images.SetKeyName(161, "User.bmp");
            this.sharedImageCollection.ImageSource.Images.SetKeyName(162, "User-32.png");
            this.sharedImageCollection.ImageSource.Images.SetKeyName(163, "van 2.jpg");
            this.sharedImageCollection.ImageSource.Images.SetKeyName(164, "van small.jpg");
            this.sharedImageCollection.ImageSource.Images.SetKeyName(165, "WarningHS.png");
            this.sharedImageCollection.ImageSource.Images.SetKeyName(166, "work.gif");
            this.sharedImageCollection.ImageSource.Images.SetKeyName(167, "Work16.jpg");
            this.sharedImageCollection.ImageSource.Images.SetKeyName(168, "Work24.jpg");
            this.sharedImageCollection.ImageSource.Images.SetKeyName(169, "worker.png");
            this.sharedImageCollection.ImageSource.Images.SetKeyName(170, "Worker0a.gif");
            this.sharedImageCollection.ImageSource.Images.SetKeyName(171, "Workers.jpg");
            this.sharedImageCollection.ImageSource.Images.SetKeyName(172, "NorlaVio.png");
            // 
            // CRUDActivity
            // 
            this.AutoScaleDimensions = new System.Drawing.SizeF(6F, 13F);
            this.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font;
            this.ClientSize = new System.Drawing.Size(520, 207);
            this.ControlBox = false;
            this.Controls.Add(this.txtDetails);
            this.Controls.Add(this.xcbEquips);
            this.Controls.Add(this.xcbJobs);
            this.Controls.Add(this.xcbCustomers);
            this.Controls.Add(this.xcbActivityTypes);
            this.Controls.Add(this.xcbEmployees);
            this.Controls.Add(this.lblID);
            this.Controls.Add(this.dateActivityDate);
            this.Controls.Add(this.lblActivityDate);
            this.Controls.Add(this.lblActivityUser);
            this.Controls.Add(this.lblActivityType);
            this.Controls.Add(this.lblCustomerID);
            this.Controls.Add(this.lblJobID);
            this.Controls.Add(this.lblEquipID);
            this.Controls.Add(this.lblDetails);
            this.Name = "CRUDActivity";
            this.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen;
            this.Text = "Activity Details";
            this.Load += new System.EventHandler(this.CRUDActivity_Load);
            ((System.ComponentModel.ISupportInitialize)(this.bsActivity)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.dateActivityDate.Properties.VistaTimeProperties)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.dateActivityDate.Properties)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.xcbEmployees.Properties)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.bsEmployees)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.xcbActivityTypes.Properties)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.xcbCustomers.Properties)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.bsCustomers)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.xcbJobs.Properties)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.bsJobs)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.xcbEquips.Properties)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.bsEquips)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.txtDetails.Properties)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.bsActivityType)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.sharedImageCollection.ImageSource)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.sharedImageCollection)).EndInit();
            this.ResumeLayout(false);
            this.PerformLayout();

        }

        #endregion

        private System.ComponentModel.IContainer components;
        /// <summary>
        /// Its designer DataSource is only the Activity type; RefreshData replaces it with the
        /// loaded record.
        /// </summary>
        private System.Windows.Forms.BindingSource bsActivity;
        private DevExpress.XtraEditors.DateEdit dateActivityDate;
        private DevExpress.XtraEditors.LabelControl lblID;
        private DevExpress.XtraEditors.LabelControl lblActivityDate;
        private DevExpress.XtraEditors.LabelControl lblActivityUser;
        private DevExpress.XtraEditors.LabelControl lblActivityType;
        private DevExpress.XtraEditors.LabelControl lblCustomerID;
        private DevExpress.XtraEditors.LabelControl lblJobID;
        private DevExpress.XtraEditors.LabelControl lblEquipID;
        private DevExpress.XtraEditors.LabelControl lblDetails;
        private DevExpress.XtraEditors.MemoEdit txtDetails;
        /// <summary>
        /// Each lookup stores the ID column as its value and shows AKA, Description, MainName,
        /// JobNum or PlantID from its own binding source.
        /// </summary>
        private DevExpress.XtraEditors.LookUpEdit xcbEquips;
        private DevExpress.XtraEditors.LookUpEdit xcbJobs;
        private DevExpress.XtraEditors.LookUpEdit xcbCustomers;
        private DevExpress.XtraEditors.LookUpEdit xcbActivityTypes;
        private DevExpress.XtraEditors.LookUpEdit xcbEmployees;
        /// <summary>
        /// Like bsActivity, these binding sources start with only an entity type from the designer
        /// and receive their lists in RefreshData.
        /// </summary>
        private System.Windows.Forms.BindingSource bsEquips;
        private System.Windows.Forms.BindingSource bsJobs;
        private System.Windows.Forms.BindingSource bsCustomers;
        private System.Windows.Forms.BindingSource bsEmployees;
        private System.Windows.Forms.BindingSource bsActivityType;
        private DevExpress.Utils.SharedImageCollection sharedImageCollection;
    }
}

using System;
using System.Collections.Generic;
using System.Windows.Forms;
using NorlaVio.BusinessLogicLayer;
using NorlaVio.BusinessEntities;
namespace NorlaVio.UserInterface
{
    public partial class CRUDToDoList : BaseCRUD
    {
        #region Variables
        private ToDoList _ToDoList;
        /// <summary>
        /// Employee rows for the spinEmpID lookup. They are replaced on each RefreshData call.
        /// </summary>
        private List<Employee> employees;
        /// <summary>
        /// Job status rows for the spinStatusID lookup. They are replaced on each RefreshData call.
        /// </summary>
        private List<NorlaVio.BusinessEntities.JobStatuses> jobStatus;

        public ToDoList ToDoList
        {
            get
            {
                // Created on first read. BindDataToControls and GetDataFromControls can then run
                // before any record is loaded, and a null result from FindByID in RefreshData also
                // ends up as a fresh item.
                if (_ToDoList == null)
                {
                    _ToDoList = new ToDoList();
                }
                return _ToDoList;
            }
            set { _ToDoList = value; }
        }

        #endregion

        #region Constructors

        /// <summary>
        /// id is the record to show. 0 opens the dialog for a new item (see CRUDToDoList_Load).
        /// </summary>
        public CRUDToDoList(int id)
        {
            InitializeComponent();
            // The id is stored before the Load event fires, so CRUDToDoList_Load can test it to
            // pick new-item defaults.
            u = id;
        }

        #endregion

        #region Events

        private void CRUDToDoList_Load(object sender, EventArgs e)
        {
            LoadForm();

            // These defaults apply only to a new item. They run after LoadForm so they replace
            // whatever binding put into the controls. A dialog opened at 14:30 gets a due date of
            // 14:30 the next day, is active, and is assigned to the signed-in user.
            if (u == 0)
            {
                chkActive.Checked = true;
                dateDueDate.DateTime = DateTime.Now.AddDays(1);
                spinEmpID.EditValue = GlobalVars.gintUserID;
            }
        }

        #endregion

        #region User Defined Methods

        /// <summary>
        /// The employee and job status lists are loaded with the item so the two lookups can turn
        /// the stored IDs into names.
        /// </summary>
        public override void RefreshData()
        {
            ToDoList = ToDoLists.FindByID(u);
            employees = Employees.Find();
            jobStatus = NorlaVio.BusinessLogicLayer.JobStatuses.Find();
            // A BindingSource given a single object exposes it as a one-item list.
            bsToDoList.DataSource = ToDoList;
            bsEmployees.DataSource = employees;
            bsJobStatus.DataSource = jobStatus;
        }

        /// <summary>
        /// The new item is edited in its own modal dialog. This dialog keeps showing its current
        /// record.
        /// </summary>
        protected override void btnAdd_ItemClick(object sender, DevExpress.XtraBars.ItemClickEventArgs e)
        {
            AddRecord();
            // Passing 0 opens the child in new-item mode. The using block disposes it once the
            // modal dialog returns.
            using (CRUDToDoList crud = new CRUDToDoList(0))
            {
                crud.ShowDialog();
            }
        }

        /// <summary>
        /// Every editor starts read-only, as set in the designer, and is unlocked here. The audit
        /// entry is written when editing starts, not when it is saved.
        /// </summary>
        protected override void btnEdit_ItemClick(object sender, DevExpress.XtraBars.ItemClickEventArgs e)
        {
            EditRecord();
            LockControls(false);
            // Description is read before any edit, so the audit text holds the value shown when
            // editing began.
            Utils.UpdateAudit("Edit ToDoList: " + ToDoList.Description);
        }

        protected override void btnDelete_ItemClick(object sender, DevExpress.XtraBars.ItemClickEventArgs e)
        {
            DeleteRecord();
            // Button2 (No) is the default, so pressing Enter cancels the delete.
            if (MessageBox.Show("Are you sure you want to delete this ToDo List?", "Are you sure", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button2) == DialogResult.Yes)
            {
                ToDoLists.Delete(ToDoList);
                // Description is read from the in-memory object after the delete, so it still
                // holds the deleted item's text.
                Utils.UpdateAudit("Delete ToDoList: " + ToDoList.Description);
                CloseForm();
            }
        }

        protected override void btnSave_ItemClick(object sender, DevExpress.XtraBars.ItemClickEventArgs e)
        {
            // Controls are copied into the entity first, so the save and the audit text use the
            // edited values.
            GetDataFromControls();
            // A property cannot be passed by ref, so a local copy of the reference is used.
            ToDoList toDoList = ToDoList;
            // Save receives the item's reference by ref through the local variable.
            ToDoLists.Save(ref toDoList);
            Utils.UpdateAudit("Save ToDoList: " + ToDoList.Description);
            // The base Save step runs only after the record is written and audited.
            Save();
        }

        /// <summary>
        /// Passing true makes every editor read-only and false unlocks them. A new editor must be
        /// added here or it will stay in its designer state.
        /// </summary>
        protected override void LockControls(bool boolLock)
        {
            // Each editor gets the same flag. No editor is left out of the lock.
            txtItemName.Properties.ReadOnly = boolLock;
            dateDueDate.Properties.ReadOnly = boolLock;
            datePromptDate.Properties.ReadOnly = boolLock;
            txtDescription.Properties.ReadOnly = boolLock;
            spinStatusID.Properties.ReadOnly = boolLock;
            chkActive.Properties.ReadOnly = boolLock;
            txtPriorirty.Properties.ReadOnly = boolLock;
            spinAssetID.Properties.ReadOnly = boolLock;
            spinCustomerID.Properties.ReadOnly = boolLock;
            spinDocID.Properties.ReadOnly = boolLock;
            spinEmpID.Properties.ReadOnly = boolLock;
            spinProjectID.Properties.ReadOnly = boolLock;
            spinJobID.Properties.ReadOnly = boolLock;
            spinStockID.Properties.ReadOnly = boolLock;
            
            // The base step runs last, after the item's own editors are set.
            base.LockControls(boolLock);
        }

        protected override void BindDataToControls()
        {
            txtItemName.Text = ToDoList.ItemName;
            // The entity value is passed to EditValue unchanged, so the date editor shows whatever
            // the item holds.
            dateDueDate.EditValue = ToDoList.DueDate;
            datePromptDate.EditValue = ToDoList.PromptDate;
            txtDescription.Text = ToDoList.Description;
            // The lookup's ValueMember is ID, so a StatusID matching a job status row shows that
            // row's JobStatus text.
            spinStatusID.EditValue = ToDoList.StatusID;
            chkActive.Checked = ToDoList.Active;
            txtPriorirty.Text = ToDoList.Priority;
            spinAssetID.EditValue = ToDoList.AssetID;
            spinCustomerID.EditValue = ToDoList.CustomerID;
            spinDocID.EditValue = ToDoList.DocID;
            // spinEmpID matches EmpID against employee ID and displays AKA.
            spinEmpID.EditValue = ToDoList.EmpID;
            spinProjectID.EditValue = ToDoList.ProjectID;
            spinJobID.EditValue = ToDoList.JobID;
            spinStockID.EditValue = ToDoList.StockID;
            // The base binding runs after the fields are set.
            base.BindDataToControls();
        }

        /// <summary>
        /// Convert turns a null EditValue into 0 for the IDs and DateTime.MinValue for the dates.
        /// An empty lookup is therefore saved as ID 0, and an empty prompt date as the minimum
        /// date.
        /// </summary>
        protected override void GetDataFromControls()
        {
            ToDoList.ItemName = txtItemName.Text;
            ToDoList.DueDate = Convert.ToDateTime(dateDueDate.EditValue);
            ToDoList.PromptDate = Convert.ToDateTime(datePromptDate.EditValue);
            ToDoList.Description = txtDescription.Text;
            ToDoList.StatusID = Convert.ToInt32(spinStatusID.EditValue);
            // Convert.ToBoolean returns a bool argument unchanged.
            ToDoList.Active = Convert.ToBoolean(chkActive.Checked);
            ToDoList.Priority = txtPriorirty.Text;
            // Each lookup starts with the designer value decimal 1, which Convert.ToInt32 turns
            // into 1 if the user leaves the editor alone.
            ToDoList.AssetID = Convert.ToInt32(spinAssetID.EditValue);
            ToDoList.CustomerID = Convert.ToInt32(spinCustomerID.EditValue);
            ToDoList.DocID = Convert.ToInt32(spinDocID.EditValue);
            ToDoList.EmpID = Convert.ToInt32(spinEmpID.EditValue);
            ToDoList.ProjectID = Convert.ToInt32(spinProjectID.EditValue);
            ToDoList.JobID = Convert.ToInt32(spinJobID.EditValue);
            ToDoList.StockID = Convert.ToInt32(spinStockID.EditValue);

            // The base step runs after every field has been copied into the entity.
            base.GetDataFromControls();
        }

        #endregion



        #region New Designer


        /// <summary>
        /// Releases the designer components, including the binding sources, only when disposing is
        /// true.
        /// </summary>
        protected override void Dispose(bool disposing)
        {
            // When called from a finalizer (disposing false), managed components are left alone.
            if (disposing && (components != null))
            {
                components.Dispose();
            }
            base.Dispose(disposing);
        }

        /// <summary>
        /// Builds the labels, editors and three binding sources inside BeginInit/EndInit pairs, so
        /// each property set takes effect together at EndInit. Every editor starts read-only, and
        /// every lookup starts with EditValue decimal 1. Only spinEmpID and spinStatusID receive a
        /// data source, columns and a value/display member pair: employees by ID showing AKA, and
        /// job statuses by ID showing JobStatus. Load is wired to CRUDToDoList_Load at the end.
        /// </summary>
        private void InitializeComponent()
        {
            components = new System.ComponentModel.Container();
            bsToDoList = new BindingSource(components);
            txtItemName = new DevExpress.XtraEditors.TextEdit();
            dateDueDate = new DevExpress.XtraEditors.DateEdit();
            datePromptDate = new DevExpress.XtraEditors.DateEdit();
            chkActive = new DevExpress.XtraEditors.CheckEdit();
            txtPriorirty = new DevExpress.XtraEditors.TextEdit();
            lblItemName = new DevExpress.XtraEditors.LabelControl();
            lblDueDate = new DevExpress.XtraEditors.LabelControl();
            lblPromptDate = new DevExpress.XtraEditors.LabelControl();
            lblDescription = new DevExpress.XtraEditors.LabelControl();
            lblStatusID = new DevExpress.XtraEditors.LabelControl();
            lblPriorirty = new DevExpress.XtraEditors.LabelControl();
            lblAssetID = new DevExpress.XtraEditors.LabelControl();
            lblCustomerID = new DevExpress.XtraEditors.LabelControl();
            lblDocID = new DevExpress.XtraEditors.LabelControl();
            lblEmpID = new DevExpress.XtraEditors.LabelControl();
            lblProjectID = new DevExpress.XtraEditors.LabelControl();
            lblJobID = new DevExpress.XtraEditors.LabelControl();
            lblStockID = new DevExpress.XtraEditors.LabelControl();
            spinAssetID = new DevExpress.XtraEditors.LookUpEdit();
            spinCustomerID = new DevExpress.XtraEditors.LookUpEdit();
            spinDocID = new DevExpress.XtraEditors.LookUpEdit();
            spinEmpID = new DevExpress.XtraEditors.LookUpEdit();
            bsEmployees = new BindingSource(components);
            spinProjectID = new DevExpress.XtraEditors.LookUpEdit();
            spinJobID = new DevExpress.XtraEditors.LookUpEdit();
            spinStockID = new DevExpress.XtraEditors.LookUpEdit();
            spinStatusID = new DevExpress.XtraEditors.LookUpEdit();
            txtDescription = new DevExpress.XtraEditors.MemoEdit();
            bsJobStatus = new BindingSource(components);
            ((System.ComponentModel.ISupportInitialize)(this.bsToDoList)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.txtItemName.Properties)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.dateDueDate.Properties.CalendarTimeProperties)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.dateDueDate.Properties)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.datePromptDate.Properties.CalendarTimeProperties)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.datePromptDate.Properties)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.chkActive.Properties)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.txtPriorirty.Properties)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.spinAssetID.Properties)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.spinCustomerID.Properties)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.spinDocID.Properties)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.spinEmpID.Properties)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.bsEmployees)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.spinProjectID.Properties)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.spinJobID.Properties)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.spinStockID.Properties)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.spinStatusID.Properties)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.txtDescription.Properties)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.bsJobStatus)).BeginInit(); 
            this.SuspendLayout();
            // bsToDoList
            this.bsToDoList.DataSource = typeof(NorlaVio.BusinessEntities.ToDoList);
            // txtItemName
            this.txtItemName.EditValue = "";
            this.txtItemName.Location = new System.Drawing.Point(110, 70);
            this.txtItemName.Name = "txtItemName";
            this.txtItemName.Properties.ReadOnly = true;
            this.txtItemName.Size = new System.Drawing.Size(317, 20);
            this.txtItemName.TabIndex = 2;
            // dateDueDate
            this.dateDueDate.EditValue = null;
            this.dateDueDate.Location = new System.Drawing.Point(110, 95);
            this.dateDueDate.Name = "dateDueDate";
            this.dateDueDate.Properties.Buttons.AddRange(new DevExpress.XtraEditors.Controls.EditorButton[] {
            new DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)});
            this.dateDueDate.Properties.CalendarTimeProperties.Buttons.AddRange(new DevExpress.XtraEditors.Controls.EditorButton[] {
            new DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo),
            new DevExpress.XtraEditors.Controls.EditorButton()});
            this.dateDueDate.Properties.CalendarTimeProperties.CloseUpKey = new DevExpress.Utils.KeyShortcut(System.Windows.Forms.Keys.F4);
            this.dateDueDate.Properties.CalendarTimeProperties.PopupBorderStyle = DevExpress.XtraEditors.Controls.PopupBorderStyles.Default;
            this.dateDueDate.Properties.ReadOnly = true;
            this.dateDueDate.Size = new System.Drawing.Size(100, 20);
            this.dateDueDate.TabIndex = 3;
            // datePromptDate
            this.datePromptDate.EditValue = null;
            this.datePromptDate.Location = new System.Drawing.Point(327, 96);
            this.datePromptDate.Name = "datePromptDate";
            this.datePromptDate.Properties.Buttons.AddRange(new DevExpress.XtraEditors.Controls.EditorButton[] {
            new DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)});
            this.datePromptDate.Properties.CalendarTimeProperties.Buttons.AddRange(new DevExpress.XtraEditors.Controls.EditorButton[] {
            new DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo),
            new DevExpress.XtraEditors.Controls.EditorButton()});
            this.datePromptDate.Properties.CalendarTimeProperties.CloseUpKey = new DevExpress.Utils.KeyShortcut(System.Windows.Forms.Keys.F4);
            this.datePromptDate.Properties.CalendarTimeProperties.PopupBorderStyle = DevExpress.XtraEditors.Controls.PopupBorderStyles.Default;
            this.datePromptDate.Properties.ReadOnly = true;
            this.datePromptDate.Size = new System.Drawing.Size(100, 20);
            this.datePromptDate.TabIndex = 4;
            // chkActive
            this.chkActive.Location = new System.Drawing.Point(110, 47);
            this.chkActive.Name = "chkActive";
            this.chkActive.Properties.Caption = "Active";
            this.chkActive.Properties.ReadOnly = true;
            this.chkActive.Size = new System.Drawing.Size(67, 17);
            this.chkActive.TabIndex = 0;
            // txtPriorirty
            this.txtPriorirty.EditValue = "";
            this.txtPriorirty.Location = new System.Drawing.Point(327, 219);
            this.txtPriorirty.Name = "txtPriorirty";
            this.txtPriorirty.Properties.ReadOnly = true;
            this.txtPriorirty.Size = new System.Drawing.Size(100, 20);
            this.txtPriorirty.TabIndex = 7;
            // lblItemName
            this.lblItemName.Location = new System.Drawing.Point(45, 73);
            this.lblItemName.Name = "lblItemName";
            this.lblItemName.Size = new System.Drawing.Size(59, 13);
            this.lblItemName.TabIndex = 2;
            this.lblItemName.Text = "Item Name: ";
            // lblDueDate
            this.lblDueDate.Location = new System.Drawing.Point(52, 98);
            this.lblDueDate.Name = "lblDueDate";
            this.lblDueDate.Size = new System.Drawing.Size(52, 13);
            this.lblDueDate.TabIndex = 3;
            this.lblDueDate.Text = "Due Date: ";
            // lblPromptDate
            this.lblPromptDate.Location = new System.Drawing.Point(255, 99);
            this.lblPromptDate.Name = "lblPromptDate";
            this.lblPromptDate.Size = new System.Drawing.Size(67, 13);
            this.lblPromptDate.TabIndex = 4;
            this.lblPromptDate.Text = "Prompt Date: ";
            // lblDescription
            this.lblDescription.Location = new System.Drawing.Point(44, 126);
            this.lblDescription.Name = "lblDescription";
            this.lblDescription.Size = new System.Drawing.Size(60, 13);
            this.lblDescription.TabIndex = 5;
            this.lblDescription.Text = "Description: ";
            // lblStatusID
            this.lblStatusID.Location = new System.Drawing.Point(66, 222);
            this.lblStatusID.Name = "lblStatusID";
            this.lblStatusID.Size = new System.Drawing.Size(38, 13);
            this.lblStatusID.TabIndex = 6;
            this.lblStatusID.Text = "Status: ";
            // lblPriorirty
            this.lblPriorirty.Location = new System.Drawing.Point(282, 222);
            this.lblPriorirty.Name = "lblPriorirty";
            this.lblPriorirty.Size = new System.Drawing.Size(41, 13);
            this.lblPriorirty.TabIndex = 8;
            this.lblPriorirty.Text = "Priority: ";
            // lblAssetID
            this.lblAssetID.Location = new System.Drawing.Point(70, 264);
            this.lblAssetID.Name = "lblAssetID";
            this.lblAssetID.Size = new System.Drawing.Size(34, 13);
            this.lblAssetID.TabIndex = 9;
            this.lblAssetID.Text = "Asset: ";
            // lblCustomerID
            this.lblCustomerID.Location = new System.Drawing.Point(51, 289);
            this.lblCustomerID.Name = "lblCustomerID";
            this.lblCustomerID.Size = new System.Drawing.Size(53, 13);
            this.lblCustomerID.TabIndex = 10;
            this.lblCustomerID.Text = "Customer: ";
            // lblDocID
            this.lblDocID.Location = new System.Drawing.Point(49, 314);
            this.lblDocID.Name = "lblDocID";
            this.lblDocID.Size = new System.Drawing.Size(55, 13);
            this.lblDocID.TabIndex = 11;
            this.lblDocID.Text = "Document: ";
            // lblEmpID
            this.lblEmpID.Location = new System.Drawing.Point(184, 49);
            this.lblEmpID.Name = "lblEmpID";
            this.lblEmpID.Size = new System.Drawing.Size(53, 13);
            this.lblEmpID.TabIndex = 12;
            this.lblEmpID.Text = "Employee: ";
            // lblProjectID
            this.lblProjectID.Location = new System.Drawing.Point(63, 340);
            this.lblProjectID.Name = "lblProjectID";
            this.lblProjectID.Size = new System.Drawing.Size(41, 13);
            this.lblProjectID.TabIndex = 13;
            this.lblProjectID.Text = "Project: ";
            //lblJobID
            this.lblJobID.Location = new System.Drawing.Point(80, 365);
            this.lblJobID.Name = "lblJobID";
            this.lblJobID.Size = new System.Drawing.Size(24, 13);
            this.lblJobID.TabIndex = 14;
            this.lblJobID.Text = "Job: ";
            // lblStockID
            this.lblStockID.Location = new System.Drawing.Point(71, 390);
            this.lblStockID.Name = "lblStockID";
            this.lblStockID.Size = new System.Drawing.Size(33, 13);
            this.lblStockID.TabIndex = 15;
            this.lblStockID.Text = "Stock: ";
            // spinAssetID
            this.spinAssetID.EditValue = new decimal(new int[] {
            1,
            0,
            0,
            0});
            this.spinAssetID.Location = new System.Drawing.Point(110, 261);
            this.spinAssetID.Name = "spinAssetID";
            this.spinAssetID.Properties.Buttons.AddRange(new DevExpress.XtraEditors.Controls.EditorButton[] {
            new DevExpress.XtraEditors.Controls.EditorButton()});
            this.spinAssetID.Properties.NullText = "";
            this.spinAssetID.Properties.ReadOnly = true;
            this.spinAssetID.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.Standard;
            this.spinAssetID.Size = new System.Drawing.Size(317, 20);
            this.spinAssetID.TabIndex = 8;
            // spinCustomerID
            this.spinCustomerID.EditValue = new decimal(new int[] {
            1,
            0,
            0,
            0});
            this.spinCustomerID.Location = new System.Drawing.Point(110, 286);
            this.spinCustomerID.Name = "spinCustomerID";
            this.spinCustomerID.Properties.Buttons.AddRange(new DevExpress.XtraEditors.Controls.EditorButton[] {
            new DevExpress.XtraEditors.Controls.EditorButton()});
            this.spinCustomerID.Properties.NullText = "";
            this.spinCustomerID.Properties.ReadOnly = true;
            this.spinCustomerID.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.Standard;
            this.spinCustomerID.Size = new System.Drawing.Size(317, 20);
            this.spinCustomerID.TabIndex = 9;
            // spinDocID
            this.spinDocID.EditValue = new decimal(new int[] {
            1,
            0,
            0,
            0});
            this.spinDocID.Location = new System.Drawing.Point(110, 311);
            this.spinDocID.Name = "spinDocID";
            this.spinDocID.Properties.Buttons.AddRange(new DevExpress.XtraEditors.Controls.EditorButton[] {
            new DevExpress.XtraEditors.Controls.EditorButton()});
            this.spinDocID.Properties.NullText = "";
            this.spinDocID.Properties.ReadOnly = true;
            this.spinDocID.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.Standard;
            this.spinDocID.Size = new System.Drawing.Size(317, 20);
            this.spinDocID.TabIndex = 10;
            // spinEmpID
            this.spinEmpID.EditValue = new decimal(new int[] {
            1,
            0,
            0,
            0});
            this.spinEmpID.Location = new System.Drawing.Point(242, 46);
            this.spinEmpID.Name = "xcbEmployees";
            this.spinEmpID.Properties.Buttons.AddRange(new DevExpress.XtraEditors.Controls.EditorButton[] {
            new DevExpress.XtraEditors.Controls.EditorButton()});
            spinEmpID.Properties.Columns.AddRange(new DevExpress.XtraEditors.Controls.LookUpColumnInfo[] {
            new DevExpress.XtraEditors.Controls.LookUpColumnInfo("ID", "ID", 20, DevExpress.Utils.FormatType.None, "", false, DevExpress.Utils.HorzAlignment.Default),
            new DevExpress.XtraEditors.Controls.LookUpColumnInfo("AKA", 100, "Employee")});
            this.spinEmpID.Properties.DataSource = bsEmployees;
            this.spinEmpID.Properties.DisplayMember = "AKA";
            this.spinEmpID.Properties.NullText = "";
            this.spinEmpID.Properties.ReadOnly = true;
            this.spinEmpID.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.Standard;
            this.spinEmpID.Properties.ValueMember = "ID";
            this.spinEmpID.Size = new System.Drawing.Size(185, 20);
            this.spinEmpID.TabIndex = 1; 
            // bsEmployees
            this.bsEmployees.DataSource = typeof(NorlaVio.BusinessEntities.Employee);
            // spinProjectID
            this.spinProjectID.EditValue = new decimal(new int[] {
            1,
            0,
            0,
            0});
            this.spinProjectID.Location = new System.Drawing.Point(110, 337);
            this.spinProjectID.Name = "spinProjectID";
            this.spinProjectID.Properties.Buttons.AddRange(new DevExpress.XtraEditors.Controls.EditorButton[] {
            new DevExpress.XtraEditors.Controls.EditorButton()});
            this.spinProjectID.Properties.NullText = "";
            this.spinProjectID.Properties.ReadOnly = true;
            this.spinProjectID.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.Standard;
            this.spinProjectID.Size = new System.Drawing.Size(317, 20);
            this.spinProjectID.TabIndex = 12;
            // spinJobID
            this.spinJobID.EditValue = new decimal(new int[] {
            1,
            0,
            0,
            0});
            this.spinJobID.Location = new System.Drawing.Point(110, 362);
            this.spinJobID.Name = "spinJobID";
            this.spinJobID.Properties.Buttons.AddRange(new DevExpress.XtraEditors.Controls.EditorButton[] {
            new DevExpress.XtraEditors.Controls.EditorButton()});
            this.spinJobID.Properties.NullText = "";
            this.spinJobID.Properties.ReadOnly = true;
            this.spinJobID.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.Standard;
            this.spinJobID.Size = new System.Drawing.Size(317, 20);
            this.spinJobID.TabIndex = 13;
            // spinStockID
            this.spinStockID.EditValue = new decimal(new int[] {
            1,
            0,
            0,
            0});
            this.spinStockID.Location = new System.Drawing.Point(110, 387);
            this.spinStockID.Name = "spinStockID";
            this.spinStockID.Properties.Buttons.AddRange(new DevExpress.XtraEditors.Controls.EditorButton[] {
            new DevExpress.XtraEditors.Controls.EditorButton()});
            this.spinStockID.Properties.NullText = "";
            this.spinStockID.Properties.ReadOnly = true;
            this.spinStockID.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.Standard;
            this.spinStockID.Size = new System.Drawing.Size(317, 20);
            this.spinStockID.TabIndex = 14;
            // spinStatusID
            this.spinStatusID.EditValue = new decimal(new int[] {
            1,
            0,
            0,
            0});
            this.spinStatusID.Location = new System.Drawing.Point(110, 219);
            this.spinStatusID.Name = "spinStatusID";
            this.spinStatusID.Properties.Buttons.AddRange(new DevExpress.XtraEditors.Controls.EditorButton[] {
            new DevExpress.XtraEditors.Controls.EditorButton()});
            spinStatusID.Properties.Columns.AddRange(new DevExpress.XtraEditors.Controls.LookUpColumnInfo[] {
            new DevExpress.XtraEditors.Controls.LookUpColumnInfo("ID", "ID", 34, DevExpress.Utils.FormatType.Numeric, "", false, DevExpress.Utils.HorzAlignment.Far),
            new DevExpress.XtraEditors.Controls.LookUpColumnInfo("StatusCode", "Status Code", 75, DevExpress.Utils.FormatType.None, "", true, DevExpress.Utils.HorzAlignment.Near),
            new DevExpress.XtraEditors.Controls.LookUpColumnInfo("JobStatus", "Job Status", 150, DevExpress.Utils.FormatType.None, "", true, DevExpress.Utils.HorzAlignment.Near),
            new DevExpress.XtraEditors.Controls.LookUpColumnInfo("IsActive", "Is Active", 50, DevExpress.Utils.FormatType.None, "", true, DevExpress.Utils.HorzAlignment.Near)});
            this.spinStatusID.Properties.DataSource = bsJobStatus;
            this.spinStatusID.Properties.DisplayMember = "JobStatus";
            this.spinStatusID.Properties.NullText = "";
            this.spinStatusID.Properties.ReadOnly = true;
            this.spinStatusID.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.Standard;
            this.spinStatusID.Properties.ValueMember = "ID";
            this.spinStatusID.Size = new System.Drawing.Size(139, 20);
            this.spinStatusID.TabIndex = 6;
            // txtDescription
            this.txtDescription.EditValue = "";
            this.txtDescription.Location = new System.Drawing.Point(110, 121);
            this.txtDescription.Name = "txtDescription";
            this.txtDescription.Properties.ReadOnly = true;
            this.txtDescription.Size = new System.Drawing.Size(317, 92);
            this.txtDescription.TabIndex = 5;
            this.txtDescription.UseOptimizedRendering = true;
            // bsJobStatus
            this.bsJobStatus.DataSource = typeof(NorlaVio.BusinessEntities.JobStatuses);

            // CRUDToDoList
            this.AutoScaleDimensions = new System.Drawing.SizeF(6F, 13F);
            this.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font;
            this.ClientSize = new System.Drawing.Size(443, 419);
            this.ControlBox = false;
            this.Controls.Add(this.txtItemName);
            this.Controls.Add(this.lblItemName);
            this.Controls.Add(this.dateDueDate);
            this.Controls.Add(this.lblDueDate);
            this.Controls.Add(this.datePromptDate);
            this.Controls.Add(this.lblPromptDate);
            this.Controls.Add(this.lblDescription);
            this.Controls.Add(this.lblStatusID);
            this.Controls.Add(this.chkActive);
            this.Controls.Add(this.txtPriorirty);
            this.Controls.Add(this.lblPriorirty);
            this.Controls.Add(this.lblAssetID);
            this.Controls.Add(this.lblCustomerID);
            this.Controls.Add(this.lblDocID);
            this.Controls.Add(this.lblEmpID);
            this.Controls.Add(this.lblProjectID);
            this.Controls.Add(this.lblJobID);
            this.Controls.Add(this.lblStockID);
            this.Controls.Add(this.spinAssetID);
            this.Controls.Add(this.spinCustomerID);
            this.Controls.Add(this.spinDocID);
            this.Controls.Add(this.spinEmpID);
            this.Controls.Add(this.spinProjectID);
            this.Controls.Add(this.spinJobID);
            this.Controls.Add(this.spinStockID);
            this.Controls.Add(this.spinStatusID);
            this.Controls.Add(this.txtDescription);
            this.Name = "CRUDToDoList";
            this.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen;
            this.Text = "ToDo Item";
            this.Load += new System.EventHandler(this.CRUDToDoList_Load);
            ((System.ComponentModel.ISupportInitialize)(this.bsToDoList)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.txtItemName.Properties)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.dateDueDate.Properties.CalendarTimeProperties)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.dateDueDate.Properties)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.datePromptDate.Properties.CalendarTimeProperties)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.datePromptDate.Properties)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.chkActive.Properties)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.txtPriorirty.Properties)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.spinAssetID.Properties)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.spinCustomerID.Properties)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.spinDocID.Properties)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.spinEmpID.Properties)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.bsEmployees)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.spinProjectID.Properties)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.spinJobID.Properties)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.spinStockID.Properties)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.spinStatusID.Properties)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.txtDescription.Properties)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.bsJobStatus)).EndInit();
            this.ResumeLayout(false);
            this.PerformLayout();

        }

        /// <summary>
        /// Owns the three binding sources, so disposing it in Dispose releases them.
        /// </summary>
        private System.ComponentModel.IContainer components;
        private System.Windows.Forms.BindingSource bsToDoList;
        private DevExpress.XtraEditors.TextEdit txtItemName;
        private DevExpress.XtraEditors.DateEdit dateDueDate;
        private DevExpress.XtraEditors.DateEdit datePromptDate;
        private DevExpress.XtraEditors.CheckEdit chkActive;
        private DevExpress.XtraEditors.TextEdit txtPriorirty;
        private DevExpress.XtraEditors.LabelControl lblItemName;
        private DevExpress.XtraEditors.LabelControl lblDueDate;
        private DevExpress.XtraEditors.LabelControl lblPromptDate;
        private DevExpress.XtraEditors.LabelControl lblDescription;
        private DevExpress.XtraEditors.LabelControl lblStatusID;
        private DevExpress.XtraEditors.LabelControl lblPriorirty;
        private DevExpress.XtraEditors.LabelControl lblAssetID;
        private DevExpress.XtraEditors.LabelControl lblCustomerID;
        private DevExpress.XtraEditors.LabelControl lblDocID;
        private DevExpress.XtraEditors.LabelControl lblEmpID;
        private DevExpress.XtraEditors.LabelControl lblProjectID;
        private DevExpress.XtraEditors.LabelControl lblJobID;
        private DevExpress.XtraEditors.LabelControl lblStockID;
        private DevExpress.XtraEditors.LookUpEdit spinAssetID;
        private DevExpress.XtraEditors.LookUpEdit spinCustomerID;
        private DevExpress.XtraEditors.LookUpEdit spinDocID;
        /// <summary>
        /// Its control Name is xcbEmployees, not spinEmpID, so any lookup by control name must use
        /// that string.
        /// </summary>
        private DevExpress.XtraEditors.LookUpEdit spinEmpID;
        private DevExpress.XtraEditors.LookUpEdit spinProjectID;
        private DevExpress.XtraEditors.LookUpEdit spinJobID;
        private DevExpress.XtraEditors.LookUpEdit spinStockID;
        private DevExpress.XtraEditors.LookUpEdit spinStatusID;
        private DevExpress.XtraEditors.MemoEdit txtDescription;
        /// <summary>
        /// Bound to spinEmpID's list. Its DataSource is set to the employee list in RefreshData.
        /// </summary>
        private BindingSource bsEmployees;
        /// <summary>
        /// Bound to spinStatusID's list. Its DataSource is set to the job status list in
        /// RefreshData.
        /// </summary>
        private BindingSource bsJobStatus;


        #endregion
    }
}

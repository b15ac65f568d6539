using System.ComponentModel;
using System.Windows.Forms;

namespace NorlaVio.UserInterface
{
    partial class CRUDOpportunity
    {
        private int customerID;
        private NorlaVio.BusinessEntities.Opportunity _Opportunity;
        private System.Collections.Generic.List<NorlaVio.BusinessEntities.Employee> employees;
        private System.Collections.Generic.List<NorlaVio.BusinessEntities.Equipment> equipment;
        private System.Collections.Generic.List<NorlaVio.BusinessEntities.Customer> customers;
        private System.Collections.Generic.List<NorlaVio.BusinessEntities.Job> jobs;
        private IContainer components;
        private BindingSource bsOpportunity;
        private DevExpress.XtraEditors.TextEdit txtOpportunityType;
        private DevExpress.XtraEditors.DateEdit dateVisitDate;
        private DevExpress.XtraEditors.DateEdit dateFollowUpDate;
        private DevExpress.XtraEditors.LabelControl lblOpportunityType;
        private DevExpress.XtraEditors.LabelControl lblVisitDate;
        private DevExpress.XtraEditors.LabelControl lblEmpID;
        private DevExpress.XtraEditors.LabelControl lblNotes;
        private DevExpress.XtraEditors.LabelControl lblFollowUpDate;
        private DevExpress.XtraEditors.LabelControl lblCustomerID;
        private DevExpress.XtraEditors.LabelControl lblJobID;
        private DevExpress.XtraEditors.LabelControl lblEquipID;
        private DevExpress.XtraEditors.MemoEdit memoNotes;
        private DevExpress.XtraEditors.LookUpEdit xcbEquipment;
        private BindingSource bsEquipment;
        private DevExpress.XtraEditors.LookUpEdit xcbJobs;
        private BindingSource bsJobs;
        private DevExpress.XtraEditors.LookUpEdit xcbCustomers;
        private BindingSource bsCustomers;
        private DevExpress.XtraEditors.LookUpEdit xcbEmployees;
        private BindingSource bsEmployees;

        private void InitializeComponent()
        {
            this.components = new System.ComponentModel.Container();
            this.bsOpportunity = new System.Windows.Forms.BindingSource(this.components);
            this.txtOpportunityType = new DevExpress.XtraEditors.TextEdit();
            this.dateVisitDate = new DevExpress.XtraEditors.DateEdit();
            this.dateFollowUpDate = new DevExpress.XtraEditors.DateEdit();
            this.lblOpportunityType = new DevExpress.XtraEditors.LabelControl();
            this.lblVisitDate = new DevExpress.XtraEditors.LabelControl();
            this.lblEmpID = new DevExpress.XtraEditors.LabelControl();
            this.lblNotes = new DevExpress.XtraEditors.LabelControl();
            this.lblFollowUpDate = new DevExpress.XtraEditors.LabelControl();
            this.lblCustomerID = new DevExpress.XtraEditors.LabelControl();
            this.lblJobID = new DevExpress.XtraEditors.LabelControl();
            this.lblEquipID = new DevExpress.XtraEditors.LabelControl();
            this.xcbEmployees = new DevExpress.XtraEditors.LookUpEdit();
            this.bsEmployees = new System.Windows.Forms.BindingSource(this.components);
            this.bsCustomers = new System.Windows.Forms.BindingSource(this.components);
            this.bsJobs = new System.Windows.Forms.BindingSource(this.components);
            this.bsEquipment = new System.Windows.Forms.BindingSource(this.components);
            this.memoNotes = new DevExpress.XtraEditors.MemoEdit();
            this.xcbCustomers = new DevExpress.XtraEditors.LookUpEdit();
            this.xcbJobs = new DevExpress.XtraEditors.LookUpEdit();
            this.xcbEquipment = new DevExpress.XtraEditors.LookUpEdit();

            ((System.ComponentModel.ISupportInitialize)(this.bsOpportunity)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.txtOpportunityType.Properties)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.dateVisitDate.Properties.VistaTimeProperties)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.dateVisitDate.Properties)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.dateFollowUpDate.Properties.VistaTimeProperties)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.dateFollowUpDate.Properties)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.xcbEmployees.Properties)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.bsEmployees)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.bsCustomers)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.bsJobs)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.bsEquipment)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.memoNotes.Properties)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.xcbCustomers.Properties)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.xcbJobs.Properties)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.xcbEquipment.Properties)).BeginInit();
            this.SuspendLayout();
            // 
            // bsOpportunity
            // 
            this.bsOpportunity.DataSource = typeof(NorlaVio.BusinessEntities.Opportunity);
            // 
            // txtOpportunityType
            // 
            this.txtOpportunityType.EditValue = "OpportunityType";
            this.txtOpportunityType.Location = new System.Drawing.Point(110, 48);
            this.txtOpportunityType.MenuManager = this.DXMenu;
            this.txtOpportunityType.Name = "txtOpportunityType";
            this.txtOpportunityType.Properties.ReadOnly = true;
            this.txtOpportunityType.Size = new System.Drawing.Size(254, 20);
            this.txtOpportunityType.TabIndex = 0;
            // 
            // dateVisitDate
            // 
            this.dateVisitDate.EditValue = null;
            this.dateVisitDate.Location = new System.Drawing.Point(466, 74);
            this.dateVisitDate.MenuManager = this.DXMenu;
            this.dateVisitDate.Name = "dateVisitDate";
            this.dateVisitDate.Properties.Buttons.AddRange(new DevExpress.XtraEditors.Controls.EditorButton[] {
            new DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)});
            this.dateVisitDate.Properties.ReadOnly = true;
            this.dateVisitDate.Properties.VistaTimeProperties.Buttons.AddRange(new DevExpress.XtraEditors.Controls.EditorButton[] {
            new DevExpress.XtraEditors.Controls.EditorButton(),
            new DevExpress.XtraEditors.Controls.EditorButton()});
            this.dateVisitDate.Size = new System.Drawing.Size(100, 20);
            this.dateVisitDate.TabIndex = 7;
            // 
            // dateFollowUpDate
            // 
            this.dateFollowUpDate.EditValue = null;
            this.dateFollowUpDate.Location = new System.Drawing.Point(466, 48);
            this.dateFollowUpDate.MenuManager = this.DXMenu;
            this.dateFollowUpDate.Name = "dateFollowUpDate";
            this.dateFollowUpDate.Properties.Buttons.AddRange(new DevExpress.XtraEditors.Controls.EditorButton[] {
            new DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)});
            this.dateFollowUpDate.Properties.ReadOnly = true;
            this.dateFollowUpDate.Properties.VistaTimeProperties.Buttons.AddRange(new DevExpress.XtraEditors.Controls.EditorButton[] {
            new DevExpress.XtraEditors.Controls.EditorButton(),
            new DevExpress.XtraEditors.Controls.EditorButton()});
            this.dateFollowUpDate.Size = new System.Drawing.Size(100, 20);
            this.dateFollowUpDate.TabIndex = 6;
            // 
            // lblOpportunityType
            // 
            this.lblOpportunityType.Location = new System.Drawing.Point(12, 51);
            this.lblOpportunityType.Name = "lblOpportunityType";
            this.lblOpportunityType.Size = new System.Drawing.Size(92, 13);
            this.lblOpportunityType.TabIndex = 2;
            this.lblOpportunityType.Text = "Opportunity Type: ";
            // 
            // lblVisitDate
            // 
            this.lblVisitDate.Location = new System.Drawing.Point(409, 76);
            this.lblVisitDate.Name = "lblVisitDate";
            this.lblVisitDate.Size = new System.Drawing.Size(52, 13);
            this.lblVisitDate.TabIndex = 3;
            this.lblVisitDate.Text = "Visit Date: ";
            // 
            // lblEmpID
            // 
            this.lblEmpID.Location = new System.Drawing.Point(50, 78);
            this.lblEmpID.Name = "lblEmpID";
            this.lblEmpID.Size = new System.Drawing.Size(53, 13);
            this.lblEmpID.TabIndex = 4;
            this.lblEmpID.Text = "Employee: ";
            // 
            // lblNotes
            // 
            this.lblNotes.Location = new System.Drawing.Point(68, 178);
            this.lblNotes.Name = "lblNotes";
            this.lblNotes.Size = new System.Drawing.Size(35, 13);
            this.lblNotes.TabIndex = 6;
            this.lblNotes.Text = "Notes: ";
            // 
            // lblFollowUpDate
            // 
            this.lblFollowUpDate.Location = new System.Drawing.Point(383, 51);
            this.lblFollowUpDate.Name = "lblFollowUpDate";
            this.lblFollowUpDate.Size = new System.Drawing.Size(79, 13);
            this.lblFollowUpDate.TabIndex = 7;
            this.lblFollowUpDate.Text = "Follow Up Date: ";
            // 
            // lblCustomerID
            // 
            this.lblCustomerID.Location = new System.Drawing.Point(51, 102);
            this.lblCustomerID.Name = "lblCustomerID";
            this.lblCustomerID.Size = new System.Drawing.Size(53, 13);
            this.lblCustomerID.TabIndex = 8;
            this.lblCustomerID.Text = "Customer: ";
            // 
            // lblJobID
            // 
            this.lblJobID.Location = new System.Drawing.Point(80, 127);
            this.lblJobID.Name = "lblJobID";
            this.lblJobID.Size = new System.Drawing.Size(24, 13);
            this.lblJobID.TabIndex = 9;
            this.lblJobID.Text = "Job: ";
            // 
            // lblEquipID
            // 
            this.lblEquipID.Location = new System.Drawing.Point(47, 152);
            this.lblEquipID.Name = "lblEquipID";
            this.lblEquipID.Size = new System.Drawing.Size(57, 13);
            this.lblEquipID.TabIndex = 10;
            this.lblEquipID.Text = "Equipment: ";
            // 
            // xcbEmployees
            // 
            this.xcbEmployees.Location = new System.Drawing.Point(110, 74);
            this.xcbEmployees.MenuManager = this.DXMenu;
            this.xcbEmployees.Name = "xcbEmployees";
            this.xcbEmployees.Properties.Buttons.AddRange(new DevExpress.XtraEditors.Controls.EditorButton[] {
            new DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)});
            this.xcbEmployees.Properties.DataSource = this.bsEmployees;
            this.xcbEmployees.Properties.DisplayMember = "AKA";
            this.xcbEmployees.Properties.DropDownRows = 20;
            this.xcbEmployees.Properties.NullText = "";
            this.xcbEmployees.Properties.PopupWidth = 400;
            this.xcbEmployees.Properties.ReadOnly = true;
            this.xcbEmployees.Properties.ValueMember = "ID";
            this.xcbEmployees.Size = new System.Drawing.Size(157, 20);
            this.xcbEmployees.TabIndex = 1;
            // 
            // bsEmployees
            // 
            this.bsEmployees.DataSource = typeof(NorlaVio.BusinessEntities.Employee);
            // 
            // bsCustomers
            // 
            this.bsCustomers.DataSource = typeof(NorlaVio.BusinessEntities.Customer);
            // 
            // bsJobs
            // 
            this.bsJobs.DataSource = typeof(NorlaVio.BusinessEntities.Job);
            // 
            // bsEquipment
            // 
            this.bsEquipment.DataSource = typeof(NorlaVio.BusinessEntities.Equipment);
            // 
            // memoNotes
            // 
            this.memoNotes.Anchor = ((System.Windows.Forms.AnchorStyles)((((System.Windows.Forms.AnchorStyles.Top | System.Windows.Forms.AnchorStyles.Bottom) 
            | System.Windows.Forms.AnchorStyles.Left) 
            | System.Windows.Forms.AnchorStyles.Right)));
            this.memoNotes.Location = new System.Drawing.Point(109, 175);
            this.memoNotes.MenuManager = this.DXMenu;
            this.memoNotes.Name = "memoNotes";
            this.memoNotes.Properties.ReadOnly = true;
            this.memoNotes.Size = new System.Drawing.Size(460, 115);
            this.memoNotes.TabIndex = 5;
            // 
            // xcbCustomers
            // 
            this.xcbCustomers.Location = new System.Drawing.Point(110, 100);
            this.xcbCustomers.Name = "xcbCustomers";
            this.xcbCustomers.Properties.Buttons.AddRange(new DevExpress.XtraEditors.Controls.EditorButton[] {
            new DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)});
            this.xcbCustomers.Properties.Columns.AddRange(new DevExpress.XtraEditors.Controls.LookUpColumnInfo[] {
            new DevExpress.XtraEditors.Controls.LookUpColumnInfo("ID", "ID", 34, DevExpress.Utils.FormatType.Numeric, "", false, DevExpress.Utils.HorzAlignment.Far),
            new DevExpress.XtraEditors.Controls.LookUpColumnInfo("CustCode", "Cust Code", 75, DevExpress.Utils.FormatType.None, "", true, DevExpress.Utils.HorzAlignment.Near),
            new DevExpress.XtraEditors.Controls.LookUpColumnInfo("MainName", "Main Name", 200, DevExpress.Utils.FormatType.None, "", true, DevExpress.Utils.HorzAlignment.Near),
            new DevExpress.XtraEditors.Controls.LookUpColumnInfo("Suburb", "Suburb", 75, DevExpress.Utils.FormatType.None, "", true, DevExpress.Utils.HorzAlignment.Near),
            new DevExpress.XtraEditors.Controls.LookUpColumnInfo("WorkPhone", "Work Phone", 57, DevExpress.Utils.FormatType.None, "", true, DevExpress.Utils.HorzAlignment.Near),
            new DevExpress.XtraEditors.Controls.LookUpColumnInfo("Email", "Email", 100, DevExpress.Utils.FormatType.None, "", true, DevExpress.Utils.HorzAlignment.Near)});
            this.xcbCustomers.Properties.DataSource = this.bsCustomers;
            this.xcbCustomers.Properties.DisplayMember = "MainName";
            this.xcbCustomers.Properties.DropDownRows = 20;
            this.xcbCustomers.Properties.NullText = "";
            this.xcbCustomers.Properties.PopupWidth = 600;
            this.xcbCustomers.Properties.ReadOnly = true;
            this.xcbCustomers.Properties.ValueMember = "ID";
            this.xcbCustomers.Size = new System.Drawing.Size(157, 20);
            this.xcbCustomers.TabIndex = 2;
            // 
            // xcbJobs
            // 
            this.xcbJobs.Location = new System.Drawing.Point(110, 124);
            this.xcbJobs.Name = "xcbJobs";
            this.xcbJobs.Properties.Buttons.AddRange(new DevExpress.XtraEditors.Controls.EditorButton[] {
            new DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)});
            this.xcbJobs.Properties.Columns.AddRange(new DevExpress.XtraEditors.Controls.LookUpColumnInfo[] {
            new DevExpress.XtraEditors.Controls.LookUpColumnInfo("ID", "ID", 34, DevExpress.Utils.FormatType.Numeric, "", false, DevExpress.Utils.HorzAlignment.Far),
            new DevExpress.XtraEditors.Controls.LookUpColumnInfo("JobNum", "Job Num", 100, DevExpress.Utils.FormatType.None, "", true, DevExpress.Utils.HorzAlignment.Near),
            new DevExpress.XtraEditors.Controls.LookUpColumnInfo("Descrip", "Descrip", 200, DevExpress.Utils.FormatType.None, "", true, DevExpress.Utils.HorzAlignment.Near)});
            this.xcbJobs.Properties.DataSource = this.bsJobs;
            this.xcbJobs.Properties.DisplayMember = "JobNum";
            this.xcbJobs.Properties.DropDownRows = 20;
            this.xcbJobs.Properties.NullText = "";
            this.xcbJobs.Properties.PopupWidth = 300;
            this.xcbJobs.Properties.ReadOnly = true;
            this.xcbJobs.Properties.ValueMember = "ID";
            this.xcbJobs.Size = new System.Drawing.Size(157, 20);
            this.xcbJobs.TabIndex = 3;
            // 
            // xcbEquipment
            // 
            this.xcbEquipment.Location = new System.Drawing.Point(110, 149);
            this.xcbEquipment.Name = "xcbEquipment";
            this.xcbEquipment.Properties.Buttons.AddRange(new DevExpress.XtraEditors.Controls.EditorButton[] {
            new DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)});
            this.xcbEquipment.Properties.Columns.AddRange(new DevExpress.XtraEditors.Controls.LookUpColumnInfo[] {
            new DevExpress.XtraEditors.Controls.LookUpColumnInfo("ID", "ID", 34, DevExpress.Utils.FormatType.Numeric, "", false, DevExpress.Utils.HorzAlignment.Far),
            new DevExpress.XtraEditors.Controls.LookUpColumnInfo("PlantID", "Plant ID", 100, DevExpress.Utils.FormatType.None, "", true, DevExpress.Utils.HorzAlignment.Near),
            new DevExpress.XtraEditors.Controls.LookUpColumnInfo("SerialNum", "Serial Num", 100, DevExpress.Utils.FormatType.None, "", true, DevExpress.Utils.HorzAlignment.Near),
            new DevExpress.XtraEditors.Controls.LookUpColumnInfo("Brand", "Brand", 150, DevExpress.Utils.FormatType.None, "", true, DevExpress.Utils.HorzAlignment.Near),
            new DevExpress.XtraEditors.Controls.LookUpColumnInfo("Model", "Model", 150, DevExpress.Utils.FormatType.None, "", true, DevExpress.Utils.HorzAlignment.Near)});
            this.xcbEquipment.Properties.DataSource = this.bsEquipment;
            this.xcbEquipment.Properties.DisplayMember = "PlantID";
            this.xcbEquipment.Properties.DropDownRows = 20;
            this.xcbEquipment.Properties.NullText = "";
            this.xcbEquipment.Properties.PopupWidth = 500;
            this.xcbEquipment.Properties.ReadOnly = true;
            this.xcbEquipment.Properties.ValueMember = "ID";
            this.xcbEquipment.Size = new System.Drawing.Size(157, 20);
            this.xcbEquipment.TabIndex = 4;
            // 
            // CRUDOpportunity
            // 
            this.AutoScaleDimensions = new System.Drawing.SizeF(6F, 13F);
            this.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font;
            this.ClientSize = new System.Drawing.Size(570, 291);
            this.ControlBox = false;
            this.Controls.Add(this.memoNotes);
            this.Controls.Add(this.xcbEquipment);
            this.Controls.Add(this.xcbJobs);
            this.Controls.Add(this.xcbCustomers);
            this.Controls.Add(this.xcbEmployees);
            this.Controls.Add(this.txtOpportunityType);
            this.Controls.Add(this.lblOpportunityType);
            this.Controls.Add(this.dateVisitDate);
            this.Controls.Add(this.lblVisitDate);
            this.Controls.Add(this.lblEmpID);
            this.Controls.Add(this.lblNotes);
            this.Controls.Add(this.dateFollowUpDate);
            this.Controls.Add(this.lblFollowUpDate);
            this.Controls.Add(this.lblCustomerID);
            this.Controls.Add(this.lblJobID);
            this.Controls.Add(this.lblEquipID);
            this.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen;
            this.Text = "Opportunity Details";
            this.Name = "CRUDOpportunity";
            this.Load += new System.EventHandler(this.CRUDOpportunity_Load);
            ((System.ComponentModel.ISupportInitialize)(this.bsOpportunity)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.txtOpportunityType.Properties)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.dateVisitDate.Properties.VistaTimeProperties)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.dateVisitDate.Properties)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.dateFollowUpDate.Properties.VistaTimeProperties)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.dateFollowUpDate.Properties)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.xcbEmployees.Properties)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.bsEmployees)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.bsCustomers)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.bsJobs)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.bsEquipment)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.memoNotes.Properties)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.xcbCustomers.Properties)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.xcbJobs.Properties)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.xcbEquipment.Properties)).EndInit();
            this.ResumeLayout(false);
            this.PerformLayout();

        }

        protected override void Dispose(bool disposing)
        {
            if (disposing && (components != null))
            {
                components.Dispose();
            }
            base.Dispose(disposing);
        }

    }
}

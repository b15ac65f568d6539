namespace NorlaVio.UserInterface
{
    partial class CRUDAuditLog
    {
        /// <summary>
        /// Required designer variable.
        /// </summary>
        private System.ComponentModel.IContainer components = null;

        private System.Windows.Forms.BindingSource bsAuditLog;
        private DevExpress.XtraEditors.SpinEdit spinID;
        private DevExpress.XtraEditors.DateEdit dateActivityDate;
        private DevExpress.XtraEditors.TextEdit txtActivityType;
        private DevExpress.XtraEditors.SpinEdit spinWSID;
        private DevExpress.XtraEditors.LabelControl lblID;
        private DevExpress.XtraEditors.LabelControl lblActivityDate;
        private DevExpress.XtraEditors.LabelControl lblActivityType;
        private DevExpress.XtraEditors.LabelControl lblEmpID;
        private DevExpress.XtraEditors.LabelControl lblWSID;
        private DevExpress.XtraEditors.LookUpEdit xcbEmployees;
        private System.Windows.Forms.BindingSource bsEmployees;
        private DevExpress.XtraEditors.LabelControl labelControl1;
        private DevExpress.XtraEditors.TimeEdit timeActivity;

        /// <summary>
        /// Clean up any resources being used.
        /// </summary>
        /// <param name="disposing">true if managed resources should be disposed; otherwise, false.</param>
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
            this.bsAuditLog = new System.Windows.Forms.BindingSource();
            this.barManager1 = new DevExpress.XtraBars.BarManager();
            this.spinID = new DevExpress.XtraEditors.SpinEdit();
            this.dateActivityDate = new DevExpress.XtraEditors.DateEdit();
            this.txtActivityType = new DevExpress.XtraEditors.TextEdit();
            this.spinWSID = new DevExpress.XtraEditors.SpinEdit();
            this.lblID = new DevExpress.XtraEditors.LabelControl();
            this.lblActivityDate = new DevExpress.XtraEditors.LabelControl();
            this.lblActivityType = new DevExpress.XtraEditors.LabelControl();
            this.lblEmpID = new DevExpress.XtraEditors.LabelControl();
            this.lblWSID = new DevExpress.XtraEditors.LabelControl();
            this.xcbEmployees = new DevExpress.XtraEditors.LookUpEdit();
            this.bsEmployees = new System.Windows.Forms.BindingSource();
            this.labelControl1 = new DevExpress.XtraEditors.LabelControl();
            this.timeActivity = new DevExpress.XtraEditors.TimeEdit();
            ((System.ComponentModel.ISupportInitialize)(this.bsAuditLog)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.spinID.Properties)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.dateActivityDate.Properties.VistaTimeProperties)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.dateActivityDate.Properties)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.txtActivityType.Properties)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.spinWSID.Properties)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.xcbEmployees.Properties)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.bsEmployees)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.timeActivity.Properties)).BeginInit();
            this.SuspendLayout();
            // 
            // bsAuditLog
            // 
            this.bsAuditLog.DataSource = typeof(NorlaVio.BusinessEntities.AuditLog);
            // 
            // spinID
            // 
            this.spinID.EditValue = new decimal(new int[] {
            1,
            0,
            0,
            0});
            this.spinID.Location = new System.Drawing.Point(110, 44);
            this.spinID.MenuManager = this.barManager1;
            this.spinID.Name = "spinID";
            this.spinID.Properties.Buttons.AddRange(new DevExpress.XtraEditors.Controls.EditorButton[] {
            new DevExpress.XtraEditors.Controls.EditorButton()});
            this.spinID.Properties.IsFloatValue = false;
            this.spinID.Properties.Mask.EditMask = "N00";
            this.spinID.Properties.ReadOnly = true;
            this.spinID.Size = new System.Drawing.Size(93, 20);
            this.spinID.TabIndex = 0;
            // 
            // dateActivityDate
            // 
            this.dateActivityDate.EditValue = null;
            this.dateActivityDate.Location = new System.Drawing.Point(450, 43);
            this.dateActivityDate.MenuManager = this.barManager1;
            this.dateActivityDate.Name = "dateActivityDate";
            this.dateActivityDate.Properties.Buttons.AddRange(new DevExpress.XtraEditors.Controls.EditorButton[] {
            new DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)});
            this.dateActivityDate.Properties.ReadOnly = true;
            this.dateActivityDate.Properties.VistaTimeProperties.Buttons.AddRange(new DevExpress.XtraEditors.Controls.EditorButton[] {
            new DevExpress.XtraEditors.Controls.EditorButton(),
            new DevExpress.XtraEditors.Controls.EditorButton()});
            this.dateActivityDate.Size = new System.Drawing.Size(100, 20);
            this.dateActivityDate.TabIndex = 1;
            // 
            // txtActivityType
            // 
            this.txtActivityType.EditValue = "";
            this.txtActivityType.Location = new System.Drawing.Point(110, 95);
            this.txtActivityType.MenuManager = this.barManager1;
            this.txtActivityType.Name = "txtActivityType";
            this.txtActivityType.Properties.ReadOnly = true;
            this.txtActivityType.Size = new System.Drawing.Size(660, 20);
            this.txtActivityType.TabIndex = 2;
            // 
            // spinWSID
            // 
            this.spinWSID.EditValue = new decimal(new int[] {
            1,
            0,
            0,
            0});
            this.spinWSID.Location = new System.Drawing.Point(670, 45);
            this.spinWSID.MenuManager = this.barManager1;
            this.spinWSID.Name = "spinWSID";
            this.spinWSID.Properties.Buttons.AddRange(new DevExpress.XtraEditors.Controls.EditorButton[] {
            new DevExpress.XtraEditors.Controls.EditorButton()});
            this.spinWSID.Properties.IsFloatValue = false;
            this.spinWSID.Properties.Mask.EditMask = "N00";
            this.spinWSID.Properties.ReadOnly = true;
            this.spinWSID.Size = new System.Drawing.Size(100, 20);
            this.spinWSID.TabIndex = 4;
            // 
            // lblID
            // 
            this.lblID.Location = new System.Drawing.Point(87, 48);
            this.lblID.Name = "lblID";
            this.lblID.Size = new System.Drawing.Size(18, 13);
            this.lblID.TabIndex = 1;
            this.lblID.Text = "ID: ";
            // 
            // lblActivityDate
            // 
            this.lblActivityDate.Location = new System.Drawing.Point(377, 49);
            this.lblActivityDate.Name = "lblActivityDate";
            this.lblActivityDate.Size = new System.Drawing.Size(69, 13);
            this.lblActivityDate.TabIndex = 2;
            this.lblActivityDate.Text = "Activity Date: ";
            // 
            // lblActivityType
            // 
            this.lblActivityType.Location = new System.Drawing.Point(66, 98);
            this.lblActivityType.Name = "lblActivityType";
            this.lblActivityType.Size = new System.Drawing.Size(39, 13);
            this.lblActivityType.TabIndex = 3;
            this.lblActivityType.Text = "Details: ";
            // 
            // lblEmpID
            // 
            this.lblEmpID.Location = new System.Drawing.Point(50, 74);
            this.lblEmpID.Name = "lblEmpID";
            this.lblEmpID.Size = new System.Drawing.Size(53, 13);
            this.lblEmpID.TabIndex = 4;
            this.lblEmpID.Text = "Employee: ";
            // 
            // lblWSID
            // 
            this.lblWSID.Location = new System.Drawing.Point(619, 48);
            this.lblWSID.Name = "lblWSID";
            this.lblWSID.Size = new System.Drawing.Size(47, 13);
            this.lblWSID.TabIndex = 5;
            this.lblWSID.Text = "Terminal: ";
            // 
            // xcbEmployees
            // 
            this.xcbEmployees.Location = new System.Drawing.Point(110, 68);
            this.xcbEmployees.MenuManager = this.barManager1;
            this.xcbEmployees.Name = "xcbEmployees";
            this.xcbEmployees.Properties.Buttons.AddRange(new DevExpress.XtraEditors.Controls.EditorButton[] {
            new DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)});
            this.xcbEmployees.Properties.Columns.AddRange(new DevExpress.XtraEditors.Controls.LookUpColumnInfo[] {
            new DevExpress.XtraEditors.Controls.LookUpColumnInfo("ID", "ID", 34, DevExpress.Utils.FormatType.Numeric, "", false, DevExpress.Utils.HorzAlignment.Far),
            new DevExpress.XtraEditors.Controls.LookUpColumnInfo("AKA", "AKA", 200, DevExpress.Utils.FormatType.None, "", true, DevExpress.Utils.HorzAlignment.Near)});
            this.xcbEmployees.Properties.DataSource = this.bsEmployees;
            this.xcbEmployees.Properties.DisplayMember = "AKA";
            this.xcbEmployees.Properties.NullText = "";
            this.xcbEmployees.Properties.ReadOnly = true;
            this.xcbEmployees.Properties.ValueMember = "ID";
            this.xcbEmployees.Size = new System.Drawing.Size(190, 20);
            this.xcbEmployees.TabIndex = 10;
            // 
            // bsEmployees
            // 
            this.bsEmployees.DataSource = typeof(NorlaVio.BusinessEntities.Employee);
            // 
            // labelControl1
            // 
            this.labelControl1.Location = new System.Drawing.Point(377, 75);
            this.labelControl1.Name = "labelControl1";
            this.labelControl1.Size = new System.Drawing.Size(68, 13);
            this.labelControl1.TabIndex = 2;
            this.labelControl1.Text = "Activity Time: ";
            // 
            // timeActivity
            // 
            this.timeActivity.EditValue = null;
            this.timeActivity.Location = new System.Drawing.Point(450, 71);
            this.timeActivity.Name = "timeActivity";
            this.timeActivity.Properties.Buttons.AddRange(new DevExpress.XtraEditors.Controls.EditorButton[] {
            new DevExpress.XtraEditors.Controls.EditorButton()});
            this.timeActivity.Properties.DisplayFormat.FormatString = "t";
            this.timeActivity.Properties.DisplayFormat.FormatType = DevExpress.Utils.FormatType.DateTime;
            this.timeActivity.Properties.EditFormat.FormatString = "t";
            this.timeActivity.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.DateTime;
            this.timeActivity.Properties.EditValueChangedFiringMode = DevExpress.XtraEditors.Controls.EditValueChangedFiringMode.Default;
            this.timeActivity.Properties.Mask.EditMask = "t";
            this.timeActivity.Properties.ReadOnly = true;
            this.timeActivity.Size = new System.Drawing.Size(100, 20);
            this.timeActivity.TabIndex = 1;
            // 
            // CRUDAuditLog
            // 
            this.AutoScaleDimensions = new System.Drawing.SizeF(6F, 13F);
            this.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font;
            this.ClientSize = new System.Drawing.Size(800, 125);
            this.ControlBox = false;
            this.Controls.Add(this.xcbEmployees);
            this.Controls.Add(this.spinID);
            this.Controls.Add(this.lblID);
            this.Controls.Add(this.dateActivityDate);
            this.Controls.Add(this.labelControl1);
            this.Controls.Add(this.lblActivityDate);
            this.Controls.Add(this.txtActivityType);
            this.Controls.Add(this.lblActivityType);
            this.Controls.Add(this.lblEmpID);
            this.Controls.Add(this.spinWSID);
            this.Controls.Add(this.lblWSID);
            this.Controls.Add(this.timeActivity);
            this.Name = "CRUDAuditLog";
            this.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen;
            this.Text = "Audit Log Entry Details";
            this.Load += new System.EventHandler(this.CRUDAuditLog_Load);
            ((System.ComponentModel.ISupportInitialize)(this.bsAuditLog)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.spinID.Properties)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.dateActivityDate.Properties.VistaTimeProperties)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.dateActivityDate.Properties)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.txtActivityType.Properties)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.spinWSID.Properties)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.xcbEmployees.Properties)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.bsEmployees)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.timeActivity.Properties)).EndInit();
            this.ResumeLayout(false);
            this.PerformLayout();

        }

        #endregion
    }
}

namespace NorlaVio.UserInterface
{
    partial class CRUDPart
    {
        /// <summary>
        /// Required designer variable.
        /// </summary>
        private System.ComponentModel.IContainer components = null;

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
            this.components = new System.ComponentModel.Container();
            this.bsPart = new System.Windows.Forms.BindingSource(this.components);
            this.dateDateOrdered = new DevExpress.XtraEditors.DateEdit();
            this.spinQty = new DevExpress.XtraEditors.SpinEdit();
            this.lblPartParent = new DevExpress.XtraEditors.LabelControl();
            this.lblSerialNum = new DevExpress.XtraEditors.LabelControl();
            this.lblJobID = new DevExpress.XtraEditors.LabelControl();
            this.lblTaskID = new DevExpress.XtraEditors.LabelControl();
            this.lblOrderNum = new DevExpress.XtraEditors.LabelControl();
            this.lblDateOrdered = new DevExpress.XtraEditors.LabelControl();
            this.lblQty = new DevExpress.XtraEditors.LabelControl();
            this.lblVehicleID = new DevExpress.XtraEditors.LabelControl();
            this.panelCourierIn = new DevExpress.XtraEditors.PanelControl();
            this.lblCourierIn = new DevExpress.XtraEditors.LabelControl();
            this.txtInConsignmentNote = new DevExpress.XtraEditors.TextEdit();
            this.lblInConsignmentNote = new DevExpress.XtraEditors.LabelControl();
            this.xcbCourierIn = new DevExpress.XtraEditors.LookUpEdit();
            this.bsCouriers = new System.Windows.Forms.BindingSource(this.components);
            this.panelControl1 = new DevExpress.XtraEditors.PanelControl();
            this.dteDateOut = new DevExpress.XtraEditors.DateEdit();
            this.labelControl1 = new DevExpress.XtraEditors.LabelControl();
            this.lblCourierOut = new DevExpress.XtraEditors.LabelControl();
            this.txtOutConsignmentNote = new DevExpress.XtraEditors.TextEdit();
            this.lblOutConsignmentNote = new DevExpress.XtraEditors.LabelControl();
            this.xcbCourierOut = new DevExpress.XtraEditors.LookUpEdit();
            this.xcbJobs = new DevExpress.XtraEditors.LookUpEdit();
            this.bsJobs = new System.Windows.Forms.BindingSource(this.components);
            this.panelControl2 = new DevExpress.XtraEditors.PanelControl();
            this.spinGLCostCode = new DevExpress.XtraEditors.SpinEdit();
            this.lblGLCostCode = new DevExpress.XtraEditors.LabelControl();
            this.spinBuyPrice = new DevExpress.XtraEditors.SpinEdit();
            this.lblBuyPrice = new DevExpress.XtraEditors.LabelControl();
            this.spinGLSaleCode = new DevExpress.XtraEditors.SpinEdit();
            this.lblGLSaleCode = new DevExpress.XtraEditors.LabelControl();
            this.xcbParents = new DevExpress.XtraEditors.LookUpEdit();
            this.bsParts = new System.Windows.Forms.BindingSource(this.components);
            this.bsOrders = new System.Windows.Forms.BindingSource(this.components);
            this.xcbOrders = new DevExpress.XtraEditors.LookUpEdit();
            this.xcbTask = new DevExpress.XtraEditors.LookUpEdit();
            this.xcbVehicle = new DevExpress.XtraEditors.LookUpEdit();
            this.bsVehicles = new System.Windows.Forms.BindingSource(this.components);
            this.lblDescrip = new DevExpress.XtraEditors.LabelControl();
            this.xcbStockItem = new DevExpress.XtraEditors.LookUpEdit();
            this.bsStockItems = new System.Windows.Forms.BindingSource(this.components);
            this.xcbSerialNum = new DevExpress.XtraEditors.LookUpEdit();
            this.bsStockSerials = new System.Windows.Forms.BindingSource(this.components);
            this.btnStockItem = new DevExpress.XtraEditors.SimpleButton();
            this.xcbStockCode = new DevExpress.XtraEditors.LookUpEdit();
            this.labelControl2 = new DevExpress.XtraEditors.LabelControl();
            ((System.ComponentModel.ISupportInitialize)(this.bsPart)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.dateDateOrdered.Properties.VistaTimeProperties)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.dateDateOrdered.Properties)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.spinQty.Properties)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.panelCourierIn)).BeginInit();
            this.panelCourierIn.SuspendLayout();
            ((System.ComponentModel.ISupportInitialize)(this.txtInConsignmentNote.Properties)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.xcbCourierIn.Properties)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.bsCouriers)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.panelControl1)).BeginInit();
            this.panelControl1.SuspendLayout();
            ((System.ComponentModel.ISupportInitialize)(this.dteDateOut.Properties.VistaTimeProperties)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.dteDateOut.Properties)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.txtOutConsignmentNote.Properties)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.xcbCourierOut.Properties)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.xcbJobs.Properties)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.bsJobs)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.panelControl2)).BeginInit();
            this.panelControl2.SuspendLayout();
            ((System.ComponentModel.ISupportInitialize)(this.spinGLCostCode.Properties)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.spinBuyPrice.Properties)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.spinGLSaleCode.Properties)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.xcbParents.Properties)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.bsParts)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.bsOrders)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.xcbOrders.Properties)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.xcbTask.Properties)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.xcbVehicle.Properties)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.bsVehicles)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.xcbStockItem.Properties)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.bsStockItems)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.xcbSerialNum.Properties)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.bsStockSerials)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.xcbStockCode.Properties)).BeginInit();
            this.SuspendLayout();
            // 
            // bsPart
            // 
            this.bsPart.DataSource = typeof(NorlaVio.BusinessEntities.Part);
            // 
            // dateDateOrdered
            // 
            this.dateDateOrdered.EditValue = null;
            this.dateDateOrdered.Location = new System.Drawing.Point(265, 150);
            this.dateDateOrdered.MenuManager = this.barManager;
            this.dateDateOrdered.Name = "dateDateOrdered";
            this.dateDateOrdered.Properties.Buttons.AddRange(new DevExpress.XtraEditors.Controls.EditorButton[] {
            new DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)});
            this.dateDateOrdered.Properties.ReadOnly = true;
            this.dateDateOrdered.Properties.VistaTimeProperties.Buttons.AddRange(new DevExpress.XtraEditors.Controls.EditorButton[] {
            new DevExpress.XtraEditors.Controls.EditorButton(),
            new DevExpress.XtraEditors.Controls.EditorButton()});
            this.dateDateOrdered.Size = new System.Drawing.Size(129, 20);
            this.dateDateOrdered.TabIndex = 9;
            // 
            // spinQty
            // 
            this.spinQty.EditValue = new decimal(new int[] {
            1,
            0,
            0,
            0});
            this.spinQty.Location = new System.Drawing.Point(452, 72);
            this.spinQty.MenuManager = this.barManager;
            this.spinQty.Name = "spinQty";
            this.spinQty.Properties.Buttons.AddRange(new DevExpress.XtraEditors.Controls.EditorButton[] {
            new DevExpress.XtraEditors.Controls.EditorButton()});
            this.spinQty.Properties.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric;
            this.spinQty.Properties.Mask.EditMask = "N00";
            this.spinQty.Properties.ReadOnly = true;
            this.spinQty.Size = new System.Drawing.Size(56, 20);
            this.spinQty.TabIndex = 4;
            // 
            // lblPartParent
            // 
            this.lblPartParent.Location = new System.Drawing.Point(406, 50);
            this.lblPartParent.Name = "lblPartParent";
            this.lblPartParent.Size = new System.Drawing.Size(39, 13);
            this.lblPartParent.TabIndex = 3;
            this.lblPartParent.Text = "Parent: ";
            // 
            // lblSerialNum
            // 
            this.lblSerialNum.Location = new System.Drawing.Point(42, 102);
            this.lblSerialNum.Name = "lblSerialNum";
            this.lblSerialNum.Size = new System.Drawing.Size(33, 13);
            this.lblSerialNum.TabIndex = 4;
            this.lblSerialNum.Text = "Serial: ";
            // 
            // lblJobID
            // 
            this.lblJobID.Location = new System.Drawing.Point(50, 128);
            this.lblJobID.Name = "lblJobID";
            this.lblJobID.Size = new System.Drawing.Size(24, 13);
            this.lblJobID.TabIndex = 6;
            this.lblJobID.Text = "Job: ";
            // 
            // lblTaskID
            // 
            this.lblTaskID.Location = new System.Drawing.Point(416, 102);
            this.lblTaskID.Name = "lblTaskID";
            this.lblTaskID.Size = new System.Drawing.Size(29, 13);
            this.lblTaskID.TabIndex = 7;
            this.lblTaskID.Text = "Task: ";
            this.lblTaskID.Visible = false;
            // 
            // lblOrderNum
            // 
            this.lblOrderNum.Location = new System.Drawing.Point(15, 154);
            this.lblOrderNum.Name = "lblOrderNum";
            this.lblOrderNum.Size = new System.Drawing.Size(59, 13);
            this.lblOrderNum.TabIndex = 13;
            this.lblOrderNum.Text = "Order Num: ";
            // 
            // lblDateOrdered
            // 
            this.lblDateOrdered.Location = new System.Drawing.Point(189, 154);
            this.lblDateOrdered.Name = "lblDateOrdered";
            this.lblDateOrdered.Size = new System.Drawing.Size(73, 13);
            this.lblDateOrdered.TabIndex = 14;
            this.lblDateOrdered.Text = "Date Ordered: ";
            // 
            // lblQty
            // 
            this.lblQty.Location = new System.Drawing.Point(421, 76);
            this.lblQty.Name = "lblQty";
            this.lblQty.Size = new System.Drawing.Size(25, 13);
            this.lblQty.TabIndex = 21;
            this.lblQty.Text = "Qty: ";
            // 
            // lblVehicleID
            // 
            this.lblVehicleID.Location = new System.Drawing.Point(222, 128);
            this.lblVehicleID.Name = "lblVehicleID";
            this.lblVehicleID.Size = new System.Drawing.Size(37, 13);
            this.lblVehicleID.TabIndex = 24;
            this.lblVehicleID.Text = "Vehicle:";
            // 
            // panelCourierIn
            // 
            this.panelCourierIn.Appearance.BackColor = System.Drawing.Color.PaleTurquoise;
            this.panelCourierIn.Appearance.BackColor2 = System.Drawing.Color.PaleTurquoise;
            this.panelCourierIn.Appearance.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.Vertical;
            this.panelCourierIn.Appearance.Options.UseBackColor = true;
            this.panelCourierIn.Controls.Add(this.lblCourierIn);
            this.panelCourierIn.Controls.Add(this.txtInConsignmentNote);
            this.panelCourierIn.Controls.Add(this.lblInConsignmentNote);
            this.panelCourierIn.Controls.Add(this.xcbCourierIn);
            this.panelCourierIn.Location = new System.Drawing.Point(8, 264);
            this.panelCourierIn.LookAndFeel.Style = DevExpress.LookAndFeel.LookAndFeelStyle.Style3D;
            this.panelCourierIn.LookAndFeel.UseDefaultLookAndFeel = false;
            this.panelCourierIn.Name = "panelCourierIn";
            this.panelCourierIn.Size = new System.Drawing.Size(263, 67);
            this.panelCourierIn.TabIndex = 12;
            // 
            // lblCourierIn
            // 
            this.lblCourierIn.Location = new System.Drawing.Point(65, 13);
            this.lblCourierIn.Name = "lblCourierIn";
            this.lblCourierIn.Size = new System.Drawing.Size(55, 13);
            this.lblCourierIn.TabIndex = 22;
            this.lblCourierIn.Text = "In Courier: ";
            // 
            // txtInConsignmentNote
            // 
            this.txtInConsignmentNote.EditValue = "";
            this.txtInConsignmentNote.Location = new System.Drawing.Point(127, 36);
            this.txtInConsignmentNote.MenuManager = this.barManager;
            this.txtInConsignmentNote.Name = "txtInConsignmentNote";
            this.txtInConsignmentNote.Properties.ReadOnly = true;
            this.txtInConsignmentNote.Size = new System.Drawing.Size(118, 20);
            this.txtInConsignmentNote.TabIndex = 2;
            // 
            // lblInConsignmentNote
            // 
            this.lblInConsignmentNote.Location = new System.Drawing.Point(16, 39);
            this.lblInConsignmentNote.Name = "lblInConsignmentNote";
            this.lblInConsignmentNote.Size = new System.Drawing.Size(108, 13);
            this.lblInConsignmentNote.TabIndex = 23;
            this.lblInConsignmentNote.Text = "In Consignment Note: ";
            // 
            // xcbCourierIn
            // 
            this.xcbCourierIn.EditValue = new decimal(new int[] {
            1,
            0,
            0,
            0});
            this.xcbCourierIn.Location = new System.Drawing.Point(126, 10);
            this.xcbCourierIn.MenuManager = this.barManager;
            this.xcbCourierIn.Name = "xcbCourierIn";
            this.xcbCourierIn.Properties.Buttons.AddRange(new DevExpress.XtraEditors.Controls.EditorButton[] {
            new DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)});
            this.xcbCourierIn.Properties.Columns.AddRange(new DevExpress.XtraEditors.Controls.LookUpColumnInfo[] {
            new DevExpress.XtraEditors.Controls.LookUpColumnInfo("ID", "ID", 34, DevExpress.Utils.FormatType.Numeric, "", false, DevExpress.Utils.HorzAlignment.Far),
            new DevExpress.XtraEditors.Controls.LookUpColumnInfo("CourierName", "Courier Name", 100, DevExpress.Utils.FormatType.None, "", true, DevExpress.Utils.HorzAlignment.Near)});
            this.xcbCourierIn.Properties.DataSource = this.bsCouriers;
            this.xcbCourierIn.Properties.DisplayMember = "CourierName";
            this.xcbCourierIn.Properties.DropDownRows = 20;
            this.xcbCourierIn.Properties.NullText = "";
            this.xcbCourierIn.Properties.PopupWidth = 150;
            this.xcbCourierIn.Properties.ReadOnly = true;
            this.xcbCourierIn.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.Standard;
            this.xcbCourierIn.Properties.ValueMember = "ID";
            this.xcbCourierIn.Size = new System.Drawing.Size(124, 20);
            this.xcbCourierIn.TabIndex = 1;
            // 
            // bsCouriers
            // 
            this.bsCouriers.DataSource = typeof(NorlaVio.BusinessEntities.Courier);
            // 
            // panelControl1
            // 
            this.panelControl1.Appearance.BackColor = System.Drawing.Color.PaleTurquoise;
            this.panelControl1.Appearance.BackColor2 = System.Drawing.Color.PaleTurquoise;
            this.panelControl1.Appearance.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.Vertical;
            this.panelControl1.Appearance.Options.UseBackColor = true;
            this.panelControl1.Controls.Add(this.dteDateOut);
            this.panelControl1.Controls.Add(this.labelControl1);
            this.panelControl1.Controls.Add(this.lblCourierOut);
            this.panelControl1.Controls.Add(this.txtOutConsignmentNote);
            this.panelControl1.Controls.Add(this.lblOutConsignmentNote);
            this.panelControl1.Controls.Add(this.xcbCourierOut);
            this.panelControl1.Location = new System.Drawing.Point(281, 264);
            this.panelControl1.LookAndFeel.Style = DevExpress.LookAndFeel.LookAndFeelStyle.Style3D;
            this.panelControl1.LookAndFeel.UseDefaultLookAndFeel = false;
            this.panelControl1.Name = "panelControl1";
            this.panelControl1.Size = new System.Drawing.Size(263, 93);
            this.panelControl1.TabIndex = 13;
            // 
            // dteDateOut
            // 
            this.dteDateOut.EditValue = null;
            this.dteDateOut.Location = new System.Drawing.Point(132, 62);
            this.dteDateOut.MenuManager = this.barManager;
            this.dteDateOut.Name = "dteDateOut";
            this.dteDateOut.Properties.Buttons.AddRange(new DevExpress.XtraEditors.Controls.EditorButton[] {
            new DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)});
            this.dteDateOut.Properties.ReadOnly = true;
            this.dteDateOut.Properties.VistaTimeProperties.Buttons.AddRange(new DevExpress.XtraEditors.Controls.EditorButton[] {
            new DevExpress.XtraEditors.Controls.EditorButton(),
            new DevExpress.XtraEditors.Controls.EditorButton()});
            this.dteDateOut.Size = new System.Drawing.Size(119, 20);
            this.dteDateOut.TabIndex = 29;
            // 
            // labelControl1
            // 
            this.labelControl1.Location = new System.Drawing.Point(75, 65);
            this.labelControl1.Name = "labelControl1";
            this.labelControl1.Size = new System.Drawing.Size(51, 13);
            this.labelControl1.TabIndex = 30;
            this.labelControl1.Text = "Date Out: ";
            // 
            // lblCourierOut
            // 
            this.lblCourierOut.Location = new System.Drawing.Point(63, 13);
            this.lblCourierOut.Name = "lblCourierOut";
            this.lblCourierOut.Size = new System.Drawing.Size(63, 13);
            this.lblCourierOut.TabIndex = 25;
            this.lblCourierOut.Text = "Out Courier: ";
            // 
            // txtOutConsignmentNote
            // 
            this.txtOutConsignmentNote.EditValue = "";
            this.txtOutConsignmentNote.Location = new System.Drawing.Point(133, 36);
            this.txtOutConsignmentNote.MenuManager = this.barManager;
            this.txtOutConsignmentNote.Name = "txtOutConsignmentNote";
            this.txtOutConsignmentNote.Properties.ReadOnly = true;
            this.txtOutConsignmentNote.Size = new System.Drawing.Size(118, 20);
            this.txtOutConsignmentNote.TabIndex = 2;
            // 
            // lblOutConsignmentNote
            // 
            this.lblOutConsignmentNote.Location = new System.Drawing.Point(10, 39);
            this.lblOutConsignmentNote.Name = "lblOutConsignmentNote";
            this.lblOutConsignmentNote.Size = new System.Drawing.Size(116, 13);
            this.lblOutConsignmentNote.TabIndex = 26;
            this.lblOutConsignmentNote.Text = "Out Consignment Note: ";
            // 
            // xcbCourierOut
            // 
            this.xcbCourierOut.EditValue = new decimal(new int[] {
            1,
            0,
            0,
            0});
            this.xcbCourierOut.Location = new System.Drawing.Point(132, 10);
            this.xcbCourierOut.MenuManager = this.barManager;
            this.xcbCourierOut.Name = "xcbCourierOut";
            this.xcbCourierOut.Properties.Buttons.AddRange(new DevExpress.XtraEditors.Controls.EditorButton[] {
            new DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)});
            this.xcbCourierOut.Properties.Columns.AddRange(new DevExpress.XtraEditors.Controls.LookUpColumnInfo[] {
            new DevExpress.XtraEditors.Controls.LookUpColumnInfo("ID", "ID", 34, DevExpress.Utils.FormatType.Numeric, "", false, DevExpress.Utils.HorzAlignment.Far),
            new DevExpress.XtraEditors.Controls.LookUpColumnInfo("CourierName", "Courier Name", 100, DevExpress.Utils.FormatType.None, "", true, DevExpress.Utils.HorzAlignment.Near)});
            this.xcbCourierOut.Properties.DataSource = this.bsCouriers;
            this.xcbCourierOut.Properties.DisplayMember = "CourierName";
            this.xcbCourierOut.Properties.DropDownRows = 20;
            this.xcbCourierOut.Properties.NullText = "";
            this.xcbCourierOut.Properties.PopupWidth = 150;
            this.xcbCourierOut.Properties.ReadOnly = true;
            this.xcbCourierOut.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.Standard;
            this.xcbCourierOut.Properties.ValueMember = "ID";
            this.xcbCourierOut.Size = new System.Drawing.Size(119, 20);
            this.xcbCourierOut.TabIndex = 1;
            // 
            // xcbJobs
            // 
            this.xcbJobs.EditValue = new decimal(new int[] {
            1,
            0,
            0,
            0});
            this.xcbJobs.Location = new System.Drawing.Point(79, 124);
            this.xcbJobs.MenuManager = this.barManager;
            this.xcbJobs.Name = "xcbJobs";
            this.xcbJobs.Properties.Buttons.AddRange(new DevExpress.XtraEditors.Controls.EditorButton[] {
            new DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)});
            this.xcbJobs.Properties.Columns.AddRange(new DevExpress.XtraEditors.Controls.LookUpColumnInfo[] {
            new DevExpress.XtraEditors.Controls.LookUpColumnInfo("ID", "ID", 20, DevExpress.Utils.FormatType.None, "", false, DevExpress.Utils.HorzAlignment.Default),
            new DevExpress.XtraEditors.Controls.LookUpColumnInfo("JobNum", 100, "Job"),
            new DevExpress.XtraEditors.Controls.LookUpColumnInfo("Descrip", 200, "Description")});
            this.xcbJobs.Properties.DataSource = this.bsJobs;
            this.xcbJobs.Properties.DisplayMember = "JobNum";
            this.xcbJobs.Properties.NullText = "";
            this.xcbJobs.Properties.PopupWidth = 300;
            this.xcbJobs.Properties.ReadOnly = true;
            this.xcbJobs.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.Standard;
            this.xcbJobs.Properties.ValueMember = "ID";
            this.xcbJobs.Size = new System.Drawing.Size(100, 20);
            this.xcbJobs.TabIndex = 5;
            // 
            // bsJobs
            // 
            this.bsJobs.DataSource = typeof(NorlaVio.BusinessEntities.Job);
            // 
            // panelControl2
            // 
            this.panelControl2.Appearance.BackColor = System.Drawing.Color.White;
            this.panelControl2.Appearance.BackColor2 = System.Drawing.Color.Gainsboro;
            this.panelControl2.Appearance.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.Vertical;
            this.panelControl2.Appearance.Options.UseBackColor = true;
            this.panelControl2.Controls.Add(this.spinGLCostCode);
            this.panelControl2.Controls.Add(this.lblGLCostCode);
            this.panelControl2.Controls.Add(this.spinBuyPrice);
            this.panelControl2.Controls.Add(this.lblBuyPrice);
            this.panelControl2.Controls.Add(this.spinGLSaleCode);
            this.panelControl2.Controls.Add(this.lblGLSaleCode);
            this.panelControl2.Location = new System.Drawing.Point(8, 180);
            this.panelControl2.LookAndFeel.Style = DevExpress.LookAndFeel.LookAndFeelStyle.Style3D;
            this.panelControl2.LookAndFeel.UseDefaultLookAndFeel = false;
            this.panelControl2.Name = "panelControl2";
            this.panelControl2.Size = new System.Drawing.Size(536, 76);
            this.panelControl2.TabIndex = 11;
            // 
            // spinGLCostCode
            // 
            this.spinGLCostCode.EditValue = new decimal(new int[] {
            1,
            0,
            0,
            0});
            this.spinGLCostCode.Location = new System.Drawing.Point(382, 16);
            this.spinGLCostCode.MenuManager = this.barManager;
            this.spinGLCostCode.Name = "spinGLCostCode";
            this.spinGLCostCode.Properties.Buttons.AddRange(new DevExpress.XtraEditors.Controls.EditorButton[] {
            new DevExpress.XtraEditors.Controls.EditorButton()});
            this.spinGLCostCode.Properties.IsFloatValue = false;
            this.spinGLCostCode.Properties.Mask.EditMask = "N00";
            this.spinGLCostCode.Properties.ReadOnly = true;
            this.spinGLCostCode.Size = new System.Drawing.Size(137, 20);
            this.spinGLCostCode.TabIndex = 1;
            // 
            // lblGLCostCode
            // 
            this.lblGLCostCode.Location = new System.Drawing.Point(304, 19);
            this.lblGLCostCode.Name = "lblGLCostCode";
            this.lblGLCostCode.Size = new System.Drawing.Size(72, 13);
            this.lblGLCostCode.TabIndex = 14;
            this.lblGLCostCode.Text = "GL Cost Code: ";
            // 
            // spinBuyPrice
            // 
            this.spinBuyPrice.EditValue = new decimal(new int[] {
            1,
            0,
            0,
            0});
            this.spinBuyPrice.Location = new System.Drawing.Point(113, 16);
            this.spinBuyPrice.MenuManager = this.barManager;
            this.spinBuyPrice.Name = "spinBuyPrice";
            this.spinBuyPrice.Properties.Buttons.AddRange(new DevExpress.XtraEditors.Controls.EditorButton[] {
            new DevExpress.XtraEditors.Controls.EditorButton()});
            this.spinBuyPrice.Properties.DisplayFormat.FormatString = "{0:c}";
            this.spinBuyPrice.Properties.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Custom;
            this.spinBuyPrice.Properties.Mask.EditMask = "N00";
            this.spinBuyPrice.Properties.ReadOnly = true;
            this.spinBuyPrice.Size = new System.Drawing.Size(118, 20);
            this.spinBuyPrice.TabIndex = 0;
            // 
            // lblBuyPrice
            // 
            this.lblBuyPrice.Location = new System.Drawing.Point(56, 19);
            this.lblBuyPrice.Name = "lblBuyPrice";
            this.lblBuyPrice.Size = new System.Drawing.Size(51, 13);
            this.lblBuyPrice.TabIndex = 16;
            this.lblBuyPrice.Text = "Buy Price: ";
            // 
            // spinGLSaleCode
            // 
            this.spinGLSaleCode.EditValue = new decimal(new int[] {
            1,
            0,
            0,
            0});
            this.spinGLSaleCode.Location = new System.Drawing.Point(382, 42);
            this.spinGLSaleCode.MenuManager = this.barManager;
            this.spinGLSaleCode.Name = "spinGLSaleCode";
            this.spinGLSaleCode.Properties.Buttons.AddRange(new DevExpress.XtraEditors.Controls.EditorButton[] {
            new DevExpress.XtraEditors.Controls.EditorButton()});
            this.spinGLSaleCode.Properties.IsFloatValue = false;
            this.spinGLSaleCode.Properties.Mask.EditMask = "N00";
            this.spinGLSaleCode.Properties.ReadOnly = true;
            this.spinGLSaleCode.Size = new System.Drawing.Size(137, 20);
            this.spinGLSaleCode.TabIndex = 3;
            // 
            // lblGLSaleCode
            // 
            this.lblGLSaleCode.Location = new System.Drawing.Point(306, 45);
            this.lblGLSaleCode.Name = "lblGLSaleCode";
            this.lblGLSaleCode.Size = new System.Drawing.Size(70, 13);
            this.lblGLSaleCode.TabIndex = 18;
            this.lblGLSaleCode.Text = "GL Sale Code: ";
            // 
            // xcbParents
            // 
            this.xcbParents.EditValue = new decimal(new int[] {
            1,
            0,
            0,
            0});
            this.xcbParents.Location = new System.Drawing.Point(451, 46);
            this.xcbParents.MenuManager = this.barManager;
            this.xcbParents.Name = "xcbParents";
            this.xcbParents.Properties.Buttons.AddRange(new DevExpress.XtraEditors.Controls.EditorButton[] {
            new DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)});
            this.xcbParents.Properties.Columns.AddRange(new DevExpress.XtraEditors.Controls.LookUpColumnInfo[] {
            new DevExpress.XtraEditors.Controls.LookUpColumnInfo("ID", "ID", 34, DevExpress.Utils.FormatType.Numeric, "", false, DevExpress.Utils.HorzAlignment.Far),
            new DevExpress.XtraEditors.Controls.LookUpColumnInfo("PartCode", "Part Code", 100, DevExpress.Utils.FormatType.None, "", true, DevExpress.Utils.HorzAlignment.Near),
            new DevExpress.XtraEditors.Controls.LookUpColumnInfo("Descrip", "Descrip", 200, DevExpress.Utils.FormatType.None, "", true, DevExpress.Utils.HorzAlignment.Near),
            new DevExpress.XtraEditors.Controls.LookUpColumnInfo("SerialNum", "Serial Num", 100, DevExpress.Utils.FormatType.None, "", true, DevExpress.Utils.HorzAlignment.Near)});
            this.xcbParents.Properties.DataSource = this.bsParts;
            this.xcbParents.Properties.DisplayMember = "PartCode";
            this.xcbParents.Properties.NullText = "";
            this.xcbParents.Properties.PopupWidth = 400;
            this.xcbParents.Properties.ReadOnly = true;
            this.xcbParents.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.Standard;
            this.xcbParents.Properties.ValueMember = "ID";
            this.xcbParents.Size = new System.Drawing.Size(100, 20);
            this.xcbParents.TabIndex = 2;
            // 
            // bsParts
            // 
            this.bsParts.DataSource = typeof(NorlaVio.BusinessEntities.Part);
            // 
            // bsOrders
            // 
            this.bsOrders.DataSource = typeof(NorlaVio.BusinessEntities.PurchaseOrder);
            // 
            // xcbOrders
            // 
            this.xcbOrders.EditValue = "OrderNum";
            this.xcbOrders.Location = new System.Drawing.Point(79, 150);
            this.xcbOrders.MenuManager = this.barManager;
            this.xcbOrders.Name = "xcbOrders";
            this.xcbOrders.Properties.Buttons.AddRange(new DevExpress.XtraEditors.Controls.EditorButton[] {
            new DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)});
            this.xcbOrders.Properties.Columns.AddRange(new DevExpress.XtraEditors.Controls.LookUpColumnInfo[] {
            new DevExpress.XtraEditors.Controls.LookUpColumnInfo("ID", "Order #", 100, DevExpress.Utils.FormatType.Numeric, "", true, DevExpress.Utils.HorzAlignment.Far),
            new DevExpress.XtraEditors.Controls.LookUpColumnInfo("OrderDate", "Order Date", 100, DevExpress.Utils.FormatType.DateTime, "d/MM/yyyy", true, DevExpress.Utils.HorzAlignment.Near)});
            this.xcbOrders.Properties.DataSource = this.bsOrders;
            this.xcbOrders.Properties.DisplayMember = "ID";
            this.xcbOrders.Properties.NullText = "";
            this.xcbOrders.Properties.PopupWidth = 200;
            this.xcbOrders.Properties.ReadOnly = true;
            this.xcbOrders.Properties.ValueMember = "ID";
            this.xcbOrders.Size = new System.Drawing.Size(100, 20);
            this.xcbOrders.TabIndex = 8;
            // 
            // xcbTask
            // 
            this.xcbTask.EditValue = new decimal(new int[] {
            1,
            0,
            0,
            0});
            this.xcbTask.Location = new System.Drawing.Point(451, 98);
            this.xcbTask.MenuManager = this.barManager;
            this.xcbTask.Name = "xcbTask";
            this.xcbTask.Properties.Buttons.AddRange(new DevExpress.XtraEditors.Controls.EditorButton[] {
            new DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)});
            this.xcbTask.Properties.NullText = "";
            this.xcbTask.Properties.ReadOnly = true;
            this.xcbTask.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.Standard;
            this.xcbTask.Size = new System.Drawing.Size(100, 20);
            this.xcbTask.TabIndex = 7;
            this.xcbTask.Visible = false;
            // 
            // xcbVehicle
            // 
            this.xcbVehicle.EditValue = new decimal(new int[] {
            1,
            0,
            0,
            0});
            this.xcbVehicle.Location = new System.Drawing.Point(265, 124);
            this.xcbVehicle.MenuManager = this.barManager;
            this.xcbVehicle.Name = "xcbVehicle";
            this.xcbVehicle.Properties.Buttons.AddRange(new DevExpress.XtraEditors.Controls.EditorButton[] {
            new DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)});
            this.xcbVehicle.Properties.Columns.AddRange(new DevExpress.XtraEditors.Controls.LookUpColumnInfo[] {
            new DevExpress.XtraEditors.Controls.LookUpColumnInfo("ID", "ID", 34, DevExpress.Utils.FormatType.Numeric, "", false, DevExpress.Utils.HorzAlignment.Far),
            new DevExpress.XtraEditors.Controls.LookUpColumnInfo("VehicleID", "Vehicle ID", 60, DevExpress.Utils.FormatType.None, "", true, DevExpress.Utils.HorzAlignment.Near),
            new DevExpress.XtraEditors.Controls.LookUpColumnInfo("VehicleType", "Vehicle Type", 80, DevExpress.Utils.FormatType.Numeric, "", true, DevExpress.Utils.HorzAlignment.Far),
            new DevExpress.XtraEditors.Controls.LookUpColumnInfo("RegoNum", "Rego Num", 60, DevExpress.Utils.FormatType.None, "", true, DevExpress.Utils.HorzAlignment.Near)});
            this.xcbVehicle.Properties.DataSource = this.bsVehicles;
            this.xcbVehicle.Properties.DisplayMember = "VehicleID";
            this.xcbVehicle.Properties.DropDownRows = 20;
            this.xcbVehicle.Properties.NullText = "";
            this.xcbVehicle.Properties.PopupWidth = 250;
            this.xcbVehicle.Properties.ReadOnly = true;
            this.xcbVehicle.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.Standard;
            this.xcbVehicle.Properties.ValueMember = "ID";
            this.xcbVehicle.Size = new System.Drawing.Size(129, 20);
            this.xcbVehicle.TabIndex = 6;
            // 
            // bsVehicles
            // 
            this.bsVehicles.DataSource = typeof(NorlaVio.BusinessEntities.Vehicle);
            // 
            // lblDescrip
            // 
            this.lblDescrip.Location = new System.Drawing.Point(20, 50);
            this.lblDescrip.Name = "lblDescrip";
            this.lblDescrip.Size = new System.Drawing.Size(55, 13);
            this.lblDescrip.TabIndex = 5;
            this.lblDescrip.Text = "Stock Item:";
            // 
            // xcbStockItem
            // 
            this.xcbStockItem.EditValue = "";
            this.xcbStockItem.Location = new System.Drawing.Point(79, 46);
            this.xcbStockItem.MenuManager = this.barManager;
            this.xcbStockItem.Name = "xcbStockItem";
            this.xcbStockItem.Properties.Buttons.AddRange(new DevExpress.XtraEditors.Controls.EditorButton[] {
            new DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)});
            this.xcbStockItem.Properties.Columns.AddRange(new DevExpress.XtraEditors.Controls.LookUpColumnInfo[] {
            new DevExpress.XtraEditors.Controls.LookUpColumnInfo("ID", "ID", 34, DevExpress.Utils.FormatType.Numeric, "", false, DevExpress.Utils.HorzAlignment.Far),
            new DevExpress.XtraEditors.Controls.LookUpColumnInfo("ItemNum", "Item Num", 50, DevExpress.Utils.FormatType.Numeric, "", true, DevExpress.Utils.HorzAlignment.Far),
            new DevExpress.XtraEditors.Controls.LookUpColumnInfo("StockCode", "Stock Code", 50, DevExpress.Utils.FormatType.None, "", true, DevExpress.Utils.HorzAlignment.Near),
            new DevExpress.XtraEditors.Controls.LookUpColumnInfo("Description", "Description", 200, DevExpress.Utils.FormatType.None, "", true, DevExpress.Utils.HorzAlignment.Near)});
            this.xcbStockItem.Properties.DataSource = this.bsStockItems;
            this.xcbStockItem.Properties.DisplayMember = "Description";
            this.xcbStockItem.Properties.DropDownRows = 30;
            this.xcbStockItem.Properties.NullText = "";
            this.xcbStockItem.Properties.PopupWidth = 350;
            this.xcbStockItem.Properties.ReadOnly = true;
            this.xcbStockItem.Properties.ValueMember = "ID";
            this.xcbStockItem.Size = new System.Drawing.Size(316, 20);
            this.xcbStockItem.TabIndex = 3;
            this.xcbStockItem.EditValueChanged += new System.EventHandler(this.xcbStockItem_EditValueChanged);
            // 
            // bsStockItems
            // 
            this.bsStockItems.DataSource = typeof(NorlaVio.BusinessEntities.StockItem);
            // 
            // xcbSerialNum
            // 
            this.xcbSerialNum.EditValue = "";
            this.xcbSerialNum.Location = new System.Drawing.Point(79, 98);
            this.xcbSerialNum.MenuManager = this.barManager;
            this.xcbSerialNum.Name = "xcbSerialNum";
            this.xcbSerialNum.Properties.Buttons.AddRange(new DevExpress.XtraEditors.Controls.EditorButton[] {
            new DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)});
            this.xcbSerialNum.Properties.Columns.AddRange(new DevExpress.XtraEditors.Controls.LookUpColumnInfo[] {
            new DevExpress.XtraEditors.Controls.LookUpColumnInfo("ID", "ID", 34, DevExpress.Utils.FormatType.Numeric, "", false, DevExpress.Utils.HorzAlignment.Far),
            new DevExpress.XtraEditors.Controls.LookUpColumnInfo("SerialNumber", "Serial Number", 100, DevExpress.Utils.FormatType.None, "", true, DevExpress.Utils.HorzAlignment.Near)});
            this.xcbSerialNum.Properties.DataSource = this.bsStockSerials;
            this.xcbSerialNum.Properties.DisplayMember = "SerialNumber";
            this.xcbSerialNum.Properties.DropDownRows = 30;
            this.xcbSerialNum.Properties.NullText = "";
            this.xcbSerialNum.Properties.PopupWidth = 150;
            this.xcbSerialNum.Properties.ReadOnly = true;
            this.xcbSerialNum.Properties.ValueMember = "ID";
            this.xcbSerialNum.Size = new System.Drawing.Size(213, 20);
            this.xcbSerialNum.TabIndex = 1;
            // 
            // bsStockSerials
            // 
            this.bsStockSerials.DataSource = typeof(NorlaVio.BusinessEntities.StockSerial);
            // 
            // btnStockItem
            // 
            this.btnStockItem.Location = new System.Drawing.Point(11, 44);
            this.btnStockItem.Name = "btnStockItem";
            this.btnStockItem.Size = new System.Drawing.Size(66, 23);
            this.btnStockItem.TabIndex = 29;
            this.btnStockItem.Text = "Stock Item:";
            this.btnStockItem.Visible = false;
            this.btnStockItem.Click += new System.EventHandler(this.btnStockItem_Click);
            // 
            // xcbStockCode
            // 
            this.xcbStockCode.EditValue = "";
            this.xcbStockCode.Location = new System.Drawing.Point(78, 72);
            this.xcbStockCode.Name = "xcbStockCode";
            this.xcbStockCode.Properties.Buttons.AddRange(new DevExpress.XtraEditors.Controls.EditorButton[] {
            new DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)});
            this.xcbStockCode.Properties.Columns.AddRange(new DevExpress.XtraEditors.Controls.LookUpColumnInfo[] {
            new DevExpress.XtraEditors.Controls.LookUpColumnInfo("ID", "ID", 20, DevExpress.Utils.FormatType.None, "", false, DevExpress.Utils.HorzAlignment.Default),
            new DevExpress.XtraEditors.Controls.LookUpColumnInfo("StockCode", 100, "Stock Code"),
            new DevExpress.XtraEditors.Controls.LookUpColumnInfo("Description", 200, "Description")});
            this.xcbStockCode.Properties.DataSource = this.bsStockItems;
            this.xcbStockCode.Properties.DisplayMember = "StockCode";
            this.xcbStockCode.Properties.DropDownRows = 30;
            this.xcbStockCode.Properties.NullText = "";
            this.xcbStockCode.Properties.PopupWidth = 350;
            this.xcbStockCode.Properties.ReadOnly = true;
            this.xcbStockCode.Properties.ValueMember = "ID";
            this.xcbStockCode.Size = new System.Drawing.Size(214, 20);
            this.xcbStockCode.TabIndex = 3;
            this.xcbStockCode.EditValueChanged += new System.EventHandler(this.xcbStockCode_EditValueChanged);
            // 
            // labelControl2
            // 
            this.labelControl2.Location = new System.Drawing.Point(13, 75);
            this.labelControl2.Name = "labelControl2";
            this.labelControl2.Size = new System.Drawing.Size(61, 13);
            this.labelControl2.TabIndex = 4;
            this.labelControl2.Text = "Stock Code: ";
            // 
            // CRUDPart
            // 
            this.AutoScaleDimensions = new System.Drawing.SizeF(6F, 13F);
            this.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font;
            this.ClientSize = new System.Drawing.Size(554, 368);
            this.ControlBox = false;
            this.Controls.Add(this.panelControl2);
            this.Controls.Add(this.panelControl1);
            this.Controls.Add(this.panelCourierIn);
            this.Controls.Add(this.lblPartParent);
            this.Controls.Add(this.labelControl2);
            this.Controls.Add(this.lblSerialNum);
            this.Controls.Add(this.lblJobID);
            this.Controls.Add(this.lblTaskID);
            this.Controls.Add(this.lblOrderNum);
            this.Controls.Add(this.dateDateOrdered);
            this.Controls.Add(this.lblDateOrdered);
            this.Controls.Add(this.spinQty);
            this.Controls.Add(this.lblQty);
            this.Controls.Add(this.lblVehicleID);
            this.Controls.Add(this.xcbJobs);
            this.Controls.Add(this.xcbParents);
            this.Controls.Add(this.xcbOrders);
            this.Controls.Add(this.xcbTask);
            this.Controls.Add(this.xcbVehicle);
            this.Controls.Add(this.xcbStockCode);
            this.Controls.Add(this.xcbStockItem);
            this.Controls.Add(this.xcbSerialNum);
            this.Controls.Add(this.btnStockItem);
            this.Controls.Add(this.lblDescrip);
            this.Name = "CRUDPart";
            this.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen;
            this.Text = "Part Details";
            this.Load += new System.EventHandler(this.CRUDPart_Load);
            ((System.ComponentModel.ISupportInitialize)(this.bsPart)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.dateDateOrdered.Properties.VistaTimeProperties)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.dateDateOrdered.Properties)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.spinQty.Properties)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.panelCourierIn)).EndInit();
            this.panelCourierIn.ResumeLayout(false);
            this.panelCourierIn.PerformLayout();
            ((System.ComponentModel.ISupportInitialize)(this.txtInConsignmentNote.Properties)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.xcbCourierIn.Properties)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.bsCouriers)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.panelControl1)).EndInit();
            this.panelControl1.ResumeLayout(false);
            this.panelControl1.PerformLayout();
            ((System.ComponentModel.ISupportInitialize)(this.dteDateOut.Properties.VistaTimeProperties)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.dteDateOut.Properties)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.txtOutConsignmentNote.Properties)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.xcbCourierOut.Properties)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.xcbJobs.Properties)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.bsJobs)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.panelControl2)).EndInit();
            this.panelControl2.ResumeLayout(false);
            this.panelControl2.PerformLayout();
            ((System.ComponentModel.ISupportInitialize)(this.spinGLCostCode.Properties)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.spinBuyPrice.Properties)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.spinGLSaleCode.Properties)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.xcbParents.Properties)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.bsParts)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.bsOrders)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.xcbOrders.Properties)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.xcbTask.Properties)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.xcbVehicle.Properties)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.bsVehicles)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.xcbStockItem.Properties)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.bsStockItems)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.xcbSerialNum.Properties)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.bsStockSerials)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.xcbStockCode.Properties)).EndInit();
            this.ResumeLayout(false);
            this.PerformLayout();

        }

        #endregion

        private System.Windows.Forms.BindingSource bsPart;
        private DevExpress.XtraEditors.DateEdit dateDateOrdered;
        private DevExpress.XtraEditors.SpinEdit spinQty;
        private DevExpress.XtraEditors.LabelControl lblPartParent;
        private DevExpress.XtraEditors.LabelControl lblSerialNum;
        private DevExpress.XtraEditors.LabelControl lblJobID;
        private DevExpress.XtraEditors.LabelControl lblTaskID;
        private DevExpress.XtraEditors.LabelControl lblOrderNum;
        private DevExpress.XtraEditors.LabelControl lblDateOrdered;
        private DevExpress.XtraEditors.LabelControl lblQty;
        private DevExpress.XtraEditors.LabelControl lblVehicleID;
        private DevExpress.XtraEditors.PanelControl panelControl2;
        private DevExpress.XtraEditors.SpinEdit spinGLCostCode;
        private DevExpress.XtraEditors.LabelControl lblGLCostCode;
        private DevExpress.XtraEditors.SpinEdit spinBuyPrice;
        private DevExpress.XtraEditors.LabelControl lblBuyPrice;
        private DevExpress.XtraEditors.SpinEdit spinGLSaleCode;
        private DevExpress.XtraEditors.LabelControl lblGLSaleCode;
        private DevExpress.XtraEditors.PanelControl panelControl1;
        private DevExpress.XtraEditors.LabelControl lblCourierOut;
        private DevExpress.XtraEditors.TextEdit txtOutConsignmentNote;
        private DevExpress.XtraEditors.LabelControl lblOutConsignmentNote;
        private DevExpress.XtraEditors.PanelControl panelCourierIn;
        private DevExpress.XtraEditors.LabelControl lblCourierIn;
        private DevExpress.XtraEditors.TextEdit txtInConsignmentNote;
        private DevExpress.XtraEditors.LabelControl lblInConsignmentNote;
        private DevExpress.XtraEditors.LookUpEdit xcbJobs;
        private System.Windows.Forms.BindingSource bsJobs;
        private DevExpress.XtraEditors.LookUpEdit xcbParents;
        private System.Windows.Forms.BindingSource bsParts;
        private DevExpress.XtraEditors.LookUpEdit xcbOrders;
        private System.Windows.Forms.BindingSource bsOrders;
        private DevExpress.XtraEditors.LookUpEdit xcbTask;
        private DevExpress.XtraEditors.LookUpEdit xcbVehicle;
        private DevExpress.XtraEditors.LookUpEdit xcbCourierOut;
        private DevExpress.XtraEditors.LookUpEdit xcbCourierIn;
        private System.Windows.Forms.BindingSource bsCouriers;
        private System.Windows.Forms.BindingSource bsVehicles;
        private DevExpress.XtraEditors.LabelControl lblDescrip;
        private DevExpress.XtraEditors.LookUpEdit xcbStockItem;
        private DevExpress.XtraEditors.LookUpEdit xcbSerialNum;
        private System.Windows.Forms.BindingSource bsStockItems;
        private System.Windows.Forms.BindingSource bsStockSerials;
        private DevExpress.XtraEditors.DateEdit dteDateOut;
        private DevExpress.XtraEditors.LabelControl labelControl1;
        private DevExpress.XtraEditors.SimpleButton btnStockItem;
        private DevExpress.XtraEditors.LabelControl labelControl2;
        private DevExpress.XtraEditors.LookUpEdit xcbStockCode;
    }
}

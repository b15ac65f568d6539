namespace NorlaVio.UserInterface
{
    partial class CRUDStockTransfer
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
            this.bsStockTransfer = new System.Windows.Forms.BindingSource(this.components);
            this.spinQtyTransferred = new DevExpress.XtraEditors.SpinEdit();
            this.dateActivityDate = new DevExpress.XtraEditors.DateEdit();
            this.txtActivityType = new DevExpress.XtraEditors.TextEdit();
            this.lblStockItemID = new DevExpress.XtraEditors.LabelControl();
            this.lblQtyTransferred = new DevExpress.XtraEditors.LabelControl();
            this.lblFromLocation = new DevExpress.XtraEditors.LabelControl();
            this.lblToLocation = new DevExpress.XtraEditors.LabelControl();
            this.lblActivityDate = new DevExpress.XtraEditors.LabelControl();
            this.lblEmpID = new DevExpress.XtraEditors.LabelControl();
            this.lblActivityType = new DevExpress.XtraEditors.LabelControl();
            this.xcbStockItem = new DevExpress.XtraEditors.LookUpEdit();
            this.bsStockItems = new System.Windows.Forms.BindingSource(this.components);
            this.xcbFromLocation = new DevExpress.XtraEditors.LookUpEdit();
            this.bsLocations = new System.Windows.Forms.BindingSource(this.components);
            this.xcbToLocation = new DevExpress.XtraEditors.LookUpEdit();
            this.txtEmployee = new DevExpress.XtraEditors.TextEdit();
            ((System.ComponentModel.ISupportInitialize)(this.bsStockTransfer)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.spinQtyTransferred.Properties)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.dateActivityDate.Properties.VistaTimeProperties)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.dateActivityDate.Properties)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.txtActivityType.Properties)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.xcbStockItem.Properties)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.bsStockItems)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.xcbFromLocation.Properties)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.bsLocations)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.xcbToLocation.Properties)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.txtEmployee.Properties)).BeginInit();
            this.SuspendLayout();
            // 
            // bsStockTransfer
            // 
            this.bsStockTransfer.DataSource = typeof(NorlaVio.BusinessEntities.StockTransfer);
            // 
            // spinQtyTransferred
            // 
            this.spinQtyTransferred.EditValue = new decimal(new int[] {
            1,
            0,
            0,
            0});
            this.spinQtyTransferred.Location = new System.Drawing.Point(110, 148);
            this.spinQtyTransferred.MenuManager = this.v;
            this.spinQtyTransferred.Name = "spinQtyTransferred";
            this.spinQtyTransferred.Properties.Buttons.AddRange(new DevExpress.XtraEditors.Controls.EditorButton[] {
            new DevExpress.XtraEditors.Controls.EditorButton()});
            this.spinQtyTransferred.Properties.Mask.EditMask = "f";
            this.spinQtyTransferred.Properties.ReadOnly = true;
            this.spinQtyTransferred.Size = new System.Drawing.Size(100, 20);
            this.spinQtyTransferred.TabIndex = 4;
            // 
            // dateActivityDate
            // 
            this.dateActivityDate.EditValue = null;
            this.dateActivityDate.Location = new System.Drawing.Point(110, 44);
            this.dateActivityDate.MenuManager = this.v;
            this.dateActivityDate.Name = "dateActivityDate";
            this.dateActivityDate.Properties.Buttons.AddRange(new DevExpress.XtraEditors.Controls.EditorButton[] {
            new DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)});
            this.dateActivityDate.Properties.ReadOnly = true;
            this.dateActivityDate.Properties.VistaTimeProperties.Buttons.AddRange(new DevExpress.XtraEditors.Controls.EditorButton[] {
            new DevExpress.XtraEditors.Controls.EditorButton(),
            new DevExpress.XtraEditors.Controls.EditorButton()});
            this.dateActivityDate.Size = new System.Drawing.Size(100, 20);
            this.dateActivityDate.TabIndex = 0;
            // 
            // txtActivityType
            // 
            this.txtActivityType.EditValue = "ActivityType";
            this.txtActivityType.Location = new System.Drawing.Point(110, 174);
            this.txtActivityType.MenuManager = this.v;
            this.txtActivityType.Name = "txtActivityType";
            this.txtActivityType.Properties.ReadOnly = true;
            this.txtActivityType.Size = new System.Drawing.Size(191, 20);
            this.txtActivityType.TabIndex = 5;
            // 
            // lblStockItemID
            // 
            this.lblStockItemID.Location = new System.Drawing.Point(25, 74);
            this.lblStockItemID.Name = "lblStockItemID";
            this.lblStockItemID.Size = new System.Drawing.Size(61, 13);
            this.lblStockItemID.TabIndex = 2;
            this.lblStockItemID.Text = "Stock Item:  ";
            // 
            // lblQtyTransferred
            // 
            this.lblQtyTransferred.Location = new System.Drawing.Point(25, 152);
            this.lblQtyTransferred.Name = "lblQtyTransferred";
            this.lblQtyTransferred.Size = new System.Drawing.Size(85, 13);
            this.lblQtyTransferred.TabIndex = 3;
            this.lblQtyTransferred.Text = "Qty Transferred: ";
            // 
            // lblFromLocation
            // 
            this.lblFromLocation.Location = new System.Drawing.Point(25, 100);
            this.lblFromLocation.Name = "lblFromLocation";
            this.lblFromLocation.Size = new System.Drawing.Size(31, 13);
            this.lblFromLocation.TabIndex = 4;
            this.lblFromLocation.Text = "From: ";
            // 
            // lblToLocation
            // 
            this.lblToLocation.Location = new System.Drawing.Point(25, 126);
            this.lblToLocation.Name = "lblToLocation";
            this.lblToLocation.Size = new System.Drawing.Size(19, 13);
            this.lblToLocation.TabIndex = 5;
            this.lblToLocation.Text = "To: ";
            // 
            // lblActivityDate
            // 
            this.lblActivityDate.Location = new System.Drawing.Point(25, 48);
            this.lblActivityDate.Name = "lblActivityDate";
            this.lblActivityDate.Size = new System.Drawing.Size(30, 13);
            this.lblActivityDate.TabIndex = 6;
            this.lblActivityDate.Text = "Date: ";
            // 
            // lblEmpID
            // 
            this.lblEmpID.Location = new System.Drawing.Point(25, 204);
            this.lblEmpID.Name = "lblEmpID";
            this.lblEmpID.Size = new System.Drawing.Size(53, 13);
            this.lblEmpID.TabIndex = 7;
            this.lblEmpID.Text = "Employee: ";
            // 
            // lblActivityType
            // 
            this.lblActivityType.Location = new System.Drawing.Point(25, 178);
            this.lblActivityType.Name = "lblActivityType";
            this.lblActivityType.Size = new System.Drawing.Size(70, 13);
            this.lblActivityType.TabIndex = 8;
            this.lblActivityType.Text = "Activity Type: ";
            // 
            // xcbStockItem
            // 
            this.xcbStockItem.EditValue = new decimal(new int[] {
            1,
            0,
            0,
            0});
            this.xcbStockItem.Location = new System.Drawing.Point(110, 70);
            this.xcbStockItem.MenuManager = this.v;
            this.xcbStockItem.Name = "xcbStockItem";
            this.xcbStockItem.Properties.Buttons.AddRange(new DevExpress.XtraEditors.Controls.EditorButton[] {
            new DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)});
            this.xcbStockItem.Properties.Columns.AddRange(new DevExpress.XtraEditors.Controls.LookUpColumnInfo[] {
            new DevExpress.XtraEditors.Controls.LookUpColumnInfo("ID", "ID", 34, DevExpress.Utils.FormatType.Numeric, "", false, DevExpress.Utils.HorzAlignment.Far),
            new DevExpress.XtraEditors.Controls.LookUpColumnInfo("ItemNum", "Item Num", 50, DevExpress.Utils.FormatType.Numeric, "", true, DevExpress.Utils.HorzAlignment.Far),
            new DevExpress.XtraEditors.Controls.LookUpColumnInfo("StockCode", "Stock Code", 50, DevExpress.Utils.FormatType.None, "", true, DevExpress.Utils.HorzAlignment.Near),
            new DevExpress.XtraEditors.Controls.LookUpColumnInfo("Description", "Description", 150, DevExpress.Utils.FormatType.None, "", true, DevExpress.Utils.HorzAlignment.Near)});
            this.xcbStockItem.Properties.DataSource = this.bsStockItems;
            this.xcbStockItem.Properties.DisplayMember = "StockCode";
            this.xcbStockItem.Properties.DropDownRows = 20;
            this.xcbStockItem.Properties.NullText = "";
            this.xcbStockItem.Properties.PopupWidth = 300;
            this.xcbStockItem.Properties.ReadOnly = true;
            this.xcbStockItem.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.Standard;
            this.xcbStockItem.Properties.ValueMember = "ID";
            this.xcbStockItem.Size = new System.Drawing.Size(191, 20);
            this.xcbStockItem.TabIndex = 1;
            // 
            // bsStockItems
            // 
            this.bsStockItems.DataSource = typeof(NorlaVio.BusinessEntities.StockItem);
            // 
            // xcbFromLocation
            // 
            this.xcbFromLocation.EditValue = new decimal(new int[] {
            1,
            0,
            0,
            0});
            this.xcbFromLocation.Location = new System.Drawing.Point(110, 96);
            this.xcbFromLocation.MenuManager = this.v;
            this.xcbFromLocation.Name = "xcbFromLocation";
            this.xcbFromLocation.Properties.Buttons.AddRange(new DevExpress.XtraEditors.Controls.EditorButton[] {
            new DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)});
            this.xcbFromLocation.Properties.Columns.AddRange(new DevExpress.XtraEditors.Controls.LookUpColumnInfo[] {
            new DevExpress.XtraEditors.Controls.LookUpColumnInfo("ID", "ID", 34, DevExpress.Utils.FormatType.Numeric, "", false, DevExpress.Utils.HorzAlignment.Far),
            new DevExpress.XtraEditors.Controls.LookUpColumnInfo("Name", "Name", 100, DevExpress.Utils.FormatType.None, "", true, DevExpress.Utils.HorzAlignment.Near)});
            this.xcbFromLocation.Properties.DataSource = this.bsLocations;
            this.xcbFromLocation.Properties.DisplayMember = "Name";
            this.xcbFromLocation.Properties.DropDownRows = 20;
            this.xcbFromLocation.Properties.NullText = "";
            this.xcbFromLocation.Properties.PopupWidth = 150;
            this.xcbFromLocation.Properties.ReadOnly = true;
            this.xcbFromLocation.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.Standard;
            this.xcbFromLocation.Properties.ValueMember = "ID";
            this.xcbFromLocation.Size = new System.Drawing.Size(152, 20);
            this.xcbFromLocation.TabIndex = 2;
            // 
            // bsLocations
            // 
            this.bsLocations.DataSource = typeof(NorlaVio.BusinessEntities.Location);
            // 
            // xcbToLocation
            // 
            this.xcbToLocation.EditValue = new decimal(new int[] {
            1,
            0,
            0,
            0});
            this.xcbToLocation.Location = new System.Drawing.Point(110, 122);
            this.xcbToLocation.MenuManager = this.v;
            this.xcbToLocation.Name = "xcbToLocation";
            this.xcbToLocation.Properties.Buttons.AddRange(new DevExpress.XtraEditors.Controls.EditorButton[] {
            new DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)});
            this.xcbToLocation.Properties.Columns.AddRange(new DevExpress.XtraEditors.Controls.LookUpColumnInfo[] {
            new DevExpress.XtraEditors.Controls.LookUpColumnInfo("ID", "ID", 34, DevExpress.Utils.FormatType.Numeric, "", false, DevExpress.Utils.HorzAlignment.Far),
            new DevExpress.XtraEditors.Controls.LookUpColumnInfo("Name", "Name", 100, DevExpress.Utils.FormatType.None, "", true, DevExpress.Utils.HorzAlignment.Near)});
            this.xcbToLocation.Properties.DataSource = this.bsLocations;
            this.xcbToLocation.Properties.DisplayMember = "Name";
            this.xcbToLocation.Properties.DropDownRows = 20;
            this.xcbToLocation.Properties.NullText = "";
            this.xcbToLocation.Properties.PopupWidth = 150;
            this.xcbToLocation.Properties.ReadOnly = true;
            this.xcbToLocation.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.Standard;
            this.xcbToLocation.Properties.ValueMember = "ID";
            this.xcbToLocation.Size = new System.Drawing.Size(152, 20);
            this.xcbToLocation.TabIndex = 3;
            // 
            // txtEmployee
            // 
            this.txtEmployee.EditValue = new decimal(new int[] {
            1,
            0,
            0,
            0});
            this.txtEmployee.Location = new System.Drawing.Point(110, 200);
            this.txtEmployee.MenuManager = this.v;
            this.txtEmployee.Name = "txtEmployee";
            this.txtEmployee.Properties.Mask.EditMask = "N00";
            this.txtEmployee.Properties.Mask.MaskType = DevExpress.XtraEditors.Mask.MaskType.Numeric;
            this.txtEmployee.Properties.ReadOnly = true;
            this.txtEmployee.Size = new System.Drawing.Size(152, 20);
            this.txtEmployee.TabIndex = 6;
            // 
            // CRUDStockTransfer
            // 
            this.AutoScaleDimensions = new System.Drawing.SizeF(6F, 13F);
            this.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font;
            this.ClientSize = new System.Drawing.Size(340, 243);
            this.ControlBox = false;
            this.Controls.Add(this.lblStockItemID);
            this.Controls.Add(this.spinQtyTransferred);
            this.Controls.Add(this.lblQtyTransferred);
            this.Controls.Add(this.lblFromLocation);
            this.Controls.Add(this.lblToLocation);
            this.Controls.Add(this.dateActivityDate);
            this.Controls.Add(this.lblActivityDate);
            this.Controls.Add(this.lblEmpID);
            this.Controls.Add(this.txtActivityType);
            this.Controls.Add(this.lblActivityType);
            this.Controls.Add(this.xcbStockItem);
            this.Controls.Add(this.xcbFromLocation);
            this.Controls.Add(this.xcbToLocation);
            this.Controls.Add(this.txtEmployee);
            this.Name = "CRUDStockTransfer";
            this.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen;
            this.Text = "Stock Transfer Details";
            this.Load += new System.EventHandler(this.CRUDStockTransfer_Load);
            ((System.ComponentModel.ISupportInitialize)(this.bsStockTransfer)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.spinQtyTransferred.Properties)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.dateActivityDate.Properties.VistaTimeProperties)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.dateActivityDate.Properties)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.txtActivityType.Properties)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.xcbStockItem.Properties)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.bsStockItems)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.xcbFromLocation.Properties)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.bsLocations)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.xcbToLocation.Properties)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.txtEmployee.Properties)).EndInit();
            this.ResumeLayout(false);
            this.PerformLayout();

        }

        #endregion
        private System.Windows.Forms.BindingSource bsStockTransfer;
        private DevExpress.XtraEditors.SpinEdit spinQtyTransferred;
        private DevExpress.XtraEditors.DateEdit dateActivityDate;
        private DevExpress.XtraEditors.TextEdit txtActivityType;
        private DevExpress.XtraEditors.LabelControl lblStockItemID;
        private DevExpress.XtraEditors.LabelControl lblQtyTransferred;
        private DevExpress.XtraEditors.LabelControl lblFromLocation;
        private DevExpress.XtraEditors.LabelControl lblToLocation;
        private DevExpress.XtraEditors.LabelControl lblActivityDate;
        private DevExpress.XtraEditors.LabelControl lblEmpID;
        private DevExpress.XtraEditors.LabelControl lblActivityType;
        private DevExpress.XtraEditors.LookUpEdit xcbStockItem;
        private DevExpress.XtraEditors.LookUpEdit xcbFromLocation;
        private DevExpress.XtraEditors.LookUpEdit xcbToLocation;
        private DevExpress.XtraEditors.TextEdit txtEmployee;
		private System.Windows.Forms.BindingSource bsLocations;
        private System.Windows.Forms.BindingSource bsStockItems;
    }
}

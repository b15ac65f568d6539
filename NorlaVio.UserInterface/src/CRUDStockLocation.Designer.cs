namespace NorlaVio.UserInterface
{
    partial class CRUDStockLocation
    {
        private System.ComponentModel.IContainer components = null;

        protected override void Dispose(bool disposing)
        {
            if (disposing && (components != null))
            {
                components.Dispose();
            }
            base.Dispose(disposing);
        }

        #region Windows Form Designer generated code

        private void InitializeComponent()
        {
            this.components = new System.ComponentModel.Container();
            this.bsStockLocation = new System.Windows.Forms.BindingSource(this.components);
            this.spinQty = new DevExpress.XtraEditors.SpinEdit();
            this.lblStockItemID = new DevExpress.XtraEditors.LabelControl();
            this.lblLocationID = new DevExpress.XtraEditors.LabelControl();
            this.lblQty = new DevExpress.XtraEditors.LabelControl();
            this.xcbStockItems = new DevExpress.XtraEditors.LookUpEdit();
            this.xcbLocations = new DevExpress.XtraEditors.LookUpEdit();
            this.bsLocations = new System.Windows.Forms.BindingSource(this.components);
            this.bsStockItems = new System.Windows.Forms.BindingSource(this.components);
            ((System.ComponentModel.ISupportInitialize)(this.bsStockLocation)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.spinQty.Properties)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.xcbStockItems.Properties)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.xcbLocations.Properties)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.bsLocations)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.bsStockItems)).BeginInit();
            this.SuspendLayout();
            // 
            // bsStockLocation
            // 
            this.bsStockLocation.DataSource = typeof(NorlaVio.BusinessEntities.StockLocation);
            // 
            // spinQty
            // 
            this.spinQty.EditValue = new decimal(new int[] {
            1,
            0,
            0,
            0});
            this.spinQty.Location = new System.Drawing.Point(92, 47);
            this.spinQty.MenuManager = this.barManager;
            this.spinQty.Name = "spinQty";
            this.spinQty.Properties.Buttons.AddRange(new DevExpress.XtraEditors.Controls.EditorButton[] {
            new DevExpress.XtraEditors.Controls.EditorButton()});
            this.spinQty.Properties.Mask.EditMask = "f";
            this.spinQty.Properties.ReadOnly = true;
            this.spinQty.Size = new System.Drawing.Size(66, 20);
            this.spinQty.TabIndex = 0;
            // 
            // lblStockItemID
            // 
            this.lblStockItemID.Location = new System.Drawing.Point(29, 102);
            this.lblStockItemID.Name = "lblStockItemID";
            this.lblStockItemID.Size = new System.Drawing.Size(58, 13);
            this.lblStockItemID.TabIndex = 2;
            this.lblStockItemID.Text = "Stock Item: ";
            // 
            // lblLocationID
            // 
            this.lblLocationID.Location = new System.Drawing.Point(40, 76);
            this.lblLocationID.Name = "lblLocationID";
            this.lblLocationID.Size = new System.Drawing.Size(47, 13);
            this.lblLocationID.TabIndex = 3;
            this.lblLocationID.Text = "Location: ";
            // 
            // lblQty
            // 
            this.lblQty.Location = new System.Drawing.Point(62, 50);
            this.lblQty.Name = "lblQty";
            this.lblQty.Size = new System.Drawing.Size(25, 13);
            this.lblQty.TabIndex = 4;
            this.lblQty.Text = "Qty: ";
            // 
            // xcbStockItems
            // 
            this.xcbStockItems.EditValue = new decimal(new int[] {
            1,
            0,
            0,
            0});
            this.xcbStockItems.Location = new System.Drawing.Point(92, 99);
            this.xcbStockItems.MenuManager = this.barManager;
            this.xcbStockItems.Name = "xcbStockItems";
            this.xcbStockItems.Properties.Buttons.AddRange(new DevExpress.XtraEditors.Controls.EditorButton[] {
            new DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)});
            this.xcbStockItems.Properties.Columns.AddRange(new DevExpress.XtraEditors.Controls.LookUpColumnInfo[] {
            new DevExpress.XtraEditors.Controls.LookUpColumnInfo("ID", "ID", 20, DevExpress.Utils.FormatType.None, "", false, DevExpress.Utils.HorzAlignment.Default),
            new DevExpress.XtraEditors.Controls.LookUpColumnInfo("StockCode", 100, "Stock Code"),
            new DevExpress.XtraEditors.Controls.LookUpColumnInfo("Description", 200, "Stock Item")});
            this.xcbStockItems.Properties.DataSource = this.bsStockItems;
            this.xcbStockItems.Properties.DisplayMember = "Description";
            this.xcbStockItems.Properties.DropDownRows = 50;
            this.xcbStockItems.Properties.NullText = "";
            this.xcbStockItems.Properties.PopupWidth = 300;
            this.xcbStockItems.Properties.ReadOnly = true;
            this.xcbStockItems.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.Standard;
            this.xcbStockItems.Properties.ValueMember = "ID";
            this.xcbStockItems.Size = new System.Drawing.Size(506, 20);
            this.xcbStockItems.TabIndex = 2;
            // 
            // xcbLocations
            // 
            this.xcbLocations.EditValue = new decimal(new int[] {
            1,
            0,
            0,
            0});
            this.xcbLocations.Location = new System.Drawing.Point(92, 73);
            this.xcbLocations.MenuManager = this.barManager;
            this.xcbLocations.Name = "xcbLocations";
            this.xcbLocations.Properties.Buttons.AddRange(new DevExpress.XtraEditors.Controls.EditorButton[] {
            new DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)});
            this.xcbLocations.Properties.Columns.AddRange(new DevExpress.XtraEditors.Controls.LookUpColumnInfo[] {
            new DevExpress.XtraEditors.Controls.LookUpColumnInfo("ID", "ID", 34, DevExpress.Utils.FormatType.Numeric, "", false, DevExpress.Utils.HorzAlignment.Far),
            new DevExpress.XtraEditors.Controls.LookUpColumnInfo("Name", "Name", 150, DevExpress.Utils.FormatType.None, "", true, DevExpress.Utils.HorzAlignment.Near),
            new DevExpress.XtraEditors.Controls.LookUpColumnInfo("LocationCode", "Location Code", 75, DevExpress.Utils.FormatType.None, "", true, DevExpress.Utils.HorzAlignment.Near),
            new DevExpress.XtraEditors.Controls.LookUpColumnInfo("FuelLocation", "Fuel Location", 75, DevExpress.Utils.FormatType.None, "", true, DevExpress.Utils.HorzAlignment.Near)});
            this.xcbLocations.Properties.DataSource = this.bsLocations;
            this.xcbLocations.Properties.DisplayMember = "Name";
            this.xcbLocations.Properties.DropDownRows = 12;
            this.xcbLocations.Properties.NullText = "";
            this.xcbLocations.Properties.PopupWidth = 300;
            this.xcbLocations.Properties.ReadOnly = true;
            this.xcbLocations.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.Standard;
            this.xcbLocations.Properties.ValueMember = "ID";
            this.xcbLocations.Size = new System.Drawing.Size(257, 20);
            this.xcbLocations.TabIndex = 1;
            // 
            // bsLocations
            // 
            this.bsLocations.DataSource = typeof(NorlaVio.BusinessEntities.Location);
            // 
            // bsStockItems
            // 
            this.bsStockItems.DataSource = typeof(NorlaVio.BusinessEntities.StockItem);
            // 
            // CRUDStockLocation
            // 
            this.AutoScaleDimensions = new System.Drawing.SizeF(6F, 13F);
            this.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font;
            this.ClientSize = new System.Drawing.Size(618, 134);
            this.ControlBox = false;
            this.Controls.Add(this.lblStockItemID);
            this.Controls.Add(this.lblLocationID);
            this.Controls.Add(this.spinQty);
            this.Controls.Add(this.lblQty);
            this.Controls.Add(this.xcbStockItems);
            this.Controls.Add(this.xcbLocations);
            this.Name = "CRUDStockLocation";
            this.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen;
            this.Text = "Stock Location Details";
            this.Load += new System.EventHandler(this.CRUDStockLocation_Load);
            ((System.ComponentModel.ISupportInitialize)(this.bsStockLocation)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.spinQty.Properties)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.xcbStockItems.Properties)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.xcbLocations.Properties)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.bsLocations)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.bsStockItems)).EndInit();
            this.ResumeLayout(false);
            this.PerformLayout();

        }

        #endregion

        private System.Windows.Forms.BindingSource bsStockLocation;
        private DevExpress.XtraEditors.SpinEdit spinQty;
        private DevExpress.XtraEditors.LabelControl lblStockItemID;
        private DevExpress.XtraEditors.LabelControl lblLocationID;
        private DevExpress.XtraEditors.LabelControl lblQty;
        private DevExpress.XtraEditors.LookUpEdit xcbStockItems;
        private DevExpress.XtraEditors.LookUpEdit xcbLocations;
        private System.Windows.Forms.BindingSource bsLocations;
        private System.Windows.Forms.BindingSource bsStockItems;
    }
}

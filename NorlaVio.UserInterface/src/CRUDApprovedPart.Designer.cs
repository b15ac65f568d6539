namespace NorlaVio.UserInterface
{
    partial class CRUDApprovedPart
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

        #region Component Designer generated code

        /// <summary> 
        /// Required method for Designer support - do not modify 
        /// the contents of this method with the code editor.
        /// </summary>
        private void InitializeComponent()
        {
            this.bsApprovedPart = new System.Windows.Forms.BindingSource();
            this.lblStockItemID = new DevExpress.XtraEditors.LabelControl();
            this.lblEquipmentID = new DevExpress.XtraEditors.LabelControl();
            this.xcbEquipment = new DevExpress.XtraEditors.LookUpEdit();
            this.xcbStockItems = new DevExpress.XtraEditors.LookUpEdit();
            this.bsEquipment = new System.Windows.Forms.BindingSource();
            this.bsStockItems = new System.Windows.Forms.BindingSource();
            ((System.ComponentModel.ISupportInitialize)(this.bsApprovedPart)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.bsiMenu)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.xcbEquipment.Properties)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.xcbStockItems.Properties)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.bsEquipment)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.bsStockItems)).BeginInit();
            this.SuspendLayout();
            // 
            // bsApprovedPart
            // 
            this.bsApprovedPart.DataSource = typeof(NorlaVio.BusinessEntities.ApprovedPart);
            // 
            // lblStockItemID
            // 
            this.lblStockItemID.Location = new System.Drawing.Point(20, 77);
            this.lblStockItemID.Name = "lblStockItemID";
            this.lblStockItemID.Size = new System.Drawing.Size(58, 13);
            this.lblStockItemID.TabIndex = 2;
            this.lblStockItemID.Text = "Stock Item: ";
            // 
            // lblEquipmentID
            // 
            this.lblEquipmentID.Location = new System.Drawing.Point(20, 52);
            this.lblEquipmentID.Name = "lblEquipmentID";
            this.lblEquipmentID.Size = new System.Drawing.Size(57, 13);
            this.lblEquipmentID.TabIndex = 3;
            this.lblEquipmentID.Text = "Equipment: ";
            // 
            // xcbEquipment
            // 
            this.xcbEquipment.EditValue = new decimal(new int[] {
            1,
            0,
            0,
            0});
            this.xcbEquipment.Location = new System.Drawing.Point(84, 49);
            this.xcbEquipment.MenuManager = this.bsiMenu;
            this.xcbEquipment.Name = "xcbEquipment";
            this.xcbEquipment.Properties.Buttons.AddRange(new DevExpress.XtraEditors.Controls.EditorButton[] {
            new DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)});
            this.xcbEquipment.Properties.Columns.AddRange(new DevExpress.XtraEditors.Controls.LookUpColumnInfo[] {
            new DevExpress.XtraEditors.Controls.LookUpColumnInfo("ID", "ID", 34, DevExpress.Utils.FormatType.Numeric, "", false, DevExpress.Utils.HorzAlignment.Far),
            new DevExpress.XtraEditors.Controls.LookUpColumnInfo("PlantID", "Plant ID", 100, DevExpress.Utils.FormatType.None, "", true, DevExpress.Utils.HorzAlignment.Near),
            new DevExpress.XtraEditors.Controls.LookUpColumnInfo("SerialNum", "Serial Num", 150, DevExpress.Utils.FormatType.None, "", true, DevExpress.Utils.HorzAlignment.Near),
            new DevExpress.XtraEditors.Controls.LookUpColumnInfo("Descrip", "Descrip", 200, DevExpress.Utils.FormatType.None, "", true, DevExpress.Utils.HorzAlignment.Near),
            new DevExpress.XtraEditors.Controls.LookUpColumnInfo("Brand", "Brand", 100, DevExpress.Utils.FormatType.None, "", true, DevExpress.Utils.HorzAlignment.Near),
            new DevExpress.XtraEditors.Controls.LookUpColumnInfo("Model", "Model", 100, DevExpress.Utils.FormatType.None, "", true, DevExpress.Utils.HorzAlignment.Near)});
            this.xcbEquipment.Properties.DataSource = this.bsEquipment;
            this.xcbEquipment.Properties.DisplayMember = "Descrip";
            this.xcbEquipment.Properties.NullText = "";
            this.xcbEquipment.Properties.PopupWidth = 650;
            this.xcbEquipment.Properties.ReadOnly = true;
            this.xcbEquipment.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.Standard;
            this.xcbEquipment.Properties.ValueMember = "ID";
            this.xcbEquipment.Size = new System.Drawing.Size(310, 20);
            this.xcbEquipment.TabIndex = 2;
            // 
            // xcbStockItems
            // 
            this.xcbStockItems.EditValue = new decimal(new int[] {
            1,
            0,
            0,
            0});
            this.xcbStockItems.Location = new System.Drawing.Point(84, 74);
            this.xcbStockItems.MenuManager = this.bsiMenu;
            this.xcbStockItems.Name = "xcbStockItems";
            this.xcbStockItems.Properties.Buttons.AddRange(new DevExpress.XtraEditors.Controls.EditorButton[] {
            new DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)});
            this.xcbStockItems.Properties.Columns.AddRange(new DevExpress.XtraEditors.Controls.LookUpColumnInfo[] {
            new DevExpress.XtraEditors.Controls.LookUpColumnInfo("ID", "ID", 34, DevExpress.Utils.FormatType.Numeric, "", false, DevExpress.Utils.HorzAlignment.Far),
            new DevExpress.XtraEditors.Controls.LookUpColumnInfo("ItemNum", "Item Num", 100, DevExpress.Utils.FormatType.Numeric, "", true, DevExpress.Utils.HorzAlignment.Far),
            new DevExpress.XtraEditors.Controls.LookUpColumnInfo("Description", "Description", 200, DevExpress.Utils.FormatType.None, "", true, DevExpress.Utils.HorzAlignment.Near),
            new DevExpress.XtraEditors.Controls.LookUpColumnInfo("IsActive", "Is Active", 50, DevExpress.Utils.FormatType.None, "", true, DevExpress.Utils.HorzAlignment.Near),
            new DevExpress.XtraEditors.Controls.LookUpColumnInfo("StockCode", "Stock Code", 100, DevExpress.Utils.FormatType.None, "", true, DevExpress.Utils.HorzAlignment.Near),
            new DevExpress.XtraEditors.Controls.LookUpColumnInfo("Brand", "Brand", 100, DevExpress.Utils.FormatType.None, "", true, DevExpress.Utils.HorzAlignment.Near),
            new DevExpress.XtraEditors.Controls.LookUpColumnInfo("Model", "Model", 100, DevExpress.Utils.FormatType.None, "", true, DevExpress.Utils.HorzAlignment.Near),
            new DevExpress.XtraEditors.Controls.LookUpColumnInfo("Size", "Size", 50, DevExpress.Utils.FormatType.None, "", true, DevExpress.Utils.HorzAlignment.Near)});
            this.xcbStockItems.Properties.DataSource = this.bsStockItems;
            this.xcbStockItems.Properties.DisplayMember = "Description";
            this.xcbStockItems.Properties.DropDownRows = 40;
            this.xcbStockItems.Properties.NullText = "";
            this.xcbStockItems.Properties.PopupWidth = 700;
            this.xcbStockItems.Properties.ReadOnly = true;
            this.xcbStockItems.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.Standard;
            this.xcbStockItems.Properties.ValueMember = "ID";
            this.xcbStockItems.Size = new System.Drawing.Size(310, 20);
            this.xcbStockItems.TabIndex = 1;
            // 
            // bsEquipment
            // 
            this.bsEquipment.DataSource = typeof(NorlaVio.BusinessEntities.Equipment);
            // 
            // bsStockItems
            // 
            this.bsStockItems.DataSource = typeof(NorlaVio.BusinessEntities.StockItem);
            // 
            // CRUDApprovedPart
            // 
            this.AutoScaleDimensions = new System.Drawing.SizeF(6F, 13F);
            this.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font;
            this.ClientSize = new System.Drawing.Size(414, 112);
            this.ControlBox = false;
            this.Controls.Add(this.lblStockItemID);
            this.Controls.Add(this.lblEquipmentID);
            this.Controls.Add(this.xcbEquipment);
            this.Controls.Add(this.xcbStockItems);
            this.Name = "CRUDApprovedPart";
            this.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen;
            this.Text = "ApprovedPart Details";
            this.Load += new System.EventHandler(this.CRUDApprovedPart_Load);
            ((System.ComponentModel.ISupportInitialize)(this.bsApprovedPart)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.bsiMenu)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.xcbEquipment.Properties)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.xcbStockItems.Properties)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.bsEquipment)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.bsStockItems)).EndInit();
            this.ResumeLayout(false);
            this.PerformLayout();

        }

        #endregion

        private System.Windows.Forms.BindingSource bsApprovedPart;
        private DevExpress.XtraEditors.LabelControl lblStockItemID;
        private DevExpress.XtraEditors.LabelControl lblEquipmentID;
        private DevExpress.XtraEditors.LookUpEdit xcbEquipment;
        private DevExpress.XtraEditors.LookUpEdit xcbStockItems;
        private System.Windows.Forms.BindingSource bsEquipment;
        private System.Windows.Forms.BindingSource bsStockItems;

    }
}

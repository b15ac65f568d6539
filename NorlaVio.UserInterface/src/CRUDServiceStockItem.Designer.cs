namespace NorlaVio.UserInterface
{
	partial class CRUDServiceStockItem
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

        private System.Windows.Forms.BindingSource bsServiceStockItem;

		#region Windows Form Designer generated code

		/// <summary>
		/// Required method for Designer support - do not modify
		/// the contents of this method with the code editor.
		/// </summary>
		private void InitializeComponent()
		{
            this.components = new System.ComponentModel.Container();
            this.bsServiceStockItem = new System.Windows.Forms.BindingSource(this.components);
            this.spinServiceTemplateID = new DevExpress.XtraEditors.SpinEdit();
            this.spinStockItemID = new DevExpress.XtraEditors.SpinEdit();
            this.spinQtyRequired = new DevExpress.XtraEditors.SpinEdit();
            this.lblID = new DevExpress.XtraEditors.LabelControl();
            this.lblServiceTemplateID = new DevExpress.XtraEditors.LabelControl();
            this.lblStockItemID = new DevExpress.XtraEditors.LabelControl();
            this.lblQtyRequired = new DevExpress.XtraEditors.LabelControl();
            ((System.ComponentModel.ISupportInitialize)(this.bsServiceStockItem)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.spinServiceTemplateID.Properties)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.spinStockItemID.Properties)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.spinQtyRequired.Properties)).BeginInit();
            this.SuspendLayout();
            // 
            // bsServiceStockItem
            // 
            this.bsServiceStockItem.DataSource = typeof(NorlaVio.BusinessEntities.ServiceStockItem);
            // 
            // spinServiceTemplateID
            // 
            this.spinServiceTemplateID.EditValue = new decimal(new int[] {
            1,
            0,
            0,
            0});
            this.spinServiceTemplateID.Location = new System.Drawing.Point(110, 70);
            this.spinServiceTemplateID.MenuManager = this.barManager;
            this.spinServiceTemplateID.Name = "spinServiceTemplateID";
            this.spinServiceTemplateID.Properties.Buttons.AddRange(new DevExpress.XtraEditors.Controls.EditorButton[] {
            new DevExpress.XtraEditors.Controls.EditorButton()});
            this.spinServiceTemplateID.Properties.IsFloatValue = false;
            this.spinServiceTemplateID.Properties.Mask.EditMask = "N00";
            this.spinServiceTemplateID.Properties.ReadOnly = true;
            this.spinServiceTemplateID.Size = new System.Drawing.Size(100, 20);
            this.spinServiceTemplateID.TabIndex = 1;
            // 
            // spinStockItemID
            // 
            this.spinStockItemID.EditValue = new decimal(new int[] {
            1,
            0,
            0,
            0});
            this.spinStockItemID.Location = new System.Drawing.Point(110, 95);
            this.spinStockItemID.MenuManager = this.barManager;
            this.spinStockItemID.Name = "spinStockItemID";
            this.spinStockItemID.Properties.Buttons.AddRange(new DevExpress.XtraEditors.Controls.EditorButton[] {
            new DevExpress.XtraEditors.Controls.EditorButton()});
            this.spinStockItemID.Properties.IsFloatValue = false;
            this.spinStockItemID.Properties.Mask.EditMask = "N00";
            this.spinStockItemID.Properties.ReadOnly = true;
            this.spinStockItemID.Size = new System.Drawing.Size(100, 20);
            this.spinStockItemID.TabIndex = 2;
            // 
            // spinQtyRequired
            // 
            this.spinQtyRequired.EditValue = new decimal(new int[] {
            1,
            0,
            0,
            0});
            this.spinQtyRequired.Location = new System.Drawing.Point(110, 120);
            this.spinQtyRequired.MenuManager = this.barManager;
            this.spinQtyRequired.Name = "spinQtyRequired";
            this.spinQtyRequired.Properties.Buttons.AddRange(new DevExpress.XtraEditors.Controls.EditorButton[] {
            new DevExpress.XtraEditors.Controls.EditorButton()});
            this.spinQtyRequired.Properties.DisplayFormat.FormatString = "{0:c}";
            this.spinQtyRequired.Properties.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric;
            this.spinQtyRequired.Properties.Mask.EditMask = "N00";
            this.spinQtyRequired.Properties.ReadOnly = true;
            this.spinQtyRequired.Size = new System.Drawing.Size(100, 20);
            this.spinQtyRequired.TabIndex = 3;
            // 
            // lblID
            // 
            this.lblID.Location = new System.Drawing.Point(23, 45);
            this.lblID.Name = "lblID";
            this.lblID.Size = new System.Drawing.Size(18, 13);
            this.lblID.TabIndex = 1;
            this.lblID.Text = "ID: ";
            // 
            // lblServiceTemplateID
            // 
            this.lblServiceTemplateID.Location = new System.Drawing.Point(23, 70);
            this.lblServiceTemplateID.Name = "lblServiceTemplateID";
            this.lblServiceTemplateID.Size = new System.Drawing.Size(97, 13);
            this.lblServiceTemplateID.TabIndex = 2;
            this.lblServiceTemplateID.Text = "ServiceTemplateID: ";
            // 
            // lblStockItemID
            // 
            this.lblStockItemID.Location = new System.Drawing.Point(23, 95);
            this.lblStockItemID.Name = "lblStockItemID";
            this.lblStockItemID.Size = new System.Drawing.Size(66, 13);
            this.lblStockItemID.TabIndex = 3;
            this.lblStockItemID.Text = "StockItemID: ";
            // 
            // lblQtyRequired
            // 
            this.lblQtyRequired.Location = new System.Drawing.Point(23, 120);
            this.lblQtyRequired.Name = "lblQtyRequired";
            this.lblQtyRequired.Size = new System.Drawing.Size(68, 13);
            this.lblQtyRequired.TabIndex = 4;
            this.lblQtyRequired.Text = "QtyRequired: ";
            // 
            // CRUDServiceStockItem
            // 
            this.AutoScaleDimensions = new System.Drawing.SizeF(6F, 13F);
            this.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font;
            this.ClientSize = new System.Drawing.Size(543, 256);
            this.ControlBox = false;
            this.Controls.Add(this.lblID);
            this.Controls.Add(this.spinServiceTemplateID);
            this.Controls.Add(this.lblServiceTemplateID);
            this.Controls.Add(this.spinStockItemID);
            this.Controls.Add(this.lblStockItemID);
            this.Controls.Add(this.spinQtyRequired);
            this.Controls.Add(this.lblQtyRequired);
            this.Name = "CRUDServiceStockItem";
            this.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen;
            this.Text = "ServiceStockItem Details";
            this.Load += new System.EventHandler(this.CRUDServiceStockItem_Load);
            ((System.ComponentModel.ISupportInitialize)(this.bsServiceStockItem)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.spinServiceTemplateID.Properties)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.spinStockItemID.Properties)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.spinQtyRequired.Properties)).EndInit();
            this.ResumeLayout(false);
            this.PerformLayout();

		}

		#endregion

        private DevExpress.XtraEditors.SpinEdit spinServiceTemplateID;
		private DevExpress.XtraEditors.SpinEdit spinStockItemID;
		private DevExpress.XtraEditors.SpinEdit spinQtyRequired;
        private DevExpress.XtraEditors.LabelControl lblID;
        private DevExpress.XtraEditors.LabelControl lblServiceTemplateID;
		private DevExpress.XtraEditors.LabelControl lblStockItemID;
		private DevExpress.XtraEditors.LabelControl lblQtyRequired;
	}
}

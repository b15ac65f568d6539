namespace NorlaVio.UserInterface
{
    partial class CRUDMSDSRegister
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
            this.bsMSDSRegister = new System.Windows.Forms.BindingSource();
            this.dateIssueDate = new DevExpress.XtraEditors.DateEdit();
            this.txtEmergencyPhone = new DevExpress.XtraEditors.TextEdit();
            this.txtApproved = new DevExpress.XtraEditors.TextEdit();
            this.dateApprovalDate = new DevExpress.XtraEditors.DateEdit();
            this.lblStockID = new DevExpress.XtraEditors.LabelControl();
            this.lblIssueDate = new DevExpress.XtraEditors.LabelControl();
            this.lblEmergencyPhone = new DevExpress.XtraEditors.LabelControl();
            this.lblNOHSCClass = new DevExpress.XtraEditors.LabelControl();
            this.lblApproved = new DevExpress.XtraEditors.LabelControl();
            this.lblApprovalDate = new DevExpress.XtraEditors.LabelControl();
            this.lblMSDSDocs = new DevExpress.XtraEditors.LabelControl();
            this.xcbStock = new DevExpress.XtraEditors.LookUpEdit();
            this.bsStock = new System.Windows.Forms.BindingSource();
            this.xcbMSDSDocs = new DevExpress.XtraEditors.LookUpEdit();
            this.bsDocs = new System.Windows.Forms.BindingSource();
            this.bsNOHSC = new System.Windows.Forms.BindingSource();
            this.btnOpenDoc = new DevExpress.XtraEditors.SimpleButton();
            this.labelControl1 = new DevExpress.XtraEditors.LabelControl();
            this.xcbSupplier = new DevExpress.XtraEditors.LookUpEdit();
            this.bsSupplier = new System.Windows.Forms.BindingSource();
            this.xcbNOHSCClass = new DevExpress.XtraEditors.GridLookUpEdit();
            this.picSymbols = new DevExpress.XtraEditors.Repository.RepositoryItemPictureEdit();
            this.gridLookUpEdit1View = new DevExpress.XtraGrid.Views.Grid.GridView();
            this.colID = new DevExpress.XtraGrid.Columns.GridColumn();
            this.colDescription = new DevExpress.XtraGrid.Columns.GridColumn();
            this.colSymbol = new DevExpress.XtraGrid.Columns.GridColumn();
            ((System.ComponentModel.ISupportInitialize)(this.bsMSDSRegister)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.dateIssueDate.Properties.CalendarTimeProperties)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.dateIssueDate.Properties)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.txtEmergencyPhone.Properties)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.txtApproved.Properties)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.dateApprovalDate.Properties.CalendarTimeProperties)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.dateApprovalDate.Properties)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.xcbStock.Properties)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.bsStock)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.xcbMSDSDocs.Properties)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.bsDocs)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.bsNOHSC)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.xcbSupplier.Properties)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.bsSupplier)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.xcbNOHSCClass.Properties)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.picSymbols)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.gridLookUpEdit1View)).BeginInit();
            this.SuspendLayout();
            // 
            // bsMSDSRegister
            // 
            this.bsMSDSRegister.DataSource = typeof(NorlaVio.BusinessEntities.MSDSRegister);
            // 
            // dateIssueDate
            // 
            this.dateIssueDate.EditValue = null;
            this.dateIssueDate.Location = new System.Drawing.Point(106, 82);
            this.dateIssueDate.Name = "dateIssueDate";
            this.dateIssueDate.Properties.Buttons.AddRange(new DevExpress.XtraEditors.Controls.EditorButton[] {
            new DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)});
            this.dateIssueDate.Properties.CalendarTimeProperties.Buttons.AddRange(new DevExpress.XtraEditors.Controls.EditorButton[] {
            new DevExpress.XtraEditors.Controls.EditorButton(),
            new DevExpress.XtraEditors.Controls.EditorButton()});
            this.dateIssueDate.Properties.ReadOnly = true;
            this.dateIssueDate.Size = new System.Drawing.Size(127, 20);
            this.dateIssueDate.TabIndex = 2;
            // 
            // txtEmergencyPhone
            // 
            this.txtEmergencyPhone.EditValue = "";
            this.txtEmergencyPhone.Location = new System.Drawing.Point(410, 82);
            this.txtEmergencyPhone.Name = "txtEmergencyPhone";
            this.txtEmergencyPhone.Properties.ReadOnly = true;
            this.txtEmergencyPhone.Size = new System.Drawing.Size(127, 20);
            this.txtEmergencyPhone.TabIndex = 3;
            // 
            // txtApproved
            // 
            this.txtApproved.EditValue = "";
            this.txtApproved.Location = new System.Drawing.Point(106, 134);
            this.txtApproved.Name = "txtApproved";
            this.txtApproved.Properties.ReadOnly = true;
            this.txtApproved.Size = new System.Drawing.Size(154, 20);
            this.txtApproved.TabIndex = 5;
            // 
            // dateApprovalDate
            // 
            this.dateApprovalDate.EditValue = null;
            this.dateApprovalDate.Location = new System.Drawing.Point(410, 134);
            this.dateApprovalDate.Name = "dateApprovalDate";
            this.dateApprovalDate.Properties.Buttons.AddRange(new DevExpress.XtraEditors.Controls.EditorButton[] {
            new DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)});
            this.dateApprovalDate.Properties.CalendarTimeProperties.Buttons.AddRange(new DevExpress.XtraEditors.Controls.EditorButton[] {
            new DevExpress.XtraEditors.Controls.EditorButton(),
            new DevExpress.XtraEditors.Controls.EditorButton()});
            this.dateApprovalDate.Properties.ReadOnly = true;
            this.dateApprovalDate.Size = new System.Drawing.Size(127, 20);
            this.dateApprovalDate.TabIndex = 6;
            // 
            // lblStockID
            // 
            this.lblStockID.Location = new System.Drawing.Point(42, 60);
            this.lblStockID.Name = "lblStockID";
            this.lblStockID.Size = new System.Drawing.Size(58, 13);
            this.lblStockID.TabIndex = 2;
            this.lblStockID.Text = "Stock Item: ";
            // 
            // lblIssueDate
            // 
            this.lblIssueDate.Location = new System.Drawing.Point(41, 86);
            this.lblIssueDate.Name = "lblIssueDate";
            this.lblIssueDate.Size = new System.Drawing.Size(59, 13);
            this.lblIssueDate.TabIndex = 3;
            this.lblIssueDate.Text = "Issue Date: ";
            // 
            // lblEmergencyPhone
            // 
            this.lblEmergencyPhone.Location = new System.Drawing.Point(311, 86);
            this.lblEmergencyPhone.Name = "lblEmergencyPhone";
            this.lblEmergencyPhone.Size = new System.Drawing.Size(93, 13);
            this.lblEmergencyPhone.TabIndex = 4;
            this.lblEmergencyPhone.Text = "Emergency Phone: ";
            // 
            // lblNOHSCClass
            // 
            this.lblNOHSCClass.Location = new System.Drawing.Point(30, 112);
            this.lblNOHSCClass.Name = "lblNOHSCClass";
            this.lblNOHSCClass.Size = new System.Drawing.Size(70, 13);
            this.lblNOHSCClass.TabIndex = 5;
            this.lblNOHSCClass.Text = "NOHSC Class: ";
            // 
            // lblApproved
            // 
            this.lblApproved.Location = new System.Drawing.Point(46, 138);
            this.lblApproved.Name = "lblApproved";
            this.lblApproved.Size = new System.Drawing.Size(54, 13);
            this.lblApproved.TabIndex = 6;
            this.lblApproved.Text = "Approved: ";
            // 
            // lblApprovalDate
            // 
            this.lblApprovalDate.Location = new System.Drawing.Point(328, 138);
            this.lblApprovalDate.Name = "lblApprovalDate";
            this.lblApprovalDate.Size = new System.Drawing.Size(76, 13);
            this.lblApprovalDate.TabIndex = 7;
            this.lblApprovalDate.Text = "Approval Date: ";
            // 
            // lblMSDSDocs
            // 
            this.lblMSDSDocs.Location = new System.Drawing.Point(45, 164);
            this.lblMSDSDocs.Name = "lblMSDSDocs";
            this.lblMSDSDocs.Size = new System.Drawing.Size(47, 13);
            this.lblMSDSDocs.TabIndex = 8;
            this.lblMSDSDocs.Text = "SDS Doc: ";
            // 
            // xcbStock
            // 
            this.xcbStock.EditValue = new decimal(new int[] {
            1,
            0,
            0,
            0});
            this.xcbStock.Location = new System.Drawing.Point(106, 56);
            this.xcbStock.Name = "xcbStock";
            this.xcbStock.Properties.Buttons.AddRange(new DevExpress.XtraEditors.Controls.EditorButton[] {
            new DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)});
            this.xcbStock.Properties.Columns.AddRange(new DevExpress.XtraEditors.Controls.LookUpColumnInfo[] {
            new DevExpress.XtraEditors.Controls.LookUpColumnInfo("ID", "ID", 34, DevExpress.Utils.FormatType.Numeric, "", false, DevExpress.Utils.HorzAlignment.Far),
            new DevExpress.XtraEditors.Controls.LookUpColumnInfo("StockCode", "Stock Code", 100, DevExpress.Utils.FormatType.None, "", true, DevExpress.Utils.HorzAlignment.Near),
            new DevExpress.XtraEditors.Controls.LookUpColumnInfo("ItemType", "Item Type", 100, DevExpress.Utils.FormatType.None, "", true, DevExpress.Utils.HorzAlignment.Near),
            new DevExpress.XtraEditors.Controls.LookUpColumnInfo("Description", "Description", 250, DevExpress.Utils.FormatType.None, "", true, DevExpress.Utils.HorzAlignment.Near),
            new DevExpress.XtraEditors.Controls.LookUpColumnInfo("Brand", "Brand", 100, DevExpress.Utils.FormatType.None, "", true, DevExpress.Utils.HorzAlignment.Near),
            new DevExpress.XtraEditors.Controls.LookUpColumnInfo("Model", "Model", 100, DevExpress.Utils.FormatType.None, "", true, DevExpress.Utils.HorzAlignment.Near)});
            this.xcbStock.Properties.DataSource = this.bsStock;
            this.xcbStock.Properties.DisplayMember = "Description";
            this.xcbStock.Properties.DropDownRows = 20;
            this.xcbStock.Properties.NullText = "";
            this.xcbStock.Properties.PopupWidth = 650;
            this.xcbStock.Properties.ReadOnly = true;
            this.xcbStock.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.Standard;
            this.xcbStock.Properties.ValueMember = "ID";
            this.xcbStock.Size = new System.Drawing.Size(431, 20);
            this.xcbStock.TabIndex = 1;
            // 
            // bsStock
            // 
            this.bsStock.DataSource = typeof(NorlaVio.BusinessEntities.StockItem);
            // 
            // xcbMSDSDocs
            // 
            this.xcbMSDSDocs.EditValue = new decimal(new int[] {
            1,
            0,
            0,
            0});
            this.xcbMSDSDocs.Location = new System.Drawing.Point(106, 160);
            this.xcbMSDSDocs.Name = "xcbMSDSDocs";
            this.xcbMSDSDocs.Properties.Buttons.AddRange(new DevExpress.XtraEditors.Controls.EditorButton[] {
            new DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)});
            this.xcbMSDSDocs.Properties.Columns.AddRange(new DevExpress.XtraEditors.Controls.LookUpColumnInfo[] {
            new DevExpress.XtraEditors.Controls.LookUpColumnInfo("ID", "ID", 34, DevExpress.Utils.FormatType.Numeric, "", false, DevExpress.Utils.HorzAlignment.Far),
            new DevExpress.XtraEditors.Controls.LookUpColumnInfo("DocTitle", "Doc Title", 250, DevExpress.Utils.FormatType.None, "", true, DevExpress.Utils.HorzAlignment.Near)});
            this.xcbMSDSDocs.Properties.DataSource = this.bsDocs;
            this.xcbMSDSDocs.Properties.DisplayMember = "DocTitle";
            this.xcbMSDSDocs.Properties.DropDownRows = 20;
            this.xcbMSDSDocs.Properties.NullText = "";
            this.xcbMSDSDocs.Properties.PopupWidth = 250;
            this.xcbMSDSDocs.Properties.ReadOnly = true;
            this.xcbMSDSDocs.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.Standard;
            this.xcbMSDSDocs.Properties.ValueMember = "ID";
            this.xcbMSDSDocs.Size = new System.Drawing.Size(431, 20);
            this.xcbMSDSDocs.TabIndex = 7;
            // 
            // bsDocs
            // 
            this.bsDocs.DataSource = typeof(NorlaVio.BusinessEntities.DocManagement);
            // 
            // bsNOHSC
            // 
            this.bsNOHSC.DataSource = typeof(NorlaVio.BusinessEntities.HazardsNOHSC);
            // 
            // btnOpenDoc
            // 
            this.btnOpenDoc.Appearance.BackColor = System.Drawing.Color.FromArgb(((int)(((byte)(255)))), ((int)(((byte)(192)))), ((int)(((byte)(128)))));
            this.btnOpenDoc.Appearance.BackColor2 = System.Drawing.Color.FromArgb(((int)(((byte)(255)))), ((int)(((byte)(128)))), ((int)(((byte)(0)))));
            this.btnOpenDoc.Appearance.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.Vertical;
            this.btnOpenDoc.Appearance.Options.UseBackColor = true;
            this.btnOpenDoc.Location = new System.Drawing.Point(544, 159);
            this.btnOpenDoc.LookAndFeel.Style = DevExpress.LookAndFeel.LookAndFeelStyle.Style3D;
            this.btnOpenDoc.LookAndFeel.UseDefaultLookAndFeel = false;
            this.btnOpenDoc.Name = "btnOpenDoc";
            this.btnOpenDoc.Size = new System.Drawing.Size(75, 23);
            this.btnOpenDoc.TabIndex = 13;
            this.btnOpenDoc.Text = "Open Doc";
            this.btnOpenDoc.Click += new System.EventHandler(this.btnOpenDoc_Click);
            // 
            // labelControl1
            // 
            this.labelControl1.Location = new System.Drawing.Point(359, 112);
            this.labelControl1.Name = "labelControl1";
            this.labelControl1.Size = new System.Drawing.Size(45, 13);
            this.labelControl1.TabIndex = 19;
            this.labelControl1.Text = "Supplier: ";
            // 
            // xcbSupplier
            // 
            this.xcbSupplier.EditValue = new decimal(new int[] {
            1,
            0,
            0,
            0});
            this.xcbSupplier.Location = new System.Drawing.Point(410, 108);
            this.xcbSupplier.Name = "xcbSupplier";
            this.xcbSupplier.Properties.Buttons.AddRange(new DevExpress.XtraEditors.Controls.EditorButton[] {
            new DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)});
            this.xcbSupplier.Properties.Columns.AddRange(new DevExpress.XtraEditors.Controls.LookUpColumnInfo[] {
            new DevExpress.XtraEditors.Controls.LookUpColumnInfo("ID", "ID", 34, DevExpress.Utils.FormatType.Numeric, "", false, DevExpress.Utils.HorzAlignment.Far),
            new DevExpress.XtraEditors.Controls.LookUpColumnInfo("SupplierName", "Supplier Name", 100, DevExpress.Utils.FormatType.None, "", true, DevExpress.Utils.HorzAlignment.Near),
            new DevExpress.XtraEditors.Controls.LookUpColumnInfo("Suburb", "Suburb", 80, DevExpress.Utils.FormatType.None, "", true, DevExpress.Utils.HorzAlignment.Near)});
            this.xcbSupplier.Properties.DataSource = this.bsSupplier;
            this.xcbSupplier.Properties.DisplayMember = "SupplierName";
            this.xcbSupplier.Properties.DropDownRows = 20;
            this.xcbSupplier.Properties.NullText = "";
            this.xcbSupplier.Properties.PopupWidth = 250;
            this.xcbSupplier.Properties.ReadOnly = true;
            this.xcbSupplier.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.Standard;
            this.xcbSupplier.Properties.ValueMember = "ID";
            this.xcbSupplier.Size = new System.Drawing.Size(209, 20);
            this.xcbSupplier.TabIndex = 18;
            // 
            // bsSupplier
            // 
            this.bsSupplier.DataSource = typeof(NorlaVio.BusinessEntities.Supplier);
            // 
            // xcbNOHSCClass
            // 
            this.xcbNOHSCClass.Location = new System.Drawing.Point(106, 109);
            this.xcbNOHSCClass.Name = "xcbNOHSCClass";
            this.xcbNOHSCClass.Properties.Buttons.AddRange(new DevExpress.XtraEditors.Controls.EditorButton[] {
            new DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)});
            this.xcbNOHSCClass.Properties.DataSource = this.bsNOHSC;
            this.xcbNOHSCClass.Properties.DisplayMember = "Description";
            this.xcbNOHSCClass.Properties.NullText = "";
            this.xcbNOHSCClass.Properties.ReadOnly = true;
            this.xcbNOHSCClass.Properties.RepositoryItems.AddRange(new DevExpress.XtraEditors.Repository.RepositoryItem[] {
            this.picSymbols});
            this.xcbNOHSCClass.Properties.ValueMember = "ID";
            this.xcbNOHSCClass.Properties.View = this.gridLookUpEdit1View;
            this.xcbNOHSCClass.Size = new System.Drawing.Size(154, 20);
            this.xcbNOHSCClass.TabIndex = 24;
            // 
            // picSymbols
            // 
            this.picSymbols.Name = "picSymbols";
            // 
            // gridLookUpEdit1View
            // 
            this.gridLookUpEdit1View.Columns.AddRange(new DevExpress.XtraGrid.Columns.GridColumn[] {
            this.colID,
            this.colDescription,
            this.colSymbol});
            this.gridLookUpEdit1View.FocusRectStyle = DevExpress.XtraGrid.Views.Grid.DrawFocusRectStyle.RowFocus;
            this.gridLookUpEdit1View.Name = "gridLookUpEdit1View";
            this.gridLookUpEdit1View.OptionsSelection.EnableAppearanceFocusedCell = false;
            this.gridLookUpEdit1View.OptionsView.ShowGroupPanel = false;
            // 
            // colID
            // 
            this.colID.FieldName = "ID";
            this.colID.Name = "colID";
            // 
            // colDescription
            // 
            this.colDescription.FieldName = "Description";
            this.colDescription.Name = "colDescription";
            this.colDescription.Visible = true;
            this.colDescription.VisibleIndex = 0;
            this.colDescription.Width = 200;
            // 
            // colSymbol
            // 
            this.colSymbol.ColumnEdit = this.picSymbols;
            this.colSymbol.FieldName = "Symbol";
            this.colSymbol.Name = "colSymbol";
            this.colSymbol.Visible = true;
            this.colSymbol.VisibleIndex = 1;
            this.colSymbol.Width = 48;
            // 
            // CRUDMSDSRegister
            // 
            this.AutoScaleDimensions = new System.Drawing.SizeF(6F, 13F);
            this.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font;
            this.ClientSize = new System.Drawing.Size(654, 209);
            this.ControlBox = false;
            this.Controls.Add(this.xcbNOHSCClass);
            this.Controls.Add(this.labelControl1);
            this.Controls.Add(this.xcbSupplier);
            this.Controls.Add(this.btnOpenDoc);
            this.Controls.Add(this.lblStockID);
            this.Controls.Add(this.dateIssueDate);
            this.Controls.Add(this.lblIssueDate);
            this.Controls.Add(this.txtEmergencyPhone);
            this.Controls.Add(this.lblEmergencyPhone);
            this.Controls.Add(this.lblNOHSCClass);
            this.Controls.Add(this.txtApproved);
            this.Controls.Add(this.lblApproved);
            this.Controls.Add(this.dateApprovalDate);
            this.Controls.Add(this.lblApprovalDate);
            this.Controls.Add(this.lblMSDSDocs);
            this.Controls.Add(this.xcbStock);
            this.Controls.Add(this.xcbMSDSDocs);
            this.Name = "CRUDMSDSRegister";
            this.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen;
            this.Text = "SDS Document Details";
            this.Load += new System.EventHandler(this.CRUDMSDSRegister_Load);
            ((System.ComponentModel.ISupportInitialize)(this.bsMSDSRegister)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.dateIssueDate.Properties.CalendarTimeProperties)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.dateIssueDate.Properties)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.txtEmergencyPhone.Properties)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.txtApproved.Properties)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.dateApprovalDate.Properties.CalendarTimeProperties)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.dateApprovalDate.Properties)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.xcbStock.Properties)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.bsStock)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.xcbMSDSDocs.Properties)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.bsDocs)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.bsNOHSC)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.xcbSupplier.Properties)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.bsSupplier)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.xcbNOHSCClass.Properties)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.picSymbols)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.gridLookUpEdit1View)).EndInit();
            this.ResumeLayout(false);
            this.PerformLayout();

        }

        #endregion

        private System.Windows.Forms.BindingSource bsMSDSRegister;
        private DevExpress.XtraEditors.DateEdit dateIssueDate;
        private DevExpress.XtraEditors.TextEdit txtEmergencyPhone;
        private DevExpress.XtraEditors.TextEdit txtApproved;
        private DevExpress.XtraEditors.DateEdit dateApprovalDate;
        private DevExpress.XtraEditors.LabelControl lblStockID;
        private DevExpress.XtraEditors.LabelControl lblIssueDate;
        private DevExpress.XtraEditors.LabelControl lblEmergencyPhone;
        private DevExpress.XtraEditors.LabelControl lblNOHSCClass;
        private DevExpress.XtraEditors.LabelControl lblApproved;
        private DevExpress.XtraEditors.LabelControl lblApprovalDate;
        private DevExpress.XtraEditors.LabelControl lblMSDSDocs;
        private DevExpress.XtraEditors.LookUpEdit xcbStock;
        private DevExpress.XtraEditors.LookUpEdit xcbMSDSDocs;
        private DevExpress.XtraEditors.SimpleButton btnOpenDoc;
        private System.Windows.Forms.BindingSource bsStock;
        private System.Windows.Forms.BindingSource bsNOHSC;
        private System.Windows.Forms.BindingSource bsDocs;
        private DevExpress.XtraEditors.LabelControl labelControl1;
        private DevExpress.XtraEditors.LookUpEdit xcbSupplier;
        private System.Windows.Forms.BindingSource bsSupplier;
        private DevExpress.XtraEditors.GridLookUpEdit xcbNOHSCClass;
        private DevExpress.XtraEditors.Repository.RepositoryItemPictureEdit picSymbols;
        private DevExpress.XtraGrid.Views.Grid.GridView gridLookUpEdit1View;
        private DevExpress.XtraGrid.Columns.GridColumn colID;
        private DevExpress.XtraGrid.Columns.GridColumn colDescription;
        private DevExpress.XtraGrid.Columns.GridColumn colSymbol;

    }
}

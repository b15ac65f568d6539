namespace NorlaVio.UserInterface
{
    partial class CRUDPreStartIssue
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
            DevExpress.Utils.SuperToolTip superToolTip1 = new DevExpress.Utils.SuperToolTip();
            DevExpress.Utils.ToolTipTitleItem toolTipTitleItem1 = new DevExpress.Utils.ToolTipTitleItem();
            DevExpress.Utils.ToolTipItem toolTipItem1 = new DevExpress.Utils.ToolTipItem();
            DevExpress.Utils.ToolTipSeparatorItem toolTipSeparatorItem1 = new DevExpress.Utils.ToolTipSeparatorItem();
            DevExpress.Utils.ToolTipTitleItem toolTipTitleItem2 = new DevExpress.Utils.ToolTipTitleItem();
            this.bsPreStartIssue = new System.Windows.Forms.BindingSource(this.components);
            this.txtTitle = new DevExpress.XtraEditors.TextEdit();
            this.txtDescription = new DevExpress.XtraEditors.TextEdit();
            this.chkReportForService = new DevExpress.XtraEditors.CheckEdit();
            this.lblTitle = new DevExpress.XtraEditors.LabelControl();
            this.lblDescription = new DevExpress.XtraEditors.LabelControl();
            this.lblSeverity = new DevExpress.XtraEditors.LabelControl();
            this.txtSeverity = new DevExpress.XtraEditors.ComboBoxEdit();
            this.chkActive = new DevExpress.XtraEditors.CheckEdit();
            this.btnOpenDoc = new DevExpress.XtraEditors.SimpleButton();
            this.btnUpload = new DevExpress.XtraEditors.SimpleButton();
            this.xcbDocs = new DevExpress.XtraEditors.LookUpEdit();
            this.bsDocs = new System.Windows.Forms.BindingSource(this.components);
            this.labelControl1 = new DevExpress.XtraEditors.LabelControl();
            this.labelControl2 = new DevExpress.XtraEditors.LabelControl();
            this.bsAssetTypes = new System.Windows.Forms.BindingSource(this.components);
            this.xcbAssetTypes = new DevExpress.XtraEditors.LookUpEdit();
            this.chkNonBoolean = new DevExpress.XtraEditors.CheckEdit();
            ((System.ComponentModel.ISupportInitialize)(this.bsPreStartIssue)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.txtTitle.Properties)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.txtDescription.Properties)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.chkReportForService.Properties)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.txtSeverity.Properties)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.chkActive.Properties)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.xcbDocs.Properties)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.bsDocs)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.bsAssetTypes)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.xcbAssetTypes.Properties)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.chkNonBoolean.Properties)).BeginInit();
            this.SuspendLayout();
            // 
            // bsPreStartIssue
            // 
            this.bsPreStartIssue.DataSource = typeof(NorlaVio.BusinessEntities.PreStartIssue);
            // 
            // txtTitle
            // 
            this.txtTitle.EditValue = "";
            this.txtTitle.Location = new System.Drawing.Point(80, 55);
            this.txtTitle.Name = "txtTitle";
            this.txtTitle.Properties.ReadOnly = true;
            this.txtTitle.Size = new System.Drawing.Size(329, 20);
            this.txtTitle.TabIndex = 0;
            this.txtTitle.Leave += new System.EventHandler(this.txtTitle_Leave);
            // 
            // txtDescription
            // 
            this.txtDescription.EditValue = "";
            this.txtDescription.Location = new System.Drawing.Point(80, 81);
            this.txtDescription.Name = "txtDescription";
            this.txtDescription.Properties.ReadOnly = true;
            this.txtDescription.Size = new System.Drawing.Size(618, 20);
            this.txtDescription.TabIndex = 3;
            // 
            // chkReportForService
            // 
            this.chkReportForService.Location = new System.Drawing.Point(576, 56);
            this.chkReportForService.Name = "chkReportForService";
            this.chkReportForService.Properties.Caption = "Report for Service?";
            this.chkReportForService.Properties.ReadOnly = true;
            this.chkReportForService.Size = new System.Drawing.Size(120, 19);
            this.chkReportForService.TabIndex = 2;
            // 
            // lblTitle
            // 
            this.lblTitle.Location = new System.Drawing.Point(49, 58);
            this.lblTitle.Name = "lblTitle";
            this.lblTitle.Size = new System.Drawing.Size(27, 13);
            this.lblTitle.TabIndex = 2;
            this.lblTitle.Text = "Title: ";
            // 
            // lblDescription
            // 
            this.lblDescription.Location = new System.Drawing.Point(16, 84);
            this.lblDescription.Name = "lblDescription";
            this.lblDescription.Size = new System.Drawing.Size(60, 13);
            this.lblDescription.TabIndex = 3;
            this.lblDescription.Text = "Description: ";
            // 
            // lblSeverity
            // 
            this.lblSeverity.Location = new System.Drawing.Point(29, 111);
            this.lblSeverity.Name = "lblSeverity";
            this.lblSeverity.Size = new System.Drawing.Size(47, 13);
            this.lblSeverity.TabIndex = 4;
            this.lblSeverity.Text = "Severity: ";
            // 
            // txtSeverity
            // 
            this.txtSeverity.EditValue = "Severity";
            this.txtSeverity.Location = new System.Drawing.Point(80, 107);
            this.txtSeverity.Name = "txtSeverity";
            this.txtSeverity.Properties.Buttons.AddRange(new DevExpress.XtraEditors.Controls.EditorButton[] {
            new DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)});
            this.txtSeverity.Properties.Items.AddRange(new object[] {
            "MINOR",
            "MODERATE",
            "SERIOUS",
            "DANGEROUS",
            "EXTREME",
            "SAFETY"});
            this.txtSeverity.Properties.ReadOnly = true;
            this.txtSeverity.Size = new System.Drawing.Size(100, 20);
            this.txtSeverity.TabIndex = 4;
            // 
            // chkActive
            // 
            this.chkActive.Location = new System.Drawing.Point(464, 56);
            this.chkActive.Name = "chkActive";
            this.chkActive.Properties.Caption = "Active?";
            this.chkActive.Properties.ReadOnly = true;
            this.chkActive.Size = new System.Drawing.Size(79, 19);
            this.chkActive.TabIndex = 1;
            // 
            // btnOpenDoc
            // 
            this.btnOpenDoc.Appearance.BackColor = System.Drawing.Color.SandyBrown;
            this.btnOpenDoc.Appearance.BackColor2 = System.Drawing.Color.SandyBrown;
            this.btnOpenDoc.Appearance.Options.UseBackColor = true;
            this.btnOpenDoc.Location = new System.Drawing.Point(36, 133);
            this.btnOpenDoc.LookAndFeel.Style = DevExpress.LookAndFeel.LookAndFeelStyle.Flat;
            this.btnOpenDoc.LookAndFeel.UseDefaultLookAndFeel = false;
            this.btnOpenDoc.Name = "btnOpenDoc";
            this.btnOpenDoc.Size = new System.Drawing.Size(36, 20);
            this.btnOpenDoc.TabIndex = 29;
            this.btnOpenDoc.Text = "Doc:";
            this.btnOpenDoc.Visible = false;
            this.btnOpenDoc.Click += new System.EventHandler(this.btnOpenDoc_Click);
            // 
            // btnUpload
            // 
            this.btnUpload.Location = new System.Drawing.Point(627, 133);
            this.btnUpload.Name = "btnUpload";
            this.btnUpload.Size = new System.Drawing.Size(71, 20);
            this.btnUpload.TabIndex = 8;
            this.btnUpload.Text = "Upload Doc";
            this.btnUpload.Click += new System.EventHandler(this.btnUpload_Click);
            // 
            // xcbDocs
            // 
            this.xcbDocs.Location = new System.Drawing.Point(80, 133);
            this.xcbDocs.Name = "xcbDocs";
            this.xcbDocs.Properties.Buttons.AddRange(new DevExpress.XtraEditors.Controls.EditorButton[] {
            new DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)});
            this.xcbDocs.Properties.Columns.AddRange(new DevExpress.XtraEditors.Controls.LookUpColumnInfo[] {
            new DevExpress.XtraEditors.Controls.LookUpColumnInfo("ID", "ID", 34, DevExpress.Utils.FormatType.Numeric, "", false, DevExpress.Utils.HorzAlignment.Far),
            new DevExpress.XtraEditors.Controls.LookUpColumnInfo("DateIn", "Date In", 46, DevExpress.Utils.FormatType.DateTime, "d/MM/yyyy", true, DevExpress.Utils.HorzAlignment.Near),
            new DevExpress.XtraEditors.Controls.LookUpColumnInfo("DocTitle", "Doc Title", 250, DevExpress.Utils.FormatType.None, "", true, DevExpress.Utils.HorzAlignment.Near),
            new DevExpress.XtraEditors.Controls.LookUpColumnInfo("Revision", "Revision", 50, DevExpress.Utils.FormatType.None, "", true, DevExpress.Utils.HorzAlignment.Near),
            new DevExpress.XtraEditors.Controls.LookUpColumnInfo("DocUsed", "Doc Used", 55, DevExpress.Utils.FormatType.None, "", true, DevExpress.Utils.HorzAlignment.Near)});
            this.xcbDocs.Properties.DataSource = this.bsDocs;
            this.xcbDocs.Properties.DisplayMember = "DocTitle";
            this.xcbDocs.Properties.DropDownRows = 20;
            this.xcbDocs.Properties.NullText = "";
            this.xcbDocs.Properties.PopupWidth = 450;
            this.xcbDocs.Properties.ReadOnly = true;
            this.xcbDocs.Properties.ValueMember = "ID";
            this.xcbDocs.Size = new System.Drawing.Size(541, 20);
            this.xcbDocs.TabIndex = 7;
            // 
            // bsDocs
            // 
            this.bsDocs.DataSource = typeof(NorlaVio.BusinessEntities.DocManagement);
            // 
            // labelControl1
            // 
            this.labelControl1.Location = new System.Drawing.Point(51, 137);
            this.labelControl1.Name = "labelControl1";
            this.labelControl1.Size = new System.Drawing.Size(25, 13);
            this.labelControl1.TabIndex = 30;
            this.labelControl1.Text = "Doc: ";
            // 
            // labelControl2
            // 
            this.labelControl2.Location = new System.Drawing.Point(430, 111);
            this.labelControl2.Name = "labelControl2";
            this.labelControl2.Size = new System.Drawing.Size(61, 13);
            this.labelControl2.TabIndex = 4;
            this.labelControl2.Text = "Asset Type: ";
            // 
            // bsAssetTypes
            // 
            this.bsAssetTypes.DataSource = typeof(NorlaVio.BusinessEntities.EquipmentType);
            // 
            // xcbAssetTypes
            // 
            this.xcbAssetTypes.Location = new System.Drawing.Point(496, 107);
            this.xcbAssetTypes.Name = "xcbAssetTypes";
            this.xcbAssetTypes.Properties.Buttons.AddRange(new DevExpress.XtraEditors.Controls.EditorButton[] {
            new DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)});
            this.xcbAssetTypes.Properties.Columns.AddRange(new DevExpress.XtraEditors.Controls.LookUpColumnInfo[] {
            new DevExpress.XtraEditors.Controls.LookUpColumnInfo("ID", "ID", 34, DevExpress.Utils.FormatType.Numeric, "", false, DevExpress.Utils.HorzAlignment.Far),
            new DevExpress.XtraEditors.Controls.LookUpColumnInfo("Description", "Description", 200, DevExpress.Utils.FormatType.None, "", true, DevExpress.Utils.HorzAlignment.Near)});
            this.xcbAssetTypes.Properties.DataSource = this.bsAssetTypes;
            this.xcbAssetTypes.Properties.DisplayMember = "Description";
            this.xcbAssetTypes.Properties.DropDownRows = 20;
            this.xcbAssetTypes.Properties.NullText = "";
            this.xcbAssetTypes.Properties.PopupWidth = 200;
            this.xcbAssetTypes.Properties.ReadOnly = true;
            this.xcbAssetTypes.Properties.ValueMember = "ID";
            this.xcbAssetTypes.Size = new System.Drawing.Size(202, 20);
            this.xcbAssetTypes.TabIndex = 6;
            // 
            // chkNonBoolean
            // 
            this.chkNonBoolean.Location = new System.Drawing.Point(193, 108);
            this.chkNonBoolean.Name = "chkNonBoolean";
            this.chkNonBoolean.Properties.Caption = "This issue requires a non-boolean answer.";
            this.chkNonBoolean.Properties.ReadOnly = true;
            this.chkNonBoolean.Size = new System.Drawing.Size(231, 19);
            toolTipTitleItem1.Text = "Non-Boolean Answer";
            toolTipItem1.LeftIndent = 6;
            toolTipItem1.Text = "If this issue requires an answer that is not a simple 'True/False', then this box should be ticked. ";
            toolTipTitleItem2.LeftIndent = 6;
            toolTipTitleItem2.Text = "Numerical, alphanumerical, and colours would be some of the answers that require this box to be ticked.";
            superToolTip1.Items.Add(toolTipTitleItem1);
            superToolTip1.Items.Add(toolTipItem1);
            superToolTip1.Items.Add(toolTipSeparatorItem1);
            superToolTip1.Items.Add(toolTipTitleItem2);
            this.chkNonBoolean.SuperTip = superToolTip1;
            this.chkNonBoolean.TabIndex = 5;
            // 
            // CRUDPreStartIssue
            // 
            this.AutoScaleDimensions = new System.Drawing.SizeF(6F, 13F);
            this.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font;
            this.ClientSize = new System.Drawing.Size(715, 169);
            this.ControlBox = false;
            this.Controls.Add(this.xcbAssetTypes);
            this.Controls.Add(this.labelControl1);
            this.Controls.Add(this.btnOpenDoc);
            this.Controls.Add(this.btnUpload);
            this.Controls.Add(this.xcbDocs);
            this.Controls.Add(this.chkNonBoolean);
            this.Controls.Add(this.chkActive);
            this.Controls.Add(this.txtTitle);
            this.Controls.Add(this.lblTitle);
            this.Controls.Add(this.txtDescription);
            this.Controls.Add(this.lblDescription);
            this.Controls.Add(this.labelControl2);
            this.Controls.Add(this.lblSeverity);
            this.Controls.Add(this.chkReportForService);
            this.Controls.Add(this.txtSeverity);
            this.Name = "CRUDPreStartIssue";
            this.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen;
            this.Text = "Inspection Issue Details";
            this.Load += new System.EventHandler(this.CRUDPreStartIssue_Load);
            ((System.ComponentModel.ISupportInitialize)(this.bsPreStartIssue)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.txtTitle.Properties)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.txtDescription.Properties)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.chkReportForService.Properties)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.txtSeverity.Properties)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.chkActive.Properties)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.xcbDocs.Properties)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.bsDocs)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.bsAssetTypes)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.xcbAssetTypes.Properties)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.chkNonBoolean.Properties)).EndInit();
            this.ResumeLayout(false);
            this.PerformLayout();

        }

        #endregion

        private System.Windows.Forms.BindingSource bsPreStartIssue;
        private DevExpress.XtraEditors.TextEdit txtTitle;
        private DevExpress.XtraEditors.TextEdit txtDescription;
        private DevExpress.XtraEditors.CheckEdit chkReportForService;
        private DevExpress.XtraEditors.LabelControl lblTitle;
        private DevExpress.XtraEditors.LabelControl lblDescription;
        private DevExpress.XtraEditors.LabelControl lblSeverity;
        private DevExpress.XtraEditors.ComboBoxEdit txtSeverity;
        private DevExpress.XtraEditors.CheckEdit chkActive;
        private DevExpress.XtraEditors.SimpleButton btnOpenDoc;
        private DevExpress.XtraEditors.SimpleButton btnUpload;
        private DevExpress.XtraEditors.LookUpEdit xcbDocs;
        private System.Windows.Forms.BindingSource bsDocs;
        private DevExpress.XtraEditors.LabelControl labelControl1;
        private DevExpress.XtraEditors.LabelControl labelControl2;
        private System.Windows.Forms.BindingSource bsAssetTypes;
        private DevExpress.XtraEditors.LookUpEdit xcbAssetTypes;
        private DevExpress.XtraEditors.CheckEdit chkNonBoolean;
    }
}

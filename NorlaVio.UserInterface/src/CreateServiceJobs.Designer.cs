namespace NorlaVio.UserInterface
{
    partial class CreateServiceJobs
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
            this.xcbAssetType = new DevExpress.XtraEditors.LookUpEdit();
            this.bsAssetTypes = new System.Windows.Forms.BindingSource(this.components);
            this.rgType = new DevExpress.XtraEditors.RadioGroup();
            this.btnCreate = new DevExpress.XtraEditors.SimpleButton();
            this.btnCancel = new DevExpress.XtraEditors.SimpleButton();
            this.labelControl3 = new DevExpress.XtraEditors.LabelControl();
            ((System.ComponentModel.ISupportInitialize)(this.xcbAssetType.Properties)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.bsAssetTypes)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.rgType.Properties)).BeginInit();
            this.SuspendLayout();
            // 
            // xcbAssetType
            // 
            this.xcbAssetType.Location = new System.Drawing.Point(30, 54);
            this.xcbAssetType.Name = "xcbAssetType";
            this.xcbAssetType.Properties.Buttons.AddRange(new DevExpress.XtraEditors.Controls.EditorButton[] {
            new DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)});
            this.xcbAssetType.Properties.Columns.AddRange(new DevExpress.XtraEditors.Controls.LookUpColumnInfo[] {
            new DevExpress.XtraEditors.Controls.LookUpColumnInfo("ID", "ID", 34, DevExpress.Utils.FormatType.Numeric, "", false, DevExpress.Utils.HorzAlignment.Far),
            new DevExpress.XtraEditors.Controls.LookUpColumnInfo("Description", "Description", 200, DevExpress.Utils.FormatType.None, "", true, DevExpress.Utils.HorzAlignment.Near)});
            this.xcbAssetType.Properties.DataSource = this.bsAssetTypes;
            this.xcbAssetType.Properties.DisplayMember = "Description";
            this.xcbAssetType.Properties.NullText = "";
            this.xcbAssetType.Properties.PopupWidth = 200;
            this.xcbAssetType.Properties.ValueMember = "ID";
            this.xcbAssetType.Size = new System.Drawing.Size(224, 20);
            this.xcbAssetType.TabIndex = 0;
            this.xcbAssetType.Visible = false;
            // 
            // bsAssetTypes
            // 
            this.bsAssetTypes.DataSource = typeof(NorlaVio.BusinessEntities.EquipmentType);
            // 
            // rgType
            // 
            this.rgType.Location = new System.Drawing.Point(30, 12);
            this.rgType.Name = "rgType";
            this.rgType.Properties.Items.AddRange(new DevExpress.XtraEditors.Controls.RadioGroupItem[] {
            new DevExpress.XtraEditors.Controls.RadioGroupItem(null, "All"),
            new DevExpress.XtraEditors.Controls.RadioGroupItem(null, "Single Asset Type")});
            this.rgType.Size = new System.Drawing.Size(224, 29);
            this.rgType.TabIndex = 1;
            this.rgType.SelectedIndexChanged += new System.EventHandler(this.rgType_SelectedIndexChanged);
            // 
            // btnCreate
            // 
            this.btnCreate.Location = new System.Drawing.Point(147, 128);
            this.btnCreate.Name = "btnCreate";
            this.btnCreate.Size = new System.Drawing.Size(125, 40);
            this.btnCreate.TabIndex = 7;
            this.btnCreate.Text = "Create";
            this.btnCreate.Click += new System.EventHandler(this.btnCreate_Click);
            // 
            // btnCancel
            // 
            this.btnCancel.Location = new System.Drawing.Point(12, 128);
            this.btnCancel.Name = "btnCancel";
            this.btnCancel.Size = new System.Drawing.Size(125, 40);
            this.btnCancel.TabIndex = 6;
            this.btnCancel.Text = "Cancel";
            this.btnCancel.Click += new System.EventHandler(this.btnCancel_Click);
            // 
            // labelControl3
            // 
            this.labelControl3.Appearance.Font = new System.Drawing.Font("Tahoma", 8.25F, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.labelControl3.Appearance.ForeColor = System.Drawing.Color.Red;
            this.labelControl3.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center;
            this.labelControl3.Appearance.TextOptions.WordWrap = DevExpress.Utils.WordWrap.NoWrap;
            this.labelControl3.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None;
            this.labelControl3.Location = new System.Drawing.Point(24, 82);
            this.labelControl3.Name = "labelControl3";
            this.labelControl3.Size = new System.Drawing.Size(235, 40);
            this.labelControl3.TabIndex = 8;
            this.labelControl3.Text = "NB. Jobs will only be created for services that do not have an existing job.";
            // 
            // CreateServiceJobs
            // 
            this.AutoScaleDimensions = new System.Drawing.SizeF(6F, 13F);
            this.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font;
            this.ClientSize = new System.Drawing.Size(284, 173);
            this.ControlBox = false;
            this.Controls.Add(this.labelControl3);
            this.Controls.Add(this.btnCreate);
            this.Controls.Add(this.btnCancel);
            this.Controls.Add(this.rgType);
            this.Controls.Add(this.xcbAssetType);
            this.Name = "CreateServiceJobs";
            this.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen;
            this.Text = "Create Service Jobs";
            this.Load += new System.EventHandler(this.CreateServiceJobs_Load);
            ((System.ComponentModel.ISupportInitialize)(this.xcbAssetType.Properties)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.bsAssetTypes)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.rgType.Properties)).EndInit();
            this.ResumeLayout(false);

        }

        #endregion

        private DevExpress.XtraEditors.LookUpEdit xcbAssetType;
        private DevExpress.XtraEditors.RadioGroup rgType;
        private System.Windows.Forms.BindingSource bsAssetTypes;
        private DevExpress.XtraEditors.SimpleButton btnCreate;
        private DevExpress.XtraEditors.SimpleButton btnCancel;
        private DevExpress.XtraEditors.LabelControl labelControl3;
    }
}

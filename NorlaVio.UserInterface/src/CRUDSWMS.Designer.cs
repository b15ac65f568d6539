namespace NorlaVio.UserInterface
{
    partial class CRUDSWMS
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
            this.bsSWMS = new System.Windows.Forms.BindingSource(this.components);
            this.txtCertifications = new DevExpress.XtraEditors.TextEdit();
            this.txtEquipment = new DevExpress.XtraEditors.TextEdit();
            this.lblJobID = new DevExpress.XtraEditors.LabelControl();
            this.lblTaskID = new DevExpress.XtraEditors.LabelControl();
            this.lblCertifications = new DevExpress.XtraEditors.LabelControl();
            this.lblEquipment = new DevExpress.XtraEditors.LabelControl();
            this.lblControlMeasures = new DevExpress.XtraEditors.LabelControl();
            this.xcbJobs = new DevExpress.XtraEditors.LookUpEdit();
            this.bsJobs = new System.Windows.Forms.BindingSource(this.components);
            this.xcbTasks = new DevExpress.XtraEditors.LookUpEdit();
            this.bsTasks = new System.Windows.Forms.BindingSource(this.components);
            this.grpPPE = new DevExpress.XtraEditors.GroupControl();
            this.chkHand = new DevExpress.XtraEditors.CheckEdit();
            this.chkSunscreen = new DevExpress.XtraEditors.CheckEdit();
            this.chkSunglasses = new DevExpress.XtraEditors.CheckEdit();
            this.chkSunhat = new DevExpress.XtraEditors.CheckEdit();
            this.chkClothing = new DevExpress.XtraEditors.CheckEdit();
            this.chkEar = new DevExpress.XtraEditors.CheckEdit();
            this.chkEye = new DevExpress.XtraEditors.CheckEdit();
            this.chkBoots = new DevExpress.XtraEditors.CheckEdit();
            this.chkHiViz = new DevExpress.XtraEditors.CheckEdit();
            this.txtControlMeasures = new DevExpress.XtraEditors.MemoEdit();
            this.labelControl1 = new DevExpress.XtraEditors.LabelControl();
            this.xcbSOPs = new DevExpress.XtraEditors.LookUpEdit();
            this.xcbDocs = new DevExpress.XtraEditors.LookUpEdit();
            this.labelControl2 = new DevExpress.XtraEditors.LabelControl();
            this.bsSOPs = new System.Windows.Forms.BindingSource(this.components);
            this.bsDocs = new System.Windows.Forms.BindingSource(this.components);
            ((System.ComponentModel.ISupportInitialize)(this.bsSWMS)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.txtCertifications.Properties)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.txtEquipment.Properties)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.xcbJobs.Properties)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.bsJobs)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.xcbTasks.Properties)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.bsTasks)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.grpPPE)).BeginInit();
            this.grpPPE.SuspendLayout();
            ((System.ComponentModel.ISupportInitialize)(this.chkHand.Properties)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.chkSunscreen.Properties)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.chkSunglasses.Properties)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.chkSunhat.Properties)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.chkClothing.Properties)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.chkEar.Properties)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.chkEye.Properties)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.chkBoots.Properties)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.chkHiViz.Properties)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.txtControlMeasures.Properties)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.xcbSOPs.Properties)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.xcbDocs.Properties)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.bsSOPs)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.bsDocs)).BeginInit();
            this.SuspendLayout();
            // 
            // bsSWMS
            // 
            this.bsSWMS.DataSource = typeof(NorlaVio.BusinessEntities.SWMS);
            // 
            // txtCertifications
            // 
            this.txtCertifications.EditValue = "";
            this.txtCertifications.Location = new System.Drawing.Point(110, 186);
            this.txtCertifications.Name = "txtCertifications";
            this.txtCertifications.Properties.ReadOnly = true;
            this.txtCertifications.Size = new System.Drawing.Size(325, 20);
            this.txtCertifications.TabIndex = 3;
            // 
            // txtEquipment
            // 
            this.txtEquipment.EditValue = "";
            this.txtEquipment.Location = new System.Drawing.Point(110, 211);
            this.txtEquipment.Name = "txtEquipment";
            this.txtEquipment.Properties.ReadOnly = true;
            this.txtEquipment.Size = new System.Drawing.Size(325, 20);
            this.txtEquipment.TabIndex = 4;
            // 
            // lblJobID
            // 
            this.lblJobID.Location = new System.Drawing.Point(80, 73);
            this.lblJobID.Name = "lblJobID";
            this.lblJobID.Size = new System.Drawing.Size(24, 13);
            this.lblJobID.TabIndex = 2;
            this.lblJobID.Text = "Job: ";
            // 
            // lblTaskID
            // 
            this.lblTaskID.Location = new System.Drawing.Point(75, 98);
            this.lblTaskID.Name = "lblTaskID";
            this.lblTaskID.Size = new System.Drawing.Size(29, 13);
            this.lblTaskID.TabIndex = 3;
            this.lblTaskID.Text = "Task: ";
            // 
            // lblCertifications
            // 
            this.lblCertifications.Location = new System.Drawing.Point(34, 189);
            this.lblCertifications.Name = "lblCertifications";
            this.lblCertifications.Size = new System.Drawing.Size(70, 13);
            this.lblCertifications.TabIndex = 4;
            this.lblCertifications.Text = "Certifications: ";
            // 
            // lblEquipment
            // 
            this.lblEquipment.Location = new System.Drawing.Point(47, 214);
            this.lblEquipment.Name = "lblEquipment";
            this.lblEquipment.Size = new System.Drawing.Size(57, 13);
            this.lblEquipment.TabIndex = 5;
            this.lblEquipment.Text = "Equipment: ";
            // 
            // lblControlMeasures
            // 
            this.lblControlMeasures.Location = new System.Drawing.Point(13, 239);
            this.lblControlMeasures.Name = "lblControlMeasures";
            this.lblControlMeasures.Size = new System.Drawing.Size(91, 13);
            this.lblControlMeasures.TabIndex = 6;
            this.lblControlMeasures.Text = "Control Measures: ";
            // 
            // xcbJobs
            // 
            this.xcbJobs.EditValue = new decimal(new int[] {
            1,
            0,
            0,
            0});
            this.xcbJobs.Location = new System.Drawing.Point(110, 70);
            this.xcbJobs.Name = "xcbJobs";
            this.xcbJobs.Properties.Buttons.AddRange(new DevExpress.XtraEditors.Controls.EditorButton[] {
            new DevExpress.XtraEditors.Controls.EditorButton()});
            this.xcbJobs.Properties.Columns.AddRange(new DevExpress.XtraEditors.Controls.LookUpColumnInfo[] {
            new DevExpress.XtraEditors.Controls.LookUpColumnInfo("ID", "ID", 20, DevExpress.Utils.FormatType.None, "", false, DevExpress.Utils.HorzAlignment.Default),
            new DevExpress.XtraEditors.Controls.LookUpColumnInfo("JobNum", 75, "Job#"),
            new DevExpress.XtraEditors.Controls.LookUpColumnInfo("Descrip", 150, "Description")});
            this.xcbJobs.Properties.DataSource = this.bsJobs;
            this.xcbJobs.Properties.DisplayMember = "JobNum";
            this.xcbJobs.Properties.NullText = "";
            this.xcbJobs.Properties.PopupWidth = 200;
            this.xcbJobs.Properties.ReadOnly = true;
            this.xcbJobs.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.Standard;
            this.xcbJobs.Properties.ValueMember = "ID";
            this.xcbJobs.Size = new System.Drawing.Size(163, 20);
            this.xcbJobs.TabIndex = 1;
            // 
            // bsJobs
            // 
            this.bsJobs.DataSource = typeof(NorlaVio.BusinessEntities.Job);
            // 
            // xcbTasks
            // 
            this.xcbTasks.EditValue = new decimal(new int[] {
            1,
            0,
            0,
            0});
            this.xcbTasks.Location = new System.Drawing.Point(110, 95);
            this.xcbTasks.Name = "xcbTasks";
            this.xcbTasks.Properties.Buttons.AddRange(new DevExpress.XtraEditors.Controls.EditorButton[] {
            new DevExpress.XtraEditors.Controls.EditorButton()});
            this.xcbTasks.Properties.Columns.AddRange(new DevExpress.XtraEditors.Controls.LookUpColumnInfo[] {
            new DevExpress.XtraEditors.Controls.LookUpColumnInfo("ID", "ID", 20, DevExpress.Utils.FormatType.None, "", false, DevExpress.Utils.HorzAlignment.Default),
            new DevExpress.XtraEditors.Controls.LookUpColumnInfo("TaskNum", 75, "Task #"),
            new DevExpress.XtraEditors.Controls.LookUpColumnInfo("Details", 150, "Details")});
            this.xcbTasks.Properties.DataSource = this.bsTasks;
            this.xcbTasks.Properties.DisplayMember = "TaskNum";
            this.xcbTasks.Properties.NullText = "";
            this.xcbTasks.Properties.PopupWidth = 200;
            this.xcbTasks.Properties.ReadOnly = true;
            this.xcbTasks.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.Standard;
            this.xcbTasks.Properties.ValueMember = "ID";
            this.xcbTasks.Size = new System.Drawing.Size(81, 20);
            this.xcbTasks.TabIndex = 2;
            // 
            // bsTasks
            // 
            this.bsTasks.DataSource = typeof(NorlaVio.BusinessEntities.Task);
            // 
            // grpPPE
            // 
            this.grpPPE.Controls.Add(this.chkHand);
            this.grpPPE.Controls.Add(this.chkSunscreen);
            this.grpPPE.Controls.Add(this.chkSunglasses);
            this.grpPPE.Controls.Add(this.chkSunhat);
            this.grpPPE.Controls.Add(this.chkClothing);
            this.grpPPE.Controls.Add(this.chkEar);
            this.grpPPE.Controls.Add(this.chkEye);
            this.grpPPE.Controls.Add(this.chkBoots);
            this.grpPPE.Controls.Add(this.chkHiViz);
            this.grpPPE.Location = new System.Drawing.Point(462, 70);
            this.grpPPE.Name = "grpPPE";
            this.grpPPE.Size = new System.Drawing.Size(151, 242);
            this.grpPPE.TabIndex = 12;
            this.grpPPE.Text = "PPE";
            // 
            // chkHand
            // 
            this.chkHand.Location = new System.Drawing.Point(11, 117);
            this.chkHand.Name = "chkHand";
            this.chkHand.Properties.Caption = "Gloves";
            this.chkHand.Size = new System.Drawing.Size(131, 19);
            this.chkHand.TabIndex = 12;
            this.chkHand.Tag = "5";
            // 
            // chkSunscreen
            // 
            this.chkSunscreen.Location = new System.Drawing.Point(11, 217);
            this.chkSunscreen.Name = "chkSunscreen";
            this.chkSunscreen.Properties.Caption = "Sunscreen";
            this.chkSunscreen.Size = new System.Drawing.Size(131, 19);
            this.chkSunscreen.TabIndex = 13;
            this.chkSunscreen.Tag = "9";
            // 
            // chkSunglasses
            // 
            this.chkSunglasses.Location = new System.Drawing.Point(11, 192);
            this.chkSunglasses.Name = "chkSunglasses";
            this.chkSunglasses.Properties.Caption = "Sun Glasses";
            this.chkSunglasses.Size = new System.Drawing.Size(131, 19);
            this.chkSunglasses.TabIndex = 14;
            this.chkSunglasses.Tag = "8";
            // 
            // chkSunhat
            // 
            this.chkSunhat.Location = new System.Drawing.Point(11, 167);
            this.chkSunhat.Name = "chkSunhat";
            this.chkSunhat.Properties.Caption = "Sun Hat";
            this.chkSunhat.Size = new System.Drawing.Size(131, 19);
            this.chkSunhat.TabIndex = 15;
            this.chkSunhat.Tag = "7";
            // 
            // chkClothing
            // 
            this.chkClothing.Location = new System.Drawing.Point(11, 142);
            this.chkClothing.Name = "chkClothing";
            this.chkClothing.Properties.Caption = "Protective clothing";
            this.chkClothing.Size = new System.Drawing.Size(131, 19);
            this.chkClothing.TabIndex = 16;
            this.chkClothing.Tag = "6";
            // 
            // chkEar
            // 
            this.chkEar.Location = new System.Drawing.Point(11, 92);
            this.chkEar.Name = "chkEar";
            this.chkEar.Properties.Caption = "Ear/Audio protection";
            this.chkEar.Size = new System.Drawing.Size(131, 19);
            this.chkEar.TabIndex = 17;
            this.chkEar.Tag = "4";
            // 
            // chkEye
            // 
            this.chkEye.Location = new System.Drawing.Point(11, 67);
            this.chkEye.Name = "chkEye";
            this.chkEye.Properties.Caption = "Eye Protection";
            this.chkEye.Size = new System.Drawing.Size(131, 19);
            this.chkEye.TabIndex = 18;
            this.chkEye.Tag = "3";
            // 
            // chkBoots
            // 
            this.chkBoots.Location = new System.Drawing.Point(11, 45);
            this.chkBoots.Name = "chkBoots";
            this.chkBoots.Properties.Caption = "Steel-capped boots";
            this.chkBoots.Size = new System.Drawing.Size(131, 19);
            this.chkBoots.TabIndex = 19;
            this.chkBoots.Tag = "2";
            // 
            // chkHiViz
            // 
            this.chkHiViz.Location = new System.Drawing.Point(11, 23);
            this.chkHiViz.Name = "chkHiViz";
            this.chkHiViz.Properties.Caption = "Hi-Viz Vest";
            this.chkHiViz.Size = new System.Drawing.Size(131, 19);
            this.chkHiViz.TabIndex = 20;
            this.chkHiViz.Tag = "1";
            // 
            // txtControlMeasures
            // 
            this.txtControlMeasures.EditValue = "";
            this.txtControlMeasures.Location = new System.Drawing.Point(110, 236);
            this.txtControlMeasures.Name = "txtControlMeasures";
            this.txtControlMeasures.Properties.ReadOnly = true;
            this.txtControlMeasures.Size = new System.Drawing.Size(325, 142);
            this.txtControlMeasures.TabIndex = 5;
            this.txtControlMeasures.UseOptimizedRendering = true;
            // 
            // labelControl1
            // 
            this.labelControl1.Location = new System.Drawing.Point(77, 124);
            this.labelControl1.Name = "labelControl1";
            this.labelControl1.Size = new System.Drawing.Size(27, 13);
            this.labelControl1.TabIndex = 14;
            this.labelControl1.Text = "SOP: ";
            // 
            // xcbSOPs
            // 
            this.xcbSOPs.EditValue = new decimal(new int[] {
            1,
            0,
            0,
            0});
            this.xcbSOPs.Location = new System.Drawing.Point(110, 121);
            this.xcbSOPs.Name = "xcbSOPs";
            this.xcbSOPs.Properties.Buttons.AddRange(new DevExpress.XtraEditors.Controls.EditorButton[] {
            new DevExpress.XtraEditors.Controls.EditorButton()});
            this.xcbSOPs.Properties.Columns.AddRange(new DevExpress.XtraEditors.Controls.LookUpColumnInfo[] {
            new DevExpress.XtraEditors.Controls.LookUpColumnInfo("ID", "ID", 34, DevExpress.Utils.FormatType.Numeric, "", false, DevExpress.Utils.HorzAlignment.Far),
            new DevExpress.XtraEditors.Controls.LookUpColumnInfo("Title", "Title", 150, DevExpress.Utils.FormatType.None, "", true, DevExpress.Utils.HorzAlignment.Near),
            new DevExpress.XtraEditors.Controls.LookUpColumnInfo("SOPNum", "SOP Num", 50, DevExpress.Utils.FormatType.None, "", true, DevExpress.Utils.HorzAlignment.Near),
            new DevExpress.XtraEditors.Controls.LookUpColumnInfo("PreRequisite", "Pre Requisite", 73, DevExpress.Utils.FormatType.Numeric, "", false, DevExpress.Utils.HorzAlignment.Far)});
            this.xcbSOPs.Properties.DataSource = this.bsSOPs;
            this.xcbSOPs.Properties.DisplayMember = "Title";
            this.xcbSOPs.Properties.NullText = "";
            this.xcbSOPs.Properties.PopupWidth = 200;
            this.xcbSOPs.Properties.ReadOnly = true;
            this.xcbSOPs.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.Standard;
            this.xcbSOPs.Properties.ValueMember = "ID";
            this.xcbSOPs.Size = new System.Drawing.Size(325, 20);
            this.xcbSOPs.TabIndex = 13;
            // 
            // xcbDocs
            // 
            this.xcbDocs.EditValue = new decimal(new int[] {
            1,
            0,
            0,
            0});
            this.xcbDocs.Location = new System.Drawing.Point(110, 147);
            this.xcbDocs.Name = "xcbDocs";
            this.xcbDocs.Properties.Buttons.AddRange(new DevExpress.XtraEditors.Controls.EditorButton[] {
            new DevExpress.XtraEditors.Controls.EditorButton()});
            this.xcbDocs.Properties.Columns.AddRange(new DevExpress.XtraEditors.Controls.LookUpColumnInfo[] {
            new DevExpress.XtraEditors.Controls.LookUpColumnInfo("ID", "ID", 34, DevExpress.Utils.FormatType.Numeric, "", false, DevExpress.Utils.HorzAlignment.Far),
            new DevExpress.XtraEditors.Controls.LookUpColumnInfo("DocUsed", "In Use", 55, DevExpress.Utils.FormatType.None, "", true, DevExpress.Utils.HorzAlignment.Near),
            new DevExpress.XtraEditors.Controls.LookUpColumnInfo("DocTitle", "Doc Title", 150, DevExpress.Utils.FormatType.None, "", true, DevExpress.Utils.HorzAlignment.Near),
            new DevExpress.XtraEditors.Controls.LookUpColumnInfo("Revision", "Revision", 50, DevExpress.Utils.FormatType.None, "", true, DevExpress.Utils.HorzAlignment.Near),
            new DevExpress.XtraEditors.Controls.LookUpColumnInfo("CustomerID", "Customer ID", 70, DevExpress.Utils.FormatType.Numeric, "", false, DevExpress.Utils.HorzAlignment.Far),
            new DevExpress.XtraEditors.Controls.LookUpColumnInfo("EquipID", "Equip ID", 50, DevExpress.Utils.FormatType.Numeric, "", false, DevExpress.Utils.HorzAlignment.Far),
            new DevExpress.XtraEditors.Controls.LookUpColumnInfo("EquipTypeID", "Equip Type ID", 77, DevExpress.Utils.FormatType.Numeric, "", false, DevExpress.Utils.HorzAlignment.Far),
            new DevExpress.XtraEditors.Controls.LookUpColumnInfo("JobID", "Job ID", 41, DevExpress.Utils.FormatType.Numeric, "", false, DevExpress.Utils.HorzAlignment.Far),
            new DevExpress.XtraEditors.Controls.LookUpColumnInfo("JobTypeID", "Job Type ID", 68, DevExpress.Utils.FormatType.Numeric, "", false, DevExpress.Utils.HorzAlignment.Far),
            new DevExpress.XtraEditors.Controls.LookUpColumnInfo("SOPID", "SOPID"),
            new DevExpress.XtraEditors.Controls.LookUpColumnInfo("MSDSID", "MSDSID", 20, DevExpress.Utils.FormatType.None, "", false, DevExpress.Utils.HorzAlignment.Default)});
            this.xcbDocs.Properties.DataSource = this.bsDocs;
            this.xcbDocs.Properties.DisplayMember = "DocTitle";
            this.xcbDocs.Properties.NullText = "";
            this.xcbDocs.Properties.PopupWidth = 250;
            this.xcbDocs.Properties.ReadOnly = true;
            this.xcbDocs.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.Standard;
            this.xcbDocs.Properties.ValueMember = "ID";
            this.xcbDocs.Size = new System.Drawing.Size(325, 20);
            this.xcbDocs.TabIndex = 13;
            // 
            // labelControl2
            // 
            this.labelControl2.Location = new System.Drawing.Point(79, 150);
            this.labelControl2.Name = "labelControl2";
            this.labelControl2.Size = new System.Drawing.Size(25, 13);
            this.labelControl2.TabIndex = 14;
            this.labelControl2.Text = "Doc: ";
            // 
            // bsSOPs
            // 
            this.bsSOPs.DataSource = typeof(NorlaVio.BusinessEntities.SOP);
            // 
            // bsDocs
            // 
            this.bsDocs.DataSource = typeof(NorlaVio.BusinessEntities.DocManagement);
            // 
            // CRUDSWMS
            // 
            this.AutoScaleDimensions = new System.Drawing.SizeF(6F, 13F);
            this.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font;
            this.ClientSize = new System.Drawing.Size(625, 391);
            this.Controls.Add(this.labelControl2);
            this.Controls.Add(this.labelControl1);
            this.Controls.Add(this.xcbDocs);
            this.Controls.Add(this.xcbSOPs);
            this.Controls.Add(this.grpPPE);
            this.Controls.Add(this.lblJobID);
            this.Controls.Add(this.lblTaskID);
            this.Controls.Add(this.txtCertifications);
            this.Controls.Add(this.lblCertifications);
            this.Controls.Add(this.txtEquipment);
            this.Controls.Add(this.lblEquipment);
            this.Controls.Add(this.lblControlMeasures);
            this.Controls.Add(this.xcbJobs);
            this.Controls.Add(this.xcbTasks);
            this.Controls.Add(this.txtControlMeasures);
            this.Name = "CRUDSWMS";
            this.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen;
            this.Text = "SWMS Details";
            this.Load += new System.EventHandler(this.CRUDSWMS_Load);
            ((System.ComponentModel.ISupportInitialize)(this.bsSWMS)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.txtCertifications.Properties)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.txtEquipment.Properties)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.xcbJobs.Properties)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.bsJobs)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.xcbTasks.Properties)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.bsTasks)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.grpPPE)).EndInit();
            this.grpPPE.ResumeLayout(false);
            ((System.ComponentModel.ISupportInitialize)(this.chkHand.Properties)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.chkSunscreen.Properties)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.chkSunglasses.Properties)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.chkSunhat.Properties)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.chkClothing.Properties)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.chkEar.Properties)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.chkEye.Properties)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.chkBoots.Properties)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.chkHiViz.Properties)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.txtControlMeasures.Properties)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.xcbSOPs.Properties)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.xcbDocs.Properties)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.bsSOPs)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.bsDocs)).EndInit();
            this.ResumeLayout(false);
            this.PerformLayout();

        }

        #endregion

        private System.Windows.Forms.BindingSource bsSWMS;
        private DevExpress.XtraEditors.TextEdit txtCertifications;
        private DevExpress.XtraEditors.TextEdit txtEquipment;
        private DevExpress.XtraEditors.LabelControl lblJobID;
        private DevExpress.XtraEditors.LabelControl lblTaskID;
        private DevExpress.XtraEditors.LabelControl lblCertifications;
        private DevExpress.XtraEditors.LabelControl lblEquipment;
        private DevExpress.XtraEditors.LabelControl lblControlMeasures;
        private DevExpress.XtraEditors.GroupControl grpPPE;
        private DevExpress.XtraEditors.CheckEdit chkHand;
        private DevExpress.XtraEditors.CheckEdit chkSunscreen;
        private DevExpress.XtraEditors.CheckEdit chkSunglasses;
        private DevExpress.XtraEditors.CheckEdit chkSunhat;
        private DevExpress.XtraEditors.CheckEdit chkClothing;
        private DevExpress.XtraEditors.CheckEdit chkEar;
        private DevExpress.XtraEditors.CheckEdit chkEye;
        private DevExpress.XtraEditors.CheckEdit chkBoots;
        private DevExpress.XtraEditors.CheckEdit chkHiViz;
        private DevExpress.XtraEditors.LookUpEdit xcbJobs;
        private DevExpress.XtraEditors.LookUpEdit xcbTasks;
        private DevExpress.XtraEditors.MemoEdit txtControlMeasures;
        private System.Windows.Forms.BindingSource bsJobs;
        private System.Windows.Forms.BindingSource bsTasks;
        private DevExpress.XtraEditors.LabelControl labelControl1;
        private DevExpress.XtraEditors.LookUpEdit xcbSOPs;
        private DevExpress.XtraEditors.LookUpEdit xcbDocs;
        private DevExpress.XtraEditors.LabelControl labelControl2;
        private System.Windows.Forms.BindingSource bsSOPs;
        private System.Windows.Forms.BindingSource bsDocs;
    }
}

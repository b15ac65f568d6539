/*
 * A DevExpress WinForms dialog that shows and edits one equipment certification record, chosen by
 * the ID passed to the constructor. RefreshData fetches that record and the equipment,
 * certification and document lists, and places each in a binding source. BindDataToControls copies
 * the entity into the editors, and GetDataFromControls copies the editor values back. All editors
 * start read-only, and Edit unlocks them. Save and Delete go through EquipCertifications and write
 * an audit entry when the call returns true.
 */
namespace NorlaVio.UserInterface
{
    using DevExpress.XtraBars;
    using System;
    using System.ComponentModel;
    using System.Diagnostics;
    using System.Drawing;
    using System.Windows.Forms;
    using NorlaVio.BusinessEntities;
    using NorlaVio.BusinessLogicLayer;

    public class CRUDEquipCertification : BaseCRUD
    {
        /// <summary>
        /// Stays null until the EquipCertification property is first read; the getter then fills it
        /// with an empty entity, so callers never receive null from the property.
        /// </summary>
        private NorlaVio.BusinessEntities.EquipCertification _EquipCertification;
        private System.Collections.Generic.List<Certification> certs;
        private IContainer components;
        private System.Collections.Generic.List<NorlaVio.BusinessEntities.DocManagement> docs;
        private System.Collections.Generic.List<Equipment> equipment;
        private System.Windows.Forms.BindingSource bsCertifications;
        private System.Windows.Forms.BindingSource bsDocs;
        private BindingSource bsEquipCertification;
        private System.Windows.Forms.BindingSource bsEquipment;
        private DevExpress.XtraEditors.CheckEdit chkCertified;
        private DevExpress.XtraEditors.DateEdit dateExpiryDate;
        private DevExpress.XtraEditors.SimpleButton btnOpenDoc;
        private DevExpress.XtraEditors.SimpleButton btnUpload;
        private DevExpress.XtraEditors.LabelControl labelControl1;
        private DevExpress.XtraEditors.LabelControl labelControl2;
        private DevExpress.XtraEditors.LabelControl labelControl3;
        private DevExpress.XtraEditors.LabelControl labelControl4;
        private DevExpress.XtraEditors.LabelControl lblCertificationApproval;
        private DevExpress.XtraEditors.LabelControl lblCertificationType;
        private DevExpress.XtraEditors.LabelControl lblEquipID;
        private DevExpress.XtraEditors.LabelControl lblExpiryDate;
        private DevExpress.XtraEditors.LookUpEdit xcbAssetType;
        private DevExpress.XtraEditors.LookUpEdit xcbCertCategory;
        private DevExpress.XtraEditors.LookUpEdit xcbCertType;
        private DevExpress.XtraEditors.LookUpEdit xcbDocs;
        private DevExpress.XtraEditors.LookUpEdit xcbEquipment;
        private DevExpress.XtraEditors.TextEdit txtCertificationApproval;
        private DevExpress.XtraEditors.DateEdit dteCertification;

        /// <summary>
        /// The ID is kept in base.u, and RefreshData later looks the record up with it. The Add
        /// button opens a new instance with 0.
        /// </summary>
        public CRUDEquipCertification(int id)
        {
            this.InitializeComponent();
            base.u = id;
        }

        private void btnOpenDoc_Click(object sender, EventArgs e)
        {
            // Convert.ToInt32 turns a null EditValue into 0. If FindByID returns null, the click
            // does nothing.
            NorlaVio.BusinessEntities.DocManagement doc = NorlaVio.BusinessLogicLayer.DocManagement.FindByID(Convert.ToInt32(this.xcbDocs.EditValue));
            if (doc != null)
            {
                // With the SQL Express flag set, the stored DocPath is handed straight to the
                // shell; otherwise DocManagement.OpenDocument opens the document.
                if (GlobalVars.gboolSQLExpress)
                {
                    Process.Start(doc.DocPath);
                }
                else
                {
                    NorlaVio.BusinessLogicLayer.DocManagement.OpenDocument(doc, false);
                }
            }
        }

        private void btnUpload_Click(object sender, EventArgs e)
        {
            // The upload dialog is modal, so RefreshData runs only after it closes and reloads the
            // document list, so a new upload appears in xcbDocs. RefreshData also replaces
            // EquipCertification with a fresh fetch by base.u but does not rewrite the editors, so
            // later saves still take their values from the editors.
            using (CRUDDoc docf = new CRUDDoc(0))
            {
                docf.ShowDialog();
            }
            this.RefreshData();
        }

        private void CRUDEquipCertification_Load(object sender, EventArgs e)
        {
            base.LoadForm();
            // A DocID of 0 means no document is linked, so the open button is hidden.
            if (this.EquipCertification.DocID != 0)
            {
                this.btnOpenDoc.Visible = true;
            }
            else
            {
                this.btnOpenDoc.Visible = false;
            }
        }

        protected override void btnAdd_ItemClick(object sender, ItemClickEventArgs e)
        {
            // Opens a separate modal instance with ID 0 for the new record; this form's own record
            // is left unchanged.
            base.AddRecord();
            using (CRUDEquipCertification certificationf = new CRUDEquipCertification(0))
            {
                certificationf.ShowDialog();
            }
        }

        protected override void btnDelete_ItemClick(object sender, ItemClickEventArgs e)
        {
            base.DeleteRecord();
            // The default button is No (Button2), so pressing Enter does not delete.
            if (DevExpress.XtraEditors.XtraMessageBox.Show("Are you sure you want to delete this Asset Certification?", "Are you sure", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button2) == DialogResult.Yes)
            {
                // The audit entry is written only when Delete reports success, but the form closes
                // after any Yes answer.
                if (EquipCertifications.Delete(this.EquipCertification))
                {
                    Utils.UpdateAudit("Delete Asset Certification: " + this.EquipCertification.ID);
                }
                base.CloseForm();
            }
        }

        protected override void btnEdit_ItemClick(object sender, ItemClickEventArgs e)
        {
            base.EditRecord();
            this.LockControls(false);
            Utils.UpdateAudit("Edit Asset Certification: " + this.EquipCertification.ID);
        }

        protected override void btnSave_ItemClick(object sender, ItemClickEventArgs e)
        {
            // The editor values must be copied into the entity before saving, or Save would
            // persist the values from the last bind.
            this.GetDataFromControls();
            // A property cannot be passed by ref, so the entity goes through a local; the audit
            // line below reads the property, not the local.
            NorlaVio.BusinessEntities.EquipCertification certification = this.EquipCertification;
            if (EquipCertifications.Save(ref certification))
            {
                Utils.UpdateAudit("Save Asset Certification: " + this.EquipCertification.ID);
            }
            base.Save();
        }

        protected override void BindDataToControls()
        {
            this.xcbEquipment.EditValue = this.EquipCertification.EquipID;
            this.xcbCertType.EditValue = this.EquipCertification.CertificationType;
            this.chkCertified.Checked = this.EquipCertification.Certified;
            this.txtCertificationApproval.Text = this.EquipCertification.CertificationApproval;
            this.dateExpiryDate.EditValue = this.EquipCertification.ExpiryDate;
            this.xcbDocs.EditValue = this.EquipCertification.DocID;
            base.BindDataToControls();
        }

        protected override void GetDataFromControls()
        {
            // A null lookup value converts to 0 here, and a null date converts to
            // DateTime.MinValue.
            this.EquipCertification.EquipID = Convert.ToInt32(this.xcbEquipment.EditValue);
            this.EquipCertification.CertificationType = Convert.ToInt32(this.xcbCertType.EditValue);
            this.EquipCertification.CertificationApproval = this.txtCertificationApproval.Text;
            this.EquipCertification.ExpiryDate = Convert.ToDateTime(this.dateExpiryDate.EditValue);
            this.EquipCertification.Certified = this.chkCertified.Checked;
            this.EquipCertification.DocID = Convert.ToInt32(this.xcbDocs.EditValue);
            base.GetDataFromControls();
        }

        /// <summary>
        /// Toggles six editors. The category, asset type and certification date editors are left
        /// out and stay read-only from InitializeComponent.
        /// </summary>
        protected override void LockControls(bool boolLock)
        {
            this.xcbEquipment.Properties.ReadOnly = boolLock;
            this.xcbCertType.Properties.ReadOnly = boolLock;
            this.chkCertified.Properties.ReadOnly = boolLock;
            this.txtCertificationApproval.Properties.ReadOnly = boolLock;
            this.dateExpiryDate.Properties.ReadOnly = boolLock;
            this.xcbDocs.Properties.ReadOnly = boolLock;
            // The upload button is visible only while the form is unlocked for editing.
            if (boolLock)
            {
                this.btnUpload.Visible = false;
            }
            else
            {
                this.btnUpload.Visible = true;
            }
            base.LockControls(boolLock);
        }

        /// <summary>
        /// Each lookup shows a readable column (PlantID, CertifName or DocTitle) but stores the ID,
        /// which is why GetDataFromControls converts EditValue to int.
        /// </summary>
        private void InitializeComponent()
        {
            this.components = new Container();
            this.bsEquipCertification = new BindingSource(this.components);
            this.chkCertified = new DevExpress.XtraEditors.CheckEdit();
            this.txtCertificationApproval = new DevExpress.XtraEditors.TextEdit();
            this.dateExpiryDate = new DevExpress.XtraEditors.DateEdit();
            this.lblEquipID = new DevExpress.XtraEditors.LabelControl();
            this.lblCertificationType = new DevExpress.XtraEditors.LabelControl();
            this.lblCertificationApproval = new DevExpress.XtraEditors.LabelControl();
            this.lblExpiryDate = new DevExpress.XtraEditors.LabelControl();
            this.xcbEquipment = new DevExpress.XtraEditors.LookUpEdit();
            this.bsEquipment = new System.Windows.Forms.BindingSource(this.components);
            this.xcbCertType = new DevExpress.XtraEditors.LookUpEdit();
            this.bsCertifications = new System.Windows.Forms.BindingSource(this.components);
            this.btnOpenDoc = new DevExpress.XtraEditors.SimpleButton();
            this.btnUpload = new DevExpress.XtraEditors.SimpleButton();
            this.xcbDocs = new DevExpress.XtraEditors.LookUpEdit();
            this.bsDocs = new System.Windows.Forms.BindingSource(this.components);
            this.labelControl1 = new DevExpress.XtraEditors.LabelControl();
            this.xcbCertCategory = new DevExpress.XtraEditors.LookUpEdit();
            this.labelControl2 = new DevExpress.XtraEditors.LabelControl();
            this.xcbAssetType = new DevExpress.XtraEditors.LookUpEdit();
            this.labelControl3 = new DevExpress.XtraEditors.LabelControl();
            this.labelControl4 = new DevExpress.XtraEditors.LabelControl();
            this.dteCertification = new DevExpress.XtraEditors.DateEdit();
            ((System.ComponentModel.ISupportInitialize)(this.bsEquipCertification)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.chkCertified.Properties)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.txtCertificationApproval.Properties)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.dateExpiryDate.Properties.VistaTimeProperties)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.dateExpiryDate.Properties)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.xcbEquipment.Properties)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.bsEquipment)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.xcbCertType.Properties)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.bsCertifications)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.xcbDocs.Properties)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.bsDocs)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.xcbCertCategory.Properties)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.xcbAssetType.Properties)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.dteCertification.Properties.VistaTimeProperties)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.dteCertification.Properties)).BeginInit();
            base.SuspendLayout();
            this.bsEquipCertification.DataSource = typeof(NorlaVio.BusinessEntities.EquipCertification);
            this.chkCertified.Location = new Point(0x1c4, 0x30);
            this.chkCertified.MenuManager = base.v;
            this.chkCertified.Name = "chkCertified";
            this.chkCertified.Properties.Caption = "Certified";
            this.chkCertified.Properties.ReadOnly = true;
            this.chkCertified.Size = new Size(100, 0x13);
            this.chkCertified.TabIndex = 4;
            this.txtCertificationApproval.EditValue = "";
            this.txtCertificationApproval.Location = new Point(0x1c6, 0x80);
            this.txtCertificationApproval.MenuManager = base.v;
            this.txtCertificationApproval.Name = "txtCertificationApproval";
            this.txtCertificationApproval.Properties.ReadOnly = true;
            this.txtCertificationApproval.Size = new Size(0xb3, 20);
            this.txtCertificationApproval.TabIndex = 2;
            this.dateExpiryDate.EditValue = null;
            this.dateExpiryDate.Location = new Point(0x1c6, 0x63);
            this.dateExpiryDate.MenuManager = base.v;
            this.dateExpiryDate.Name = "dateExpiryDate";
            this.dateExpiryDate.Properties.Buttons.AddRange(new DevExpress.XtraEditors.Controls.EditorButton[] { new DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo) });
            this.dateExpiryDate.Properties.ReadOnly = true;
            this.dateExpiryDate.Properties.VistaTimeProperties.Buttons.AddRange(new DevExpress.XtraEditors.Controls.EditorButton[] { new DevExpress.XtraEditors.Controls.EditorButton(), new DevExpress.XtraEditors.Controls.EditorButton() });
            this.dateExpiryDate.Size = new Size(0x90, 20);
            this.dateExpiryDate.TabIndex = 3;
            this.lblEquipID.Location = new Point(0x5c, 50);
            this.lblEquipID.Name = "lblEquipID";
            this.lblEquipID.Size = new Size(0x22, 13);
            this.lblEquipID.TabIndex = 2;
            this.lblEquipID.Text = "Asset: ";
            this.lblCertificationType.Location = new Point(0x23, 0x69);
            this.lblCertificationType.Name = "lblCertificationType";
            this.lblCertificationType.Size = new Size(0x5c, 13);
            this.lblCertificationType.TabIndex = 3;
            this.lblCertificationType.Text = "Certification Type: ";
            this.lblCertificationApproval.Location = new Point(0x18d, 0x83);
            this.lblCertificationApproval.Name = "lblCertificationApproval";
            this.lblCertificationApproval.Size = new Size(50, 13);
            this.lblCertificationApproval.TabIndex = 5;
            this.lblCertificationApproval.Text = "Approval: ";
            this.lblExpiryDate.Location = new Point(0x180, 0x66);
            this.lblExpiryDate.Name = "lblExpiryDate";
            this.lblExpiryDate.Size = new Size(0x3f, 13);
            this.lblExpiryDate.TabIndex = 6;
            this.lblExpiryDate.Text = "Expiry Date: ";
            this.xcbEquipment.EditValue = Convert.ToDecimal(1);
            this.xcbEquipment.Location = new Point(0x85, 0x2f);
            this.xcbEquipment.MenuManager = base.v;
            this.xcbEquipment.Name = "xcbEquipment";
            this.xcbEquipment.Properties.Buttons.AddRange(new DevExpress.XtraEditors.Controls.EditorButton[] { new DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo) });
            this.xcbEquipment.Properties.Columns.AddRange(new DevExpress.XtraEditors.Controls.LookUpColumnInfo[] { new DevExpress.XtraEditors.Controls.LookUpColumnInfo("ID", "Name1", 20, DevExpress.Utils.FormatType.None, "", false, DevExpress.Utils.HorzAlignment.Default), new DevExpress.XtraEditors.Controls.LookUpColumnInfo("PlantID", 150, "Plant ID"), new DevExpress.XtraEditors.Controls.LookUpColumnInfo("Descrip", 250, "Description") });
            this.xcbEquipment.Properties.DataSource = this.bsEquipment;
            this.xcbEquipment.Properties.DisplayMember = "PlantID";
            this.xcbEquipment.Properties.DropDownRows = 20;
            this.xcbEquipment.Properties.NullText = "";
            this.xcbEquipment.Properties.PopupWidth = 400;
            this.xcbEquipment.Properties.ReadOnly = true;
            this.xcbEquipment.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.Standard;
            this.xcbEquipment.Properties.ValueMember = "ID";
            this.xcbEquipment.Size = new Size(0x10d, 20);
            this.xcbEquipment.TabIndex = 0;
            this.bsEquipment.DataSource = typeof(NorlaVio.BusinessEntities.Equipment);
            this.xcbCertType.EditValue = "EQUIPMENT";
            this.xcbCertType.Location = new Point(0x85, 0x66);
            this.xcbCertType.MenuManager = base.v;
            this.xcbCertType.Name = "xcbCertType";
            this.xcbCertType.Properties.Buttons.AddRange(new DevExpress.XtraEditors.Controls.EditorButton[] { new DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo) });
            this.xcbCertType.Properties.Columns.AddRange(new DevExpress.XtraEditors.Controls.LookUpColumnInfo[] { new DevExpress.XtraEditors.Controls.LookUpColumnInfo("ID", "ID", 0x22, DevExpress.Utils.FormatType.Numeric, "", false, DevExpress.Utils.HorzAlignment.Far), new DevExpress.XtraEditors.Controls.LookUpColumnInfo("CertifName", "Certif Name", 150, DevExpress.Utils.FormatType.None, "", true, DevExpress.Utils.HorzAlignment.Near), new DevExpress.XtraEditors.Controls.LookUpColumnInfo("CertificationType", "Certification Type", 100, DevExpress.Utils.FormatType.None, "", true, DevExpress.Utils.HorzAlignment.Near) });
            this.xcbCertType.Properties.DataSource = this.bsCertifications;
            this.xcbCertType.Properties.DisplayMember = "CertifName";
            this.xcbCertType.Properties.DropDownRows = 20;
            this.xcbCertType.Properties.NullText = "";
            this.xcbCertType.Properties.PopupWidth = 200;
            this.xcbCertType.Properties.ReadOnly = true;
            this.xcbCertType.Properties.ValueMember = "ID";
            this.xcbCertType.Size = new Size(0xb3, 20);
            this.xcbCertType.TabIndex = 1;
            this.bsCertifications.DataSource = typeof(NorlaVio.BusinessEntities.Certification);
            this.btnOpenDoc.Appearance.BackColor = Color.SandyBrown;
            this.btnOpenDoc.Appearance.BackColor2 = Color.SandyBrown;
            this.btnOpenDoc.Appearance.Options.UseBackColor = true;
            this.btnOpenDoc.Location = new Point(90, 0x9a);
            this.btnOpenDoc.LookAndFeel.Style = DevExpress.LookAndFeel.LookAndFeelStyle.Flat;
            this.btnOpenDoc.LookAndFeel.UseDefaultLookAndFeel = false;
            this.btnOpenDoc.Name = "btnOpenDoc";
            this.btnOpenDoc.Size = new Size(0x24, 20);
            this.btnOpenDoc.TabIndex = 0x1d;
            this.btnOpenDoc.Text = "Doc:";
            this.btnOpenDoc.Click += new EventHandler(this.btnOpenDoc_Click);
            this.btnUpload.Location = new Point(14, 0x9a);
            this.btnUpload.Name = "btnUpload";
            this.btnUpload.Size = new Size(0x47, 20);
            this.btnUpload.TabIndex = 0x1c;
            this.btnUpload.Text = "Upload Doc";
            this.btnUpload.Visible = false;
            this.btnUpload.Click += new EventHandler(this.btnUpload_Click);
            this.xcbDocs.Location = new Point(0x85, 0x9a);
            this.xcbDocs.Name = "xcbDocs";
            this.xcbDocs.Properties.Buttons.AddRange(new DevExpress.XtraEditors.Controls.EditorButton[] { new DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo) });
            this.xcbDocs.Properties.Columns.AddRange(new DevExpress.XtraEditors.Controls.LookUpColumnInfo[] { new DevExpress.XtraEditors.Controls.LookUpColumnInfo("ID", "ID", 0x22, DevExpress.Utils.FormatType.Numeric, "", false, DevExpress.Utils.HorzAlignment.Far), new DevExpress.XtraEditors.Controls.LookUpColumnInfo("DateIn", "Date In", 0x2e, DevExpress.Utils.FormatType.DateTime, "d/MM/yyyy", true, DevExpress.Utils.HorzAlignment.Near), new DevExpress.XtraEditors.Controls.LookUpColumnInfo("DocTitle", "Doc Title", 250, DevExpress.Utils.FormatType.None, "", true, DevExpress.Utils.HorzAlignment.Near), new DevExpress.XtraEditors.Controls.LookUpColumnInfo("Revision", "Revision", 50, DevExpress.Utils.FormatType.None, "", true, DevExpress.Utils.HorzAlignment.Near), new DevExpress.XtraEditors.Controls.LookUpColumnInfo("DocUsed", "Doc Used", 0x37, DevExpress.Utils.FormatType.None, "", true, DevExpress.Utils.HorzAlignment.Near) });
            this.xcbDocs.Properties.DataSource = this.bsDocs;
            this.xcbDocs.Properties.DisplayMember = "DocTitle";
            this.xcbDocs.Properties.DropDownRows = 20;
            this.xcbDocs.Properties.NullText = "";
            this.xcbDocs.Properties.PopupWidth = 450;
            this.xcbDocs.Properties.ReadOnly = true;
            this.xcbDocs.Properties.ValueMember = "ID";
            this.xcbDocs.Size = new Size(500, 20);
            this.xcbDocs.TabIndex = 0x1b;
            this.bsDocs.DataSource = typeof(NorlaVio.BusinessEntities.DocManagement);
            this.labelControl1.Location = new Point(0x68, 0x9d);
            this.labelControl1.Name = "labelControl1";
            this.labelControl1.Size = new Size(0x16, 13);
            this.labelControl1.TabIndex = 30;
            this.labelControl1.Text = "Doc:";
            this.xcbCertCategory.EditValue = "EQUIPMENT";
            this.xcbCertCategory.Location = new Point(0x85, 0x80);
            this.xcbCertCategory.Name = "xcbCertCategory";
            this.xcbCertCategory.Properties.Buttons.AddRange(new DevExpress.XtraEditors.Controls.EditorButton[] { new DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo) });
            this.xcbCertCategory.Properties.Columns.AddRange(new DevExpress.XtraEditors.Controls.LookUpColumnInfo[] { new DevExpress.XtraEditors.Controls.LookUpColumnInfo("ID", "ID", 0x22, DevExpress.Utils.FormatType.Numeric, "", false, DevExpress.Utils.HorzAlignment.Far), new DevExpress.XtraEditors.Controls.LookUpColumnInfo("CertifName", "Certif Name", 150, DevExpress.Utils.FormatType.None, "", true, DevExpress.Utils.HorzAlignment.Near), new DevExpress.XtraEditors.Controls.LookUpColumnInfo("CertificationType", "Certification Type", 100, DevExpress.Utils.FormatType.None, "", true, DevExpress.Utils.HorzAlignment.Near) });
            this.xcbCertCategory.Properties.DisplayMember = "CertifName";
            this.xcbCertCategory.Properties.DropDownRows = 20;
            this.xcbCertCategory.Properties.NullText = "";
            this.xcbCertCategory.Properties.PopupWidth = 200;
            this.xcbCertCategory.Properties.ReadOnly = true;
            this.xcbCertCategory.Properties.ValueMember = "ID";
            this.xcbCertCategory.Size = new Size(0xb3, 20);
            this.xcbCertCategory.TabIndex = 1;
            this.labelControl2.Location = new Point(14, 0x83);
            this.labelControl2.Name = "labelControl2";
            this.labelControl2.Size = new Size(0x71, 13);
            this.labelControl2.TabIndex = 3;
            this.labelControl2.Text = "Certification Category: ";
            this.xcbAssetType.EditValue = "EQUIPMENT";
            this.xcbAssetType.Location = new Point(0x85, 0x49);
            this.xcbAssetType.Name = "xcbAssetType";
            this.xcbAssetType.Properties.Buttons.AddRange(new DevExpress.XtraEditors.Controls.EditorButton[] { new DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo) });
            this.xcbAssetType.Properties.Columns.AddRange(new DevExpress.XtraEditors.Controls.LookUpColumnInfo[] { new DevExpress.XtraEditors.Controls.LookUpColumnInfo("ID", "ID", 0x22, DevExpress.Utils.FormatType.Numeric, "", false, DevExpress.Utils.HorzAlignment.Far), new DevExpress.XtraEditors.Controls.LookUpColumnInfo("CertifName", "Certif Name", 150, DevExpress.Utils.FormatType.None, "", true, DevExpress.Utils.HorzAlignment.Near), new DevExpress.XtraEditors.Controls.LookUpColumnInfo("CertificationType", "Certification Type", 100, DevExpress.Utils.FormatType.None, "", true, DevExpress.Utils.HorzAlignment.Near) });
            this.xcbAssetType.Properties.DisplayMember = "CertifName";
            this.xcbAssetType.Properties.DropDownRows = 20;
            this.xcbAssetType.Properties.NullText = "";
            this.xcbAssetType.Properties.PopupWidth = 200;
            this.xcbAssetType.Properties.ReadOnly = true;
            this.xcbAssetType.Properties.ValueMember = "ID";
            this.xcbAssetType.Size = new Size(0xb3, 20);
            this.xcbAssetType.TabIndex = 1;
            this.labelControl3.Location = new Point(0x41, 0x4c);
            this.labelControl3.Name = "labelControl3";
            this.labelControl3.Size = new Size(0x3d, 13);
            this.labelControl3.TabIndex = 3;
            this.labelControl3.Text = "Asset Type: ";
            this.labelControl4.Location = new Point(0x165, 0x4c);
            this.labelControl4.Name = "labelControl4";
            this.labelControl4.Size = new Size(0x5b, 13);
            this.labelControl4.TabIndex = 6;
            this.labelControl4.Text = "Certification Date: ";
            this.dteCertification.EditValue = null;
            this.dteCertification.Location = new Point(0x1c6, 0x49);
            this.dteCertification.Name = "dteCertification";
            this.dteCertification.Properties.Buttons.AddRange(new DevExpress.XtraEditors.Controls.EditorButton[] { new DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo) });
            this.dteCertification.Properties.ReadOnly = true;
            this.dteCertification.Properties.VistaTimeProperties.Buttons.AddRange(new DevExpress.XtraEditors.Controls.EditorButton[] { new DevExpress.XtraEditors.Controls.EditorButton(), new DevExpress.XtraEditors.Controls.EditorButton() });
            this.dteCertification.Size = new Size(0x90, 20);
            this.dteCertification.TabIndex = 3;
            base.AutoScaleDimensions = new SizeF(6f, 13f);
            base.AutoScaleMode = AutoScaleMode.Font;
            base.ClientSize = new Size(0x285, 0xb9);
            base.ControlBox = false;
            base.Controls.Add(this.btnOpenDoc);
            base.Controls.Add(this.labelControl1);
            base.Controls.Add(this.btnUpload);
            base.Controls.Add(this.xcbDocs);
            base.Controls.Add(this.lblEquipID);
            base.Controls.Add(this.labelControl2);
            base.Controls.Add(this.labelControl3);
            base.Controls.Add(this.lblCertificationType);
            base.Controls.Add(this.chkCertified);
            base.Controls.Add(this.txtCertificationApproval);
            base.Controls.Add(this.lblCertificationApproval);
            base.Controls.Add(this.dteCertification);
            base.Controls.Add(this.labelControl4);
            base.Controls.Add(this.dateExpiryDate);
            base.Controls.Add(this.lblExpiryDate);
            base.Controls.Add(this.xcbEquipment);
            base.Controls.Add(this.xcbCertCategory);
            base.Controls.Add(this.xcbAssetType);
            base.Controls.Add(this.xcbCertType);
            base.Name = "CRUDEquipCertification";
            base.StartPosition = FormStartPosition.CenterScreen;
            this.Text = "Certification Details";
            base.Load += new EventHandler(this.CRUDEquipCertification_Load);
            ((System.ComponentModel.ISupportInitialize)(this.bsEquipCertification)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.chkCertified.Properties)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.txtCertificationApproval.Properties)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.dateExpiryDate.Properties.VistaTimeProperties)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.dateExpiryDate.Properties)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.xcbEquipment.Properties)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.bsEquipment)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.xcbCertType.Properties)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.bsCertifications)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.xcbDocs.Properties)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.bsDocs)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.xcbCertCategory.Properties)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.xcbAssetType.Properties)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.dteCertification.Properties.VistaTimeProperties)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.dteCertification.Properties)).EndInit();
            base.ResumeLayout(false);
            base.PerformLayout();
        }

        /// <summary>
        /// The binding sources are filled only after all four fetches finish, so the lookups get
        /// their lists together.
        /// </summary>
        public override void RefreshData()
        {
            this.EquipCertification = NorlaVio.BusinessLogicLayer.EquipCertifications.FindByID(base.u);
            this.equipment = NorlaVio.BusinessLogicLayer.Equipments.Find();
            this.certs = NorlaVio.BusinessLogicLayer.Certifications.Find();
            this.docs = NorlaVio.BusinessLogicLayer.DocManagement.Find();
            this.bsEquipCertification.DataSource = this.EquipCertification;
            this.bsEquipment.DataSource = this.equipment;
            this.bsCertifications.DataSource = this.certs;
            this.bsDocs.DataSource = this.docs;
        }

        protected override void Dispose(bool disposing)
        {
            // The binding sources were created with components as their container, so disposing it
            // disposes them too.
            if (disposing && (this.components != null))
            {
                this.components.Dispose();
            }
            base.Dispose(disposing);
        }

        #region Public Properties
        /// <summary>
        /// The getter lazily creates an empty entity, so code reading DocID or ID before
        /// RefreshData sees default values rather than a null reference.
        /// </summary>
        public NorlaVio.BusinessEntities.EquipCertification EquipCertification
        {
            get
            {
                if (this._EquipCertification == null)
                {
                    this._EquipCertification = new NorlaVio.BusinessEntities.EquipCertification();
                }
                return this._EquipCertification;
            }
            set
            {
                this._EquipCertification = value;
            }
        }
        #endregion

    }
}

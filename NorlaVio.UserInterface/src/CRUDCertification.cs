/*
 * Shows one certification record in a DevExpress dialog and lets the user edit, save or delete it.
 * RefreshData loads the record by the ID given to the constructor, then loads the full lookup
 * lists into the binding sources that feed the lookup editors. BindDataToControls copies the
 * record's fields into the editors, and GetDataFromControls copies them back before saving.
 * LockControls switches every editor between read-only and editable. The toolbar handlers call the
 * base class's record actions and write audit entries.
 */
using System;
using System.Windows.Forms;
using NorlaVio.BusinessEntities;
using DevExpress.Utils;
using NorlaVio.BusinessLogicLayer;
using System.Collections.Generic;
using DevExpress.XtraEditors.Controls;
using NorlaVio.BusinessEntities.Constants;

namespace NorlaVio.UserInterface
{
    public partial class CRUDCertification : BaseCRUD
    {
        /// <summary>
        /// intID is the certification to load in RefreshData. empID is an employee to preselect on
        /// load, where 0 means none.
        /// </summary>
        private int intID, empID;
        private Certification _Certification;
        private List<CertificationCategory> certCats = null;
        private List<CertificationGroup> certGroups = null;
        private List<CertificationType> certTypes = null;
        private List<Employee> employees = null;
        private List<Equipment> assets = null;
        private List<EquipmentType> assetTypes = null;
        private List<NorlaVio.BusinessEntities.DocManagement> docs = null;

        /// <summary>
        /// The getter creates an empty Certification when none is held, so callers never get null.
        /// Setting null makes the next read create a fresh record.
        /// </summary>
        public Certification Certification
        {
            get
            {
                if (this._Certification == null)
                    this._Certification = new Certification();
                return _Certification;
            }
            set
            {
                this._Certification = value;
            }
        }

        public CRUDCertification(int id)
        {
            InitializeComponent();
            intID = id;
            empID = 0;
        }
        /// <summary>
        /// Same as the one-argument constructor, but nID is kept so the employee lookup can be
        /// preset once the form has loaded.
        /// </summary>
        public CRUDCertification(int id, int nID)
        {
            InitializeComponent();
            intID = id;
            empID = nID;
        }

        private void CRUDCertification_Load(object sender, EventArgs e)
        {
            LoadForm();
            // This runs after LoadForm, so a nonzero empID replaces whatever employee the editor
            // showed.
            if (empID != 0) xcbEmployees.EditValue = empID;
        }

        /// <summary>
        /// Setting each DataSource replaces the design-time entity type with a real list. This lets
        /// the lookup editors turn stored IDs into descriptions. bsEmployees feeds both the
        /// employee and authoriser lookups and the grid's employee column.
        /// </summary>
        public override void RefreshData()
        {
            Certification = Certifications.FindByID(intID);
            docs = NorlaVio.BusinessLogicLayer.DocManagement.ShortFindBy(DocManagementFields.EquipID, Certification.ID);

            certCats = CertificationCategorys.Find();
            certGroups = CertificationGroups.Find();
            certTypes = CertificationTypes.Find();
            employees = Employees.Find();
            assets = Equipments.Find();
            assetTypes = EquipmentTypes.Find();

            bsAssets.DataSource = assets;
            bsAssetTypes.DataSource = assetTypes;
            bsEmployees.DataSource = employees;
            bsCategories.DataSource = certCats;
            bsGroups.DataSource = certGroups;
            bsTypes.DataSource = certTypes;
        }

        /// <summary>
        /// After the base AddRecord, a separate modal dialog opens with ID 0 for a new record, and
        /// the using block disposes it when it closes.
        /// </summary>
        protected override void btnAdd_ItemClick(object sender, DevExpress.XtraBars.ItemClickEventArgs e)
        {
            AddRecord();
            using (CRUDCertification p = new CRUDCertification(0)) { p.ShowDialog(); }
        }
        protected override void btnEdit_ItemClick(object sender, DevExpress.XtraBars.ItemClickEventArgs e)
        {
            EditRecord();
            Utils.UpdateAudit("Edit Certification: " + Certification.ID);
        }
        /// <summary>
        /// The base DeleteRecord runs before the confirmation. On Yes, the audit entry is written
        /// only when Delete returns true, but the form closes with OK either way.
        /// </summary>
        protected override void btnDelete_ItemClick(object sender, DevExpress.XtraBars.ItemClickEventArgs e)
        {
            DeleteRecord();
            if (MessageBox.Show("Are you sure you want to delete this Certification?", "Are you sure",
                    MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button2) == DialogResult.Yes)
            {
                if (Certifications.Delete(Certification)) Utils.UpdateAudit("Delete Certification: " + Certification.ID);
                DialogResult = DialogResult.OK;
                CloseForm();
            }
        }
        /// <summary>
        /// Editor values must be copied into the record first. A property cannot be passed by ref,
        /// so the reference goes through the local cert.
        /// </summary>
        protected override void btnSave_ItemClick(object sender, DevExpress.XtraBars.ItemClickEventArgs e)
        {
            GetDataFromControls();
            Certification cert = Certification;
            if (Certifications.Save(ref cert)) Utils.UpdateAudit("Save Certification: " + Certification.ID);
            Save();
        }

        /// <summary>
        /// true makes every editor read-only and false makes them editable. The base class then
        /// handles its own controls.
        /// </summary>
        protected override void LockControls(bool boolLock)
        {
            txtCertifName.Properties.ReadOnly = boolLock;
            xcbGroups.Properties.ReadOnly = boolLock;
            xcbTypes.Properties.ReadOnly = boolLock;
            xcbCategories.Properties.ReadOnly = boolLock;
            xcbEmployees.Properties.ReadOnly = boolLock;
            xcbAssetTypes.Properties.ReadOnly = boolLock;
            xcbAssets.Properties.ReadOnly = boolLock;
            xcbDocs.Properties.ReadOnly = boolLock;
            xcbAuthorised.Properties.ReadOnly = boolLock;

            dateCertificationDate.Properties.ReadOnly = boolLock;
            dateExpiryDate.Properties.ReadOnly = boolLock;

            txtCertificationApproval.Properties.ReadOnly = boolLock;
            txtNotes.Properties.ReadOnly = boolLock;

            base.LockControls(boolLock);
        }
        protected override void BindDataToControls()
        {
            txtCertifName.Text = Certification.CertifName;
            xcbGroups.EditValue = Certification.GroupID;
            xcbTypes.EditValue = Certification.TypeID;
            xcbCategories.EditValue = Certification.CategoryID;
            xcbEmployees.EditValue = Certification.EmployeeID;
            xcbAssetTypes.EditValue = Certification.AssetTypeID;
            xcbAssets.EditValue = Certification.AssetID;
            xcbDocs.EditValue = Certification.DocID;
            xcbAuthorised.EditValue = Certification.AuthorisedBy;

            dateCertificationDate.EditValue = Certification.CertificationDate;
            dateExpiryDate.EditValue = Certification.ExpiryDate;

            txtCertificationApproval.Text = Certification.CertificationApproval;
            txtNotes.Text = Certification.Notes;

            base.BindDataToControls();
        }
        /// <summary>
        /// Convert.ToInt32 turns a null EditValue into 0, so an empty lookup stores 0. The
        /// designer's default EditValue of decimal 1 converts to 1.
        /// </summary>
        protected override void GetDataFromControls()
        {
            Certification.CertifName = txtCertifName.Text;
            Certification.GroupID = Convert.ToInt32(xcbGroups.EditValue);
            Certification.TypeID = Convert.ToInt32(xcbTypes.EditValue);
            Certification.CategoryID = Convert.ToInt32(xcbCategories.EditValue);
            Certification.AssetID = Convert.ToInt32(xcbAssets.EditValue);    
            Certification.AssetTypeID = Convert.ToInt32(xcbAssetTypes.EditValue);
            Certification.EmployeeID = Convert.ToInt32(xcbEmployees.EditValue);
            Certification.DocID = Convert.ToInt32(xcbDocs.EditValue);
            Certification.AuthorisedBy = Convert.ToInt32(xcbAuthorised.EditValue);

            Certification.CertificationDate = dateCertificationDate.DateTime;
            Certification.ExpiryDate = dateExpiryDate.DateTime;

            Certification.CertificationApproval = txtCertificationApproval.Text;
            Certification.Notes = txtNotes.Text;

            base.GetDataFromControls();
        }

        /// <summary>
        /// Opens the document dialog modally for a new document (ID 0). Nothing from it is read
        /// back into this form.
        /// </summary>
        private void btnAddDoc_ItemClick(object sender, DevExpress.XtraBars.ItemClickEventArgs e)
        {
            using (CRUDDoc c = new CRUDDoc(0)) { c.ShowDialog(); }
        }
    }
}

/*
 * Edits a single pre-start inspection issue on a form built on BaseCRUD. The id given to the
 * constructor is kept in u, and RefreshData passes it to PreStartIssues.FindByID; the same method
 * also loads the document and equipment type lists into the binding sources behind the two
 * lookups. BindDataToControls copies the issue's fields into the editors, and GetDataFromControls
 * copies them back. Save runs GetDataFromControls before PreStartIssues.Save and the audit entry.
 * LockControls switches every editor between read-only and editable, so the designer's read-only
 * start can be undone.
 */
#region Using

using System;
using System.Collections.Generic;
using System.ComponentModel;
using System.Diagnostics;
using System.Windows.Forms;

using NorlaVio.BusinessLogicLayer;
using NorlaVio.BusinessEntities;

using DevExpress.XtraEditors;

#endregion

namespace NorlaVio.UserInterface
{
    public partial class CRUDPreStartIssue : BaseCRUD
    {
        #region Class Members/Properties

        private PreStartIssue _PreStartIssue;

        private List<BusinessEntities.DocManagement> docs;

        private List<EquipmentType> assetTypes;

        public PreStartIssue PreStartIssue
        {
            get
            {
                // The getter never returns null. If FindByID gives back null, the next read
                // creates an empty issue, so binding and saving still have an object to work on.
                if (_PreStartIssue == null)
                    _PreStartIssue = new PreStartIssue();
                return _PreStartIssue;
            }
            set { _PreStartIssue = value; }
        }
        #endregion

        #region Form Events
        //Constructor
        public CRUDPreStartIssue(int id)
        {
            InitializeComponent();
            // The Add and Save & Add buttons pass 0 here to open a form for a new record.
            u = id;
        }

        //Load
        private void CRUDPreStartIssue_Load(object sender, EventArgs e)
        {
            //First lock/unlocks controls, builds toolbar, etc
            LoadForm();
            if(PreStartIssue.DocID != 0)
            {
                btnOpenDoc.Visible = true;
                btnOpenDoc.BringToFront();
            }
            else
                btnOpenDoc.Visible = false;
            
        }
        #endregion

        #region Base Class Overrides
        //Override to fill lookups and get data for class
        public override void RefreshData()
        {
            //Get the data from the database
            PreStartIssue = PreStartIssues.FindByID(u);
            // These lists are kept in fields only to feed bsDocs and bsAssetTypes, which are the
            // lookups' DataSource.
            docs = BusinessLogicLayer.DocManagement.FindSome();
            assetTypes = EquipmentTypes.Find();

            //Refresh lookups
            bsPreStartIssue.DataSource = PreStartIssue;
            bsDocs.DataSource = docs;
            bsAssetTypes.DataSource = assetTypes;

            
        }

        //Toolbar events
        protected override void btnAdd_ItemClick(object sender, DevExpress.XtraBars.ItemClickEventArgs e)
        {
            //Save old record, add new, open form
            AddRecord();
            // The new-record form is shown modally and is disposed by the using block once it
            // closes.
            using (CRUDPreStartIssue CRUD = new CRUDPreStartIssue(0))
            {
                CRUD.ShowDialog();
            }
        }

        protected override void btnEdit_ItemClick(object sender, DevExpress.XtraBars.ItemClickEventArgs e)
        {
            //Get record in edit mode
            EditRecord();
            // The audit text uses the title of the issue that is currently loaded.
            Utils.UpdateAudit("Edit Inspection Issue: " + PreStartIssue.Title);
            
        }

        protected override void btnDelete_ItemClick(object sender, DevExpress.XtraBars.ItemClickEventArgs e)
        {
            //Prepare for new delete
            DeleteRecord();

            //Delete this one
            if (XtraMessageBox.Show("Are you sure you want to delete this Inspection Issue?", "Are you sure", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button2) == DialogResult.Yes)
            {
                // The audit entry is written only when Delete returns true. The form still closes
                // either way once the user confirms.
                if (PreStartIssues.Delete(PreStartIssue))
                {
                    Utils.UpdateAudit("Delete Inspection Issue: " + PreStartIssue.Title);
                }
                CloseForm();
            }
        }

        protected override void btnSave_ItemClick(object sender, DevExpress.XtraBars.ItemClickEventArgs e)
        {
            Save();
            base.Save();
        }
        protected override void btnSaveAdd_ItemClick(object sender, DevExpress.XtraBars.ItemClickEventArgs e)
        {
            Save();
            AddRecord();
            // The current record is saved first. The closing base.Save call runs only after this
            // modal dialog has been closed.
            using (CRUDPreStartIssue CRUD = new CRUDPreStartIssue(0))
            {
                CRUD.ShowDialog();
            }
            base.Save();
        }

        /// <summary>
        /// Passing true makes every editor read-only, and passing false makes them all editable.
        /// </summary>
        protected override void LockControls(bool boolLock)
        {
            //Lock all other controls here
            txtTitle.Properties.ReadOnly = boolLock;
            txtDescription.Properties.ReadOnly = boolLock;
            txtSeverity.Properties.ReadOnly = boolLock;
            chkReportForService.Properties.ReadOnly = boolLock;
            chkActive.Properties.ReadOnly = boolLock;
            chkNonBoolean.Properties.ReadOnly = boolLock;

            xcbAssetTypes.Properties.ReadOnly = boolLock;
            xcbDocs.Properties.ReadOnly = boolLock;

            base.LockControls(boolLock);
        }

        protected override void BindDataToControls()
        {
            //Bind members to form controls
            txtTitle.Text = PreStartIssue.Title;
            txtDescription.Text = PreStartIssue.Description;
            txtSeverity.Text = PreStartIssue.Severity;
            chkReportForService.Checked = PreStartIssue.ReportForService;
            chkActive.Checked = PreStartIssue.Active;
            // Both lookups use "ID" as their ValueMember. Setting EditValue to an id therefore
            // shows the matching Description or DocTitle.
            xcbAssetTypes.EditValue = PreStartIssue.AssetTypeID;
            xcbDocs.EditValue = PreStartIssue.DocID;
            chkNonBoolean.Checked = PreStartIssue.NonBoolean;

            base.BindDataToControls();
        }

        //Get data from controls
        protected override void GetDataFromControls()
        {
            PreStartIssue.Title = txtTitle.Text;
            PreStartIssue.Description = txtDescription.Text;
            PreStartIssue.Severity = txtSeverity.Text;
            PreStartIssue.ReportForService = chkReportForService.Checked;
            PreStartIssue.Active = chkActive.Checked;
            // Convert.ToInt32 turns a null EditValue into 0, so a cleared lookup is stored as 0.
            // The Load handler treats a DocID of 0 as no document and hides btnOpenDoc.
            PreStartIssue.AssetTypeID = Convert.ToInt32(xcbAssetTypes.EditValue);
            PreStartIssue.DocID = Convert.ToInt32(xcbDocs.EditValue);
            PreStartIssue.NonBoolean = chkNonBoolean.Checked;
            base.GetDataFromControls();
        }

        protected override void Save()
        {
            GetDataFromControls();

            // A ref argument needs a variable, so the property value is passed through the local
            // p.
            PreStartIssue p = PreStartIssue;
            PreStartIssues.Save(ref p);
            Utils.UpdateAudit("Save Inspection Issue: " + PreStartIssue.Title);
            
            base.Save();
        }
        #endregion

        private void txtTitle_Leave(object sender, EventArgs e)
        {
            // The description is filled only when it is empty. For example, leaving a title of
            // "Tyres" with a blank description sets the description to "Tyres", while an existing
            // description is kept.
            if (string.IsNullOrEmpty(txtDescription.Text))
                txtDescription.Text = txtTitle.Text;
        }

        private void btnOpenDoc_Click(object sender, EventArgs e)
        {
            // The id is read from the lookup's current value, not from the saved DocID, so a
            // selection that has not been saved yet is opened.
            BusinessEntities.DocManagement Doc = BusinessLogicLayer.DocManagement.FindByID(Convert.ToInt32(xcbDocs.EditValue));
            if (Doc != null)
            {
                // When this flag is set, the document's path is handed to the operating system to
                // open; otherwise DocManagement.OpenDocument is used.
                if (GlobalVars.gboolSQLExpress)
                {
                    Process.Start(Doc.DocPath);
                }
                else
                {
                    BusinessLogicLayer.DocManagement.OpenDocument(Doc, false);
                }
            }
        }

        private void btnUpload_Click(object sender, EventArgs e)
        {
            using (CRUDDoc doc = new CRUDDoc(0))
            {
                doc.ShowDialog();
            }
            // This reloads the document list so a newly uploaded document appears in xcbDocs. It
            // also fetches the issue again by u.
            this.RefreshData();
        }

    }
}

/*
 * Shows one Training record in a form and lets the user add, edit, delete or save it through the
 * base toolbar handlers. RefreshData loads the record and the employee, SOP and document lists
 * into the binding sources behind the lookups. BindDataToControls copies the record into the
 * editors and GetDataFromControls copies the editors back before saving. Every editor starts
 * read-only and is unlocked by LockControls(false), which Load does for a record whose ID is 0.
 */
using System;
using System.Collections.Generic;
using System.Windows.Forms;
using NorlaVio.BusinessEntities;
using NorlaVio.BusinessLogicLayer;

namespace NorlaVio.UserInterface
{
    public partial class CRUDTraining : BaseCRUD
    {
        // properties
        private int EmpID;
        private Training _Training;
        /// <summary>
        /// Never returns null: a null backing field, for example after FindByID gives null, is
        /// replaced by a fresh Training on the next read.
        /// </summary>
        public Training Training
        {
            get
            {
                if (_Training == null)
                {
                    _Training = new Training();
                }
                return _Training;
            }
            set
            {
                _Training = value;
            }
        }

        /// <summary>
        /// Lists loaded by RefreshData and bound to the employee, SOP and document lookups, which
        /// show them by ID.
        /// </summary>
        private List<Employee> Employees;
        private List<SOP> sops;
        private List<NorlaVio.BusinessEntities.DocManagement> docs;

        public CRUDTraining(int id)
        {
            InitializeComponent();
            u = id;
        }

        public CRUDTraining(int id, int empID)
        {
            InitializeComponent();
            u = id;
            EmpID = empID;
        }

        /// <summary>
        /// LoadForm runs first so that Training is populated before its ID and DocID are tested.
        /// </summary>
        private void CRUDTraining_Load(object sender, EventArgs e)
        {
            LoadForm();
            if (Training.ID == 0)
            {
                LockControls(false);
                // Only a new record gets the preset employee, so an existing record keeps its own
                // EmpID.
                if (EmpID > 0) { xcbEmployees.EditValue = EmpID; }
            }
            // The open-document button shows only when the record points at a document.
            if (Training.DocID != 0) {
                btnOpenDoc.Visible = true;
            } else {
                btnOpenDoc.Visible = false;
            }
        }

        public override void RefreshData()
        {
            Training = Trainings.FindByID(u);
            Employees = NorlaVio.BusinessLogicLayer.Employees.Find();
            sops = SOPs.Find();
            docs = NorlaVio.BusinessLogicLayer.DocManagement.FindSome();
            bsTraining.DataSource = Training;
            bsEmployees.DataSource = Employees;
            bsSOPs.DataSource = sops;
            bsDocs.DataSource = docs;
        }

        protected override void btnAdd_ItemClick(object sender, DevExpress.XtraBars.ItemClickEventArgs e)
        {
            // The new record opens in a separate modal form with id 0; the using block disposes
            // that form once it closes.
            AddRecord();

            using (CRUDTraining crud = new CRUDTraining(0))
            {
                crud.ShowDialog();
            }
        }

        protected override void btnEdit_ItemClick(object sender, DevExpress.XtraBars.ItemClickEventArgs e)
        {
            EditRecord();
            Utils.UpdateAudit("Edit Training: " + Training.TrainingCode);

        }

        protected override void btnDelete_ItemClick(object sender, DevExpress.XtraBars.ItemClickEventArgs e)
        {
            // DeleteRecord runs before the user is asked; choosing No leaves the form open.
            DeleteRecord();

            if (DevExpress.XtraEditors.XtraMessageBox.Show("Are you sure you want to delete this Training?", "Are you sure", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button2) == DialogResult.Yes)
            {
                // The audit entry is written only when the delete succeeds, but the form closes
                // either way once Yes is chosen.
                if (Trainings.Delete(Training))
                { Utils.UpdateAudit("DELETE Training: " + Training.TrainingCode); }
                CloseForm();
            }
        }

        protected override void btnSave_ItemClick(object sender, DevExpress.XtraBars.ItemClickEventArgs e)
        {
            GetDataFromControls();
            Training toBeSaved = Training;
            // The record is passed by ref, so the audit text comes from whatever instance Save
            // hands back.
            if (Trainings.Save(ref toBeSaved))
            {
                Utils.UpdateAudit("Save Training: " + toBeSaved.TrainingCode);
            }
            Save();
        }

        protected override void LockControls(bool boolLock)
        {
            xcbEmployees.Properties.ReadOnly = boolLock;
            xcbSOP.Properties.ReadOnly = boolLock;
            dateDateCommenced.Properties.ReadOnly = boolLock;
            dateDateCompleted.Properties.ReadOnly = boolLock;
            txtTrainingCode.Properties.ReadOnly = boolLock;
            txtTrainingLevel.Properties.ReadOnly = boolLock;
            dateAssessmentIssued.Properties.ReadOnly = boolLock;
            txtAssessor.Properties.ReadOnly = boolLock;
            memoNotes.Properties.ReadOnly = boolLock;
            dteRenewal.Properties.ReadOnly = boolLock;
            xcbDocs.Properties.ReadOnly = boolLock;
            chkCompetent.Properties.ReadOnly = boolLock;
            chkAuthorised.Properties.ReadOnly = boolLock;
            txtAuthorisedBy.Properties.ReadOnly = boolLock;
            base.LockControls(boolLock);
        }

        protected override void BindDataToControls()
        {
            xcbEmployees.EditValue = Training.EmpID;
            xcbSOP.EditValue = Training.SOPID;
            dateDateCommenced.EditValue = Training.DateCommenced;
            dateDateCompleted.EditValue = Training.DateCompleted;
            txtTrainingCode.Text = Training.TrainingCode;
            txtTrainingLevel.Text = Training.TrainingLevel;
            dateAssessmentIssued.EditValue = Training.AssessmentIssued;
            txtAssessor.Text = Training.Assessor;
            memoNotes.Text = Training.Notes;
            dteRenewal.DateTime = Training.RenewalDate;
            xcbDocs.EditValue = Training.DocID;
            chkCompetent.Checked = Training.Competent;
            chkAuthorised.Checked = Training.Authorised;
            txtAuthorisedBy.Text = Training.AuthorisedBy;
            base.BindDataToControls();
        }

        protected override void GetDataFromControls()
        {
            // Convert.ToInt32 turns an empty lookup (null) into 0, and Convert.ToDateTime turns a
            // null EditValue into DateTime.MinValue, so blank fields are stored as 0 or MinValue.
            Training.EmpID = Convert.ToInt32(this.xcbEmployees.EditValue);
            Training.SOPID = Convert.ToInt32(this.xcbSOP.EditValue);
            Training.DateCommenced = Convert.ToDateTime(this.dateDateCommenced.DateTime);
            Training.DateCompleted = Convert.ToDateTime(this.dateDateCompleted.DateTime);
            Training.TrainingCode = txtTrainingCode.Text.Trim();
            Training.TrainingLevel = txtTrainingLevel.Text.Trim();
            Training.AssessmentIssued = Convert.ToDateTime(this.dateAssessmentIssued.EditValue);
            Training.Assessor = txtAssessor.Text.Trim();
            Training.Notes = memoNotes.Text.Trim();
            Training.RenewalDate = dteRenewal.DateTime;
            Training.DocID = Convert.ToInt32(xcbDocs.EditValue);
            Training.Competent = chkCompetent.Checked;
            Training.Authorised = chkAuthorised.Checked;
            Training.AuthorisedBy = txtAuthorisedBy.Text;
            base.GetDataFromControls();
        }

        private void btnUpload_Click(object sender, EventArgs e)
        {
            using (CRUDDoc crud = new CRUDDoc(0))
            {
                crud.ShowDialog();
            }
            // Reloads all lists so a newly uploaded document appears in the lookup; the Training
            // record is also read again by its id.
            RefreshData();
        }

        private void btnOpenDoc_Click(object sender, EventArgs e)
        {
            NorlaVio.BusinessEntities.DocManagement d = NorlaVio.BusinessLogicLayer.DocManagement.FindByID(Convert.ToInt32(xcbDocs.EditValue));
            if (d != null)
            {
                // With the SQL Express flag set, the stored path is launched through the shell,
                // which opens it in its associated program; otherwise the business layer opens the
                // document.
                if (GlobalVars.gboolSQLExpress == true)
                {
                    System.Diagnostics.Process.Start(d.DocPath);
                }
                else
                {
                    NorlaVio.BusinessLogicLayer.DocManagement.OpenDocument(d, false);
                }
            }
        }

        private void dateAssessmentIssued_EditValueChanged(object sender, EventArgs e)
        {
            // Fills the renewal date only when it is empty, so a date already entered is never
            // overwritten; AddYears keeps day and month, except 29 February, which becomes 28
            // February.
            if (string.IsNullOrEmpty(dteRenewal.Text))
            {
                dteRenewal.DateTime = dateAssessmentIssued.DateTime.AddYears(1);
            }
        }

    }
}

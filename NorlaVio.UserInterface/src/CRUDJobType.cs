/*
 * Shows the details of one job type in a dialog and lets the user edit, delete or save it. The
 * constructor stores the record id in the inherited u, and RefreshData uses that id to fetch the
 * job type and the GL account list into the two binding sources. BindDataToControls copies the
 * entity's fields into the editors, and GetDataFromControls copies them back before btnSave hands
 * the entity to JobTypes.Save. The designer starts every editor read-only, and the Edit button is
 * what unlocks them.
 */
using System;
using System.Collections.Generic;
using System.ComponentModel;
using System.Windows.Forms;
using DevExpress.XtraEditors;
using DevExpress.XtraGrid;
using DevExpress.XtraGrid.Views.Grid;
using NorlaVio.BusinessEntities;
using NorlaVio.BusinessLogicLayer;

namespace NorlaVio.UserInterface
{
    public partial class CRUDJobType : NorlaVio.UserInterface.BaseCRUD
    {
        NorlaVio.BusinessEntities.JobType _JobType;

        public NorlaVio.BusinessEntities.JobType JobType
        {
            get {
                // Creates the entity on first read, so callers never get null. If FindByID returns
                // null, the next read yields a blank JobType instead.
                if (_JobType == null)
                    _JobType = new NorlaVio.BusinessEntities.JobType();
                return _JobType;
            }
            set { _JobType = value; }
        }

        List<NorlaVio.BusinessEntities.GLAccount> glCodes;

        public CRUDJobType(int id)
        {
            InitializeComponent();
            // The id 0 is what the Add button passes when it opens a fresh dialog.
            this.u = id;
        }

        private void CRUDJobType_Load(object sender, EventArgs e)
        {
            LoadForm();
        }

        public override void RefreshData()
        {
            // Replaces the whole entity with the one found for u. Edits not yet saved are
            // discarded.
            JobType = NorlaVio.BusinessLogicLayer.JobTypes.FindByID(u);
            glCodes = NorlaVio.BusinessLogicLayer.GLAccounts.Find();

            bsJobType.DataSource = JobType;
            bsGLCodes.DataSource = glCodes;
        }

        protected override void btnAdd_ItemClick(object sender, DevExpress.XtraBars.ItemClickEventArgs e)
        {
            AddRecord();

            // Add opens a second modal instance with id 0. The using block disposes it once
            // ShowDialog returns.
            using (CRUDJobType CRUD = new CRUDJobType(0))
            {
                CRUD.ShowDialog();
            }
        }

        protected override void btnEdit_ItemClick(object sender, DevExpress.XtraBars.ItemClickEventArgs e)
        {
            EditRecord();
            LockControls(false);
            NorlaVio.BusinessLogicLayer.Utils.UpdateAudit("Edit Job Status: " + JobType.Description);
        }

        protected override void btnDelete_ItemClick(object sender, DevExpress.XtraBars.ItemClickEventArgs e)
        {
            DeleteRecord();

            // Button2 makes No the default, so pressing Enter does not delete. Nothing else
            // happens unless the user picks Yes.
            if (XtraMessageBox.Show("Are you sure you want to delete this Job Type?", "Are you sure", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button2) == DialogResult.Yes)
            {
                NorlaVio.BusinessLogicLayer.JobTypes.Delete(this.JobType);
                // The audit text reads Description from the entity still held in memory after the
                // delete.
                NorlaVio.BusinessLogicLayer.Utils.UpdateAudit("Delete Job Type: " + JobType.Description);
                CloseForm();
            }
        }

        protected override void btnSave_ItemClick(object sender, DevExpress.XtraBars.ItemClickEventArgs e)
        {
            GetDataFromControls();
            // A property can't be passed by ref, so the reference goes through a local. Any object
            // that Save assigns to it stays in the local and does not replace this.JobType.
            NorlaVio.BusinessEntities.JobType JobType = this.JobType;
            NorlaVio.BusinessLogicLayer.JobTypes.Save(ref JobType);
            Save();
        }

        protected override void LockControls(bool boolLock)
        {
            // This must list every editor the designer sets read-only. An editor added to the form
            // but left out here stays locked after Edit.
            txtTypeCode.Properties.ReadOnly = boolLock;
            txtDescription.Properties.ReadOnly = boolLock;
            chkIsActive.Properties.ReadOnly = boolLock;
            chkAutoRaiseNewJob.Properties.ReadOnly = boolLock;
            chkTimed.Properties.ReadOnly = boolLock;
            spinRate.Properties.ReadOnly = boolLock;
            xcbGLAccount.Properties.ReadOnly = boolLock;
            txtAIForm1.Properties.ReadOnly = boolLock;
            txtAIForm2.Properties.ReadOnly = boolLock;
            spinDuration.Properties.ReadOnly = boolLock;

            base.LockControls(boolLock);
        }

        protected override void BindDataToControls()
        {
            txtTypeCode.Text = JobType.TypeCode;
            txtDescription.Text = JobType.Description;
            chkIsActive.Checked = JobType.IsActive;
            chkAutoRaiseNewJob.Checked = JobType.AutoRaiseNewJob;
            chkTimed.Checked = JobType.Timed;
            spinRate.Value = Convert.ToDecimal(JobType.Rate);
            // The GL code travels as the lookup's text in both directions.
            xcbGLAccount.Text = JobType.GLAccount;
            txtAIForm1.Text = JobType.AIForm1;
            txtAIForm2.Text = JobType.AIForm2;
            spinDuration.Value = JobType.AverageDuration;
  


            base.BindDataToControls();
        }

        protected override void GetDataFromControls()
        {
            JobType.TypeCode = txtTypeCode.Text;
            JobType.Description = txtDescription.Text;
            JobType.IsActive = chkIsActive.Checked;
            JobType.AutoRaiseNewJob = chkAutoRaiseNewJob.Checked;
            JobType.Timed = chkTimed.Checked;
            JobType.Rate = spinRate.Value;
            JobType.GLAccount = xcbGLAccount.Text;
            // Only the two form fields are trimmed, so "  A1 " is stored as "A1". The code and
            // description are kept exactly as typed.
            JobType.AIForm1 = txtAIForm1.Text.Trim();
            JobType.AIForm2 = txtAIForm2.Text.Trim();
            JobType.AverageDuration = spinDuration.Value;

            base.GetDataFromControls();
        }
    }
}

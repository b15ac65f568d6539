/*
 * Shows and edits one SWMS record, using lookups for jobs, tasks, SOPs and documents. On load,
 * LoadForm runs, then the form is marked as new or existing from the id it was given. RefreshData
 * fills the record and the lookup lists, and BindDataToControls and GetDataFromControls copy
 * values between the entity and the editors. On save, the editors are read back first, then the
 * PPE check boxes overwrite Equipment with a comma list of their tags, and that same list ticks
 * the boxes again the next time the form loads.
 */
using DevExpress.XtraBars;
using DevExpress.XtraReports.UI;
using System;
using System.Collections.Generic;
using System.Windows.Forms;
using NorlaVio.BusinessEntities;
using NorlaVio.BusinessLogicLayer;

namespace NorlaVio.UserInterface
{
    public partial class CRUDSWMS : BaseCRUD
    {

        private int intID;
        private int JobID;
        /// <summary>
        /// Backing field for SWMS; the getter creates it on demand, so reading SWMS never returns
        /// null.
        /// </summary>
        private NorlaVio.BusinessEntities.SWMS _SWMS = null;
        public NorlaVio.BusinessEntities.SWMS SWMS
        {
            get
            {
                if (_SWMS == null)
                {
                    _SWMS = new NorlaVio.BusinessEntities.SWMS();
                }

                return _SWMS;
            }

            set
            {
                this._SWMS = value;
            }
        }

        List<NorlaVio.BusinessEntities.Job> jobs;
        List<NorlaVio.BusinessEntities.Task> tasks;

        List<NorlaVio.BusinessEntities.DocManagement> docs;
        List<SOP> SOPs;
        /// <summary>
        /// An id of zero or less makes the Load handler treat the form as a new record.
        /// </summary>
        public CRUDSWMS(int id)
        {
            InitializeComponent();
            intID = id;
            JobID = 0;
        }

        public CRUDSWMS(int id, int jobID)
        {
            InitializeComponent();
            intID = id;
            JobID = jobID;
        }

        private void CRUDSWMS_Load(object sender, EventArgs e)
        {
            LoadForm();

            // The record counts as new only when no positive id was supplied.
            if (intID <= 0)
            {
                boolNew = true;
            }
            else
            {
                boolNew = false;
            }

            if (boolNew == true)
            {
                // A new record starts with its editors unlocked.
                LockControls(false);
            }
            else
            {
                // A null Equipment becomes an empty string, which splits to a single empty entry,
                // so every box stays clear. A value of ",2" splits to "" and "2", which ticks only
                // Boots.
                string[] vals = (SWMS.Equipment ?? string.Empty).Split(Convert.ToChar(","));
                chkHiViz.Checked = Array.IndexOf(vals, "1") >= 0;
                chkBoots.Checked = Array.IndexOf(vals, "2") >= 0;
                chkEye.Checked = Array.IndexOf(vals, "3") >= 0;
                chkEar.Checked = Array.IndexOf(vals, "4") >= 0;
            }
        }

        public override void RefreshData()
        {
            this.SWMS = NorlaVio.BusinessLogicLayer.SWMS.FindByID(intID);

            jobs = Jobs.Find();
            SOPs = NorlaVio.BusinessLogicLayer.SOPs.Find();

            // Tasks are fetched only for a positive JobID; otherwise bsTasks keeps its design-time
            // source.
            if (SWMS.JobID > 0)
            {
                tasks = NorlaVio.BusinessLogicLayer.Tasks.FindBy(Constants.TaskFields.JobID, SWMS.JobID);
                bsTasks.DataSource = tasks;
            }

            // dc[0] needs at least one category described as "SWMS"; an empty list throws here.
            List<DocCategory> dc = DocCategorys.FindBy(Constants.DocCategoryFields.Description, "SWMS");
            docs = NorlaVio.BusinessLogicLayer.DocManagement.FindBy(Constants.DocManagementFields.DocCategory, dc[0].ID);

            bsSWMS.DataSource = this.SWMS;
            bsJobs.DataSource = jobs;
        }

        protected override void btnAdd_ItemClick(object sender, ItemClickEventArgs e)
        {
            AddRecord();
            // Opens a separate modal instance with id 0 for a blank record and disposes it when it
            // closes.
            using (CRUDSWMS frmSWMS = new CRUDSWMS(0))
            {
                frmSWMS.ShowDialog();
            }
        }

        protected override void btnEdit_ItemClick(object sender, ItemClickEventArgs e)
        {
            EditRecord();
            Utils.UpdateAudit("Edit SWMS: " + SWMS.JobID);
        }

        protected override void btnDelete_ItemClick(object sender, ItemClickEventArgs e)
        {
            DeleteRecord();

            // Button2 makes No the default answer.
            if (MessageBox.Show("Are you sure you want to delete this SWMS?", "Are you sure", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button2) == DialogResult.Yes)
            {
                if (NorlaVio.BusinessLogicLayer.SWMS.Delete(this.SWMS))
                {
                    Utils.UpdateAudit("Delete SWMS: " + SWMS.JobID);
                }
                // Reached only after Yes, and it closes the form whether or not Delete succeeded.
                CloseForm();
            }
        }

        protected override void btnSave_ItemClick(object sender, ItemClickEventArgs e)
        {
            GetDataFromControls();
            // Worked example: Hi-Viz and Eye ticked gives "1,3". Only Boots ticked gives ",2",
            // because only the Hi-Viz branch starts without a comma.
            string newEquip = string.Empty;
            if (chkHiViz.Checked)
                newEquip = "1";
            if (chkBoots.Checked)
                newEquip += ",2";
            if (chkEye.Checked)
                newEquip += ",3";
            if (chkEar.Checked)
                newEquip += ",4";
            // Replaces the Equipment text that GetDataFromControls copied from txtEquipment.
            SWMS.Equipment = newEquip;

            // A property can't be passed by ref, so the entity goes through a local variable.
            NorlaVio.BusinessEntities.SWMS swms = SWMS;
            if (BusinessLogicLayer.SWMS.Save(ref swms))
            {
                Utils.UpdateAudit("Save SWMS: " + SWMS.JobID);
            }

            Save();
        }

        protected override void btnPrint_ItemClick(object sender, ItemClickEventArgs e)
        {
            rptSWMS rpt = new rptSWMS(SWMS.ID);
            rpt.ShowPreviewDialog();
        }

        protected override void LockControls(bool boolLock)
        {
            // Only the editors listed here are toggled; the PPE check boxes are left as they are.
            xcbJobs.Properties.ReadOnly = boolLock;
            xcbTasks.Properties.ReadOnly = boolLock;

            txtCertifications.Properties.ReadOnly = boolLock;
            txtEquipment.Properties.ReadOnly = boolLock;
            txtControlMeasures.Properties.ReadOnly = boolLock;
            xcbSOPs.Properties.ReadOnly = boolLock;
            xcbDocs.Properties.ReadOnly = boolLock;
            base.LockControls(boolLock);
        }

        protected override void BindDataToControls()
        {
            // Check boxes are not set here; the Load handler sets them from Equipment.
            xcbJobs.EditValue = this.SWMS.JobID;
            xcbTasks.EditValue = this.SWMS.TaskID;
            txtCertifications.Text = this.SWMS.Certifications;
            txtEquipment.Text = this.SWMS.Equipment;
            txtControlMeasures.Text = this.SWMS.ControlMeasures;

            base.BindDataToControls();
        }

        protected override void GetDataFromControls()
        {
            // Convert.ToInt32 turns a null EditValue into 0.
            SWMS.JobID = Convert.ToInt32(xcbJobs.EditValue);
            SWMS.TaskID = Convert.ToInt32(xcbTasks.EditValue);

            this.SWMS.Certifications = txtCertifications.Text;
            this.SWMS.Equipment = txtEquipment.Text;
            this.SWMS.ControlMeasures = txtControlMeasures.Text;
            base.GetDataFromControls();
        }
    }
}

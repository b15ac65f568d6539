using System;
using System.Drawing;
using System.Windows.Forms;
using DevExpress.XtraEditors;
using NorlaVio.BusinessEntities;
using NorlaVio.BusinessLogicLayer;
using Microsoft.Win32;
using DevExpress.XtraGrid.Views.Grid;
using DevExpress.XtraGrid.Columns;

namespace NorlaVio.UserInterface
{
    /// <summary>
    /// Job edit form; each constructor records which caller opened it through a "via" flag or a
    /// stored form reference, and sets intID to 0 for a new job or to the ID of the job to load.
    /// </summary>
    public class CRUD1Job : BaseJob
    {
        private System.ComponentModel.IContainer components;

        public CRUD1Job()
        {
            InitializeComponent();
        }

        // Receives an ID so that when this form is opened on its own (not via a browse)
        // an existing job can be loaded.
        public CRUD1Job(int id)
        {
            InitializeComponent();
            intID = id;
        }

        // This constructor gets us the pointer to the Equipment form (the
        // calling form) and starts a new job for that asset and customer
        public CRUD1Job(CRUDEquipment callingForm, int assetID, int custID)
        {
            InitializeComponent();
            oEquipForm = callingForm;
            EquipID = assetID;
            CustID = custID;
            intID = 0;
            boolNew = true;
            viaAsset = true;
        }

        // This constructor gets us the equipment ID and Job ID with information set in the
        // equipment service section
        public CRUD1Job(EquipmentService es)
        {
            InitializeComponent();
            equipService = es;
            // Cast throws if EquipID has no value, so an EquipmentService passed here must carry
            // an equipment ID.
            EquipID = (int)es.EquipID;
            viaEquipService = true;
            // A JobID of 0 means the service record has no job yet, so a new one is started for
            // this equipment.
            if (es.JobID == 0)
            {
                intID = 0;
                boolNew = true;
            }
            else
            {
                intID = (int)es.JobID;
            }
        }

        // This constructor gets us the pointer to the Customer form (the
        // calling form) and starts a new job for that customer
        public CRUD1Job(CRUDCustomer callingForm, int id)
        {
            InitializeComponent();
            oCustomerForm = callingForm;
            CustID = id;
            intID = 0;
            boolNew = true;
            viaCustomer = true;
        }

        // This constructor gets us the pointer to the Phone Call form (the
        // calling form) and takes the employee selected there
        public CRUD1Job(CRUDPhoneCall callingForm, int id)
        {
            InitializeComponent();
            oPhoneForm = callingForm;
            // Throws if no employee is selected on the phone call form, since a null EditValue
            // converts to 0 but a non-numeric value does not.
            EmpID = Convert.ToInt32(oPhoneForm.xcbEmployees.EditValue);
            intID = 0;
        }

        public CRUD1Job(BrowseJobs2 callingForm, int id)
        {
            InitializeComponent();
            oCalledFrom = callingForm;
            intID = id;
        }

        public CRUD1Job(ucBrowseJobs callingForm, int id)
        {
            InitializeComponent();
            oBrowseForm = callingForm;
            intID = id;
        }

        public CRUD1Job(int CustId, int EquipId)
        {
            InitializeComponent();
            intID = 0;
            // Writes straight into Job, so Job must already exist once InitializeComponent has
            // run.
            Job.CustomerID = (int)CustId;
            Job.SerialNum = EquipId;
        }

        public CRUD1Job(Job newJob)
        {
            InitializeComponent();
            // Cast throws if newJob.ID has no value, so only a job that already has an ID can be
            // opened this way.
            intID = (int)newJob.ID;
            Job.CustomerID = (int)newJob.CustomerID;
            Job.SerialNum = newJob.SerialNum;
        }

        private void CRUD1Job_Load(object sender, EventArgs e)
        {
            this.StartPosition = FormStartPosition.CenterScreen;

            // The meters group is brought in front of the asset location group, which is hidden.
            grpAssetLocation.Visible = false;
            grpAssetLocation.SendToBack();
            grpMeters.Visible = true;
            grpMeters.BringToFront();

            // The equipment-in date, time and button stay hidden.
            dteEquipIn.Visible = false;
            timeEquipIn.Visible = false;
            btnEquipIn.Visible = false;

            // The four date rows sit 24 pixels apart (125, 149, 173, 197), with each time field at
            // x 165 beside its date at x 84.
            dteQuoted.Location = new Point(84, 125);
            timeQuoted.Location = new Point(165, 125);
            // Lines the button up with its date field, so it must come after the date field is
            // moved.
            UIUtils.SetControlPointX(dteQuoted, btnQuoted);

            dteApproved.Location = new Point(84, 149);
            timeApproved.Location = new Point(165, 149);
            UIUtils.SetControlPointX(dteApproved, btnApproved);

            dteJobDue.Location = new Point(84, 173);
            timeJobDue.Location = new Point(165, 173);
            UIUtils.SetControlPointX(dteJobDue, btnJobDue);

            dteJobCompleted.Location = new Point(84, 197);
            timeJobCompleted.Location = new Point(165, 197);
            UIUtils.SetControlPointX(dteJobCompleted, btnCompleted);
        }

        protected override void Dispose(bool disposing)
        {
            if (disposing && components != null)
            {
                components.Dispose();
            }
            base.Dispose(disposing);
        }

        private void InitializeComponent()
        {
            this.components = new System.ComponentModel.Container();
            this.SuspendLayout();
            this.AutoScaleDimensions = new SizeF(6F, 13F);
            this.AutoScaleMode = AutoScaleMode.Font;
            this.ClientSize = new Size(1154, 710);
            this.Name = "CRUD1Job";
            this.Load += new EventHandler(this.CRUD1Job_Load);
            this.StartPosition = FormStartPosition.CenterScreen;
            this.ResumeLayout(false);
        }
    }
}

using System;
using System.Drawing;
using System.Windows.Forms;
using DevExpress.Utils;
using DevExpress.XtraEditors;
using NorlaVio.BusinessEntities;
using NorlaVio.BusinessLogicLayer;
using NorlaVio.Presentation.PE;
using DevExpress.XtraScheduler;
using NorlaVio.Presentation.PL;
using DevExpress.XtraReports.UI;


namespace NorlaVio.UserInterface
{
    public partial class CRUD2Job : BaseJob
    {
        // Controls that only this job form's designer code lays out.
        private DevExpress.XtraEditors.GroupControl grpLastServiced;
        private System.Windows.Forms.Label label1;
        private System.Windows.Forms.Label label12;
        private System.Windows.Forms.Label label17;
        private System.Windows.Forms.Label label2;
        private System.Windows.Forms.Label label3;
        private System.Windows.Forms.Label label5;
        private System.Windows.Forms.Label label9;
        private DevExpress.XtraEditors.LabelControl labelControl12;
        private DevExpress.XtraEditors.LabelControl labelControl24;
        private DevExpress.XtraEditors.LabelControl labelControl25;
        private System.Windows.Forms.Label lblLocation;
        private DevExpress.XtraEditors.LabelControl lbldteActivity;
        private DevExpress.XtraEditors.LabelControl lbldteApproved;
        private DevExpress.XtraEditors.LabelControl lbldteCompleted;
        private DevExpress.XtraEditors.LabelControl lbldteEquipIn;
        private DevExpress.XtraEditors.LabelControl lbldteInvoiced;
        private DevExpress.XtraEditors.LabelControl lbldteJobDue;
        private DevExpress.XtraEditors.LabelControl lbldteJobIn;
        private DevExpress.XtraEditors.LabelControl lbldtePickedUp;
        private DevExpress.XtraEditors.LabelControl lbldteQuoted;
        private DevExpress.XtraEditors.LabelControl lbldteRepaired;
        private DevExpress.XtraEditors.PopupContainerControl popEquip;
        private DevExpress.XtraEditors.PopupContainerEdit popupEquip;

        /// <summary>
        /// Parameterless form, mainly for the designer; intID and boolNew keep whatever defaults
        /// BaseJob gives them.
        /// </summary>
        public CRUD2Job()
        {
            InitializeComponent();
        }

        public CRUD2Job(int id)
        {
            InitializeComponent();
            intID = id;
        }

        public CRUD2Job(CRUDEquipment callingForm, int assetID, int custID)
        {
            InitializeComponent();
            oEquipForm = callingForm;
            EquipID = assetID;
            CustID = custID;
            intID = 0;
            boolNew = true;
            viaAsset = true;
        }

        /// <summary>
        /// Opened from a scheduled equipment service. A JobID of 0 means no job exists yet, so a
        /// new one is started for that equipment; otherwise the linked job is loaded.
        /// </summary>
        public CRUD2Job(EquipmentService es)
        {
            InitializeComponent();
            equipService = es;
            EquipID = es.EquipID;
            viaEquipService = true;
            
            if (es.JobID == 0)
            {
                //Create a new job for this equip service.
                intID = 0;
                boolNew = true;
                // The early return ends construction; nothing else is set for a new service job.
                return;
            }
            else
            {
                intID = es.JobID;
            }
        }

        public CRUD2Job(CRUDCustomer callingForm, int id)
        {
            InitializeComponent();
            oCustomerForm = callingForm;
            CustID = id;
            intID = 0;
            boolNew = true;
            viaCustomer = true;
        }
        
        public CRUD2Job(CRUDPhoneCall callingForm, int id)
        {
            InitializeComponent();
            oPhoneForm = callingForm;
            // The default employee comes from the phone call form's employee selector.
            // Convert.ToInt32 returns 0 for a null EditValue and throws when the value cannot be
            // converted, so the selector needs a number or nothing.
            EmpID = Convert.ToInt32(oPhoneForm.xcbEmployees.EditValue);
            intID = 0;
        }
        public CRUD2Job(BrowseJobs2 callingForm, int id)
        {
            InitializeComponent();
            oCalledFrom = callingForm;
            intID = id;
        }
        
        public CRUD2Job(ucBrowseJobs callingForm, int id)
        {
            InitializeComponent();
            oBrowseForm = callingForm;
            intID = id;
        }
        
        /// <summary>
        /// Writes straight to Job, so BaseJob must already have created Job by the time this body
        /// runs. Here the equipment id is stored in SerialNum.
        /// </summary>
        public CRUD2Job(int CustId, int EquipId)
        {
            InitializeComponent();
            intID = 0;
            Job.CustomerID = CustId;
            Job.SerialNum = EquipId;
        }

        /// <summary>
        /// Only the ID, CustomerID and SerialNum of the passed job are taken; its other fields are
        /// not copied.
        /// </summary>
        public CRUD2Job(Job newJob)
        {
            InitializeComponent();
            intID = newJob.ID;
            Job.CustomerID = newJob.CustomerID;
            Job.SerialNum = newJob.SerialNum;
        }


        private void CRUD2Job_Load(object sender, EventArgs e)
        {
            // The same start position as the other job forms.
            StartPosition = FormStartPosition.CenterScreen;
        }
    }
}

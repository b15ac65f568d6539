/*
 * Job editing form built on BaseJob; its constructors only record where the form was opened from
 * and which job, customer, equipment or employee it concerns, storing these in inherited fields
 * such as intID, boolNew and the via flags. Several constructors start a new record by setting
 * intID to 0 and boolNew to true. The Load handler then reshapes the inherited layout: all three
 * detail panels are shown, the asset location group and activity controls are hidden, and the ten
 * date and time rows are laid out on a fixed grid.
 */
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
    public partial class CRUD3Job : BaseJob
    {
        public CRUD3Job()
        {
            InitializeComponent();
        }

        /// <summary>
        /// Opens an existing job by ID with no caller form recorded.
        /// </summary>
        public CRUD3Job(int id)
        {
            InitializeComponent();
            intID = id;
        }

        /// <summary>
        /// Starts a new job from an equipment form, keeping both the asset and customer IDs, and
        /// viaAsset notes that the job came through an asset.
        /// </summary>
        public CRUD3Job(CRUDEquipment callingForm, int assetID, int custID)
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
        /// The equipment ID always comes from the service record. A JobID of 0 means the service
        /// has no job yet, so a new one is started; otherwise that job is opened, e.g. JobID 42
        /// gives intID 42 and boolNew is left unset.
        /// </summary>
        public CRUD3Job(EquipmentService es)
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
                return;
            }
            else
            {
                intID = es.JobID;
            }
        }

        /// <summary>
        /// The id here is a customer ID, not a job ID; the job itself is new.
        /// </summary>
        public CRUD3Job(CRUDCustomer callingForm, int id)
        {
            InitializeComponent();
            oCustomerForm = callingForm;
            CustID = id;
            intID = 0;
            boolNew = true;
            viaCustomer = true;
        }
        
        /// <summary>
        /// The employee comes from the caller's employee combo: Convert.ToInt32 turns a null
        /// EditValue into 0 and throws on a value it cannot convert. The id argument is not stored.
        /// </summary>
        public CRUD3Job(CRUDPhoneCall callingForm, int id)
        {
            InitializeComponent();
            oPhoneForm = callingForm;
            EmpID = Convert.ToInt32(oPhoneForm.xcbEmployees.EditValue);
            intID = 0;
        }
        public CRUD3Job(BrowseJobs2 callingForm, int id)
        {
            InitializeComponent();
            oCalledFrom = callingForm;
            intID = id;
        }
        
        public CRUD3Job(ucBrowseJobs callingForm, int id)
        {
            InitializeComponent();
            oBrowseForm = callingForm;
            intID = id;
        }
        
        /// <summary>
        /// Unlike the other constructors, the customer and equipment IDs are written onto Job
        /// rather than into CustID and EquipID, and the equipment ID goes into SerialNum.
        /// </summary>
        public CRUD3Job(int CustId, int EquipId)
        {
            InitializeComponent();
            intID = 0;
            Job.CustomerID = CustId;
            Job.SerialNum = EquipId;
        }

        /// <summary>
        /// Only the ID, customer and serial number are taken from newJob.
        /// </summary>
        public CRUD3Job(Job newJob)
        {
            InitializeComponent();
            intID = newJob.ID;
            Job.CustomerID = newJob.CustomerID;
            Job.SerialNum = newJob.SerialNum;
        }

        private void CRUD3Job_Load(object sender, EventArgs e)
        {
            //This seems like the simplest way to put the window is a location that is more consistent for each of the different jobs types.
            StartPosition = FormStartPosition.CenterScreen;
            // Replaces the designer's client size of 1154×710 with an outer size of 1175×700.
            Size = new Size(1175, 700);

            //Make these little changes that cannot be done in the designer.
            panelCustomer.Visible = true;
            panelClient.Visible = true;
            panelEquip.Visible = true;
            grpAssetLocation.Visible = false;
            btnStartStop.Visible = false;
            memoActivity.Visible = false;
            lblActivity.Visible = false;

            // Each row puts its date editor at x=84 and its time editor at x=165, with rows 24
            // pixels apart starting at y=5, so the tenth row (Activity) lands at 5 + 9×24 = 221.
            // SetControlPointX is called only after the date editor has moved, so it receives the
            // final position.
            dteJobIn.Location = new Point(84, 5);
            timeJobIn.Location = new Point(165, 5);
            UIUtils.SetControlPointX(dteJobIn, btnJobIn);
            dteEquipIn.Location = new Point(84, 29);
            timeEquipIn.Location = new Point(165, 29);
            UIUtils.SetControlPointX(dteEquipIn, btnEquipIn);

            dteQuoted.Location = new Point(84, 53);
            timeQuoted.Location = new Point(165, 53);
            UIUtils.SetControlPointX(dteQuoted, btnQuoted);

            dteApproved.Location = new Point(84, 77);
            timeApproved.Location = new Point(165, 77);
            UIUtils.SetControlPointX(dteApproved, btnApproved);

            dteJobDue.Location = new Point(84, 101);
            timeJobDue.Location = new Point(165, 101);
            UIUtils.SetControlPointX(dteJobDue, btnJobDue);

            dteRepaired.Location = new Point(84, 125);
            timeRepaired.Location = new Point(165, 125);
            UIUtils.SetControlPointX(dteRepaired, btnRepaired);

            dtePickedUp.Location = new Point(84, 149);
            timePickedUp.Location = new Point(165, 149);
            UIUtils.SetControlPointX(dtePickedUp, btnPickedUp);

            dteInvoiced.Location = new Point(84, 173);
            timeInvoiced.Location = new Point(165, 173);
            UIUtils.SetControlPointX(dteInvoiced, btnInvoiced);

            dteJobCompleted.Location = new Point(84, 197);
            timeJobCompleted.Location = new Point(165, 197);
            UIUtils.SetControlPointX(dteJobCompleted, btnCompleted);

            dteActivity.Location = new Point(84, 221);
            timeActivity.Location = new Point(165, 221);
            UIUtils.SetControlPointX(dteActivity, btnActivity);
        }
    }
}

/*
 * Job editing form built on BaseJob whose constructors store the caller, job, customer, equipment
 * or employee in inherited fields, with several of them marking a new job through intID 0 and
 * boolNew. On load it switches to an equipment-centred layout. The customer and client panels are
 * hidden, the equipment panel is widened over their space, and the asset location and meter groups
 * are shown with fixed positions. The carried-in and quoted date rows are hidden and four later
 * rows are repositioned.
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
    public partial class CRUD4Job : BaseJob
    {
        public CRUD4Job()
        {
            InitializeComponent();
        }

        public CRUD4Job(int id)
        {
            InitializeComponent();
            intID = id;
        }

        public CRUD4Job(CRUDEquipment callingForm, int assetID, int custID)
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
        /// A JobID of 0 on the service record starts a new job; any other value opens that job,
        /// with boolNew left unset.
        /// </summary>
        public CRUD4Job(EquipmentService es)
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

        public CRUD4Job(CRUDCustomer callingForm, int id)
        {
            InitializeComponent();
            oCustomerForm = callingForm;
            CustID = id;
            intID = 0;
            boolNew = true;
            viaCustomer = true;
        }
        
        /// <summary>
        /// A null employee EditValue becomes 0 through Convert.ToInt32; a value it cannot convert
        /// throws. The id argument is not stored.
        /// </summary>
        public CRUD4Job(CRUDPhoneCall callingForm, int id)
        {
            InitializeComponent();
            oPhoneForm = callingForm;
            EmpID = Convert.ToInt32(oPhoneForm.xcbEmployees.EditValue);
            intID = 0;
        }
        public CRUD4Job(BrowseJobs2 callingForm, int id)
        {
            InitializeComponent();
            oCalledFrom = callingForm;
            intID = id;
        }
        
        public CRUD4Job(ucBrowseJobs callingForm, int id)
        {
            InitializeComponent();
            oBrowseForm = callingForm;
            intID = id;
        }
        
        /// <summary>
        /// Customer and equipment IDs go onto Job (the equipment ID into SerialNum) instead of
        /// CustID and EquipID.
        /// </summary>
        public CRUD4Job(int CustId, int EquipId)
        {
            InitializeComponent();
            intID = 0;
            Job.CustomerID = CustId;
            Job.SerialNum = EquipId;
        }

        public CRUD4Job(Job newJob)
        {
            InitializeComponent();
            intID = newJob.ID;
            Job.CustomerID = newJob.CustomerID;
            Job.SerialNum = newJob.SerialNum;
            
        }

        private void CRUD4Job_Load(object sender, EventArgs e)
        {
            //This seems like the simplest way to put the window is a location that is more consistent for each of the different jobs types.
            StartPosition = FormStartPosition.CenterScreen;
            // Outer size 1157×679 replaces the designer's client size of 1154×710.
            Size = new Size(1157, 679);

            //Now, make the changes that cannot be done in the designer - hide/show stuff.
            panelCustomer.Visible = false;
            panelClient.Visible = false;
            panelEquip.Visible = true;
            panelEquip.Location = new Point(355, 38);
            panelEquip.Width = 798;
            panelEquip.Height = panelJob.Height;

            // Anchoring left and right lets the 900-pixel description memo grow and shrink with
            // the form's width.
            memoDescription.Width = 900;
            memoDescription.Anchor = AnchorStyles.Top | AnchorStyles.Left | AnchorStyles.Right;

            // SendToBack keeps the asset location group behind any controls it overlaps.
            grpAssetLocation.Visible = true;
            grpAssetLocation.Location = new Point(290, 5);
            grpAssetLocation.SendToBack();

            // Latitude and longitude share one line at y=24 (x=53 and x=152). Each label is placed
            // after its editor has moved.
            txtLat.Location = new Point(53, 24);
            UIUtils.SetLabelPointX(txtLat, lblLat);
            txtLong.Location = new Point(152, 24);
            UIUtils.SetLabelPointX(txtLong, lblLong);

            memoLocation.Location = new Point(69, 50);
            UIUtils.SetLabelPointX(memoLocation, lblAssetLocation);

            btnMap.Location = new Point(8, 79);

            // The meter spinners sit at x=130 on rows y=25, 47, 70 and 93. Last-serviced hours is
            // brought to the front so nothing overlapping hides it.
            grpMeters.Visible = true;
            grpMeters.Location = new Point(540, 5);
            spinLastServicedHours.Location = new Point(130, 25);
            spinLastServicedHours.BringToFront();
            UIUtils.SetLabelPointX(spinLastServicedHours, lblLastServicedHours);
            spinCurrentHours.Location = new Point(130, 47);
            UIUtils.SetLabelPointX(spinCurrentHours, lblCurrentHours);
            spinLastServicedKs.Location = new Point(130, 70);
            UIUtils.SetLabelPointX(spinLastServicedKs, lblLastServicedKs);
            spinCurrentKlms.Location = new Point(130, 93);
            UIUtils.SetLabelPointX(spinCurrentKlms, lblCurrentKs);

            // Hide  Equip no Carried in and Equip RE-Quoted
            dteEquipIn.Visible = false;
            timeEquipIn.Visible = false;
            btnEquipIn.Visible = false;

            dteQuoted.Visible = false;
            timeQuoted.Visible = false;
            btnQuoted.Visible = false;


            // With the two rows above hidden, Approved, JobDue, Repaired and JobCompleted keep the
            // 24-pixel spacing at y=125, 149, 173 and 197. Rows not touched here keep their
            // designer positions.
            dteApproved.Location = new Point(84, 125);
            timeApproved.Location = new Point(165, 125);
            UIUtils.SetControlPointX(dteApproved, btnApproved);

            dteJobDue.Location = new Point(84, 149);
            timeJobDue.Location = new Point(165, 149);
            UIUtils.SetControlPointX(dteJobDue, btnJobDue);

            dteRepaired.Location = new Point(84, 173);
            timeRepaired.Location = new Point(165, 173);
            UIUtils.SetControlPointX(dteRepaired, btnRepaired);

            dteJobCompleted.Location = new Point(84, 197);
            timeJobCompleted.Location = new Point(165, 197);
            UIUtils.SetControlPointX(dteJobCompleted, btnCompleted);
        }
    }
}

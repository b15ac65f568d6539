/*
 * Job editing form built on BaseJob whose constructors store the caller and IDs in inherited
 * fields, with several of them starting a new job through intID 0 and boolNew. On load it shows
 * the customer, client and equipment panels, hides the meters group and shows the asset location
 * group in front.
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
    public partial class CRUD5Job : BaseJob
    {
        public CRUD5Job()
        {
            InitializeComponent();
        }

        public CRUD5Job(int id)
        {
            InitializeComponent();
            intID = id;
        }

        public CRUD5Job(CRUDEquipment callingForm, int assetID, int custID)
        {
            InitializeComponent();
            oEquipForm = callingForm;
            EquipID = assetID;
            CustID = custID;
            intID = 0;
            boolNew = true;
            viaAsset = true;
        }

        public CRUD5Job(EquipmentService es)
        {
            InitializeComponent();
            equipService = es;
            EquipID = es.EquipID;
            viaEquipService = true;

            // A JobID of 0 starts a new job for the service; otherwise that job is opened, with
            // boolNew left unset.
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

        public CRUD5Job(CRUDCustomer callingForm, int id)
        {
            InitializeComponent();
            oCustomerForm = callingForm;
            CustID = id;
            intID = 0;
            boolNew = true;
            viaCustomer = true;
        }
        
        /// <summary>
        /// The employee ID comes from the caller's combo; a null EditValue gives 0 and a value that
        /// cannot be converted throws. The id argument is not stored.
        /// </summary>
        public CRUD5Job(CRUDPhoneCall callingForm, int id)
        {
            InitializeComponent();
            oPhoneForm = callingForm;
            EmpID = Convert.ToInt32(oPhoneForm.xcbEmployees.EditValue);
            intID = 0;
        }
        public CRUD5Job(BrowseJobs2 callingForm, int id)
        {
            InitializeComponent();
            oCalledFrom = callingForm;
            intID = id;
        }
        
        public CRUD5Job(ucBrowseJobs callingForm, int id)
        {
            InitializeComponent();
            oBrowseForm = callingForm;
            intID = id;
        }
        
        /// <summary>
        /// The equipment ID is stored as Job.SerialNum, and both IDs bypass CustID and EquipID.
        /// </summary>
        public CRUD5Job(int CustId, int EquipId)
        {
            InitializeComponent();
            intID = 0;
            Job.CustomerID = CustId;
            Job.SerialNum = EquipId;
        }

        public CRUD5Job(Job newJob)
        {
            InitializeComponent();
            intID = newJob.ID;
            Job.CustomerID = newJob.CustomerID;
            Job.SerialNum = newJob.SerialNum;
            
        }

        private void CRUD5Job_Load(object sender, EventArgs e)
        {
            //This seems like the simplest way to put the window is a location that is more consistent for each of the different jobs types.
            StartPosition = FormStartPosition.CenterScreen;
            // The designer sets StartPosition to Manual; here it is switched to CenterScreen and
            // the outer size is set to 1175×700.
            Size = new Size(1175, 700);

            panelCustomer.Visible = true;
            panelClient.Visible = true;
            panelEquip.Visible = true;

            //Put grpMeters to back so the labels do not overlap the text boxes.
            grpMeters.SendToBack();
            // The meters group is both moved back in z-order and hidden, so it neither shows nor
            // covers the asset location group.
            grpMeters.Visible = false;

            grpAssetLocation.Visible = true;
            // BringToFront puts the asset location group above any controls it overlaps.
            grpAssetLocation.BringToFront();
        }
    }
}

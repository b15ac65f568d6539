/*
 * Turns top-level equipment service templates into pending scheduled-maintenance jobs. On load it
 * fills the asset-type picker. The radio group selects either every template or only those whose
 * equipment belongs to the chosen asset type, and switching it shows or hides that picker. The
 * create button builds one job per selected template, fills it with fixed lookup values and
 * defaults, saves it and writes an audit entry. It then copies stock items onto the job as parts
 * and closes the form.
 */
using System;
using System.Collections.Generic;
using System.Windows.Forms;

using DevExpress.XtraEditors;

using NorlaVio.BusinessEntities;
using JobDAC = NorlaVio.BusinessLogicLayer.Jobs;
using JobTypeDAC = NorlaVio.BusinessLogicLayer.JobTypes;
using JobStatusDAC = NorlaVio.BusinessLogicLayer.JobStatuses;
using EmployeeDAC = NorlaVio.BusinessLogicLayer.Employees;
using JobResponseDAC = NorlaVio.BusinessLogicLayer.JobResponses;
using JobCauseDAC = NorlaVio.BusinessLogicLayer.JobCauses;
using PartDAC = NorlaVio.BusinessLogicLayer.Parts;
using EquipmentDAC = NorlaVio.BusinessLogicLayer.Equipments;
using EquipmentTypeDAC = NorlaVio.BusinessLogicLayer.EquipmentTypes;
using EquipmentServiceDAC = NorlaVio.BusinessLogicLayer.EquipmentServices;
using EquipmentServiceStockItemDAC = NorlaVio.BusinessLogicLayer.EquipmentServiceStockItems;

using JobPrefsBLL = NorlaVio.BusinessLogicLayer.Job_Prefs;
using EquipPrefsBLL = NorlaVio.BusinessLogicLayer.Equipment_Prefs;
using UtilsBLL = NorlaVio.BusinessLogicLayer.Utils;
using GlobalVars = NorlaVio.BusinessLogicLayer.GlobalVars;



namespace NorlaVio.UserInterface
{
    public partial class CreateServiceJobs : DevExpress.XtraEditors.XtraForm
    {
        /// <summary>
        /// Backing list for the asset-type binding source; RefreshData replaces it rather than
        /// adding to it.
        /// </summary>
        List<EquipmentType> assetTypes = new List<EquipmentType>();

        public CreateServiceJobs()
        {
            InitializeComponent();
        }

        private void CreateServiceJobs_Load(object sender, EventArgs e)
        {
            this.RefreshData();
        }

        private void RefreshData()
        {
            // Reloads all equipment types and rebinds them, so the picker shows the current data
            // each time the form loads.
            this.assetTypes = EquipmentTypeDAC.Find();
            this.bsAssetTypes.DataSource = this.assetTypes;
        }

        private void btnCreate_Click(object sender, EventArgs e)
        {
            Job job;
            List<JobType> jobTypes;
            List<JobStatuses> jobStatuses;
            List<Employee> employees;
            List<JobResponse> jobResponses;
            List<JobCauses> jobCauses;
            // Only templates whose ParentID is 0 are candidates; both selection branches below
            // draw from this one list.
            List<EquipmentService> equipmentServices = EquipmentServiceDAC.FindBy(Constants.EquipmentServiceFields.ParentID, 0);
            List<EquipmentService> serviceList = new List<EquipmentService>();
            Equipment equipment;
            int equipTypeID;
            List<EquipmentServiceStockItem> esStockItems;
            Part part;

            if (this.rgType.SelectedIndex == 0) //All
            {
                serviceList = equipmentServices;
            }
            else //One
            {
                // Convert.ToInt32 turns a null EditValue into 0, so with no type chosen the lookup
                // runs for type 0.
                equipTypeID = Convert.ToInt32(this.xcbAssetType.EditValue);

                // A template is kept only if its equipment, loaded by EquipID, is among the
                // equipment of the chosen type. For example, if type 3 has equipment 10 and 12, a
                // template with EquipID 12 is kept and one with EquipID 15 is dropped. Templates
                // whose equipment cannot be found are also dropped.
                List<Equipment> equips = EquipmentDAC.FindBy(Constants.EquipmentFields.EquipType, equipTypeID);
                foreach (EquipmentService es in equipmentServices)
                {
                    equipment = EquipmentDAC.FindByID(es.EquipID);
                    if (equipment != null && equips != null && equips.Exists(eq => eq.ID == equipment.ID))
                        serviceList.Add(es);
                }
            }


            //If no Type Selected create for all
            foreach (EquipmentService templateRecord in serviceList)
            {
                job = new Job();
                // Each template gets its own new job number, so N selected templates consume N
                // numbers.
                job.JobNum = JobPrefsBLL.GetNextJobNum();
                job.Descrip = templateRecord.ServiceName;
                job.SafetyNotes = templateRecord.ServiceDetails;

                // A template with EquipID 0 keeps the plain ServiceName description and leaves
                // SerialNum unset.
                if (templateRecord.EquipID > 0)
                {
                    job.SerialNum = templateRecord.EquipID;
                    job.Department = 0;
                    // Hours take precedence over kilometres, so a template with 0 hours reports
                    // kilometres even when that value is also 0. For example, ServiceHours 250
                    // gives "Expected asset hours: 250" on a second line.
                    if (templateRecord.ServiceHours > 0)
                    {
                        job.Descrip = templateRecord.ServiceName + System.Environment.NewLine + "Expected asset hours: " + templateRecord.ServiceHours;
                    }
                    else
                    {
                        job.Descrip = templateRecord.ServiceName + System.Environment.NewLine + "Expected vehicle kilometres: " + templateRecord.ServiceKilometres;
                    }
                }

                // When this equipment preference is true, the customer and client links are
                // cleared to 0.
                if (Convert.ToBoolean(EquipPrefsBLL.GetField(Constants.Equipment_PrefFields.CTFromEq)))
                {
                    job.CustomerID = 0;
                    job.ClientID = 0;
                }

                // Each lookup below is matched by a fixed code and takes the first result's ID, so
                // a record with that code must exist. An empty result throws here, leaving jobs
                // saved in earlier iterations in place. The lookups are repeated for every
                // template.
                jobTypes = JobTypeDAC.FindBy(Constants.JobTypeFields.Description, "SERV");  //use service job
                job.JobType = jobTypes[0].ID;

                jobStatuses = JobStatusDAC.FindBy(Constants.JobStatusesFields.JobStatus, "PND"); //pending
                job.JobStatus = jobStatuses[0].ID;

                employees = EmployeeDAC.FindBy(Constants.EmployeeFields.EmpCode, "WMA");
                job.RequestedBy = employees[0].ID;

                jobResponses = JobResponseDAC.FindBy(Constants.JobResponseFields.ResponseName, "Normal");
                job.Response = jobResponses[0].ID;

                jobCauses = JobCauseDAC.FindBy(Constants.JobCauseFields.Description, "SM"); //Scheduled Maintenance
                job.Cause = jobCauses[0].ID;

                job.Charge = 0;
                job.ClientContactID = 0;
                job.CustContactID = 0;
                job.ClientJobNum = string.Empty;
                job.CustJobNum = string.Empty;
                job.FTF = false;
                job.JobBookmark = false;
                job.JobIn = DateTime.Today;
                job.JobNotes = string.Empty;
                job.Latitude = "0";
                job.Longtitude = "0";
                job.CustomerSatisfaction = 0;
                job.Location = 0;
                job.ParentJob = 0;
                // Convert.ToDateTime(null) yields DateTime.MinValue, so every milestone date
                // starts at that minimum.
                job.EquipmentIn = Convert.ToDateTime(null);
                job.ClientNotified = Convert.ToDateTime(null);
                job.CustApproved = Convert.ToDateTime(null);
                job.CustNotified = Convert.ToDateTime(null);
                job.Repaired = Convert.ToDateTime(null);
                job.PickedUp = Convert.ToDateTime(null);
                job.Quoted = Convert.ToDateTime(null);
                job.InvoiceRaised = Convert.ToDateTime(null);
                job.JobCompleted = Convert.ToDateTime(null);
                job.QuoteNum = string.Empty;
                job.SiteAddress = string.Empty;
                job.SiteContact = string.Empty;
                job.SchedMaintJob = true;
                job.SLAJob = false;
                job.TakenBy = GlobalVars.gintUserID;
                job.Tech2 = 0;
                job.Supervisor = 0;
                job.Updated = DateTime.Today;
                job.UpdateUser = GlobalVars.gintUserID.ToString();

                // The job is passed by reference; the audit entry and the part records below read
                // job.ID after this call.
                JobDAC.Save(ref job);

                UtilsBLL.UpdateAudit("Create Service Job: "+job.ID, GlobalVars.gintUserID);

                // Copy any stock attached to the parent (ie date base)
                if (templateRecord.ParentID > 0)
                {
                    esStockItems = EquipmentServiceStockItemDAC.FindBy(Constants.EquipmentServiceStockItemFields.ServiceID, templateRecord.ParentID);
                    foreach (EquipmentServiceStockItem esStock in esStockItems)
                    {
                        part = new Part();
                        part.Qty = esStock.Qty;
                        part.JobID = job.ID;
                        part.StockItemID = esStock.StockItemID;
                        part.Updated = DateTime.Now;
                        PartDAC.Save(ref part);
                    }
                }

                // Copy any stock attached to the service
                esStockItems = EquipmentServiceStockItemDAC.FindBy(Constants.EquipmentServiceStockItemFields.ServiceID, templateRecord.ID);
                // Each stock item on the template becomes a part on the new job with the same
                // stock item and quantity, and each part is saved on its own.
                foreach (EquipmentServiceStockItem esStock in esStockItems)
                {
                    part = new Part();
                    part.JobID = job.ID;
                    part.Qty = esStock.Qty;
                    part.StockItemID = esStock.StockItemID;
                    part.Updated = DateTime.Now;
                    PartDAC.Save(ref part);
                }
            }

            // Shown even when no template matched, in which case no jobs were created.
            DevExpress.XtraEditors.XtraMessageBox.Show("Jobs have been created!"); 
            this.Close();
        }

        private void btnCancel_Click(object sender, EventArgs e)
        {
            this.Close();
        }

        private void rgType_SelectedIndexChanged(object sender, EventArgs e)
        {
            // Index 0 means every template, so the asset-type picker is hidden because
            // btnCreate_Click does not read it in that case.
            if (this.rgType.SelectedIndex == 0) // All
            {
                this.xcbAssetType.Visible = false;
            }
            else //One
            {
                this.xcbAssetType.Visible = true;
            }
        }
    }
}

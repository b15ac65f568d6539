/*
 * Lists the equipment services booked against a job under a short header taken from the job's
 * profile.
 */
using System.Collections.Generic;
using DevExpress.XtraReports.UI;
using NorlaVio.BusinessEntities;
using NorlaVio.BusinessLogicLayer;
using PE = NorlaVio.Presentation.PE;
using PL = NorlaVio.Presentation.PL;

namespace NorlaVio.UserInterface
{
    /// <summary>
    /// The equipment services raised on a job, under the job's number, customer and asset.
    /// </summary>
    public class rptJobServices : XtraReport
    {
        public rptJobServices(int jobID)
        {
            PE.JobProfile job = PL.JobProfile.FindByID(jobID);
            // Services come from a separate query on the service JobID field, not from the
            // profile, so they are fetched with the same ID.
            List<EquipmentService> services = EquipmentServices.FindBy(NorlaVio.BusinessEntities.Constants.EquipmentServiceFields.JobID, jobID);
            DataSource = job;
            Bands.Add(ReportLayout.Title("Job Services"));
            Bands.Add(ReportLayout.Fields("Job No|Job.JobNum", "Customer|Customer.MainName", "Plant ID|Equipment.PlantID",
                "Equipment|Equipment.Descrip"));
            // The table binds this list while the header fields read the job profile set as
            // DataSource.
            Bands.Add(ReportLayout.Table("Services", services, "Service|ServiceName", "Type|ServiceType", "Hours|ServiceHours",
                "Kilometres|ServiceKilometres", "Details|ServiceDetails", "Expected Cost|ExpectedCost|{0:c}"));
        }
    }
}

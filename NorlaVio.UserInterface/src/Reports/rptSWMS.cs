/*
 * Lays out the safe work method statement report: job and customer fields come from one profile
 * bound as the report's data, and a table lists the chosen statements with their SOP titles.
 */
using System.Collections.Generic;
using System.Linq;
using DevExpress.XtraReports.UI;
using NorlaVio.BusinessLogicLayer;
using PE = NorlaVio.Presentation.PE;
using PL = NorlaVio.Presentation.PL;

namespace NorlaVio.UserInterface
{
    /// <summary>
    /// A safe work method statement with its job and customer: one statement by its ID, or with
    /// byJob every statement of the job whose ID is given.
    /// </summary>
    public class rptSWMS : XtraReport
    {
        public rptSWMS(int swmsID) : this(swmsID, false)
        {
        }

        public rptSWMS(int id, bool byJob)
        {
            PE.SWMSProfile profile;
            List<NorlaVio.BusinessEntities.SWMS> statements;
            // With byJob, id is a job ID: the profile comes from that job and the statements are
            // every SWMS whose JobID field equals it. Otherwise id is one statement's ID, and the
            // list holds just that statement.
            if (byJob)
            {
                profile = PL.SWMSProfile.FindByJobID(id);
                statements = NorlaVio.BusinessLogicLayer.SWMS.FindBy(NorlaVio.BusinessEntities.Constants.SWMSFields.JobID, id);
            }
            else
            {
                profile = PL.SWMSProfile.FindByID(id);
                statements = new List<NorlaVio.BusinessEntities.SWMS> { NorlaVio.BusinessLogicLayer.SWMS.FindByID(id) };
            }
            DataSource = profile;
            Bands.Add(ReportLayout.Title("Safe Work Method Statement"));
            Bands.Add(ReportLayout.Fields("Job No|Job.JobNum", "Customer|Customer.MainName", "Site Address|Job.SiteAddress",
                "Description|Job.Descrip", "Safety Notes|Job.SafetyNotes"));
            // Each statement is paired with the SOP its SOPID points at, so the column paths read
            // Statement.* or SOP.Title.
            Bands.Add(ReportLayout.Table("Statements", statements.Select(s => new { Statement = s, SOP = SOPs.FindByID(s.SOPID) }).ToList(),
                "Certifications|Statement.Certifications", "Equipment|Statement.Equipment", "Control Measures|Statement.ControlMeasures",
                "SOP|SOP.Title", "Comments|Statement.Comments"));
        }
    }
}

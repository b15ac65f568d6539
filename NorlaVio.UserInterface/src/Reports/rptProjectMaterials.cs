/*
 * Lists the materials on a project's timesheets for a date range. The single-argument constructor
 * asks for dates and calls Build only when confirmed; the three-argument one calls Build directly.
 * Build looks up the project only for the title and boolPrint, while the materials list is fetched
 * by ID regardless.
 */
using System;
using System.Collections.Generic;
using DevExpress.XtraReports.UI;
using NorlaVio.BusinessEntities;
using NorlaVio.BusinessLogicLayer;
using PE = NorlaVio.Presentation.PE;
using PL = NorlaVio.Presentation.PL;

namespace NorlaVio.UserInterface
{
    /// <summary>
    /// The materials used on a project's timesheets over a date range the user gives.
    /// </summary>
    public class rptProjectMaterials : XtraReport
    {
        /// <summary>
        /// True when the user gave the dates and the project was found.
        /// </summary>
        public bool boolPrint;

        public rptProjectMaterials(int projectID)
        {
            using (ReportParameters dates = new ReportParameters("Project Materials", null, null))
            {
                // On cancel boolPrint stays false and no bands are added.
                if (dates.Ask())
                {
                    Build(projectID, dates.DateFrom, dates.DateTo);
                }
            }
        }

        public rptProjectMaterials(int projectID, DateTime dateFrom, DateTime dateTo)
        {
            Build(projectID, dateFrom, dateTo);
        }

        private void Build(int projectID, DateTime dateFrom, DateTime dateTo)
        {
            Project project = Projects.FindByID(projectID);
            boolPrint = project != null;
            List<PE.MaterialsProfile> materials = PL.MaterialsProfile.Find(projectID, dateFrom, dateTo);
            DataSource = materials;
            // With a project numbered P100 described as Road works, the title is "P100 Road works
            // " followed by the two short dates; an unknown project leaves only the dates.
            Bands.Add(ReportLayout.Title("Project Materials", (project == null ? string.Empty : project.ProjectNum + " " + project.Description + "  ")
                + dateFrom.ToShortDateString() + " - " + dateTo.ToShortDateString()));
            Bands.Add(ReportLayout.ColumnHeads("Code", "Description", "Supplier", "Category", "Type", "Sell Price"));
            Bands.Add(ReportLayout.Row("Code|StockItem.StockCode", "Description|StockItem.Description", "Supplier|Supplier.SupplierName",
                "Category|Category.Name", "Type|Type.Description", "Sell Price|StockItem.SellPrice|{0:c}"));
        }
    }
}

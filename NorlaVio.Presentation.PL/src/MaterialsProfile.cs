/*
 * Builds profiles for stock items that describe the item and its supplier, department, group,
 * area, category and type, along with the timesheets that used it. The Find overloads start from a
 * project's timesheets and create one profile for each timesheet that records a material, calling
 * FindByID for each. Because of this, a material used on several timesheets appears once per
 * timesheet.
 */
using System;
using System.Collections.Generic;

using NorlaVio.Presentation.PE;
using NorlaVio.BusinessLogicLayer;
using NorlaVio.BusinessEntities;

namespace NorlaVio.Presentation.PL
{
    public class MaterialsProfile
    {
        /// <summary>
        /// Returns an empty profile when the stock item does not exist. Otherwise each related
        /// record is set only when its lookup finds something, so any of them can stay unset.
        /// </summary>
        public static PE.MaterialsProfile FindByID(int nID)
        {
            PE.MaterialsProfile pesStock = new PE.MaterialsProfile();

            BusinessEntities.StockItem stock = BusinessLogicLayer.StockItems.FindByID(nID);
            if (stock != null)
            {
                pesStock.StockItem = stock;

                BusinessEntities.Supplier supplier = BusinessLogicLayer.Suppliers.FindByID(stock.SupplierID);
                if (supplier != null)
                {
                    pesStock.Supplier = supplier;
                }

                BusinessEntities.Department dept= BusinessLogicLayer.Departments.FindByID(stock.DeptID);
                if (dept != null)
                {
                    pesStock.Dept = dept;
                }

                BusinessEntities.Group group = BusinessLogicLayer.Groups.FindByID(stock.GroupID);
                if (group != null)
                {
                    pesStock.Group = group;
                }

                BusinessEntities.Area area = BusinessLogicLayer.Areas.FindByID(stock.AreaID);
                if (area != null)
                {
                    pesStock.Area = area;
                }

                BusinessEntities.ProductCategory prodCat = BusinessLogicLayer.ProductCategorys.FindByID(stock.CategoryID);
                if (prodCat != null)
                {
                    pesStock.Category = prodCat;
                }

                BusinessEntities.StockItemType stockType = BusinessLogicLayer.StockItemTypes.FindByID(stock.TypeID);
                if (stockType != null)
                {
                    pesStock.Type = stockType;
                }

                // Lists every timesheet that references this stock item, across all projects, not
                // only the project a caller started from.
                List<TimeSheet> tss = BusinessLogicLayer.TimeSheets.FindBy(Constants.TimeSheetFields.MaterialID, stock.ID);
                pesStock.timesheets = tss;
            }

            return pesStock;
        }

        /// <summary>
        /// The database query applies only the project and the FormDate &gt;= dteStart limit. The
        /// upper bound is checked in memory, so the range runs from dteStart to dteEnd inclusive.
        /// </summary>
        public static List<PE.MaterialsProfile> Find(int projID, DateTime dteStart, DateTime dteEnd)
        {
            List<PE.MaterialsProfile> lstMats = new List<PE.MaterialsProfile>();
            List<TimeSheet> ts = BusinessLogicLayer.TimeSheets.FindBy(Constants.TimeSheetFields.ProjectID, "=", projID, Constants.TimeSheetFields.FormDate, ">=", dteStart);
            foreach (TimeSheet tim in ts)
            {
                // A MaterialID of 0 marks a timesheet with no material, and such timesheets are
                // skipped.
                if (tim.FormDate <= dteEnd && tim.MaterialID != 0)
                {
                    // A separate profile is built for each matching timesheet, so two timesheets
                    // using the same item produce two identical entries.
                    PE.MaterialsProfile mp= MaterialsProfile.FindByID(tim.MaterialID);
                    lstMats.Add(mp);
                }
            }

            return lstMats;
        }

        /// <summary>
        /// Same as the dated overload, but covers all of the project's timesheets with no date
        /// limit.
        /// </summary>
        public static List<PE.MaterialsProfile> Find(int projID)
        {
            List<PE.MaterialsProfile> lstMats = new List<PE.MaterialsProfile>();
            List<TimeSheet> ts = BusinessLogicLayer.TimeSheets.FindBy(Constants.TimeSheetFields.ProjectID, projID);
            foreach (TimeSheet tim in ts)
            {
                if (tim.MaterialID != 0)
                {
                    PE.MaterialsProfile mp = MaterialsProfile.FindByID(tim.MaterialID);
                    lstMats.Add(mp);
                }
            }

            return lstMats;
        }
    }
}

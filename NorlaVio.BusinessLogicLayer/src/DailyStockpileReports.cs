#region Using Directives

using System.Collections.Generic;
using System.Web;
using NorlaVio.BusinessEntities;
using NorlaVio.BusinessEntities.Constants;
using NorlaVio.DataAccessLayer;
using BrideRa.BusinessTier.BusinessEntities;

#endregion

namespace NorlaVio.BusinessLogicLayer
{
	/// <summary>
	/// Business Logic Layer Class for DailyStockpileReports
	/// </summary>
	public class DailyStockpileReports
	{
		#region Finder methods
		/// <summary>
		/// Method to Get all Objects
		/// </summary> 
		public static List<DailyStockpileReport> Find()
		{
            // Returns every stockpile report, with no filter applied.
            return DataAccessLayer.DailyStockpileReports.SelectAll();
		}

		/// <summary>
		/// Method to Get Record By Primary Key
		/// </summary> 
		public static DailyStockpileReport FindByID(int ID)
		{
            // Save uses a null result from this lookup to choose insert over update.
            return DataAccessLayer.DailyStockpileReports.SelectById(ID);
		}

		/// <summary>
		/// Method to Find Records By Specified Filter
		/// </summary> 
		public static List<DailyStockpileReport> FindBy(DailyStockpileReportFields fieldName,object value)
		{
            // The field and value are forwarded unchanged. The field enum names the column to
            // filter on.
            return DataAccessLayer.DailyStockpileReports.SelectBy(fieldName, value);
		}

		/// <summary>
		/// Method to Find Records By Specified Filter
		/// </summary> 
		public static List<DailyStockpileReport> FindBy(DailyStockpileReportFields fieldName, string operatorType, object value)
		{
            // The operator string is not checked here. The data layer interprets it.
            return DataAccessLayer.DailyStockpileReports.SelectBy(fieldName, operatorType, value);
		}

		/// <summary>
		/// Method to Find Records By Specified Filter
		/// </summary> 
		public static List<DailyStockpileReport> FindBy(DailyStockpileReportFields fieldName, object value, DailyStockpileReportFields sortField)
		{
            return DataAccessLayer.DailyStockpileReports.SelectBy(fieldName, value, sortField);
		}

		/// <summary>
		/// Method to Find Records By Specified Filter
		/// </summary> 
		public static List<DailyStockpileReport> FindBy(DailyStockpileReportFields fieldName, string operatorType, object value, DailyStockpileReportFields sortField)
		{
            return DataAccessLayer.DailyStockpileReports.SelectBy(fieldName, operatorType, value, sortField);
		}
        #endregion

		#region Non-Static members

		/// <summary>
		/// Method to Save DailyStockpileReport
		/// </summary>
		/// <param name="dailystockpilereport"></param>
		public static bool Save(ref DailyStockpileReport dailystockpilereport)
		{
            // Remains false unless the chosen data-layer call succeeds.
            bool success = false;

			// An existing ID selects an update, and anything else selects an insert. Each save
			// therefore reads once before it writes.
			if(DataAccessLayer.DailyStockpileReports.SelectById(dailystockpilereport.ID) != null)
			{
				success = DataAccessLayer.DailyStockpileReports.Update(dailystockpilereport);
			}
			else
			{
                // The ref parameter lets the insert hand back the stored object to the caller.
                success = DataAccessLayer.DailyStockpileReports.Insert(ref dailystockpilereport);
			}

			return success;
        }

        /// <summary>
        /// Method to Delete DailyStockpileReport 
        /// </summary>
        /// <param name="dailystockpilereport"></param>
        public static bool Delete(DailyStockpileReport dailystockpilereport)
		{
            return DataAccessLayer.DailyStockpileReports.Delete(dailystockpilereport);
		}
		#endregion

	}
}

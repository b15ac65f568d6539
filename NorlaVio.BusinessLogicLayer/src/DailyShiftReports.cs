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
	/// Business Logic Layer Class for DailyShiftReports
	/// </summary>
	public class DailyShiftReports
	{
		#region Finder methods
		/// <summary>
		/// Method to Get all Objects
		/// </summary> 
		public static List<DailyShiftReport> Find()
		{
			// Returns every daily shift report, with no filter applied.
			return DataAccessLayer.DailyShiftReports.SelectAll();
		}

		/// <summary>
		/// Method to Get Record By Primary Key
		/// </summary> 
		public static DailyShiftReport FindByID(int ID)
		{
			// Save treats a null result from this lookup as an ID that is not stored yet.
			return DataAccessLayer.DailyShiftReports.SelectById(ID);
		}

		/// <summary>
		/// Method to Find Records By Specified Filter
		/// </summary> 
		public static List<DailyShiftReport> FindBy(DailyShiftReportFields fieldName,object value)
		{
            // The field enum selects the column, and the value is passed to the data layer
            // unchanged.
            return DataAccessLayer.DailyShiftReports.SelectBy(fieldName, value);
		}

		/// <summary>
		/// Method to Find Records By Specified Filter
		/// </summary> 
		public static List<DailyShiftReport> FindBy(DailyShiftReportFields fieldName, string operatorType, object value)
		{
            return DataAccessLayer.DailyShiftReports.SelectBy(fieldName, operatorType, value);
		}

		/// <summary>
		/// Method to Find Records By Specified Filter
		/// </summary> 
		public static List<DailyShiftReport> FindBy(DailyShiftReportFields fieldName, object value, DailyShiftReportFields sortField)
		{
            return DataAccessLayer.DailyShiftReports.SelectBy(fieldName, value, sortField);
		}

		/// <summary>
		/// Method to Find Records By Specified Filter
		/// </summary> 
		public static List<DailyShiftReport> FindBy(DailyShiftReportFields fieldName, string operatorType, object value, DailyShiftReportFields sortField)
		{
            return DataAccessLayer.DailyShiftReports.SelectBy(fieldName, operatorType, value, sortField);
		}

		/// <summary>
		/// Method to Find Records By Specified Filter
		/// </summary> 
		public static List<DailyShiftReport> FindBy(DailyShiftReportFields fieldName1, object value1, DailyShiftReportFields fieldName2,object value2)
		{
            // The two field/value pairs are passed on together. The data layer decides how they
            // combine.
            return DataAccessLayer.DailyShiftReports.SelectBy(fieldName1, value1, fieldName2, value2);
		}
		#endregion

		#region Non-Static members

		/// <summary>
		/// Method to Save DailyShiftReport
		/// </summary>
		/// <param name="dailyshiftreport"></param>
		public static bool Save(ref DailyShiftReport dailyshiftreport)
		{
            // Stays false unless the Update or Insert call reports success.
            bool success = false;

			// An ID that already exists leads to an update, and any other ID leads to an insert.
			// This costs one read before each write.
			if(DataAccessLayer.DailyShiftReports.SelectById(dailyshiftreport.ID) != null)
			{
				success = DataAccessLayer.DailyShiftReports.Update(dailyshiftreport);
			}
			else
			{
                // Passed by ref so the caller's variable can receive the object the data layer
                // hands back after the insert.
                success = DataAccessLayer.DailyShiftReports.Insert(ref dailyshiftreport);
			}

			return success;
        }

        /// <summary>
        /// Method to Delete DailyShiftReport 
        /// </summary>
        /// <param name="dailyshiftreport"></param>
        public static bool Delete(DailyShiftReport dailyshiftreport)
		{
            return DataAccessLayer.DailyShiftReports.Delete(dailyshiftreport);
		}

        /// <summary>
        /// Method to Delete All DailyShiftReport s
        /// </summary>
        public static bool DeleteAll()
        {
            // Clears all daily shift reports in one call.
            return DataAccessLayer.DailyShiftReports.DeleteAll();
        }
		#endregion
	}
}

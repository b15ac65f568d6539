#region Using Directives

using System.Collections.Generic;
using System.Web;
using NorlaVio.BusinessEntities;
using NorlaVio.BusinessEntities.Constants;
using NorlaVio.DataAccessLayer;
using BrideRa.BusinessTier.BusinessEntities;
using System.Linq;

#endregion

namespace NorlaVio.BusinessLogicLayer
{
	/// <summary>
	/// Business Logic Layer Class for DailyReports
	/// </summary>
	public class DailyReports
	{
		#region Finder methods
		/// <summary>
		/// Method to Get all Objects
		/// </summary> 
		public static List<DailyReport> Find()
		{
			// Returns every daily report the data layer holds, with no filter applied.
			return DataAccessLayer.DailyReports.SelectAll();
		}

		/// <summary>
		/// Method to Get Record By Primary Key
		/// </summary> 
		public static DailyReport FindByID(int ID)
		{
			// The lookup result comes straight from the data layer. Save relies on a null result
			// here to mean the ID is not stored yet.
			return DataAccessLayer.DailyReports.SelectById(ID);
		}

		/// <summary>
		/// Method to Find Records By Specified Filter
		/// </summary> 
		public static List<DailyReport> FindBy(DailyReportFields fieldName,object value)
		{
            // All FindBy overloads pass the field and value to the data layer unchanged. The field
            // enum names the column to match.
            return DataAccessLayer.DailyReports.SelectBy(fieldName, value);
		}

		/// <summary>
		/// Method to Find Records By Specified Filter
		/// </summary> 
		public static List<DailyReport> FindBy(DailyReportFields fieldName, string operatorType, object value)
		{
            // operatorType is handed on as given. The data layer decides which operator strings it
            // accepts.
            return DataAccessLayer.DailyReports.SelectBy(fieldName, operatorType, value);
		}

		/// <summary>
		/// Method to Find Records By Specified Filter
		/// </summary> 
		public static List<DailyReport> FindBy(DailyReportFields fieldName1, object value1, DailyReportFields fieldName2,object value2)
		{
            return DataAccessLayer.DailyReports.SelectBy(fieldName1, value1, fieldName2, value2);
		}

		/// <summary>
		/// Method to Find Records By Specified Filter
		/// </summary> 
		public static List<DailyReport> FindBy(DailyReportFields fieldName, object value, DailyReportFields sortField)
		{
            return DataAccessLayer.DailyReports.SelectBy(fieldName, value, sortField);
		}

		/// <summary>
		/// Method to Find Records By Specified Filter
		/// </summary> 
		public static List<DailyReport> FindBy(DailyReportFields fieldName, string operatorType, object value, DailyReportFields sortField)
		{
            return DataAccessLayer.DailyReports.SelectBy(fieldName, operatorType, value, sortField);
		}
		#endregion

		#region Non-Static members

		/// <summary>
		/// Method to Save DailyReport
		/// </summary>
		/// <param name="dailyreport"></param>
		public static bool Save(ref DailyReport dailyreport)
		{
            // Starts false so the method reports failure unless Update or Insert returns true.
            bool success = false;

			// An existing row with this ID means update, and any other ID means insert. Deciding
			// this way costs one extra read before every save.
			if(DataAccessLayer.DailyReports.SelectById(dailyreport.ID) != null)
			{
				success = DataAccessLayer.DailyReports.Update(dailyreport);
			}
			else
			{
                // Insert takes the entity by ref, so the caller's variable may be replaced by the
                // object the data layer returns after storing it.
                success = DataAccessLayer.DailyReports.Insert(ref dailyreport);
			}

			return success;
        }

        /// <summary>
        /// Method to Delete DailyReport 
        /// </summary>
        /// <param name="dailyreport"></param>
        public static bool Delete(DailyReport dailyreport)
		{
            return DataAccessLayer.DailyReports.Delete(dailyreport);
		}

        /// <summary>
        /// Method to Delete All DailyReport s
        /// </summary>
        public static bool DeleteAll()
        {
            // Removes every daily report, not just those matching a filter.
            return DataAccessLayer.DailyReports.DeleteAll();
        }

        /// <summary>
        /// Method to Delete Comments from All DailyReports
        /// </summary>
        public static bool DeleteComments()
        {
            // Acts on the comments of all daily reports at once rather than on one record.
            return DataAccessLayer.DailyReports.DeleteComments();
        }
		#endregion

	}
}

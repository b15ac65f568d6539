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
	/// Business Logic Layer Class for EmployeeAllowances
	/// </summary>
	public class EmployeeAllowances
	{
		#region Finder methods
		/// <summary>
		/// Method to Get all Objects
		/// </summary> 
		public static List<EmployeeAllowance> Find()
		{
			// Returns every employee allowance, with no filter applied.
			return DataAccessLayer.EmployeeAllowances.SelectAll();
		}

		/// <summary>
		/// Method to Get Record By Primary Key
		/// </summary> 
		public static EmployeeAllowance FindByID(int ID)
		{
			// Save uses a null result from this lookup to choose insert over update.
			return DataAccessLayer.EmployeeAllowances.SelectById(ID);
		}

		/// <summary>
		/// Method to Find Records By Specified Filter
		/// </summary> 
		public static List<EmployeeAllowance> FindBy(EmployeeAllowanceFields fieldName,object value)
		{
            // The field and value are forwarded unchanged to the data layer.
            return DataAccessLayer.EmployeeAllowances.SelectBy(fieldName, value);
		}

		/// <summary>
		/// Method to Find Records By Specified Filter
		/// </summary> 
		public static List<EmployeeAllowance> FindBy(EmployeeAllowanceFields fieldName, string operatorType, object value)
		{
            return DataAccessLayer.EmployeeAllowances.SelectBy(fieldName, operatorType, value);
		}

		/// <summary>
		/// Method to Find Records By Specified Filter
		/// </summary> 
		public static List<EmployeeAllowance> FindBy(EmployeeAllowanceFields fieldName, object value, EmployeeAllowanceFields sortField)
		{
            return DataAccessLayer.EmployeeAllowances.SelectBy(fieldName, value, sortField);
		}

		/// <summary>
		/// Method to Find Records By Specified Filter
		/// </summary> 
		public static List<EmployeeAllowance> FindBy(EmployeeAllowanceFields fieldName, string operatorType, object value, EmployeeAllowanceFields sortField)
		{
            return DataAccessLayer.EmployeeAllowances.SelectBy(fieldName, operatorType, value, sortField);
		}
        #endregion

		#region Non-Static members

		/// <summary>
		/// Method to Save EmployeeAllowance
		/// </summary>
		/// <param name="employeeallowance"></param>
		public static bool Save(ref EmployeeAllowance employeeallowance)
		{
            // Stays false unless Update or Insert reports success.
            bool success = false;

			// An existing ID selects an update, and anything else an insert. This costs one read
			// before each write.
			if(DataAccessLayer.EmployeeAllowances.SelectById(employeeallowance.ID) != null)
			{
				success = DataAccessLayer.EmployeeAllowances.Update(employeeallowance);
			}
			else
			{
                // Passed by ref so the caller's variable can receive the object returned after the
                // insert.
                success = DataAccessLayer.EmployeeAllowances.Insert(ref employeeallowance);
			}

			return success;
        }

        /// <summary>
        /// Method to Delete EmployeeAllowance 
        /// </summary>
        /// <param name="employeeallowance"></param>
        public static bool Delete(EmployeeAllowance employeeallowance)
		{
            // Deletes using the passed entity. Which of its fields identify the row is decided by
            // the data layer.
            return DataAccessLayer.EmployeeAllowances.Delete(employeeallowance);
		}
		#endregion

	}
}

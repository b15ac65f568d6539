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
	/// Business Logic Layer Class for Departments
	/// </summary>
	public class Departments
	{
		#region Finder methods
		/// <summary>
		/// Method to Get all Objects
		/// </summary> 
		public static List<Department> Find()
		{
			// Returns every department, with no filter applied.
			return DataAccessLayer.Departments.SelectAll();
		}

		/// <summary>
		/// Method to Get Record By Primary Key
		/// </summary> 
		public static Department FindByID(int ID)
		{
			// Save treats a null result from this lookup as a new department.
			return DataAccessLayer.Departments.SelectById(ID);
		}

		/// <summary>
		/// Method to Find Records By Specified Filter
		/// </summary> 
		public static List<Department> FindBy(DepartmentFields fieldName,object value)
		{
            // The field and value are forwarded unchanged to the data layer.
            return DataAccessLayer.Departments.SelectBy(fieldName, value);
		}

		/// <summary>
		/// Method to Find Records By Specified Filter
		/// </summary> 
		public static List<Department> FindBy(DepartmentFields fieldName, string operatorType, object value)
		{
            return DataAccessLayer.Departments.SelectBy(fieldName, operatorType, value);
		}

		/// <summary>
		/// Method to Find Records By Specified Filter
		/// </summary> 
		public static List<Department> FindBy(DepartmentFields fieldName, object value, DepartmentFields sortField)
		{
            return DataAccessLayer.Departments.SelectBy(fieldName, value, sortField);
		}

		/// <summary>
		/// Method to Find Records By Specified Filter
		/// </summary> 
		public static List<Department> FindBy(DepartmentFields fieldName, string operatorType, object value, DepartmentFields sortField)
		{
            return DataAccessLayer.Departments.SelectBy(fieldName, operatorType, value, sortField);
		}
        #endregion

		#region Non-Static members

		/// <summary>
		/// Method to Save Department
		/// </summary>
		/// <param name="department"></param>
		public static bool Save(ref Department department)
		{
            // Stays false unless Update or Insert succeeds.
            bool success = false;

			// An existing ID selects an update, and anything else an insert. Each save costs one
			// read first.
			if(DataAccessLayer.Departments.SelectById(department.ID) != null)
			{
				success = DataAccessLayer.Departments.Update(department);
			}
			else
			{
                // The ref parameter lets the caller receive the object the data layer returns
                // after inserting.
                success = DataAccessLayer.Departments.Insert(ref department);
			}

			return success;
        }

        /// <summary>
        /// Method to Delete Department 
        /// </summary>
        /// <param name="department"></param>
        public static bool Delete(Department department)
		{
            // Deletes using the passed entity. Which of its fields identify the row is decided by
            // the data layer.
            return DataAccessLayer.Departments.Delete(department);
		}
		#endregion

	}
}

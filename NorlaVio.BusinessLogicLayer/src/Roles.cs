using System;
using System.Collections.Generic;
using System.Xml.Serialization;
using NorlaVio.BusinessEntities.Constants;
using NorlaVio.BusinessEntities;
using DAL = NorlaVio.DataAccessLayer;

namespace NorlaVio.BusinessLogicLayer
{
	/// <summary>
	/// Business Logic Layer for Roles.
	/// </summary>	
	public class Roles
	{

		/// <summary>
		/// Returns an List&gt;Role&lt; with all the records from the Roles table.
		/// </summary>
		public static List<Role> Find()
		{
			return DAL.Roles.SelectAll();
		}

		/// <summary>
		/// Finds a row in the Roles table by its ID field.
		/// </summary>
		/// <param name="ID">int</param>
		/// <returns>A single row in the Roles table.</returns>
		public static Role FindByID(int ID)
		{
			// The business layer adds no check of its own here, so what comes back for an ID with
			// no row is whatever the data layer returns for that case.
			return DAL.Roles.SelectById(ID);
		}

		/// <summary>
		/// Finds row(s) in the Roles table using the provided a FieldName and a value.
		/// </summary>
		/// <param name="fieldName">A RoleFields object.</param>
		/// <param name="value">An System.Object.</param>
		/// <returns>List&lt;Role&gt;</returns>
		public static List<Role> FindBy(RoleFields fieldName, Object value)
		{
			return DAL.Roles.SelectBy(fieldName, value);
		}

		/// <summary>
		/// Finds a row(s) in the Roles table using the provided a FieldName, an operator type beginning and a value.
		/// </summary>
		/// <param name="fieldName">A RoleFields object.</param>
		/// <param name="operatorType">An OperatorType object.</param>
		/// <param name="value">An System.Object.</param>
		/// <returns>List&lt;Role&gt;</returns>
		public static List<Role> FindBy(RoleFields fieldName, string operatorType, Object value)
		{
			// The operator is a free string and is not checked here before it is passed on.
			return DAL.Roles.SelectBy(fieldName, operatorType, value);
		}


		/// <summary>
		/// Finds row(s) in the Roles table using the provided a FieldName and a value.
		/// </summary>
		/// <param name="fieldName">A RoleFields object.</param>
		/// <param name="value">An System.Object.</param>
		/// <param name="sortField">An System.Object.</param>
		/// <returns>List&lt;Role&gt;</returns>
		public static List<Role> FindBy(RoleFields fieldName, Object value, RoleFields sortField)
		{
			return DAL.Roles.SelectBy(fieldName, value, sortField);
		}

		/// <summary>
		/// Finds a row(s) in the Roles table using the provided a FieldName, an operator type beginning and a value.
		/// </summary>
		/// <param name="fieldName">A RoleFields object.</param>
		/// <param name="operatorType">An OperatorType object.</param>
		/// <param name="value">An System.Object.</param>
		/// <param name="sortField">An System.Object.</param>
		/// <returns>List&lt;Role&gt;</returns>
		public static List<Role> FindBy(RoleFields fieldName, string operatorType, Object value, RoleFields sortField)
		{
			// The sort field must be a RoleFields value, so ordering is limited to the fields that
			// enum defines.
			return DAL.Roles.SelectBy(fieldName, operatorType, value, sortField);
		}

		/// <summary>
		/// Use this SAVE method to insert a new Role or update an existing one.
		/// </summary>
		/// <param name="role">Role. Pass it by reference. It needs it for new records e.g. to set the ID field for a new record.</param>
		/// <returns>A boolean indicating whether the save operation succedeed or failed.</returns>
		public static bool Save(ref Role role)
		{
			bool isSuccess = false;

			// Any ID with no existing row, including one never assigned, takes the insert path
			// below.
			if (DAL.Roles.SelectById(role.ID) != null)
			{
				// existing record, update
				isSuccess = DAL.Roles.Update(role);
			}
			else
			{
				// new record, insert
				isSuccess = DAL.Roles.Insert(ref role);
			}
			// This is the result of whichever operation ran. Nothing is retried on false.
			return isSuccess;
		}

		/// <summary>
		/// Deletes a row from the Roles table.
		/// </summary>
		/// <param name="role">A Role object.</param>
		/// <returns>A boolean indicating whether the delete operation succedeed or failed.</returns>
		public static bool Delete(Role role)
		{
			// This class offers no delete-all; only single rows can be removed through it.
			return DAL.Roles.Delete(role);
		}
	}
} // end of root namespace

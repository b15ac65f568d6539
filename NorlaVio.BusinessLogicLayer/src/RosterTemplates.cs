using System;
using System.Collections.Generic;
using System.Xml.Serialization;
using NorlaVio.BusinessEntities.Constants;
using NorlaVio.BusinessEntities;
using DAL = NorlaVio.DataAccessLayer;

namespace NorlaVio.BusinessLogicLayer
{
	/// <summary>
	/// Business Logic Layer for RosterTemplates.
	/// </summary>	
	public class RosterTemplates
	{

		/// <summary>
		/// Returns an List&gt;RosterTemplate&lt; with all the records from the RosterTemplates table.
		/// </summary>
		public static List<RosterTemplate> Find()
		{
			return DAL.RosterTemplates.SelectAll();
		}

		/// <summary>
		/// Finds a row in the RosterTemplates table by its ID field.
		/// </summary>
		/// <param name="ID">int</param>
		/// <returns>A single row in the RosterTemplates table.</returns>
		public static RosterTemplate FindByID(int ID)
		{
			// The business layer adds no check of its own here, so what comes back for an ID with
			// no row is whatever the data layer returns for that case.
			return DAL.RosterTemplates.SelectById(ID);
		}

		/// <summary>
		/// Finds row(s) in the RosterTemplates table using the provided a FieldName and a value.
		/// </summary>
		/// <param name="fieldName">A RosterTemplateFields object.</param>
		/// <param name="value">An System.Object.</param>
		/// <returns>List&lt;RosterTemplate&gt;</returns>
		public static List<RosterTemplate> FindBy(RosterTemplateFields fieldName, Object value)
		{
			return DAL.RosterTemplates.SelectBy(fieldName, value);
		}

		/// <summary>
		/// Finds a row(s) in the RosterTemplates table using the provided a FieldName, an operator type beginning and a value.
		/// </summary>
		/// <param name="fieldName">A RosterTemplateFields object.</param>
		/// <param name="operatorType">An OperatorType object.</param>
		/// <param name="value">An System.Object.</param>
		/// <returns>List&lt;RosterTemplate&gt;</returns>
		public static List<RosterTemplate> FindBy(RosterTemplateFields fieldName, string operatorType, Object value)
		{
			// The operator is a free string and is not checked here before it is passed on.
			return DAL.RosterTemplates.SelectBy(fieldName, operatorType, value);
		}


		/// <summary>
		/// Finds row(s) in the RosterTemplates table using the provided a FieldName and a value.
		/// </summary>
		/// <param name="fieldName">A RosterTemplateFields object.</param>
		/// <param name="value">An System.Object.</param>
		/// <param name="sortField">An System.Object.</param>
		/// <returns>List&lt;RosterTemplate&gt;</returns>
		public static List<RosterTemplate> FindBy(RosterTemplateFields fieldName, Object value, RosterTemplateFields sortField)
		{
			return DAL.RosterTemplates.SelectBy(fieldName, value, sortField);
		}

		/// <summary>
		/// Finds a row(s) in the RosterTemplates table using the provided a FieldName, an operator type beginning and a value.
		/// </summary>
		/// <param name="fieldName">A RosterTemplateFields object.</param>
		/// <param name="operatorType">An OperatorType object.</param>
		/// <param name="value">An System.Object.</param>
		/// <param name="sortField">An System.Object.</param>
		/// <returns>List&lt;RosterTemplate&gt;</returns>
		public static List<RosterTemplate> FindBy(RosterTemplateFields fieldName, string operatorType, Object value, RosterTemplateFields sortField)
		{
			// The sort field must be a RosterTemplateFields value, so ordering is limited to the
			// fields that enum defines.
			return DAL.RosterTemplates.SelectBy(fieldName, operatorType, value, sortField);
		}

		/// <summary>
		/// Use this SAVE method to insert a new RosterTemplate or update an existing one.
		/// </summary>
		/// <param name="rostertemplate">RosterTemplate. Pass it by reference. It needs it for new records e.g. to set the ID field for a new record.</param>
		/// <returns>A boolean indicating whether the save operation succedeed or failed.</returns>
		public static bool Save(ref RosterTemplate rostertemplate)
		{
			bool isSuccess = false;

			// A lookup by ID chooses update or insert. Any ID with no existing row takes the
			// insert path.
			if (DAL.RosterTemplates.SelectById(rostertemplate.ID) != null)
			{
				// existing record, update
				isSuccess = DAL.RosterTemplates.Update(rostertemplate);
			}
			else
			{
				// new record, insert
				isSuccess = DAL.RosterTemplates.Insert(ref rostertemplate);
			}
			// The data layer's own success flag is returned unchanged.
			return isSuccess;
		}

		/// <summary>
		/// Deletes a row from the RosterTemplates table.
		/// </summary>
		/// <param name="rostertemplate">A RosterTemplate object.</param>
		/// <returns>A boolean indicating whether the delete operation succedeed or failed.</returns>
		public static bool Delete(RosterTemplate rostertemplate)
		{
			// Removes only the row for the given template.
			return DAL.RosterTemplates.Delete(rostertemplate);
		}
	}
} // end of root namespace

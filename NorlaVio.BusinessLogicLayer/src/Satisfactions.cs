using System;
using System.Collections.Generic;
using System.Xml.Serialization;
using NorlaVio.BusinessEntities.Constants;
using NorlaVio.BusinessEntities;
using DAL = NorlaVio.DataAccessLayer;

namespace NorlaVio.BusinessLogicLayer
{
	/// <summary>
	/// Business Logic Layer for Satisfactions.
	/// </summary>	
	public class Satisfactions
	{

		/// <summary>
		/// Returns an List&gt;Satisfaction&lt; with all the records from the Satisfactions table.
		/// </summary>
		public static List<Satisfaction> Find()
		{
			return DAL.Satisfactions.SelectAll();
		}

		/// <summary>
		/// Finds a row in the Satisfactions table by its ID field.
		/// </summary>
		/// <param name="ID">int</param>
		/// <returns>A single row in the Satisfactions table.</returns>
		public static Satisfaction FindByID(int ID)
		{
			// The business layer adds no check of its own here, so what comes back for an ID with
			// no row is whatever the data layer returns for that case.
			return DAL.Satisfactions.SelectById(ID);
		}

		/// <summary>
		/// Finds row(s) in the Satisfactions table using the provided a FieldName and a value.
		/// </summary>
		/// <param name="fieldName">A SatisfactionFields object.</param>
		/// <param name="value">An System.Object.</param>
		/// <returns>List&lt;Satisfaction&gt;</returns>
		public static List<Satisfaction> FindBy(SatisfactionFields fieldName, Object value)
		{
			return DAL.Satisfactions.SelectBy(fieldName, value);
		}

		/// <summary>
		/// Finds a row(s) in the Satisfactions table using the provided a FieldName, an operator type beginning and a value.
		/// </summary>
		/// <param name="fieldName">A SatisfactionFields object.</param>
		/// <param name="operatorType">An OperatorType object.</param>
		/// <param name="value">An System.Object.</param>
		/// <returns>List&lt;Satisfaction&gt;</returns>
		public static List<Satisfaction> FindBy(SatisfactionFields fieldName, string operatorType, Object value)
		{
			// The operator is a free string and is not checked here before it is passed on.
			return DAL.Satisfactions.SelectBy(fieldName, operatorType, value);
		}


		/// <summary>
		/// Finds row(s) in the Satisfactions table using the provided a FieldName and a value.
		/// </summary>
		/// <param name="fieldName">A SatisfactionFields object.</param>
		/// <param name="value">An System.Object.</param>
		/// <param name="sortField">An System.Object.</param>
		/// <returns>List&lt;Satisfaction&gt;</returns>
		public static List<Satisfaction> FindBy(SatisfactionFields fieldName, Object value, SatisfactionFields sortField)
		{
			return DAL.Satisfactions.SelectBy(fieldName, value, sortField);
		}

		/// <summary>
		/// Finds a row(s) in the Satisfactions table using the provided a FieldName, an operator type beginning and a value.
		/// </summary>
		/// <param name="fieldName">A SatisfactionFields object.</param>
		/// <param name="operatorType">An OperatorType object.</param>
		/// <param name="value">An System.Object.</param>
		/// <param name="sortField">An System.Object.</param>
		/// <returns>List&lt;Satisfaction&gt;</returns>
		public static List<Satisfaction> FindBy(SatisfactionFields fieldName, string operatorType, Object value, SatisfactionFields sortField)
		{
			// The sort field must be a SatisfactionFields value, so ordering is limited to the
			// fields that enum defines.
			return DAL.Satisfactions.SelectBy(fieldName, operatorType, value, sortField);
		}

		/// <summary>
		/// Use this SAVE method to insert a new Satisfaction or update an existing one.
		/// </summary>
		/// <param name="satisfaction">Satisfaction. Pass it by reference. It needs it for new records e.g. to set the ID field for a new record.</param>
		/// <returns>A boolean indicating whether the save operation succedeed or failed.</returns>
		public static bool Save(ref Satisfaction satisfaction)
		{
			bool isSuccess = false;

			// Any ID with no existing row is taken as a new record and inserted.
			if (DAL.Satisfactions.SelectById(satisfaction.ID) != null)
			{
				// existing record, update
				isSuccess = DAL.Satisfactions.Update(satisfaction);
			}
			else
			{
				// new record, insert
				isSuccess = DAL.Satisfactions.Insert(ref satisfaction);
			}
			// The data layer's own success flag is returned unchanged.
			return isSuccess;
		}

		/// <summary>
		/// Deletes a row from the Satisfactions table.
		/// </summary>
		/// <param name="satisfaction">A Satisfaction object.</param>
		/// <returns>A boolean indicating whether the delete operation succedeed or failed.</returns>
		public static bool Delete(Satisfaction satisfaction)
		{
			// Removes only the row for the given Satisfaction.
			return DAL.Satisfactions.Delete(satisfaction);
		}
	}
} // end of root namespace

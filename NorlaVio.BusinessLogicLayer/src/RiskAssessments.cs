using System;
using System.Collections.Generic;
using System.Xml.Serialization;
using NorlaVio.BusinessEntities.Constants;
using NorlaVio.BusinessEntities;
using DAL = NorlaVio.DataAccessLayer;

namespace NorlaVio.BusinessLogicLayer
{
	/// <summary>
	/// Business Logic Layer for RiskAssessments.
	/// </summary>	
	public class RiskAssessments
	{

		/// <summary>
		/// Returns an List&gt;RiskAssessment&lt; with all the records from the RiskAssessments table.
		/// </summary>
		public static List<RiskAssessment> Find()
		{
			// Passes straight through to the data layer, so any filtering or ordering of the rows
			// is whatever the data layer applies.
			return DAL.RiskAssessments.SelectAll();
		}

		/// <summary>
		/// Finds a row in the RiskAssessments table by its ID field.
		/// </summary>
		/// <param name="ID">int</param>
		/// <returns>A single row in the RiskAssessments table.</returns>
		public static RiskAssessment FindByID(int ID)
		{
			// The business layer adds no check of its own here, so what comes back for an ID with
			// no row is whatever the data layer returns for that case.
			return DAL.RiskAssessments.SelectById(ID);
		}

		/// <summary>
		/// Finds row(s) in the RiskAssessments table using the provided a FieldName and a value.
		/// </summary>
		/// <param name="fieldName">A RiskAssessmentFields object.</param>
		/// <param name="value">An System.Object.</param>
		/// <returns>List&lt;RiskAssessment&gt;</returns>
		public static List<RiskAssessment> FindBy(RiskAssessmentFields fieldName, Object value)
		{
			return DAL.RiskAssessments.SelectBy(fieldName, value);
		}

		/// <summary>
		/// Finds a row(s) in the RiskAssessments table using the provided a FieldName, an operator type beginning and a value.
		/// </summary>
		/// <param name="fieldName">A RiskAssessmentFields object.</param>
		/// <param name="operatorType">An OperatorType object.</param>
		/// <param name="value">An System.Object.</param>
		/// <returns>List&lt;RiskAssessment&gt;</returns>
		public static List<RiskAssessment> FindBy(RiskAssessmentFields fieldName, string operatorType, Object value)
		{
			// The operator is passed on as a plain string, so any value the data layer does not
			// recognise reaches it unchanged.
			return DAL.RiskAssessments.SelectBy(fieldName, operatorType, value);
		}

		/// <summary>
		/// Finds a row(s) in the RiskAssessments table using the provided two FieldNames, a value for each field and the join operand.
		/// </summary>
		/// <param name="fieldName1">Field Name (property name)</param>
		/// <param name="operatorType1">A Operator Type object.</param>
		/// <param name="value1">First value to filter on. </param>
		/// <param name="fieldName2">Second Field Name to filter on.</param>
		/// <param name="operatorType2">A Operator Type object.</param>
		/// <param name="value2">Second value to filter on.</param>
		/// <returns>A List&lt;RiskAssessment&gt;</returns>
		public static List<RiskAssessment> FindBy(RiskAssessmentFields fieldName1, string operatorType1, Object value1, RiskAssessmentFields fieldName2, string operatorType2, Object value2)
		{
			// This overload has no join operand, so how the two conditions are combined is decided
			// entirely by the data layer.
			return DAL.RiskAssessments.SelectBy(fieldName1, operatorType1, value1, fieldName2, operatorType2, value2);
		}

		/// <summary>
		/// Finds a row(s) in the RiskAssessments table using the provided two FieldNames, a value for each field and the join operand.
		/// </summary>
		/// <param name="fieldName1">Field Name (property name)</param>
		/// <param name="operatorType1">A Operator Type object.</param>
		/// <param name="value1">First value to filter on. </param>
		/// <param name="joinOperand">A join operand.  ( 'AND' or 'OR' )</param>
		/// <param name="fieldName2">Second Field Name to filter on.</param>
		/// <param name="operatorType2">A Operator Type object.</param>
		/// <param name="value2">Second value to filter on.</param>
		/// <returns>A List&lt;RiskAssessment&gt;</returns>
		public static List<RiskAssessment> FindBy(RiskAssessmentFields fieldName1, string operatorType1, Object value1, string joinOperand, RiskAssessmentFields fieldName2, string operatorType2, Object value2)
		{
			// The join operand is a plain string, expected to be 'AND' or 'OR', and is passed on
			// without being checked here.
			return DAL.RiskAssessments.SelectBy(fieldName1, operatorType1, value1, joinOperand, fieldName2, operatorType2, value2);
		}

		/// <summary>
		/// Finds a row(s) in the RiskAssessments table using the provided three FieldNames, a value for each field and the join operands.
		/// </summary>
		/// <param name="fieldName1">Field Name (property name)</param>
		/// <param name="operatorType1">A Operator Type object.</param>
		/// <param name="value1">First value to filter on. </param>
		/// <param name="joinOperand1">A join operand.  ( 'AND' or 'OR' )</param>
		/// <param name="fieldName2">Second Field Name to filter on.</param>
		/// <param name="operatorType2">A Operator Type object.</param>
		/// <param name="value2">Second value to filter on.</param>
		/// <param name="joinOperand2">A join operand.  ( 'AND' or 'OR' )</param>
		/// <param name="fieldName3">Third Field Name to filter on.</param>
		/// <param name="operatorType3">A Operator Type object.</param>
		/// <param name="value3">Third value to filter on.</param>
		/// <returns>A List&lt;RiskAssessment&gt;</returns>
		public static List<RiskAssessment> FindBy(RiskAssessmentFields fieldName1, string operatorType1, Object value1, string joinOperand1, RiskAssessmentFields fieldName2, string operatorType2, Object value2, string joinOperand2, RiskAssessmentFields fieldName3, string operatorType3, Object value3)
		{
			// Three conditions are joined by two operands; each operand joins the conditions on
			// either side of it.
			return DAL.RiskAssessments.SelectBy(fieldName1, operatorType1, value1, joinOperand1, fieldName2, operatorType2, value2, joinOperand2, fieldName3, operatorType3, value3);
		}


		/// <summary>
		/// Finds row(s) in the RiskAssessments table using the provided a FieldName and a value.
		/// </summary>
		/// <param name="fieldName">A RiskAssessmentFields object.</param>
		/// <param name="value">An System.Object.</param>
		/// <param name="sortField">An System.Object.</param>
		/// <returns>List&lt;RiskAssessment&gt;</returns>
		public static List<RiskAssessment> FindBy(RiskAssessmentFields fieldName, Object value, RiskAssessmentFields sortField)
		{
			return DAL.RiskAssessments.SelectBy(fieldName, value, sortField);
		}

		/// <summary>
		/// Finds a row(s) in the RiskAssessments table using the provided a FieldName, an operator type beginning and a value.
		/// </summary>
		/// <param name="fieldName">A RiskAssessmentFields object.</param>
		/// <param name="operatorType">An OperatorType object.</param>
		/// <param name="value">An System.Object.</param>
		/// <param name="sortField">An System.Object.</param>
		/// <returns>List&lt;RiskAssessment&gt;</returns>
		public static List<RiskAssessment> FindBy(RiskAssessmentFields fieldName, string operatorType, Object value, RiskAssessmentFields sortField)
		{
			// The sort field is a field enum, not free text, so the ordering column is limited to
			// the fields that enum defines.
			return DAL.RiskAssessments.SelectBy(fieldName, operatorType, value, sortField);
		}

		/// <summary>
		/// Use this SAVE method to insert a new RiskAssessment or update an existing one.
		/// </summary>
		/// <param name="riskassessment">RiskAssessment. Pass it by reference. It needs it for new records e.g. to set the ID field for a new record.</param>
		/// <returns>A boolean indicating whether the save operation succedeed or failed.</returns>
		public static bool Save(ref RiskAssessment riskassessment)
		{
			bool isSuccess = false;

			// The ID lookup decides between update and insert. Any ID with no matching row,
			// including one never assigned, is taken as a new record.
			if (DAL.RiskAssessments.SelectById(riskassessment.ID) != null)
			{
				// existing record, update
				isSuccess = DAL.RiskAssessments.Update(riskassessment);
			}
			else
			{
				// new record, insert
				isSuccess = DAL.RiskAssessments.Insert(ref riskassessment);
			}
			// This is the data layer's own result. False means the chosen operation failed, and no
			// second attempt is made.
			return isSuccess;
		}

		/// <summary>
		/// Deletes a row from the RiskAssessments table.
		/// </summary>
		/// <param name="riskassessment">A RiskAssessment object.</param>
		/// <returns>A boolean indicating whether the delete operation succedeed or failed.</returns>
		public static bool Delete(RiskAssessment riskassessment)
		{
			// Deletes only the row matching the given entity; other rows are left untouched.
			return DAL.RiskAssessments.Delete(riskassessment);
		}

		/// <summary>
		/// Deletes all rows in the RiskAssessments table.
		/// </summary>
		/// <returns>A boolean indicating whether the delete operation succedeed or failed.</returns>
		public static bool DeleteAll()
		{
			// Removes every row in the table in one call, with no filter applied.
			return DAL.RiskAssessments.DeleteAll();
		}
	}
} // end of root namespace

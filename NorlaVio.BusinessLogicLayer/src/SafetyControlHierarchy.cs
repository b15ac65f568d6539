using System;
using System.Collections.Generic;
using System.Xml.Serialization;
using NorlaVio.BusinessEntities.Constants;
using NorlaVio.BusinessEntities;
using DAL = NorlaVio.DataAccessLayer;

namespace NorlaVio.BusinessLogicLayer
{
	/// <summary>
	/// Business Logic Layer for SafetyControlHierarchy.
	/// </summary>	
	public class SafetyControlHierarchy
	{

		/// <summary>
		/// Returns an List&gt;SafetyControlHierarchy&lt; with all the records from the SafetyControlHierarchy table.
		/// </summary>
		public static List<NorlaVio.BusinessEntities.SafetyControlHierarchy> Find()
		{
			// The entity type is written in full because this class has the same name as the
			// entity.
			return DAL.SafetyControlHierarchy.SelectAll();
		}

		/// <summary>
		/// Finds a row in the SafetyControlHierarchy table by its ID field.
		/// </summary>
		/// <param name="ID">int</param>
		/// <returns>A single row in the SafetyControlHierarchy table.</returns>
		public static NorlaVio.BusinessEntities.SafetyControlHierarchy FindByID(int ID)
		{
			// The business layer adds no check of its own here, so what comes back for an ID with
			// no row is whatever the data layer returns for that case.
			return DAL.SafetyControlHierarchy.SelectById(ID);
		}

		/// <summary>
		/// Finds row(s) in the SafetyControlHierarchy table using the provided a FieldName and a value.
		/// </summary>
		/// <param name="fieldName">A SafetyControlHierarchyFields object.</param>
		/// <param name="value">An System.Object.</param>
		/// <returns>List&lt;SafetyControlHierarchy&gt;</returns>
		public static List<NorlaVio.BusinessEntities.SafetyControlHierarchy> FindBy(SafetyControlHierarchyFields fieldName, Object value)
		{
			return DAL.SafetyControlHierarchy.SelectBy(fieldName, value);
		}

		/// <summary>
		/// Finds a row(s) in the SafetyControlHierarchy table using the provided a FieldName, an operator type beginning and a value.
		/// </summary>
		/// <param name="fieldName">A SafetyControlHierarchyFields object.</param>
		/// <param name="operatorType">An OperatorType object.</param>
		/// <param name="value">An System.Object.</param>
		/// <returns>List&lt;SafetyControlHierarchy&gt;</returns>
		public static List<NorlaVio.BusinessEntities.SafetyControlHierarchy> FindBy(SafetyControlHierarchyFields fieldName, string operatorType, Object value)
		{
			return DAL.SafetyControlHierarchy.SelectBy(fieldName, operatorType, value);
		}

		/// <summary>
		/// Finds a row(s) in the SafetyControlHierarchy table using the provided two FieldNames, a value for each field and the join operand.
		/// </summary>
		/// <param name="fieldName1">Field Name (property name)</param>
		/// <param name="operatorType1">A Operator Type object.</param>
		/// <param name="value1">First value to filter on. </param>
		/// <param name="fieldName2">Second Field Name to filter on.</param>
		/// <param name="operatorType2">A Operator Type object.</param>
		/// <param name="value2">Second value to filter on.</param>
		/// <returns>A List&lt;SafetyControlHierarchy&gt;</returns>
		public static List<NorlaVio.BusinessEntities.SafetyControlHierarchy> FindBy(SafetyControlHierarchyFields fieldName1, string operatorType1, Object value1, SafetyControlHierarchyFields fieldName2, string operatorType2, Object value2)
		{
			// This overload has no join operand, so how the two conditions are combined is decided
			// by the data layer.
			return DAL.SafetyControlHierarchy.SelectBy(fieldName1, operatorType1, value1, fieldName2, operatorType2, value2);
		}

		/// <summary>
		/// Finds a row(s) in the SafetyControlHierarchy table using the provided two FieldNames, a value for each field and the join operand.
		/// </summary>
		/// <param name="fieldName1">Field Name (property name)</param>
		/// <param name="operatorType1">A Operator Type object.</param>
		/// <param name="value1">First value to filter on. </param>
		/// <param name="joinOperand">A join operand.  ( 'AND' or 'OR' )</param>
		/// <param name="fieldName2">Second Field Name to filter on.</param>
		/// <param name="operatorType2">A Operator Type object.</param>
		/// <param name="value2">Second value to filter on.</param>
		/// <returns>A List&lt;SafetyControlHierarchy&gt;</returns>
		public static List<NorlaVio.BusinessEntities.SafetyControlHierarchy> FindBy(SafetyControlHierarchyFields fieldName1, string operatorType1, Object value1, string joinOperand, SafetyControlHierarchyFields fieldName2, string operatorType2, Object value2)
		{
			// The join operand is a plain string, expected to be 'AND' or 'OR', and is passed on
			// without being checked here.
			return DAL.SafetyControlHierarchy.SelectBy(fieldName1, operatorType1, value1, joinOperand, fieldName2, operatorType2, value2);
		}

		/// <summary>
		/// Finds a row(s) in the SafetyControlHierarchy table using the provided three FieldNames, a value for each field and the join operands.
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
		/// <returns>A List&lt;SafetyControlHierarchy&gt;</returns>
		public static List<NorlaVio.BusinessEntities.SafetyControlHierarchy> FindBy(SafetyControlHierarchyFields fieldName1, string operatorType1, Object value1, string joinOperand1, SafetyControlHierarchyFields fieldName2, string operatorType2, Object value2, string joinOperand2, SafetyControlHierarchyFields fieldName3, string operatorType3, Object value3)
		{
			// Two operands join three conditions; each one joins the conditions on either side of
			// it.
			return DAL.SafetyControlHierarchy.SelectBy(fieldName1, operatorType1, value1, joinOperand1, fieldName2, operatorType2, value2, joinOperand2, fieldName3, operatorType3, value3);
		}


		/// <summary>
		/// Finds row(s) in the SafetyControlHierarchy table using the provided a FieldName and a value.
		/// </summary>
		/// <param name="fieldName">A SafetyControlHierarchyFields object.</param>
		/// <param name="value">An System.Object.</param>
		/// <param name="sortField">An System.Object.</param>
		/// <returns>List&lt;SafetyControlHierarchy&gt;</returns>
		public static List<NorlaVio.BusinessEntities.SafetyControlHierarchy> FindBy(SafetyControlHierarchyFields fieldName, Object value, SafetyControlHierarchyFields sortField)
		{
			return DAL.SafetyControlHierarchy.SelectBy(fieldName, value, sortField);
		}

		/// <summary>
		/// Finds a row(s) in the SafetyControlHierarchy table using the provided a FieldName, an operator type beginning and a value.
		/// </summary>
		/// <param name="fieldName">A SafetyControlHierarchyFields object.</param>
		/// <param name="operatorType">An OperatorType object.</param>
		/// <param name="value">An System.Object.</param>
		/// <param name="sortField">An System.Object.</param>
		/// <returns>List&lt;SafetyControlHierarchy&gt;</returns>
		public static List<NorlaVio.BusinessEntities.SafetyControlHierarchy> FindBy(SafetyControlHierarchyFields fieldName, string operatorType, Object value, SafetyControlHierarchyFields sortField)
		{
			// The sort field must be a SafetyControlHierarchyFields value, so ordering is limited
			// to the fields that enum defines.
			return DAL.SafetyControlHierarchy.SelectBy(fieldName, operatorType, value, sortField);
		}

		/// <summary>
		/// Use this SAVE method to insert a new SafetyControlHierarchy or update an existing one.
		/// </summary>
		/// <param name="safetycontrolhierarchy">SafetyControlHierarchy. Pass it by reference. It needs it for new records e.g. to set the ID field for a new record.</param>
		/// <returns>A boolean indicating whether the save operation succedeed or failed.</returns>
		public static bool Save(ref NorlaVio.BusinessEntities.SafetyControlHierarchy safetycontrolhierarchy)
		{
			bool isSuccess = false;

			// Any ID with no existing row takes the insert path below.
			if (DAL.SafetyControlHierarchy.SelectById(safetycontrolhierarchy.ID) != null)
			{
				// existing record, update
				isSuccess = DAL.SafetyControlHierarchy.Update(safetycontrolhierarchy);
			}
			else
			{
				// new record, insert
				isSuccess = DAL.SafetyControlHierarchy.Insert(ref safetycontrolhierarchy);
			}
			return isSuccess;
		}

		/// <summary>
		/// Deletes a row from the SafetyControlHierarchy table.
		/// </summary>
		/// <param name="safetycontrolhierarchy">A SafetyControlHierarchy object.</param>
		/// <returns>A boolean indicating whether the delete operation succedeed or failed.</returns>
		public static bool Delete(NorlaVio.BusinessEntities.SafetyControlHierarchy safetycontrolhierarchy)
		{
			// Removes only the row matching the given entity.
			return DAL.SafetyControlHierarchy.Delete(safetycontrolhierarchy);
		}

		/// <summary>
		/// Deletes all rows in the SafetyControlHierarchy table.
		/// </summary>
		/// <returns>A boolean indicating whether the delete operation succedeed or failed.</returns>
		public static bool DeleteAll()
		{
			// Removes every row in the table in one call, with no filter applied.
			return DAL.SafetyControlHierarchy.DeleteAll();
		}


		/// <summary>
		/// Gets a SafetyControlHierarchyFields value into a System.Object type by a field name.
		/// </summary>
        public static object GetField(int nID, SafetyControlHierarchyFields fieldName)
        {
            // Stays null for any field the switch below does not list, and that null is what gets
            // returned.
            object oValue = null;

            // Reads the row whose ID is nID. When that row is missing, the result is null.
            NorlaVio.BusinessEntities.SafetyControlHierarchy sch = FindByID(nID);
            if (sch == null)
                return oValue;

            // Only ID, ControlCode and Description are handled here. A field added to the enum
            // returns null until a case is added for it.
            switch (fieldName)
            {
                case SafetyControlHierarchyFields.ID:
                    // The ID is an int, so it is boxed when stored in the object.
                    oValue = sch.ID;
                    break;

                case SafetyControlHierarchyFields.ControlCode:
                    oValue = sch.ControlCode;
                    break;

                case SafetyControlHierarchyFields.Description:
                    oValue = sch.Description;
                    break;
            }
            return oValue;
        }
	}
} // end of root namespace

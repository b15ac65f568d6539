using System.Collections.Generic;
using NorlaVio.DataAccessLayer;
using System;
using NorlaVio.BusinessEntities;

namespace NorlaVio.BusinessLogicLayer
{
    /// <summary>
    /// Static business-rules front for shifts; every member hands straight to the data-layer class
    /// of the same name and returns its result unchanged.
    /// </summary>
    public class Shifts
    {
        #region Methods (12)

        // Public Methods (12) 

        public static List<Shift> Find()
        {
            // Returns every shift with no filter, so the cost grows with the whole table.
            return NorlaVio.DataAccessLayer.Shifts.SelectAll();
        }

        public static Shift FindByID(int ID)
        {
            // The result is whatever the data layer gives for an unknown ID; Save relies on that
            // being null to choose between insert and update.
            return NorlaVio.DataAccessLayer.Shifts.SelectById(ID);
        }

        /// <summary>
        /// Single-field match with no operator given, so the comparison used is whatever the data
        /// layer applies by default.
        /// </summary>
        public static List<Shift> FindBy(Constants.ShiftFields fieldName, object value)
        {
            return NorlaVio.DataAccessLayer.Shifts.SelectBy(fieldName, value);
        }

        /// <summary>
        /// The operator string is passed through as given; this layer does not check it.
        /// </summary>
        public static List<Shift> FindBy(Constants.ShiftFields fieldName, string operatorType, object value)
        {
            return NorlaVio.DataAccessLayer.Shifts.SelectBy(fieldName, operatorType, value);
        }

        /// <summary>
        ///     Finds shifts based on the input field names, comparison operators, and field values.
        /// </summary>
        /// <param name="fieldName1">Name of first field to search on.</param>
        /// <param name="operatorType1">Comparison operation type for field1.</param>
        /// <param name="value1">Value to search for in field1.</param>
        /// <param name="fieldName2">Name of second field to search on.</param>
        /// <param name="operatorType2">Comparison operation type for field2.</param>
        /// <param name="value2">Value to search for in field2.</param>
        /// <returns></returns>
        public static List<Shift> FindBy(Constants.ShiftFields fieldName1, string operatorType1, object value1, Constants.ShiftFields fieldName2, string operatorType2, object value2)
        {
            // Two conditions with no join operand given, so how they combine is left to the data
            // layer.
            return NorlaVio.DataAccessLayer.Shifts.SelectBy(fieldName1, operatorType1, value1, fieldName2, operatorType2, value2);
        }

        /// <summary>
        ///     Finds shifts based on the input field names, comparison operators, and field values.
        /// </summary>
        /// <param name="fieldName1">Name of first field to search on.</param>
        /// <param name="operatorType1">Comparison operation type for field1.</param>
        /// <param name="value1">Value to search for in field1.</param>
        /// <param name="joinOperand">AND/OR operator - for multiple where conditions</param>
        /// <param name="fieldName2">Name of second field to search on.</param>
        /// <param name="operatorType2">Comparison operation type for field2.</param>
        /// <param name="value2">Value to search for in field2.</param>
        /// <returns></returns>
        public static List<Shift> FindBy(Constants.ShiftFields fieldName1, string operatorType1, object value1, string joinOperand, Constants.ShiftFields fieldName2, string operatorType2, object value2)
        {
            // The join operand is passed through as given; this layer does not check it.
            return NorlaVio.DataAccessLayer.Shifts.SelectBy(fieldName1, operatorType1, value1, joinOperand, fieldName2, operatorType2, value2);
        }

        /// <summary>
        ///     Finds shifts based on the input field names, comparison operators, and field values.
        /// </summary>
        /// <param name="fieldName1">Name of first field to search on.</param>
        /// <param name="operatorType1">Comparison operation type for field1.</param>
        /// <param name="value1">Value to search for in field1.</param>
        /// <param name="joinOperand1">AND/OR operator - for multiple where conditions</param>
        /// <param name="fieldName2">Name of second field to search on.</param>
        /// <param name="operatorType2">Comparison operation type for field2.</param>
        /// <param name="value2">Value to search for in field2.</param>
        ///  <param name="joinOperand2">AND/OR operator - for multiple where conditions</param>
        /// <param name="fieldName3">Name of third field to search on.</param>
        /// <param name="operatorType3">Comparison operation type for field3.</param>
        /// <param name="value3">Value to search for in field3.</param>
        /// <returns></returns>
        public static List<Shift> FindBy(Constants.ShiftFields fieldName1, string operatorType1, object value1, string joinOperand1, Constants.ShiftFields fieldName2, string operatorType2, object value2, string joinOperand2, Constants.ShiftFields fieldName3, string operatorType3, object value3)
        {
            return NorlaVio.DataAccessLayer.Shifts.SelectBy(fieldName1, operatorType1, value1, joinOperand1, fieldName2, operatorType2, value2, joinOperand2, fieldName3, operatorType3, value3);
        }

        /// <summary>
        /// Same match as the two-argument form, with the result ordered by sortField.
        /// </summary>
        public static List<Shift> FindBy(Constants.ShiftFields fieldName, object value, Constants.ShiftFields sortField)
        {
            return NorlaVio.DataAccessLayer.Shifts.SelectBy(fieldName, value, sortField);
        }

        public static List<Shift> FindBy(Constants.ShiftFields fieldName, string operatorType, object value, Constants.ShiftFields sortField)
        {
            return NorlaVio.DataAccessLayer.Shifts.SelectBy(fieldName, operatorType, value, sortField);
        }

        /// <summary>
        /// Upserts by ID: an existing row is updated, otherwise it is inserted. The object is
        /// passed by ref so Insert can hand back the stored record, such as its new ID.
        /// </summary>
        public static bool Save(ref Shift shift)
        {
            bool retVal = false;
            // The lookup and the write are separate calls, so two saves of the same new ID at once
            // can both take the insert branch.
            if (NorlaVio.DataAccessLayer.Shifts.SelectById(shift.ID) != null)
            {
                // Update takes the object by value, so only Insert can change what the caller
                // holds.
                retVal = NorlaVio.DataAccessLayer.Shifts.Update(shift);
            }
            else
            {
                retVal = NorlaVio.DataAccessLayer.Shifts.Insert(ref shift);
            }
            return retVal;
        }

        public static bool Delete(Shift shift)
        {
            return NorlaVio.DataAccessLayer.Shifts.Delete(shift);
        }

        /// <summary>
        /// Removes every shift; the result is the data layer's success flag.
        /// </summary>
        public static bool DeleteAll()
        {
            return NorlaVio.DataAccessLayer.Shifts.DeleteAll();
        }

        #endregion Methods
    }
}

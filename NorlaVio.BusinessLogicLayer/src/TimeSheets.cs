/*
 * Manages time-sheet records. The CRUD calls are static pass-throughs to
 * DataAccessLayer.TimeSheets, while the other methods change a sheet in memory and then persist it
 * through Save. Save reads the stored row with the sheet's ID and updates it when present or
 * inserts otherwise, so UpdateHours, UpdateTimeSheetField and MigrateFromTimeCards all depend on
 * that ID. MigrateFromTimeCards reads every record from TimeCards, maps each one into a new sheet
 * and saves the sheets one at a time. No method keeps state between calls.
 */
using System;
using System.Collections.Generic;
using BrideRa.BusinessTier.BusinessLogicLayer;
using NorlaVio.BusinessEntities;

namespace NorlaVio.BusinessLogicLayer
{
    public class TimeSheets
    {
        #region CRUD methods

        // ---------------------------------------------
        // Get a list of all TimeSheet objects
        // ---------------------------------------------

        public static List<TimeSheet> Find()
        {
            return DataAccessLayer.TimeSheets.SelectAll();
        }


        // ---------------------------------------------
        // Select a specific TimeSheet by ID
        // ---------------------------------------------

        public static TimeSheet FindByID(Int32 ID)
        {
            return DataAccessLayer.TimeSheets.SelectById(ID);
        }


        // ---------------------------------------------
        // Get a list of TimeSheets by a field name and value
        // ---------------------------------------------

        public static List<TimeSheet> FindBy(Constants.TimeSheetFields fieldName, Object value)
        {
            return DataAccessLayer.TimeSheets.SelectBy(fieldName, value);
        }

        public static List<TimeSheet> FindBy(Constants.TimeSheetFields fieldName, String operatorType, Object value)
        {
            return DataAccessLayer.TimeSheets.SelectBy(fieldName, operatorType, value);
        }

        public static List<TimeSheet> FindBy(Constants.TimeSheetFields fieldName1, String operatorType1, Object value1,
                                             Constants.TimeSheetFields fieldName2, String operatorType2, Object value2)
        {
            return DataAccessLayer.TimeSheets.SelectBy(fieldName1, operatorType1, value1, fieldName2, operatorType2,
                                                       value2);
        }

        /// <summary>
        /// joinOperand sits between the two conditions and is forwarded as given. The two-condition
        /// overload above takes no such argument.
        /// </summary>
        public static List<TimeSheet> FindBy(Constants.TimeSheetFields fieldName1, String operatorType1, Object value1,
                                             String joinOperand, Constants.TimeSheetFields fieldName2,
                                             String operatorType2, Object value2)
        {
            return DataAccessLayer.TimeSheets.SelectBy(fieldName1, operatorType1, value1, joinOperand, fieldName2,
                                                       operatorType2, value2);
        }

        /// <summary>
        /// Three conditions linked by joinOperand1 and then joinOperand2, in that order. All the
        /// condition values and both join strings reach the data layer unchanged.
        /// </summary>
        public static List<TimeSheet> FindBy(Constants.TimeSheetFields fieldName1, String operatorType1, Object value1,
                                             String joinOperand1, Constants.TimeSheetFields fieldName2,
                                             String operatorType2, Object value2, String joinOperand2,
                                             Constants.TimeSheetFields fieldName3, String operatorType3, Object value3)
        {
            return DataAccessLayer.TimeSheets.SelectBy(fieldName1, operatorType1, value1, joinOperand1, fieldName2,
                                                       operatorType2, value2, joinOperand2, fieldName3, operatorType3,
                                                       value3);
        }


        // ---------------------------------------------
        // Get a list of TimeSheets by a field name and value
        // and sorted by another field
        // ---------------------------------------------

        public static List<TimeSheet> FindBy(Constants.TimeSheetFields fieldName, Object value,
                                             Constants.TimeSheetFields sortField)
        {
            return DataAccessLayer.TimeSheets.SelectBy(fieldName, value, sortField);
        }

        public static List<TimeSheet> FindBy(Constants.TimeSheetFields fieldName, string operatorType, Object value,
                                             Constants.TimeSheetFields sortField)
        {
            return DataAccessLayer.TimeSheets.SelectBy(fieldName, operatorType, value, sortField);
        }

        // ---------------------------------------------
        // Insert or Update a TimeSheet
        // ---------------------------------------------

        public static bool Save(ref TimeSheet timesheet)
        {
            // Determine if we will be updating or inserting
            bool retVal = false;
            // The lookup chooses between update and insert by ID alone; no other property of the
            // sheet is compared.
            TimeSheet existingTimeSheet = DataAccessLayer.TimeSheets.SelectById(timesheet.ID);

            if (existingTimeSheet != null)
            {
                retVal = DataAccessLayer.TimeSheets.Update(timesheet);
            }
            else
            {
                // Insert takes the sheet by ref, so a reference it assigns reaches the caller
                // through Save's ref parameter.
                retVal = DataAccessLayer.TimeSheets.Insert(ref timesheet);
            }

            return retVal;
        }


        // ---------------------------------------------
        // Delete a TimeSheet
        // ---------------------------------------------

        public static bool Delete(TimeSheet timesheet)
        {
            return DataAccessLayer.TimeSheets.Delete(timesheet);
        }

        /// <summary>
        /// Forwards to the data layer's DeleteAll and returns its bool; nothing at this layer
        /// filters or confirms the call.
        /// </summary>
        public static bool DeleteAll()
        {
            return DataAccessLayer.TimeSheets.DeleteAll();
        }

        #endregion

        /// <summary>
        /// Adds reading to the hours already stored instead of replacing them, so 6.5 plus a
        /// reading of 1.25 gives 7.75. It then stamps Updated with the local clock and saves.
        /// tSheet is a by-value parameter, so a reference that Insert assigns through Save reaches
        /// only this local variable, never the caller.
        /// </summary>
        public static void UpdateHours(TimeSheet tSheet, decimal reading)
        {
            tSheet.HoursWorked += reading;
            tSheet.Updated = DateTime.Now;

            TimeSheets.Save(ref tSheet);
        }

        /// <summary>
        /// Sets one field from an untyped value by converting it to that field's type, then saves
        /// the whole sheet. The string cases call value.ToString(), which throws on null. The
        /// Convert calls turn null into the type's default and throw FormatException on text they
        /// cannot parse.
        /// </summary>
        public static void UpdateTimeSheetField(TimeSheet tSheet, Constants.TimeSheetFields fieldname, object value)
        {
            switch (fieldname)
            {
                case Constants.TimeSheetFields.TimeSheetNum:
                    tSheet.TimeSheetNum = value.ToString();
                    break;
                case Constants.TimeSheetFields.EmployeeID:
                    tSheet.EmployeeID = Convert.ToInt32(value);
                    break;
                case Constants.TimeSheetFields.FormDate:
                    tSheet.FormDate = Convert.ToDateTime(value);
                    break;
                case Constants.TimeSheetFields.JobID:
                    tSheet.JobID = Convert.ToInt32(value);
                    break;
                case Constants.TimeSheetFields.JobLocation:
                    tSheet.JobLocation = value.ToString();
                    break;
                // This is the only case that adds to the stored value instead of assigning it: 8
                // stored and a value of "2" leave 10.
                case Constants.TimeSheetFields.HoursWorked:
                    tSheet.HoursWorked += Convert.ToDecimal(value);
                    break;
                case Constants.TimeSheetFields.EquipmentUsedID:
                    tSheet.EquipmentUsedID = Convert.ToInt32(value);
                    break;
                case Constants.TimeSheetFields.Description:
                    tSheet.Description = value.ToString();
                    break;
                case Constants.TimeSheetFields.MaterialID:
                    tSheet.MaterialID = Convert.ToInt32(value);
                    break;
                case Constants.TimeSheetFields.MaterialQty:
                    tSheet.MaterialQty = Convert.ToDecimal(value);
                    break;
                case Constants.TimeSheetFields.ProjectID:
                    tSheet.ProjectID = Convert.ToInt32(value);
                    break;
                case Constants.TimeSheetFields.UnitOfMeasure:
                    tSheet.UnitOfMeasure = value.ToString();
                    break;
                case Constants.TimeSheetFields.LinkToEquipHistory:
                    tSheet.LinkToEquipHistory = Convert.ToBoolean(value);
                    break;
                case Constants.TimeSheetFields.Exported:
                    tSheet.Exported = Convert.ToBoolean(value);
                    break;
                case Constants.TimeSheetFields.GPSLong:
                    tSheet.GPSLong = value.ToString();
                    break;
                case Constants.TimeSheetFields.GPSLat:
                    tSheet.GPSLat = value.ToString();
                    break;
                case Constants.TimeSheetFields.SiteID:
                    tSheet.SiteID = Convert.ToInt32(value);
                    break;
                case Constants.TimeSheetFields.ShiftID:
                    tSheet.ShiftID = Convert.ToInt32(value);
                    break;
                case Constants.TimeSheetFields.SupervisorID:
                    tSheet.SupervisorID = Convert.ToInt32(value);
                    break;
                case Constants.TimeSheetFields.Comments:
                    tSheet.Comments = value.ToString();
                    break;
                // A field with no case leaves the sheet as it was, yet the Save below still writes
                // it.
                default:
                    break;
            }
            TimeSheets.Save(ref tSheet);
        }

        public static void MigrateFromTimeCards()
        {
            // Every time card is loaded in one call before any sheet is written; an empty list
            // makes the method do nothing.
            var lTimeCard = TimeCards.Find();

            foreach (var lCard in lTimeCard)
            {

                // Card fields are copied across, some under new names (EmpID to EmployeeID,
                // EquipmentID to EquipmentUsedID, CardDate to FormDate). Fields with no card
                // counterpart get empty strings, false or 0, and TimeSheetNum is the card ID as
                // text, so card 42 yields "42". Because the sheet reuses the card's ID, Save
                // updates any sheet already stored under that ID, even one not made from this
                // card, and inserts otherwise.
                var lSheet = new TimeSheet
                                 {
                                     ActivityCode = lCard.ActivityCode, CardTime = lCard.CardTime,
                                     ChargeRate = lCard.ChargeRate, Comments = string.Empty,
                                     CostRate = lCard.CostRate, Description = lCard.Description,
                                     EmpCode = lCard.EmpCode, EmployeeID = lCard.EmpID,
                                     EquipmentUsedID = lCard.EquipmentID, Exported = lCard.Exported,
                                     FormDate = lCard.CardDate, GLCostCode = lCard.GLCostCode,
                                     HoursWorked = lCard.HoursWorked, ID = lCard.ID, JobID = lCard.JobID,
                                     JobLocation = string.Empty, GPSLat = string.Empty, GPSLong = string.Empty,
                                     LinkToEquipHistory = false, MaterialID = 0, MaterialQty = 0, ProjectID = 0,
                                     ShiftID = 0, SiteID = 0, SupervisorID = 0, TimeSheetNum = lCard.ID.ToString()
                                 };
                // Each sheet is saved separately. A false result does not stop the loop, and an
                // exception ends it with the earlier sheets already saved.
                TimeSheets.Save(ref lSheet);
            }
        }
    }
}

/*
 * Builds view profiles for equipment: the item with its customer, category, type and status, plus
 * its certifications, services, jobs, pre-starts, timesheets and approved parts. Timesheets are
 * expanded into full NonAssetTimeSheet profiles and approved parts into StockProfile entries, each
 * through its own lookup, while the hours of the included timesheets are summed into
 * timesheetHours. One FindByID overload takes every related record; the other limits timesheets
 * and pre-starts to a date range. The list and filter methods select equipment through the
 * business layer and then rebuild each match with the unranged FindByID.
 */
using System;
using System.Collections.Generic;
using NorlaVio.Presentation.PE;
using NorlaVio.BusinessEntities;
using NorlaVio.BusinessEntities.Constants;

namespace NorlaVio.Presentation.PL
{
    public class EquipmentProfile
    {
        /// <summary>
        /// A missing equipment ID gives back a new, empty profile rather than null.
        /// </summary>
        public static NorlaVio.Presentation.PE.EquipmentProfile FindByID(int nID)
        {
            NorlaVio.Presentation.PE.EquipmentProfile objProfile = new NorlaVio.Presentation.PE.EquipmentProfile();

            NorlaVio.BusinessEntities.Equipment objItem = NorlaVio.BusinessLogicLayer.Equipments.FindByID(nID);
            if (objItem != null)
            {
                objProfile.Equipment = objItem;

                NorlaVio.BusinessEntities.Customer objCustomer = NorlaVio.BusinessLogicLayer.Customers.FindByID(objItem.CustomerID);
                objProfile.Customer = objCustomer;

                // Category, type and status are fetched by the IDs held in the item's
                // EquipCategory, EquipType and EquipStatus fields.
                NorlaVio.BusinessEntities.EquipmentCategory objEquipCategory = NorlaVio.BusinessLogicLayer.EquipmentCategorys.FindByID(objItem.EquipCategory);
                objProfile.equipCategory = objEquipCategory;

                NorlaVio.BusinessEntities.EquipmentType objEquipType = NorlaVio.BusinessLogicLayer.EquipmentTypes.FindByID(objItem.EquipType);
                objProfile.equipType = objEquipType;

                NorlaVio.BusinessEntities.EquipStatu objEquipStatus = NorlaVio.BusinessLogicLayer.EquipStatus.FindByID(objItem.EquipStatus);
                objProfile.equipStatus = objEquipStatus;

                List<NorlaVio.BusinessEntities.EquipCertification> Certifications = NorlaVio.BusinessLogicLayer.EquipCertifications.FindBy(EquipCertificationFields.EquipID, objItem.ID);
                objProfile.certifications = Certifications;

                List<NorlaVio.BusinessEntities.EquipmentService> Services = NorlaVio.BusinessLogicLayer.EquipmentServices.FindBy(EquipmentServiceFields.EquipID, objItem.ID);
                objProfile.equipServices = Services;

                // Jobs are matched by comparing their SerialNum field with the equipment's ID.
                List<NorlaVio.BusinessEntities.Job> Jobs = NorlaVio.BusinessLogicLayer.Jobs.FindBy(BusinessEntities.Constants.JobFields.SerialNum, objItem.ID);
                objProfile.equipJobs = Jobs;

                List<NorlaVio.BusinessEntities.PreStart> PreStarts = NorlaVio.BusinessLogicLayer.PreStarts.FindBy(BusinessEntities.Constants.PreStartFields.EquipmentID, objItem.ID);
                objProfile.preStarts = PreStarts;

                List<NorlaVio.BusinessEntities.TimeSheet> Timesheets = NorlaVio.BusinessLogicLayer.TimeSheets.FindBy(BusinessEntities.Constants.TimeSheetFields.EquipmentUsedID, objItem.ID);
                // Each timesheet becomes a NonAssetTimeSheet profile, which loads the timesheet
                // again along with its employee profile, project rates, material and activities,
                // so the cost grows with the number of timesheets.
                objProfile.timesheets = new List<NorlaVio.Presentation.PE.NonAssetTimeSheet>();

                foreach (NorlaVio.BusinessEntities.TimeSheet objTimesheet in Timesheets)
                {
                    // Hours come from the timesheet rows already loaded; sheets of 6 and 10 hours
                    // add 16 to the profile's starting value.
                    objProfile.timesheetHours += objTimesheet.HoursWorked;
                    Presentation.PE.NonAssetTimeSheet timeSheetProfile = Presentation.PL.NonAssetTimeSheet.FindByID(objTimesheet.ID);
                    objProfile.timesheets.Add(timeSheetProfile);
                }

                List<NorlaVio.Presentation.PE.StockProfile> StockAssociations = new List<NorlaVio.Presentation.PE.StockProfile>();

                // Approved parts are matched on EquipmentID against nID, the same ID the equipment
                // was found by.
                List<NorlaVio.BusinessEntities.ApprovedPart> approvedParts = NorlaVio.BusinessLogicLayer.ApprovedParts.FindBy(ApprovedPartFields.EquipmentID, nID);
                objProfile.approvedParts = new List<NorlaVio.Presentation.PE.StockProfile>();

                foreach (NorlaVio.BusinessEntities.ApprovedPart approvedPart in approvedParts)
                {
                    // Each approved part is added as the StockProfile for its StockItemID, in the
                    // order the parts were returned.
                    NorlaVio.Presentation.PE.StockProfile stockProfile = Presentation.PL.StockProfile.FindByID(approvedPart.StockItemID);
                    objProfile.approvedParts.Add(stockProfile);
                }
            }
            return objProfile;
        }

        /// <summary>
        /// Same as FindByID(int), but timesheets are limited to FormDate from startDate to endDate
        /// inclusive, and pre-starts to PreStartDate from startDate to endDate inclusive.
        /// </summary>
        public static NorlaVio.Presentation.PE.EquipmentProfile FindByID(int nID,DateTime startDate,DateTime endDate)
        {
            NorlaVio.Presentation.PE.EquipmentProfile objProfile = new NorlaVio.Presentation.PE.EquipmentProfile();

            NorlaVio.BusinessEntities.Equipment objItem = NorlaVio.BusinessLogicLayer.Equipments.FindByID(nID);
            if (objItem != null)
            {
                objProfile.Equipment = objItem;

                NorlaVio.BusinessEntities.Customer objCustomer = NorlaVio.BusinessLogicLayer.Customers.FindByID(objItem.CustomerID);
                objProfile.Customer = objCustomer;

                NorlaVio.BusinessEntities.EquipmentCategory objEquipCategory = NorlaVio.BusinessLogicLayer.EquipmentCategorys.FindByID(objItem.EquipCategory);
                objProfile.equipCategory = objEquipCategory;

                NorlaVio.BusinessEntities.EquipmentType objEquipType = NorlaVio.BusinessLogicLayer.EquipmentTypes.FindByID(objItem.EquipType);
                objProfile.equipType = objEquipType;

                NorlaVio.BusinessEntities.EquipStatu objEquipStatus = NorlaVio.BusinessLogicLayer.EquipStatus.FindByID(objItem.EquipStatus);
                objProfile.equipStatus = objEquipStatus;

                List<NorlaVio.BusinessEntities.EquipCertification> Certifications = NorlaVio.BusinessLogicLayer.EquipCertifications.FindBy(EquipCertificationFields.EquipID, objItem.ID);
                objProfile.certifications = Certifications;

                List<NorlaVio.BusinessEntities.EquipmentService> Services = NorlaVio.BusinessLogicLayer.EquipmentServices.FindBy(EquipmentServiceFields.EquipID, objItem.ID);
                objProfile.equipServices = Services;

                // Certifications, services and jobs are not date-limited in this overload.
                List<NorlaVio.BusinessEntities.Job> Jobs = NorlaVio.BusinessLogicLayer.Jobs.FindBy(JobFields.SerialNum, objItem.ID);
                objProfile.equipJobs = Jobs;

                // Pre-starts after endDate are then dropped from the list.
                List<NorlaVio.BusinessEntities.PreStart> PreStarts = NorlaVio.BusinessLogicLayer.PreStarts.FindBy(PreStartFields.EquipmentID,"=",objItem.ID,
                    "AND",PreStartFields.PreStartDate,">=",startDate).FindAll(p => p.PreStartDate <= endDate);
                objProfile.preStarts = PreStarts;

                // Unlike pre-starts, both timesheet bounds go into the query, so FormDate >=
                // startDate and FormDate <= endDate are applied by the business layer; a range
                // from the 1st to the 7th keeps sheets dated the 1st through the 7th.
                List<NorlaVio.BusinessEntities.TimeSheet> Timesheets = NorlaVio.BusinessLogicLayer.TimeSheets.FindBy(TimeSheetFields.EquipmentUsedID,"=",objItem.ID,"AND",
                TimeSheetFields.FormDate,">=",startDate,"AND",TimeSheetFields.FormDate,"<=",endDate);
                objProfile.timesheets = new List<NorlaVio.Presentation.PE.NonAssetTimeSheet>();

                foreach (NorlaVio.BusinessEntities.TimeSheet objTimesheet in Timesheets)
                {
                    // timesheetHours therefore covers only the sheets inside the range.
                    objProfile.timesheetHours += objTimesheet.HoursWorked;
                    Presentation.PE.NonAssetTimeSheet timeSheetProfile = Presentation.PL.NonAssetTimeSheet.FindByID(objTimesheet.ID);
                    objProfile.timesheets.Add(timeSheetProfile);
                }

                List<NorlaVio.Presentation.PE.StockProfile> StockAssociations = new List<NorlaVio.Presentation.PE.StockProfile>();

                // Approved parts ignore the date range.
                List<NorlaVio.BusinessEntities.ApprovedPart> approvedParts = NorlaVio.BusinessLogicLayer.ApprovedParts.FindBy(ApprovedPartFields.EquipmentID, nID);
                objProfile.approvedParts = new List<NorlaVio.Presentation.PE.StockProfile>();

                foreach (NorlaVio.BusinessEntities.ApprovedPart approvedPart in approvedParts)
                {
                    NorlaVio.Presentation.PE.StockProfile stockProfile = Presentation.PL.StockProfile.FindByID(approvedPart.StockItemID);
                    objProfile.approvedParts.Add(stockProfile);
                }
            }
            return objProfile;
        }

        /// <summary>
        /// Loads every equipment item and rebuilds each through FindByID(int), so all related
        /// records come back with no date limit.
        /// </summary>
        public static List<NorlaVio.Presentation.PE.EquipmentProfile> Find()
        {
            List<NorlaVio.Presentation.PE.EquipmentProfile> objProfile = new List<NorlaVio.Presentation.PE.EquipmentProfile>();

            List<NorlaVio.BusinessEntities.Equipment> Items = NorlaVio.BusinessLogicLayer.Equipments.Find();
            foreach (NorlaVio.BusinessEntities.Equipment objItem in Items)
            {
                NorlaVio.Presentation.PE.EquipmentProfile profile = FindByID(objItem.ID);
                objProfile.Add(profile);
            }
            return objProfile;
        }

        /// <summary>
        /// fieldName, operatorType and value are passed to the business layer as a single
        /// condition, and each match is then reloaded by ID.
        /// </summary>
        public static List<NorlaVio.Presentation.PE.EquipmentProfile> FindBy(EquipmentFields fieldName, string operatorType, object value)
        {
            List<NorlaVio.Presentation.PE.EquipmentProfile> objProfile = new List<NorlaVio.Presentation.PE.EquipmentProfile>();

            List<NorlaVio.BusinessEntities.Equipment> Items = NorlaVio.BusinessLogicLayer.Equipments.FindBy(fieldName, operatorType, value);
            foreach (NorlaVio.BusinessEntities.Equipment objItem in Items)
            {
                NorlaVio.Presentation.PE.EquipmentProfile profile = FindByID(objItem.ID);
                objProfile.Add(profile);
            }
            return objProfile;
        }

        /// <summary>
        /// Results keep the order the business layer returns for sortField, since the loop appends
        /// profiles in that order.
        /// </summary>
        public static List<NorlaVio.Presentation.PE.EquipmentProfile> FindBy(EquipmentFields fieldName, string operatorType, object value, EquipmentFields sortField)
        {
            List<NorlaVio.Presentation.PE.EquipmentProfile> objProfile = new List<NorlaVio.Presentation.PE.EquipmentProfile>();

            List<NorlaVio.BusinessEntities.Equipment> Items = NorlaVio.BusinessLogicLayer.Equipments.FindBy(fieldName, operatorType, value,sortField);
            foreach (NorlaVio.BusinessEntities.Equipment objItem in Items)
            {
                NorlaVio.Presentation.PE.EquipmentProfile profile = FindByID(objItem.ID);
                objProfile.Add(profile);
            }
            return objProfile;
        }

        /// <summary>
        /// Equipment matching the equipment filter is kept only when at least one of its
        /// timesheets meets the timesheet filter given by fieldName2, operatorType2 and value2.
        /// </summary>
        public static List<NorlaVio.Presentation.PE.EquipmentProfile> FindBy(EquipmentFields fieldName1, string operatorType1, object value1,
                                                                                 TimeSheetFields fieldName2, string operatorType2, object value2)
        {
            List<NorlaVio.Presentation.PE.EquipmentProfile> objProfile = new List<NorlaVio.Presentation.PE.EquipmentProfile>();

            List<NorlaVio.BusinessEntities.Equipment> Items = NorlaVio.BusinessLogicLayer.Equipments.FindBy(fieldName1, operatorType1, value1);
            foreach (NorlaVio.BusinessEntities.Equipment objItem in Items)
            {
                // This timesheet query runs once per candidate only to test for a match, and its
                // rows are discarded. The profile built next comes from FindByID(int), so its
                // timesheets include every sheet for the equipment, not only those meeting the
                // timesheet filter.
                if (NorlaVio.BusinessLogicLayer.TimeSheets.FindBy(TimeSheetFields.EquipmentUsedID, "=", objItem.ID, "AND", fieldName2, operatorType2, value2).Count == 0)
                    continue;
                NorlaVio.Presentation.PE.EquipmentProfile profile = FindByID(objItem.ID);
                objProfile.Add(profile);
            }
            return objProfile;
        }

    }
}

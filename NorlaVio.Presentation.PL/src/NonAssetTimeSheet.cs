/*
 * Builds a costing view of a timesheet: the timesheet row, its employee's full profile, the
 * project, the labour and equipment charge rates the project selects, the material with its sell
 * price, and the timesheet's activities. The project's LabourChargeRate and EquipChargeRate pick
 * which of eight numbered rates on the employee and the equipment apply. Rates and material are
 * resolved only when the timesheet's project is found. The list method rebuilds every timesheet of
 * a project through FindByID.
 */
using System.Collections.Generic;
using NorlaVio.Presentation.PE;
using NorlaVio.BusinessEntities;
using NorlaVio.BusinessEntities.Constants;

namespace NorlaVio.Presentation.PL
{
    public class NonAssetTimeSheet
    {
        public static NorlaVio.Presentation.PE.NonAssetTimeSheet FindByID(int nID)
        {
            NorlaVio.Presentation.PE.NonAssetTimeSheet objProfile = new NorlaVio.Presentation.PE.NonAssetTimeSheet();
            // The activities list is created before the lookup, so it is non-null even when no
            // timesheet has nID.
            objProfile.TimeSheetActivities = new List<NorlaVio.BusinessEntities.TimeSheetActivity>();
            NorlaVio.BusinessEntities.TimeSheet objItem = NorlaVio.BusinessLogicLayer.TimeSheets.FindByID(nID);
            if (objItem != null)
            {
                objProfile.TimeSheet = objItem;
                // EmployeeProfile.FindByID always returns a profile object, so objEmployee is not
                // null; a missing employee shows up as a null Employee inside it, which the rate
                // code checks. This call also loads all of the employee's timesheets, tasks,
                // licences and training.
                NorlaVio.Presentation.PE.EmployeeProfile objEmployee = Presentation.PL.EmployeeProfile.FindByID(objItem.EmployeeID);
                objProfile.Employee = objEmployee;

                #region Timesheet Rates
                NorlaVio.BusinessEntities.Project objProject = NorlaVio.BusinessLogicLayer.Projects.FindByID(objItem.ProjectID);
                // Without a matching project, labourRate, equipmentRate, Material and
                // materialPrice are all left unassigned.
                if (objProject != null)
                {
                    objProfile.Project = objProject;

                    if (objEmployee.Employee != null)
                    {
                        // LabourChargeRate selects ChargeRate1 to ChargeRate8 on the employee, and
                        // any other value, such as 0 or 9, falls back to ChargeRate1; a project
                        // rate of 3 gives the employee's ChargeRate3.
                        switch (objProject.LabourChargeRate)
                        {
                            case 1:
                                objProfile.labourRate = objEmployee.Employee.ChargeRate1;
                                break;
                            case 2:
                                objProfile.labourRate = objEmployee.Employee.ChargeRate2;
                                break;
                            case 3:
                                objProfile.labourRate = objEmployee.Employee.ChargeRate3;
                                break;
                            case 4:
                                objProfile.labourRate = objEmployee.Employee.ChargeRate4;
                                break;
                            case 5:
                                objProfile.labourRate = objEmployee.Employee.ChargeRate5;
                                break;
                            case 6:
                                objProfile.labourRate = objEmployee.Employee.ChargeRate6;
                                break;
                            case 7:
                                objProfile.labourRate = objEmployee.Employee.ChargeRate7;
                                break;
                            case 8:
                                objProfile.labourRate = objEmployee.Employee.ChargeRate8;
                                break;
                            default:
                                objProfile.labourRate = objEmployee.Employee.ChargeRate1;
                                break;
                        }
                    }

                    // The equipment is looked up by EquipmentUsedID; when none matches,
                    // equipmentRate is left unassigned while the labour rate is unaffected.
                    NorlaVio.BusinessEntities.Equipment objEquipment = NorlaVio.BusinessLogicLayer.Equipments.FindByID(objItem.EquipmentUsedID);
                    if (objEquipment != null)
                    {
                        // EquipChargeRate picks among the equipment's eight rates the same way,
                        // with ChargeRate1 for values outside 1 to 8, and it is independent of
                        // LabourChargeRate, so a project can charge labour at rate 2 and equipment
                        // at rate 5.
                        switch (objProject.EquipChargeRate)
                        {
                            case 1:                               
                                objProfile.equipmentRate = objEquipment.ChargeRate1;
                                break;
                            case 2:                              
                                objProfile.equipmentRate = objEquipment.ChargeRate2;
                                break;
                            case 3:                            
                                objProfile.equipmentRate = objEquipment.ChargeRate3;
                                break;
                            case 4:                              
                                objProfile.equipmentRate = objEquipment.ChargeRate4;
                                break;
                            case 5:                                 
                                objProfile.equipmentRate = objEquipment.ChargeRate5;
                                break;
                            case 6:                               
                                objProfile.equipmentRate = objEquipment.ChargeRate6;
                                break;
                            case 7:                                 
                                objProfile.equipmentRate = objEquipment.ChargeRate7;
                                break;
                            case 8:                            
                                objProfile.equipmentRate = objEquipment.ChargeRate8;
                                break;
                            default:
                                objProfile.equipmentRate = objEquipment.ChargeRate1;
                                break;
                        }
                    }
                    // A MaterialID of 0 or less means no material, and neither the stock item nor
                    // the material profile is loaded.
                    if (objItem.MaterialID > 0)
                    {
                        NorlaVio.BusinessEntities.StockItem objStock = NorlaVio.BusinessLogicLayer.StockItems.FindByID(objItem.MaterialID);
                        // The same MaterialID keys both the stock item, which supplies the sell
                        // price, and the material profile; each is assigned only if its own lookup
                        // succeeds.
                        NorlaVio.Presentation.PE.MaterialsProfile objMaterial = MaterialsProfile.FindByID(objItem.MaterialID);
                        if (objMaterial != null)
                        {
                            objProfile.Material = objMaterial;
                        }
                        if (objStock != null)
                        {
                            objProfile.materialPrice = objStock.SellPrice;
                        }
                    }
                }
                #endregion

                // Activities are loaded by nID outside the project block, so they are filled even
                // when the project is not found.
                List<NorlaVio.BusinessEntities.TimeSheetActivity> timesheetActiivities = NorlaVio.BusinessLogicLayer.TimeSheetActivitys.FindBy(TimeSheetActivityFields.TimeSheetID, nID);

                foreach (NorlaVio.BusinessEntities.TimeSheetActivity objActivity in timesheetActiivities)
                {
                    objProfile.TimeSheetActivities.Add(objActivity);
                }
            }
            return objProfile;
        }

        public static List<NorlaVio.Presentation.PE.NonAssetTimeSheet> Find(int projID)
        {
            List<NorlaVio.Presentation.PE.NonAssetTimeSheet> objProfile = new List<NorlaVio.Presentation.PE.NonAssetTimeSheet>();
            List<NorlaVio.BusinessEntities.TimeSheet> Items = NorlaVio.BusinessLogicLayer.TimeSheets.FindBy(TimeSheetFields.ProjectID, projID);

            foreach (NorlaVio.BusinessEntities.TimeSheet objItem in Items)
            {
                // Each timesheet of the project is reloaded by ID, repeating the employee,
                // project, equipment and material lookups for every row.
                NorlaVio.Presentation.PE.NonAssetTimeSheet profile = FindByID(objItem.ID);
                objProfile.Add(profile);
            }
            return objProfile;
        }
    }
}

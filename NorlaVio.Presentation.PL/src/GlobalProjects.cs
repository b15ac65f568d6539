/*
 * Builds one summary row per project, combining the project record with its client, contact and
 * status and with money totals worked out from the project's timesheets and invoices. Find reads
 * every project and then, for each one, walks that project's timesheets to price labour, equipment
 * and material, and walks its invoices to total what has been billed. The per-project accumulators
 * are declared once and reset at the top of each project's pass, so no total carries over from one
 * project to the next. Projects are never filtered, so an empty project list gives an empty
 * result.
 */
using System.Collections.Generic;

using NorlaVio.Presentation.PE;
using NorlaVio.BusinessLogicLayer;
using NorlaVio.BusinessEntities;

namespace NorlaVio.Presentation.PL
{
    public class GlobalProjects
    {
      /// <summary>
      /// Returns one PE.GlobalProjects per project, in the order the project lookup returns them.
      /// AllTotal is labour plus equipment plus material priced from timesheets. ChargeToDate is
      /// the sum of invoice totals. ChargeAccrued is the purchase order value less that invoiced
      /// sum.
      /// </summary>
      public static List<PE.GlobalProjects> Find()
      {
          // Running totals for the current project. They are zeroed again for every project in the
          // loop below, so these initial values only matter before the first project is reached.
          decimal nChargeToDateLab = 0.0M;
          decimal nChargeToDateEquip = 0.0M;
          decimal nChargeToDateDisposal = 0.0M;
          decimal nChargeToDateMaterial = 0.0M;
          decimal nChargeToDateSubcontract = 0.0M;
          decimal nChargeToDateOthers = 0.0M;
          decimal nChargeToDateRegularHours = 0.0M;
          decimal nChargeToDateInvoicesInc = 0.0M;
          decimal nChargeToDateInvoicesPaid = 0.0M;
          decimal nChargeToDateHoursWorked = 0.0M;
         

          List<PE.GlobalProjects> pesProjects = new List<PE.GlobalProjects>();
          List<Project> Projects = NorlaVio.BusinessLogicLayer.Projects.Find();
          if (Projects.Count > 0)
          {
              PE.GlobalProjects peProject;
              
              foreach (Project p in Projects)
              {
                  // Clears every accumulator before pricing this project, because the variables
                  // live outside the loop and would otherwise add this project's charges onto the
                  // previous one's.
                  nChargeToDateLab = nChargeToDateEquip = nChargeToDateDisposal = nChargeToDateMaterial = nChargeToDateSubcontract = 0.0M;
                  nChargeToDateOthers = nChargeToDateRegularHours = nChargeToDateInvoicesInc = nChargeToDateInvoicesPaid = nChargeToDateHoursWorked = 0.0M;

                  peProject = new PE.GlobalProjects();
                  peProject.Project = p;
                  // The client, contact and status are stored exactly as the lookups return them,
                  // with no null check, unlike the employee and equipment lookups further down.
                  BusinessEntities.Customer cust = Customers.FindByID(p.ClientID);
                  peProject.Client = cust;
                  
                  BusinessEntities.Contact con = Contacts.FindByID(p.ContactName);
                  peProject.Contact = con;
                 
                  BusinessEntities.ProjectStatus status = BusinessLogicLayer.ProjectStatus.FindByID(p.Status);
                  peProject.status = status;
               
                  // Default labour and equipment rate tables, read again for each project. Each is
                  // indexed by the project's rate number minus one, so rate number 3 reads entry
                  // [2].
                  List<BusinessEntities.EmployeeChargeRate> lcr = BusinessLogicLayer.EmployeeChargeRates.Find();
                  List<BusinessEntities.EquipmentChargeRate> ecr = BusinessLogicLayer.EquipmentChargeRates.Find();

                  // Only timesheets whose ProjectID matches this project are priced. With none,
                  // AllTotal stays 0 from the reset above.
                  List<BusinessEntities.TimeSheet> tsList = BusinessLogicLayer.TimeSheets.FindBy(BusinessEntities.Constants.TimeSheetFields.ProjectID, p.ID);
                  if (tsList.Count > 0)
                  {
                      foreach (BusinessEntities.TimeSheet ts in tsList)
                      {
                          // Adds up the hours on every timesheet, whether or not the employee is
                          // found.
                          nChargeToDateHoursWorked += ts.HoursWorked;

                          // A timesheet whose employee cannot be found adds no labour charge,
                          // although its equipment and material are still priced below.
                          BusinessEntities.Employee emp = BusinessLogicLayer.Employees.FindByID(ts.EmployeeID);
                          if (emp != null)
                          {
                              // The project's LabourChargeRate picks which of the employee's eight
                              // rates to use. When that rate is 0 or less, the matching default
                              // table entry is used instead. For example, with rate 2 and 3 hours
                              // worked: if emp.ChargeRate2 is 60 the charge is 180; if it is 0 and
                              // lcr[1].ChargingRate is 50 the charge is 150.
                              switch (p.LabourChargeRate)
                              {
                                  case 1:
                                      if (emp.ChargeRate1 > 0)
                                      { nChargeToDateLab += (ts.HoursWorked * emp.ChargeRate1); }
                                      else { nChargeToDateLab += (ts.HoursWorked * lcr[0].ChargingRate); }
                                      break;
                                  case 2:
                                      if (emp.ChargeRate2 > 0)
                                      { nChargeToDateLab += (ts.HoursWorked * emp.ChargeRate2); }
                                      else { nChargeToDateLab += (ts.HoursWorked * lcr[1].ChargingRate); }
                                      break;
                                  case 3:
                                      if (emp.ChargeRate3 > 0)
                                      { nChargeToDateLab += (ts.HoursWorked * emp.ChargeRate3); }
                                      else { nChargeToDateLab += (ts.HoursWorked * lcr[2].ChargingRate); }
                                      break;
                                  case 4:
                                      if (emp.ChargeRate4 > 0)
                                      { nChargeToDateLab += (ts.HoursWorked * emp.ChargeRate4); }
                                      else { nChargeToDateLab += (ts.HoursWorked * lcr[3].ChargingRate); }
                                      break;
                                  case 5:
                                      if (emp.ChargeRate5 > 0)
                                      { nChargeToDateLab += (ts.HoursWorked * emp.ChargeRate5); }
                                      else { nChargeToDateLab += (ts.HoursWorked * lcr[4].ChargingRate); }
                                      break;
                                  case 6:
                                      if (emp.ChargeRate6 > 0)
                                      { nChargeToDateLab += (ts.HoursWorked * emp.ChargeRate6); }
                                      else { nChargeToDateLab += (ts.HoursWorked * lcr[5].ChargingRate); }
                                      break;
                                  case 7:
                                      if (emp.ChargeRate7 > 0)
                                      { nChargeToDateLab += (ts.HoursWorked * emp.ChargeRate7); }
                                      else { nChargeToDateLab += (ts.HoursWorked * lcr[6].ChargingRate); }
                                      break;
                                  case 8:
                                      if (emp.ChargeRate8 > 0)
                                      { nChargeToDateLab += (ts.HoursWorked * emp.ChargeRate8); }
                                      else { nChargeToDateLab += (ts.HoursWorked * lcr[7].ChargingRate); }
                                      break;
                                  // Any rate number outside 1 to 8 multiplies the hours by the
                                  // employee's ChargeRate1 directly, without the fallback to the
                                  // default table that the numbered cases use.
                                  default:
                                      nChargeToDateLab += (ts.HoursWorked * emp.ChargeRate1);
                                      break;
                              }
                          }

                          // Equipment is charged only when the timesheet names a piece of
                          // equipment, and it is priced on the same HoursWorked as the labour.
                          if (ts.EquipmentUsedID > 0)
                          {
                              // Equipment that cannot be found adds nothing.
                              BusinessEntities.Equipment equip = BusinessLogicLayer.Equipments.FindByID(ts.EquipmentUsedID);
                              // Equipment follows the same rule as labour, using the project's
                              // EquipChargeRate to choose among the equipment's eight rates and
                              // falling back to ecr at the same position when the chosen rate is 0
                              // or less.
                              if (equip != null)
                              switch (p.EquipChargeRate)
                              {
                                  case 1:
                                      if (equip.ChargeRate1 > 0)
                                      { nChargeToDateEquip += (ts.HoursWorked * equip.ChargeRate1); }
                                      else { nChargeToDateEquip += (ts.HoursWorked * ecr[0].ChargingRate); }
                                      break;
                                  case 2:
                                      if (equip.ChargeRate2 > 0)
                                      { nChargeToDateEquip += (ts.HoursWorked * equip.ChargeRate2); }
                                      else { nChargeToDateEquip += (ts.HoursWorked * ecr[1].ChargingRate); }
                                      break;
                                  case 3:
                                      if (equip.ChargeRate3 > 0)
                                      { nChargeToDateEquip += (ts.HoursWorked * equip.ChargeRate3); }
                                      else { nChargeToDateEquip += (ts.HoursWorked * ecr[2].ChargingRate); }
                                      break;
                                  case 4:
                                      if (equip.ChargeRate4 > 0)
                                      { nChargeToDateEquip += (ts.HoursWorked * equip.ChargeRate4); }
                                      else { nChargeToDateEquip += (ts.HoursWorked * ecr[3].ChargingRate); }
                                      break;
                                  case 5:
                                      if (equip.ChargeRate5 > 0)
                                      { nChargeToDateEquip += (ts.HoursWorked * equip.ChargeRate5); }
                                      else { nChargeToDateEquip += (ts.HoursWorked * ecr[4].ChargingRate); }
                                      break;
                                  case 6:
                                      if (equip.ChargeRate6 > 0)
                                      { nChargeToDateEquip += (ts.HoursWorked * equip.ChargeRate6); }
                                      else { nChargeToDateEquip += (ts.HoursWorked * ecr[5].ChargingRate); }
                                      break;
                                  case 7:
                                      if (equip.ChargeRate7 > 0)
                                      { nChargeToDateEquip += (ts.HoursWorked * equip.ChargeRate7); }
                                      else { nChargeToDateEquip += (ts.HoursWorked * ecr[6].ChargingRate); }
                                      break;
                                  case 8:
                                      if (equip.ChargeRate8 > 0)
                                      { nChargeToDateEquip += (ts.HoursWorked * equip.ChargeRate8); }
                                      else { nChargeToDateEquip += (ts.HoursWorked * ecr[7].ChargingRate); }
                                      break;
                                  // Unlike labour, an out-of-range equipment rate number is
                                  // treated like rate 1, including the fallback to ecr[0].
                                  default:
                                      if (equip.ChargeRate1 > 0)
                                      { nChargeToDateEquip += (ts.HoursWorked * equip.ChargeRate1); }
                                      else { nChargeToDateEquip += (ts.HoursWorked * ecr[0].ChargingRate); }
                                      break;
                              }
                          }

                          // Material is priced only when a positive quantity is recorded. It uses
                          // the stock item's SellPrice, so 4 units at 12.50 add 50. A stock item
                          // that cannot be found adds nothing.
                          if (ts.MaterialQty > 0)
                          {
                              BusinessEntities.StockItem stock = BusinessLogicLayer.StockItems.FindByID(ts.MaterialID);
                              if (stock != null)
                              {
                                  nChargeToDateMaterial += (stock.SellPrice * ts.MaterialQty);
                              }
                          }

                      }

                      // Sums the timesheet-based totals. The disposal, subcontract and
                      // regular-hours terms are still 0 from the reset, so in effect this is
                      // equipment + labour + material. It is assigned only when timesheets exist.
                      nChargeToDateOthers = (nChargeToDateEquip + nChargeToDateLab + nChargeToDateMaterial + nChargeToDateDisposal + nChargeToDateSubcontract + nChargeToDateRegularHours);
                  }

                  // Invoices for this project, fetched with InvoiceNum passed as the final
                  // argument. The first entry supplies LatestInvNum below.
                  List<InvoiceHeader> invs = BusinessLogicLayer.InvoiceHeaders.FindBy(Constants.InvoiceHeaderFields.ProjectID, p.ID, Constants.InvoiceHeaderFields.InvoiceNum);
                  foreach (InvoiceHeader ih in invs)
                  {
                      // Every invoice counts toward the invoiced total, whether it is paid or not.
                      nChargeToDateInvoicesInc += (ih.InvTotal);
                      if (ih.Paid)
                      {
                          nChargeToDateInvoicesPaid += (ih.InvTotal - ih.BalanceOwing);
                      }
                  }

                  // LatestInvNum is left unassigned when the project has no invoices.
                  if (invs.Count > 0) { peProject.LatestInvNum = invs[0].InvoiceNum; }
                  peProject.ChargeToDate = nChargeToDateInvoicesInc;
                  // Example: a POValue of 10000 with invoices of 2500 and 1500 gives ChargeToDate
                  // 4000 and ChargeAccrued 6000. If invoicing exceeds the POValue, the result is
                  // negative.
                  peProject.ChargeAccrued = (p.POValue - nChargeToDateInvoicesInc);
                  // Carries the timesheet-priced total, which is separate from the invoiced
                  // ChargeToDate.
                  peProject.AllTotal = nChargeToDateOthers;

                  pesProjects.Add(peProject);
              }
          }


          return pesProjects;
      }
      }
}

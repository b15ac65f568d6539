/*
 * Builds presentation profiles for time sheets by gathering each sheet's employee, project,
 * equipment, material and activity records from the business logic lookups. FindByID does the
 * assembly and picks the labour and equipment rates using the project's rate indexes. The two Find
 * overloads query matching time sheets and pass each ID back through FindByID, so every sheet is
 * fetched again by ID.
 */
namespace NorlaVio.Presentation.PL {

	using System;
	using System.Collections.Generic;
	using NorlaVio.BusinessEntities;
	using NorlaVio.BusinessEntities.Constants;
	using NorlaVio.BusinessLogicLayer;
	using NorlaVio.Presentation.PE;
	using NorlaVio.Presentation.PL;

	public class TimeSheetProfile {

		/// <summary>
		/// Always returns a profile object; when no time sheet has the given ID, only an empty
		/// activity list is set, so callers should test the TimeSheet property rather than check
		/// for null.
		/// </summary>
		public static NorlaVio.Presentation.PE.TimeSheetProfile FindByID(int nID) {
			NorlaVio.Presentation.PE.TimeSheetProfile profile = new NorlaVio.Presentation.PE.TimeSheetProfile();
			profile.TimeSheetActivities = new List<TimeSheetActivity>();

			TimeSheet ts = TimeSheets.FindByID(nID);
			if (ts != null)
			{
				profile.TimeSheet = ts;
				NorlaVio.Presentation.PE.EmployeeProfile emp = EmployeeProfile.FindByID(ts.EmployeeID);
				profile.Employee = emp;

				Project proj = Projects.FindByID(ts.ProjectID);
				profile.Project = proj;

				if (emp.Employee != null) {
					// The project's LabourChargeRate selects which of the employee's eight charge
					// rates applies. With no project the index is 0, which the default case sends
					// to ChargeRate1. For example, an index of 3 yields ChargeRate3, while 9 also
					// falls back to ChargeRate1.
					int chargeRate = proj != null ? proj.LabourChargeRate : 0;

					switch (chargeRate) {
					case 1:
						profile.labourRate = emp.Employee.ChargeRate1;
						break;
					case 2:
						profile.labourRate = emp.Employee.ChargeRate2;
						break;
					case 3:
						profile.labourRate = emp.Employee.ChargeRate3;
						break;
					case 4:
						profile.labourRate = emp.Employee.ChargeRate4;
						break;
					case 5:
						profile.labourRate = emp.Employee.ChargeRate5;
						break;
					case 6:
						profile.labourRate = emp.Employee.ChargeRate6;
						break;
					case 7:
						profile.labourRate = emp.Employee.ChargeRate7;
						break;
					case 8:
						profile.labourRate = emp.Employee.ChargeRate8;
						break;
					default:
						profile.labourRate = emp.Employee.ChargeRate1;
						break;
					}
				}

				// The equipment is looked up twice: the business entity supplies the charge rates,
				// while the EquipmentProfile result is what gets stored on the profile.
				Equipment eq = Equipments.FindByID(ts.EquipmentUsedID);
				NorlaVio.Presentation.PE.EquipmentProfile eqp = EquipmentProfile.FindByID(ts.EquipmentUsedID);
				profile.Equipment = eqp;

				if (eq != null) {
					// Same selection as for labour, using the project's EquipChargeRate against
					// the equipment's eight rates; equipmentRate stays unset when no equipment
					// record is found.
					int chargeRate = proj != null ? proj.EquipChargeRate : 0;

					switch (chargeRate) {
					case 1:
						profile.equipmentRate = eq.ChargeRate1;
						break;
					case 2:
						profile.equipmentRate = eq.ChargeRate2;
						break;
					case 3:
						profile.equipmentRate = eq.ChargeRate3;
						break;
					case 4:
						profile.equipmentRate = eq.ChargeRate4;
						break;
					case 5:
						profile.equipmentRate = eq.ChargeRate5;
						break;
					case 6:
						profile.equipmentRate = eq.ChargeRate6;
						break;
					case 7:
						profile.equipmentRate = eq.ChargeRate7;
						break;
					case 8:
						profile.equipmentRate = eq.ChargeRate8;
						break;
					default:
						profile.equipmentRate = eq.ChargeRate1;
						break;
					}
				}

				// A MaterialID of zero or less skips both material lookups, leaving Material and
				// materialPrice unset.
				if (ts.MaterialID > 0) {
					StockItem si = StockItems.FindByID(ts.MaterialID);

					NorlaVio.Presentation.PE.MaterialsProfile mp = MaterialsProfile.FindByID(ts.MaterialID);
					if (mp != null) {
						profile.Material = mp;
					}

					if (si != null) {
						profile.materialPrice = si.SellPrice;
					}
				}

				// Activities are added to the list created at the start, so a sheet with no
				// activities still has an empty, non-null collection.
				List<TimeSheetActivity> tsas = TimeSheetActivitys.FindBy(TimeSheetActivityFields.TimeSheetID, nID);
				foreach (TimeSheetActivity tsa in tsas) {
					profile.TimeSheetActivities.Add(tsa);
				}
			}

			return profile;
		}

		public static List<NorlaVio.Presentation.PE.TimeSheetProfile> Find(int projID) {
			List<NorlaVio.Presentation.PE.TimeSheetProfile> list = new List<NorlaVio.Presentation.PE.TimeSheetProfile>();
			List<TimeSheet> tss = TimeSheets.FindBy(TimeSheetFields.ProjectID, projID);

			foreach (TimeSheet ts in tss) {
				NorlaVio.Presentation.PE.TimeSheetProfile profile = FindByID(ts.ID);
				list.Add(profile);
			}

			return list;
		}

		public static List<NorlaVio.Presentation.PE.TimeSheetProfile> Find(DateTime startDate, DateTime endDate) {
			List<NorlaVio.Presentation.PE.TimeSheetProfile> list = new List<NorlaVio.Presentation.PE.TimeSheetProfile>();
			// Both bounds are inclusive, so sheets whose FormDate equals startDate or endDate are
			// included.
			List<TimeSheet> tss = TimeSheets.FindBy(TimeSheetFields.FormDate, ">=", startDate, 
				TimeSheetFields.FormDate, "<=", endDate);

			foreach (TimeSheet ts in tss) {
				NorlaVio.Presentation.PE.TimeSheetProfile profile = FindByID(ts.ID);
				list.Add(profile);
			}

			return list;
		}
	}

}

/*
 * Builds lighter time sheet profiles that hold the sheet, its employee, a labour rate and the
 * activity profiles. FindByID assembles one profile; the Find overloads select sheets by project
 * or by an inclusive form-date range and build each one through FindByID.
 */
namespace NorlaVio.Presentation.PL {

	using System;
	using System.Collections.Generic;
	using NorlaVio.BusinessEntities;
	using NorlaVio.BusinessEntities.Constants;
	using NorlaVio.BusinessLogicLayer;
	using NorlaVio.Presentation.PE;

	public class TimeSheetSimpleProfile {

		/// <summary>
		/// Returns a profile with an empty activity list, rather than null, when the ID matches no
		/// time sheet.
		/// </summary>
		public static NorlaVio.Presentation.PE.TimeSheetSimpleProfile FindByID(int nID) {
			NorlaVio.Presentation.PE.TimeSheetSimpleProfile profile = new NorlaVio.Presentation.PE.TimeSheetSimpleProfile();
			profile.TimeSheetActivities = new List<NorlaVio.Presentation.PE.TimeSheetActivityProfile>();

			TimeSheet ts = TimeSheets.FindByID(nID);
			if (ts != null) {
				profile.TimeSheet = ts;
				Employee emp = Employees.FindByID(ts.EmployeeID);
				profile.Employee = emp;
				// No project rate index is consulted here, so the labour rate is always the
				// employee's ChargeRate1.
				profile.labourRate = emp.ChargeRate1;

				// Activities arrive as TimeSheetActivityProfile objects rather than raw entities,
				// matching the list type created above.
				List<NorlaVio.Presentation.PE.TimeSheetActivityProfile> tsas = TimeSheetActivityProfile.FindBy(TimeSheetActivityFields.TimeSheetID, nID);
				foreach (NorlaVio.Presentation.PE.TimeSheetActivityProfile tsa in tsas) {
					profile.TimeSheetActivities.Add(tsa);
				}
			}

			return profile;
		}

		public static List<NorlaVio.Presentation.PE.TimeSheetSimpleProfile> Find(int projID) {
			List<NorlaVio.Presentation.PE.TimeSheetSimpleProfile> list = new List<NorlaVio.Presentation.PE.TimeSheetSimpleProfile>();
			List<TimeSheet> tss = TimeSheets.FindBy(TimeSheetFields.ProjectID, projID);

			foreach (TimeSheet ts in tss) {
				// Each sheet is fetched again by ID inside FindByID, so a project with n sheets
				// costs n further time sheet lookups plus their employee and activity queries.
				NorlaVio.Presentation.PE.TimeSheetSimpleProfile profile = FindByID(ts.ID);
				list.Add(profile);
			}

			return list;
		}

		public static List<NorlaVio.Presentation.PE.TimeSheetSimpleProfile> Find(DateTime startDate, DateTime endDate) {
			List<NorlaVio.Presentation.PE.TimeSheetSimpleProfile> list = new List<NorlaVio.Presentation.PE.TimeSheetSimpleProfile>();
			List<TimeSheet> tss = TimeSheets.FindBy(TimeSheetFields.FormDate, ">=", startDate, 
				TimeSheetFields.FormDate, "<=", endDate);

			foreach (TimeSheet ts in tss) {
				NorlaVio.Presentation.PE.TimeSheetSimpleProfile profile = FindByID(ts.ID);
				list.Add(profile);
			}

			return list;
		}
	}

}

/*
 * Wraps the data layer's project formula storage in static calls. The find methods pass their
 * filter, operator and sort arguments straight through to the matching SelectBy overloads. Save
 * decides between update and insert by looking the ID up first. CopyFormulae builds on FindBy,
 * ProjectChargeRates and Save to duplicate one project's formulae onto another, pointing each copy
 * at the target project's charge rate of the same name.
 */
using System.Collections.Generic;
using NorlaVio.DataAccessLayer;
using NorlaVio.BusinessEntities;
using NorlaVio.BusinessEntities.Constants;

namespace NorlaVio.BusinessLogicLayer
{
    public class ProjectFormulaes
    {

        public static List<ProjectFormulae> Find()
        {
            return DataAccessLayer.ProjectFormulaes.SelectAll();
        }

        public static ProjectFormulae FindByID(int ID)
        {
            return DataAccessLayer.ProjectFormulaes.SelectById(ID);
        }

        public static List<ProjectFormulae> FindBy(ProjectFormulaeFields fieldName, object value)
        {
            return DataAccessLayer.ProjectFormulaes.SelectBy(fieldName, value);
        }

        public static List<ProjectFormulae> FindBy(ProjectFormulaeFields fieldName, string operatorType, object value)
        {
            return DataAccessLayer.ProjectFormulaes.SelectBy(fieldName, operatorType, value);

        }

        public static List<ProjectFormulae> FindBy(ProjectFormulaeFields fieldName, object value, ProjectFormulaeFields sortField)
        {
            return DataAccessLayer.ProjectFormulaes.SelectBy(fieldName, value, sortField);
        }

        public static List<ProjectFormulae> FindBy(ProjectFormulaeFields fieldName, string operatorType, object value, ProjectFormulaeFields sortField)
        {
            return DataAccessLayer.ProjectFormulaes.SelectBy(fieldName, operatorType, value, sortField);
        }

        //two params
        public static List<ProjectFormulae> FindBy(ProjectFormulaeFields fieldName, string operatorType, object value, ProjectFormulaeFields fieldName2, string operatorType2, object value2, ProjectFormulaeFields sortField)
        {
            return DataAccessLayer.ProjectFormulaes.SelectBy(fieldName, operatorType, value, fieldName2, operatorType2, value2, sortField);
        }


        /// <summary>
        /// Whether to update or insert depends only on whether SelectById finds a row with this ID.
        /// The object goes to Insert by ref, so the data layer can hand a changed object back to
        /// the caller.
        /// </summary>
        public static bool Save(ref ProjectFormulae projectformulae)
        {
            bool result;
            if (DataAccessLayer.ProjectFormulaes.SelectById(projectformulae.ID) != null)
            {
                result = DataAccessLayer.ProjectFormulaes.Update(projectformulae);
            }
            else
            {
                result = DataAccessLayer.ProjectFormulaes.Insert(ref projectformulae);
            }
            return result;

        }

        public static bool Delete(ProjectFormulae projectformulae)
        {
            return DataAccessLayer.ProjectFormulaes.Delete(projectformulae);
        }

        /// <summary>
        /// Returns true whenever the source project had at least one formula, whatever each Save
        /// returned. Example: copying project 5 with three formulae to project 9 makes three saves
        /// and returns true, while a source with none returns false with no saves.
        /// </summary>
        public static bool CopyFormulae(int CopyFrom, int CopyTo)
        {
            List<ProjectFormulae> formulae = FindBy(ProjectFormulaeFields.ProjectID, CopyFrom);
            foreach (ProjectFormulae formula in formulae)
            {
                ProjectFormulae nt = formula;
                // With ID 0, Save takes the insert path unless a row with ID 0 exists, so the
                // source formula's row is not updated in place.
                nt.ID = 0;
                nt.ProjectID = CopyTo;

                // ActivityID is looked up as a ProjectChargeRate ID, and that rate's RateName is
                // then matched among the target project's rates; the first match is used.
                ProjectChargeRate rateorig = ProjectChargeRates.FindByID(formula.ActivityID);
                List<ProjectChargeRate> ratenew = rateorig == null ? new List<ProjectChargeRate>() : ProjectChargeRates.FindBy(ProjectChargeRateFields.ProjectID, "=", CopyTo, ProjectChargeRateFields.RateName, "=", rateorig.RateName);
                // With no such rate, or no rate of that name on the target project, the formula
                // keeps the source project's ActivityID.
                if (ratenew.Count > 0)
                {
                    nt.ActivityID = ratenew[0].ID;
                }

                ProjectFormulaes.Save(ref nt);
            }

            if (formulae.Count > 0)
                return true;
            else
                return false;


        }
    }
}

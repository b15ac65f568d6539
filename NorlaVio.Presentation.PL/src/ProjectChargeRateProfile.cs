/*
 * Wraps a single project charge rate record, looked up by ID, in a presentation profile.
 */
using NorlaVio.Presentation.PE;
using NorlaVio.BusinessLogicLayer;
using NorlaVio.BusinessEntities;
namespace NorlaVio.Presentation.PL
{
    /// <summary>
    /// Declared with no access modifier, so it is internal to its assembly, unlike the other public
    /// profile builders.
    /// </summary>
    class ProjectChargeRateProfile
    {
        public static PE.ProjectChargeRateProfile FindByID(int nID)
        {
            PE.ProjectChargeRateProfile peProject = new PE.ProjectChargeRateProfile();

            BusinessEntities.ProjectChargeRate Rate = BusinessLogicLayer.ProjectChargeRates.FindByID(nID);
            // The rate is stored as returned, with no null check, so an unknown ID still produces
            // a profile object.
            peProject.ProjectChargeRate = Rate;

            return peProject;
        }
    }
}

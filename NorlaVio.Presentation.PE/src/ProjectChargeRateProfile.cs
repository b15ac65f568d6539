/*
 * Wraps a single project charge rate; ProjectCharging keeps a list of these.
 */
using NorlaVio.BusinessEntities;

namespace NorlaVio.Presentation.PE
{
    public class ProjectChargeRateProfile
    {
        public ProjectChargeRate ProjectChargeRate
        {
            get;
            set;
        }
    }
}

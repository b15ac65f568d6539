/*
 * Declares a public class in this namespace that has no members.
 */
using NorlaVio.BusinessEntities;
using NorlaVio.BusinessLogicLayer;
using NorlaVio.Presentation.PE;

namespace NorlaVio.Presentation.PL
{
    public class ProjectEquipProfiles
    {
    }
}

/*
 * Three members with implicit values 0, 1 and 2 by position.
 */
namespace NorlaVio.BusinessEntities.Constants
{
    public enum SafetyControlHierarchyFields
    {
        ID,
        ControlCode,
        Description
    }
}

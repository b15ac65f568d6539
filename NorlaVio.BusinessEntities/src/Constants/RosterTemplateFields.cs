/*
 * Three members, implicitly 0, 1 and 2; Duration is 2.
 */
namespace NorlaVio.BusinessEntities.Constants
{
    public enum RosterTemplateFields
    {
        ID,
        RosterName,
        Duration
    }
}

/*
 * Four members numbered 0 to 3; DayNum is 2 by position alone.
 */
namespace NorlaVio.BusinessEntities.Constants
{
    public enum RosterDayFields
    {
        ID,
        RosterTemplateID,
        DayNum,
        ShiftID
    }
}

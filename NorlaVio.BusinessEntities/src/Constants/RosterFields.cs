/*
 * Seventeen members numbered 0 to 16 in declaration order; StartTime is 6, EndTime 7, and
 * ReminderInfo last at 16.
 */
namespace NorlaVio.BusinessEntities.Constants
{
    public enum RosterFields
    {
        ID,
        RosterName,
        RosterDate,
        EmployeeID,
        ShiftID,
        CrewID,
        StartTime,
        EndTime,
        Label,
        Subject,
        Description,
        Status,
        Location,
        AllDay,
        EventType,
        RecurrenceInfo,
        ReminderInfo
    }
}

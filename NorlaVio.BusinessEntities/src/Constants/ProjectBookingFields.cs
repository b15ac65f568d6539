/*
 * Project booking fields, implicitly numbered, where ScheduleID rather than ID is 0 and Employee
 * is 15.
 */
using BrideRa.BusinessTier.BusinessEntities.Constants;

namespace NorlaVio.BusinessEntities.Constants
{
	public enum ProjectBookingFields
	{
		ScheduleID,
		ResourceID,
		CustomerID,
		JobID,
		Label,
		StartTime,
		EndTime,
		Subject,
		Description,
		Status,
		Location,
		AllDay,
		EventType,
		RecurrenceInfo,
		ReminderInfo,
        Employee
	}
}

/*
 * Field names of the Booking entity; it has no ID member, so value 0 is ScheduleID and the last
 * member, Employee, is 15.
 */
using BrideRa.BusinessTier.BusinessEntities;
namespace NorlaVio.BusinessEntities.Constants
{
	///<summary>
	///Booking Entity
	/// </summary>
    public enum BookingFields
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

/*
 * Phone call fields with implicit values from ID as 0 to CustomerID as 13.
 */
using BrideRa.BusinessTier.BusinessEntities.Constants;

namespace NorlaVio.BusinessEntities.Constants
{
	public enum PhoneCallsFields
	{
    ID,
    CallDate,
    CallIn,
    CallParty,
    PhoneNumber,
    TakenBy,
    ReferredTo,
    Duration,
    CallPriority,
    CallStatus,
    CallNotes,
    JobID,
    ProjectID,
    CustomerID
	}
}

/*
 * Enumerates job record fields as implicit int values in declaration order, from ID as 0 to
 * UseSWMS as 51.
 */
using BrideRa.BusinessTier.BusinessEntities.Constants;

namespace NorlaVio.BusinessEntities.Constants
{
	public enum JobFields
	{
        ID,
        JobNum,
        ParentJob,
        QuoteNum,
        CustomerID,
        CustJobNum,
        CustContactID,
        ClientID,
        ClientJobNum,
        ClientContactID,
        SerialNum,
        Descrip,
        JobType,
        JobCategory,
        JobStatus,
        Response,
        FailureMode,
        Cause,
        Location,
        Department,
        SiteAddress,
        SiteContact,
        /// <summary>
        /// JobIn is 22, and the members after it through JobCompleted run consecutively up to 32.
        /// </summary>
        JobIn,
        EquipmentIn,
        Quoted,
        CustApproved,
        DueDate,
        Repaired,
        CustNotified,
        ClientNotified,
        PickedUp,
        InvoiceRaised,
        JobCompleted,
        TakenBy,
        RequestedBy,
        AllocatedTo,
        Tech2,
        Supervisor,
        Charge,
        SLAJob,
        SchedMaintJob,
        FTF,
        JobBookmark,
        CustomerSatisfaction,
        JobNotes,
        JobComments,
        SafetyNotes,
        UpdateUser,
        Updated,
        /// <summary>
        /// Longtitude is 49 and Latitude is 50, so they hold adjacent values.
        /// </summary>
        Longtitude,
        Latitude,
        UseSWMS
	}
}

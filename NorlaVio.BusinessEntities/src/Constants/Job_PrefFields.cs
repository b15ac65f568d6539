/*
 * Job preference fields with implicit values in declaration order, from ID as 0 to UseSWMS as 37.
 */
using BrideRa.BusinessTier.BusinessEntities.Constants;

namespace NorlaVio.BusinessEntities.Constants
{
	public enum Job_PrefFields
	{
		ID,
		TradingAs,
		LastJobNum,
        LastJobDate,
		JobPrefix,
		AutoJobNum,
		JobIsTask,
		RoundHours,
		DefaultRate,
		BillingInterval,
		AutoEscalate,
		EscalateRate,
		TATTarget,
		FTFTarget,
		RRUWTarget,
		AutoEmail,
		EveryChange,
		ClientNotif,
		CustNotif,
		SuperNotif,
		TechNotif,
		OrderLimit,
		DefaultOrderNote,
		GoodsTime,
		JobConditions,
		JobForm,
		TaskUpdatesJob,
		UpdateUser,
		Updated,
        /// <summary>
        /// UnifyInspectionJobs is 29, directly after Updated at 28, so the members from here on
        /// come after UpdateUser and Updated in value.
        /// </summary>
        UnifyInspectionJobs,
        ShowThresholdOnly,
        ShowAllPartsOrdering,
        NewJobStatus,
        EnforcePartsPOs,
        CheckPartStocks,
        DefaultTab,
        FillAddressPriority,
        UseSWMS
	}
}

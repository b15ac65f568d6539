/*
 * Names the fields of the equipment preference record by position, so ID is 0 and Updated is 23.
 */
using BrideRa.BusinessTier.BusinessEntities.Constants;

namespace NorlaVio.BusinessEntities.Constants
{
	/// <summary>
	/// Preference record with implicit values from 0 in declared order.
	/// </summary>
	public enum Equipment_PrefFields
	{
		ID,
        TradingAs,
        LastPlantID,
        PlantPrefix,
        LastEquipContactDate,
        DaysNoContact,
        DaysNoPreStart,
        NewItemDays,
        AutomaticUpdates,
        RoundHours,
        LocationSpecific,
        SingleCustomer,
        EnforceCertification,
        EnforceServices,
        UseNotificationService,
        CTFromEq,
        AssignUserClient,
        UseMetrics,
        ServiceBase,
        CRUDForm,
        DefaultServiceInterval,
        DefaultTab,
        /// <summary>
        /// Inserting a member above UpdateUser (22) or Updated (23) renumbers both.
        /// </summary>
        UpdateUser,
        Updated
	}
}

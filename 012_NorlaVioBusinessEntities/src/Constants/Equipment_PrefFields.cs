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
        AutomaticUpdates,
        RoundHours,
        LocationSpecific,
        SingleCustomer,
        EnforceCertification,
        EnforceServices,
        UseMetrics,
        ServiceBase,
        CRUDForm,
        DefaultServiceInterval,
        DefaultTab,
        UpdateUser,
        Updated
	}
}

/*
 * Equipment service fields with implicit values from ID as 0 to ActualCost as 12.
 */
using BrideRa.BusinessTier.BusinessEntities.Constants;

namespace NorlaVio.BusinessEntities.Constants
{
	public enum EquipmentServiceFields
	{
		ID,
        ParentID,
        EquipID,
        ServiceType,
        ServiceName,
        ServiceHours,
        ServiceKilometres,
        ServiceDetails,
        PartsRequired,
        JobID,
        PurchaseOrderID,
        /// <summary>
        /// ExpectedCost is 11, directly before ActualCost.
        /// </summary>
        ExpectedCost,
        ActualCost
	}
}

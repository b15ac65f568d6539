/*
 * Charge rate fields, implicitly numbered 0 to 2, from ID to ChargingRate.
 */
using BrideRa.BusinessTier.BusinessEntities.Constants;

namespace NorlaVio.BusinessEntities.Constants
{
	public enum EquipmentChargeRateFields
    {
        ID,
        ChargeName,
        ChargingRate
	}
}

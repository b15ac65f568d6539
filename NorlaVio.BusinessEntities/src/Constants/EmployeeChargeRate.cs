/*
 * Field names of the EmployeeChargeRate entity, without the Fields suffix the other enums carry:
 * ID 0, ChargeName 1, ChargingRate 2.
 */
using BrideRa.BusinessTier.BusinessEntities;
namespace NorlaVio.BusinessEntities.Constants
{
	///<summary>
	///EmployeeChargeRate Entity
	/// </summary>
    public enum EmployeeChargeRate
	{
		ID,
		ChargeName,
		ChargingRate
	}
}

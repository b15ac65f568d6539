/*
 * Field names of the Courier entity, implicitly numbered from ID 0 through Updated 6.
 */
using BrideRa.BusinessTier.BusinessEntities;
namespace NorlaVio.BusinessEntities.Constants
{
	///<summary>
	///Courier Entity
	/// </summary>
    public enum CourierFields
	{
		ID,
		CourierName,
		FreightType,
		Phone,
		Fax,
		Email,
		Updated
	}
}

/*
 * Field names of the ChargeType entity: ID 0, Name 1, ChargeDescrip 2, Chargeable 3.
 */
using BrideRa.BusinessTier.BusinessEntities;
namespace NorlaVio.BusinessEntities.Constants
{
	///<summary>
	///ChargeType Entity
	/// </summary>
    public enum ChargeTypeFields
	{
		ID,
		Name,
		ChargeDescrip,
		Chargeable
	}
}

using BrideRa.BusinessTier.BusinessEntities;
namespace NorlaVio.BusinessEntities.Constants
{
	///<summary>
	///Component Entity
	/// </summary>
    public enum ComponentFields
	{
		/// <summary>
		/// Ordinals 0, 1 and 2 in order.
		/// </summary>
		ID,
		EquipID,
		Descrip
	}
}

/*
 * Field names of the ApprovedPart entity: ID 0, StockItemID 1, EquipmentID 2.
 */
using BrideRa.BusinessTier.BusinessEntities;
namespace NorlaVio.BusinessEntities.Constants
{
	///<summary>
	///ApprovedPart Entity
	/// </summary>
    public enum ApprovedPartFields
	{
		ID,
		StockItemID,
		EquipmentID
	}
}

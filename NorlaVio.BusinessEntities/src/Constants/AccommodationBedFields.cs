/*
 * Field names of the AccommodationBed entity, with implicit values ID 0, SupplierID 1 and BedNum
 * 2.
 */
using BrideRa.BusinessTier.BusinessEntities;
namespace NorlaVio.BusinessEntities.Constants
{
	///<summary>
	///AccommodationBed Entity
	/// </summary>
    public enum AccommodationBedFields
	{
		ID,
		SupplierID,
		BedNum
	}
}

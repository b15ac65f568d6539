using BrideRa.BusinessTier.BusinessEntities;
namespace NorlaVio.BusinessEntities.Constants
{
	///<summary>
	///Barcode Entity
	/// </summary>
    public enum BarcodeFields
	{
		/// <summary>
		/// ID 0, ProductID 1, BarCode 2.
		/// </summary>
		ID,
		ProductID,
		BarCode
	}
}

using BrideRa.BusinessTier.BusinessEntities;
namespace NorlaVio.BusinessEntities.Constants
{
	///<summary>
	///Area Entity
	/// </summary>
    public enum AreaFields
	{
		/// <summary>
		/// Moving a member changes its numeric value.
		/// </summary>
		ID,
		AreaDesc,
		PrintReceipt,
		SendTo
	}
}

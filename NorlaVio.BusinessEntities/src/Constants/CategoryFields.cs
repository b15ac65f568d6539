using BrideRa.BusinessTier.BusinessEntities;
namespace NorlaVio.BusinessEntities.Constants
{
	///<summary>
	///Category Entity
	/// </summary>
    public enum CategoryFields
	{
		/// <summary>
		/// ID is 0 and Description is 1.
		/// </summary>
		ID,
		Description
	}
}

using BrideRa.BusinessTier.BusinessEntities;
namespace NorlaVio.BusinessEntities.Constants
{
	///<summary>
	///DocGroup Entity
	/// </summary>
    public enum DocGroupFields
	{
		/// <summary>
		/// ID 0, Description 1.
		/// </summary>
		ID,
		Description
	}
}

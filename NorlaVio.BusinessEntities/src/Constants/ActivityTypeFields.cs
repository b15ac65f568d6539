using BrideRa.BusinessTier.BusinessEntities;
namespace NorlaVio.BusinessEntities.Constants
{
	///<summary>
	///ActivityType Entity
	/// </summary>
    public enum ActivityTypeFields
	{
		/// <summary>
		/// ID is 0 and Description is 1.
		/// </summary>
		ID,
		Description
	}
}

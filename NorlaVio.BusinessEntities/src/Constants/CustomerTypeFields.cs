using BrideRa.BusinessTier.BusinessEntities;
namespace NorlaVio.BusinessEntities.Constants
{
	///<summary>
	///CustomerType Entity
	/// </summary>
    public enum CustomerTypeFields
	{
		/// <summary>
		/// ID 0, Description 1.
		/// </summary>
		ID,
		Description
	}
}

using BrideRa.BusinessTier.BusinessEntities;
namespace NorlaVio.BusinessEntities.Constants
{
	///<summary>
	///Allowance Entity
	/// </summary>
    public enum AllowanceFields
	{
		/// <summary>
		/// ID is 0 and Description is 1, by declaration order.
		/// </summary>
		ID,
		Description
	}
}

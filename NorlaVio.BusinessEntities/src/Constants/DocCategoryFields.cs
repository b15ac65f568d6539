using BrideRa.BusinessTier.BusinessEntities;
namespace NorlaVio.BusinessEntities.Constants
{
	///<summary>
	///DocCategory Entity
	/// </summary>
    public enum DocCategoryFields
	{
		/// <summary>
		/// DocType is ordinal 2.
		/// </summary>
		ID,
		Description,
		DocType
	}
}

/*
 * Field names of the CustomerCategory entity, with positional values ID 0, Description 1 and
 * CustomerType 2.
 */
using BrideRa.BusinessTier.BusinessEntities;
namespace NorlaVio.BusinessEntities.Constants
{
	///<summary>
	///CustomerCategory Entity
	/// </summary>
    public enum CustomerCategoryFields
	{
		ID,
		Description,
		CustomerType
	}
}

/*
 * Product category fields with implicit values from ID as 0 to CategoryPic as 7.
 */
using BrideRa.BusinessTier.BusinessEntities.Constants;

namespace NorlaVio.BusinessEntities.Constants
{
	public enum ProductCategoryFields
	{
        ID,
        ParentID,
        WebID,
        Description,
        Name,
        Display,
        DisplayWeb,
        CategoryPic
	}
}

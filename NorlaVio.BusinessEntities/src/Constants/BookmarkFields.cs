/*
 * Field names of the Bookmark entity, implicitly valued in order from ID 0 to BookmarkDate 4.
 */
using BrideRa.BusinessTier.BusinessEntities;
namespace NorlaVio.BusinessEntities.Constants
{
	///<summary>
	///Bookmark Entity
	/// </summary>
    public enum BookmarkFields
	{
		ID,
		JobID,
		EqupID,
		CustomerID,
		BookmarkDate
	}
}

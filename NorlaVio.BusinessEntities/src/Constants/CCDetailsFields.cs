/*
 * Field names of the CCDetails entity; each takes its position in the list as its value, from ID 0
 * to CCRefNum 6.
 */
using BrideRa.BusinessTier.BusinessEntities;
namespace NorlaVio.BusinessEntities.Constants
{
	///<summary>
	///CCDetails Entity
	/// </summary>
    public enum CCDetailsFields
	{
		ID,
		CustomerID,
		CCType,
		CCName,
		CCNumber,
		CCExpiry,
		CCRefNum
	}
}

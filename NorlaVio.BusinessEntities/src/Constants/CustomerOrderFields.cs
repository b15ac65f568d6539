/*
 * Field names of the CustomerOrder entity, each valued by its position, from ID 0 to Comments 7.
 */
using BrideRa.BusinessTier.BusinessEntities;
namespace NorlaVio.BusinessEntities.Constants
{
	///<summary>
	///CustomerOrder Entity
	/// </summary>
    public enum CustomerOrderFields
	{
		ID,
		OrderNum,
		OrderDate,
		Amount,
		CustomerID,
		ProjectID,
		JobID,
		Comments
	}
}

/*
 * Field names of the BlastExplosive entity, numbered in order: ID 0, ParentID 1, ExplosiveType 2,
 * QtyKgs 3.
 */
using BrideRa.BusinessTier.BusinessEntities;
namespace NorlaVio.BusinessEntities.Constants
{
	///<summary>
	///BlastExplosive Entity
	/// </summary>
    public enum BlastExplosiveFields
	{
		ID,
		ParentID,
		ExplosiveType,
		QtyKgs
	}
}

/*
 * Two job source fields: ID is 0 and Description is 1.
 */
using BrideRa.BusinessTier.BusinessEntities.Constants;

namespace NorlaVio.BusinessEntities.Constants
{
	public enum JobSourceFields
	{
        ID,
        Description
	}
}

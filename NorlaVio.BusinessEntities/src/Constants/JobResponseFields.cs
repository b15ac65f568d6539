/*
 * Job response fields, implicitly numbered 0 to 3, from ID to ResponseTag.
 */
using BrideRa.BusinessTier.BusinessEntities.Constants;

namespace NorlaVio.BusinessEntities.Constants
{
	public enum JobResponseFields
	{
        ID,
        ResponseName,
        ResponseDuration,
        ResponseTag
	}
}

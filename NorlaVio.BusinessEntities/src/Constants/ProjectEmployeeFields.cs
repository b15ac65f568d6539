/*
 * Project employee fields, implicitly numbered 0 to 2, from ID to EmpID.
 */
using BrideRa.BusinessTier.BusinessEntities.Constants;

namespace NorlaVio.BusinessEntities.Constants
{
	public enum ProjectEmployeeFields
	{
		ID,
		ProjectID,
		EmpID
	}
}

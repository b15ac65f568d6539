/*
 * Field names of the EmployeeAllowance entity, valued ID 0, EmpID 1, AllowanceID 2, AllowanceValue
 * 3.
 */
using BrideRa.BusinessTier.BusinessEntities;
namespace NorlaVio.BusinessEntities.Constants
{
	///<summary>
	///EmployeeAllowance Entity
	/// </summary>
    public enum EmployeeAllowanceFields
	{
		ID,
		EmpID,
		AllowanceID,
		AllowanceValue
	}
}

/*
 * Key register fields with implicit values from ID as 0 to ReturnDate as 8.
 */
using BrideRa.BusinessTier.BusinessEntities.Constants;

namespace NorlaVio.BusinessEntities.Constants
{
	public enum KeyRegisterFields
	{
        ID,
        KeyNum,
        Area,
        LockNum,
        Building,
        Brand,
        IssuedTo,
        IssueDate,
        ReturnDate
	}
}

/*
 * Field names of the Contact entity, numbered 0 to 27 by position; both CustomerID (1) and
 * SupplierID (2) are present, and Updated is last.
 */
using BrideRa.BusinessTier.BusinessEntities;
namespace NorlaVio.BusinessEntities.Constants
{
	///<summary>
	///Contact Entity
	/// </summary>
    public enum ContactFields
	{
		ID,
		CustomerID,
		SupplierID,
		Position,
		Department,
		ContactType,
		AKA,
		Surname,
		FirstNames,
		Addr1,
		Addr2,
		Addr3,
		Suburb,
		State,
		PostCode,
		Country,
		WorkPhone,
		HomePhone,
		Mobile,
		Fax,
		Email,
		Skype,
		Twitter,
		Facebook,
		LinkedIn,
		International,
		UpdateUser,
		Updated
	}
}

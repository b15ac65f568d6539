/*
 * Enumerates employee record fields as implicit int values, so ID is 0 and each later member is
 * one more than the one before it.
 */
using BrideRa.BusinessTier.BusinessEntities.Constants;

namespace NorlaVio.BusinessEntities.Constants
{
	public enum EmployeeFields
	{
		ID,
		OldEIN,
		EmpCode,
		Surname,
		FirstNames,
		AKA,
		Sex,
		DoB,
		StartDate,
		EndDate,
		Active,
		Password,
		SecurityLevel,
		CostRate,
		Crew,
		Department,
		Supervisor,
		Email,
		Mobile,
		Home,
		Skype,
		Twitter,
		Facebook,
		LinkedIn,
		Address,
		Suburb,
		PostCode,
		TerminationReason,
		PostalAddress,
		PostalSuburb,
		PostalPostCode,
		NextOfKin,
		KinRelationship,
		KinHome,
		KinMobile,
		KinWork,
		KinAddress,
		Doctor,
		Dentist,
		HealthInsurance,
		Allergies,
		Medications,
		ChargeRate1,
		ChargeRate2,
		ChargeRate3,
		ChargeRate4,
		ChargeRate5,
		ChargeRate6,
		ChargeRate7,
		ChargeRate8,
		Permissions,
		/// <summary>
		/// Photo is 51, and inserting any member above it would shift that value.
		/// </summary>
		Photo
	}
}

/*
 * Field names of the Account_Prefs entity, numbered from 0 in declaration order, so
 * EnforceCreditHold is 8.
 */
using BrideRa.BusinessTier.BusinessEntities;
namespace NorlaVio.BusinessEntities.Constants
{
	///<summary>
	///Account_Prefs Entity
	/// </summary>
    public enum Account_PrefsFields
	{
		ID,
		Active,
		UseArrow,
		UseMYOB,
		UseQuicken,
		UseXero,
		FlagExportedAsPaid,
		Licenses,
		EnforceCreditHold
	}
}

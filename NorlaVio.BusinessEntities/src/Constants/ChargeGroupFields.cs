using BrideRa.BusinessTier.BusinessEntities;
namespace NorlaVio.BusinessEntities.Constants
{
	///<summary>
	///ChargeGroup Entity
	/// </summary>
    public enum ChargeGroupFields
	{
		/// <summary>
		/// GroupRate is ordinal 2.
		/// </summary>
		ID,
		Groupname,
		GroupRate
	}
}

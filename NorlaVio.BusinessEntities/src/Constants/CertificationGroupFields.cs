using BrideRa.BusinessTier.BusinessEntities;
namespace NorlaVio.BusinessEntities.Constants
{
	///<summary>
	///CertificationGroup Entity
	/// </summary>
    public enum CertificationGroupFields
	{
		/// <summary>
		/// ID 0, Description 1.
		/// </summary>
		ID,
		Description
	}
}

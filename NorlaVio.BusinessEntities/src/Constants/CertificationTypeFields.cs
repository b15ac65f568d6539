using BrideRa.BusinessTier.BusinessEntities;
namespace NorlaVio.BusinessEntities.Constants
{
	///<summary>
	///CertificationType Entity
	/// </summary>
    public enum CertificationTypeFields
	{
		/// <summary>
		/// ID 0, Description 1.
		/// </summary>
		ID,
		Description
	}
}

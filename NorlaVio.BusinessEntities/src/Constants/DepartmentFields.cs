using BrideRa.BusinessTier.BusinessEntities;
namespace NorlaVio.BusinessEntities.Constants
{
	///<summary>
	///Department Entity
	/// </summary>
    public enum DepartmentFields
	{
		/// <summary>
		/// ID 0, Name 1, Email 2.
		/// </summary>
		ID,
		Name,
		Email
	}
}

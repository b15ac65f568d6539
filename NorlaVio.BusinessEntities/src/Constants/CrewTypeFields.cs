using BrideRa.BusinessTier.BusinessEntities;
namespace NorlaVio.BusinessEntities.Constants
{
	///<summary>
	///CrewType Entity
	/// </summary>
    public enum CrewTypeFields
	{
		/// <summary>
		/// ID 0, Description 1.
		/// </summary>
		ID,
		Description
	}
}

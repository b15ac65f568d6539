using BrideRa.BusinessTier.BusinessEntities;
namespace NorlaVio.BusinessEntities.Constants
{
	///<summary>
	///Crew Entity
	/// </summary>
    public enum CrewFields
	{
		/// <summary>
		/// CrewType is ordinal 3.
		/// </summary>
		ID,
		Name,
		Supervisor,
		CrewType
	}
}

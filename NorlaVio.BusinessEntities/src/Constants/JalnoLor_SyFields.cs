/*
 * Field names of the JalnoLor_Sy entity, valued 0 to 10; StockLookup1 to StockLookup4 hold values
 * 7 through 10.
 */
using BrideRa.BusinessTier.BusinessEntities;
namespace NorlaVio.BusinessEntities.Constants
{
	///<summary>
	///JalnoLor_Sy Entity
	/// </summary>
    public enum JalnoLor_SyFields
	{
		ID,
		AIFormPath,
		AIDataPath,
		AIFormName,
		DefaultFieldEmail,
		DefaultHQEmail,
		IncludeJobHistory,
		StockLookup1,
		StockLookup2,
		StockLookup3,
		StockLookup4
	}
}

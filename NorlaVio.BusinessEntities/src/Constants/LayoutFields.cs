/*
 * Layout fields with implicit values from ID as 0 to Refresh as 11.
 */
using BrideRa.BusinessTier.BusinessEntities.Constants;

namespace NorlaVio.BusinessEntities.Constants
{
	public enum LayoutFields
	{
		ID,
		FileName,
		LayoutName,
		XMLFile,
		EmpID,
		LayoutType,
		FormWidth,
		FormHeight,
		FormX,
		FormY,
		AllRecords,
		Refresh
	}
}

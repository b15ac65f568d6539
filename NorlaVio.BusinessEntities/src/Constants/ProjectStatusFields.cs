/*
 * Project status fields with implicit values from ID as 0 to FontStyle as 9.
 */
using BrideRa.BusinessTier.BusinessEntities.Constants;

namespace NorlaVio.BusinessEntities.Constants
{
	public enum ProjectStatusFields
	{
		ID,
		StatusCode,
		Description,
		IsActive,
		OpenProjectsList,
		BackColor1,
		BackColor2,
		ForeColor,
		Font,
		FontStyle
	}
}

/*
 * Equipment status fields, implicitly numbered from ID as 0 to FontStyle as 7.
 */
using BrideRa.BusinessTier.BusinessEntities.Constants;

namespace NorlaVio.BusinessEntities.Constants
{
	public enum EquipStatuFields
	{
		ID,
		StatusCode,
		StatusDescription,
		BackColor1,
		BackColor2,
		ForeColor,
		Font,
		FontStyle
	}
}

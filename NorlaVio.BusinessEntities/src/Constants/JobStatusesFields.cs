/*
 * Job status fields with implicit values from ID as 0 to FontStyle as 11.
 */
using BrideRa.BusinessTier.BusinessEntities.Constants;

namespace NorlaVio.BusinessEntities.Constants
{
	public enum JobStatusesFields
	{
		ID,
		StatusCode,
		JobStatus,
		IsActive,
		OpenJobsList,
		EscalateTo,
		EscalateTime,
		BackColor1,
		BackColor2,
		ForeColor,
		Font,
		FontStyle
	}
}

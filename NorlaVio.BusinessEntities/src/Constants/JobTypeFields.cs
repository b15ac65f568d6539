/*
 * Job type fields with implicit values in declaration order, from ID as 0 to SWMSRequired as 12.
 */
using System;

using BrideRa.BusinessTier.BusinessEntities.Constants;

namespace NorlaVio.BusinessEntities.Constants
{
	public enum JobTypeFields
	{
        ID,
        TypeCode,
        Description,
        IsActive,
        Timed,
        Rate,
        GLAccount,
        AIForm1,
        AIForm2,
        AverageDuration,
        FillAIFormWithInspectionIssues,
        AutoRaiseNewJob,
        SWMSRequired
	}
}

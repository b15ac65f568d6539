/*
 * Project type fields, implicitly numbered from ID as 0 to AIForm2 as 8.
 */
using System;

using BrideRa.BusinessTier.BusinessEntities.Constants;

namespace NorlaVio.BusinessEntities.Constants
{
	public enum ProjectTypeFields
	{
		ID,
		TypeCode,
		Description,
		IsActive,
		Timed,
		Rate,
		GLAccount,
		AIForm1,
		AIForm2
	}
}

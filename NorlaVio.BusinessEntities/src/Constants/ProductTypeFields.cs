/*
 * Product type fields, implicitly numbered from ID as 0 to DailyNewspaper as 4.
 */
using System;

using BrideRa.BusinessTier.BusinessEntities.Constants;

namespace NorlaVio.BusinessEntities.Constants
{
	public enum ProductTypeFields
	{
        ID,
        CoalType,
        TypeCode,
        PrintOrder,
        DailyNewspaper
	}
}

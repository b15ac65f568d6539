/*
 * Eleven members with implicit values 0 to 10 in declaration order; AIFieldIndex is 5 and Action
 * is last at 10.
 */
namespace NorlaVio.BusinessEntities.Constants
{
    public enum WAPFieldFields
    {
        ID,
        Active,
        AIFormName,
        TableName,
        AIFieldName,
        AIFieldIndex,
        AllowUpdate,
        WAPDataSection,
        WAPFieldName,
        WAPFieldType,
        Action
    }
}

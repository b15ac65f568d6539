/*
 * Six members with implicit values 0 to 5; GLAccount is 5.
 */
namespace NorlaVio.BusinessEntities.Constants
{
    public enum TaskTypeFields
    {
        ID,
        Description,
        IsActive,
        Timed,
        Rate,
        GLAccount
    }
}

/*
 * Three members with implicit values 0, 1 and 2 in order.
 */
namespace NorlaVio.BusinessEntities.Constants
{
    public enum RoleFields
    {
        ID,
        Description,
        Permissions
    }
}

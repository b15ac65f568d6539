/*
 * Three members with implicit values 0, 1 and 2; UOMDescrip is 2.
 */
namespace NorlaVio.BusinessEntities.Constants
{
    public enum UOMFields
    {
        ID,
        UOMCode,
        UOMDescrip
    }
}

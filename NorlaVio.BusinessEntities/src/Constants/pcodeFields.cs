/*
 * Four members with implicit values 0 to 3; State is 3.
 */
namespace NorlaVio.BusinessEntities.Constants
{
    public enum pcodeFields
    {
        ID,
        Pcode,
        Locality,
        State
    }
}

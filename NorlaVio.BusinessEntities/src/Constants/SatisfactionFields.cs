/*
 * Three members numbered 0 to 2; Points, the last, is 2.
 */
namespace NorlaVio.BusinessEntities.Constants
{
    public enum SatisfactionFields
    {
        ID,
        Description,
        Points
    }
}

/*
 * Twelve members numbered 0 to 11; BackColor1 through FontStyle are 7 to 11, not 5 to 9 as in
 * QuoteStatusFields.
 */
namespace NorlaVio.BusinessEntities.Constants
{
    public enum ShiftFields
    {
        ID,
        ShiftName,
        ShiftStart,
        ShiftEnd,
        Active,
        Display,
        OnRoster,
        BackColor1,
        BackColor2,
        ForeColor,
        Font,
        FontStyle
    }
}

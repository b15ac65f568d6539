/*
 * Members are numbered from 0 by position; BackColor1 and BackColor2 are 5 and 6, their digits
 * belonging only to the names.
 */
namespace NorlaVio.BusinessEntities.Constants
{
    public enum QuoteStatusFields
    {
        ID,
        StatusCode,
        Description,
        IsActive,
        OpenQuotesList,
        BackColor1,
        BackColor2,
        ForeColor,
        Font,
        FontStyle
    }
}

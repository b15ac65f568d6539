/*
 * Twelve members with implicit values from 0, in order; TimeArrived is 3, TimeDeparted 4, and
 * DelayReason last at 11.
 */
namespace NorlaVio.BusinessEntities.Constants
{
    public enum RailOperationFields
    {
        ID,
        RailDate,
        ConNote,
        TimeArrived,
        TimeDeparted,
        TotalWagons,
        TotalTonnes,
        ProductType,
        Slot,
        PortStockpile,
        MinDelay,
        DelayReason
    }
}

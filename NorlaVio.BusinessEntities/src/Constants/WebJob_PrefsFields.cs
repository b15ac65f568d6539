/*
 * Fourteen members take implicit values 0 to 13 in order; the three Enforce members are 4 to 6,
 * and SendEmails is last at 13.
 */
namespace NorlaVio.BusinessEntities.Constants
{
    public enum WebJob_PrefsFields
    {
        ID,
        DisplayQuote,
        DisplayOrderNum,
        DisplayAsset,
        EnforceJobQA,
        EnforceCustomerQA,
        EnforceAssetQA,
        DisplayParent,
        JobHistoryDepth,
        GetGPS,
        GetSignature,
        GetFuel,
        TimeAudit,
        SendEmails
    }
}

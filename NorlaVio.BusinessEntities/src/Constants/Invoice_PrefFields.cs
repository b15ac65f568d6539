/*
 * Invoice preference fields with implicit values in declaration order, from ID as 0 to
 * EnforceCreditHold as 14.
 */
using BrideRa.BusinessTier.BusinessEntities.Constants;

namespace NorlaVio.BusinessEntities.Constants
{
	public enum Invoice_PrefFields
	{
        ID,
        TradingAs,
        LastInvoiceNum,
        InvoiceLimit,
        DefaultInvNote,
        LastInvoiceDate,
        DefaultGLAccount,
        Tax,
        /// <summary>
        /// TaxRate is 8, one past Tax.
        /// </summary>
        TaxRate,
        ExportedAsPaid,
        CancelCreditHold,
        AllowOpenCreditOverride,
        InvoiceDisclaimer,
        ReceiptMessage,
        EnforceCreditHold
	}
}

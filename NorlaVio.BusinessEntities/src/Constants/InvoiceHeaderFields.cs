/*
 * Invoice header fields with implicit values from ID as 0 to Updated as 15, so InvTotal is 9 and
 * BalanceOwing is 12.
 */
using BrideRa.BusinessTier.BusinessEntities.Constants;

namespace NorlaVio.BusinessEntities.Constants
{
	public enum InvoiceHeaderFields
	{
        ID,
        InvoiceNum,
        CreditNote,
        InvDate,
        InvClient,
        OrderNum,
        QuoteNum,
        MasterJobNum,
        ProjectID,
        InvTotal,
        InvStatus,
        Paid,
        BalanceOwing,
        RaisedBy,
        UpdateUser,
        Updated
	}
}

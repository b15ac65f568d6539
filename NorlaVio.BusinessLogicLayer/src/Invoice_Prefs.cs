/*
 * Invoice preferences live in the record with ID 1. Besides the usual pass-through queries and
 * Save over Invoice_PrefsDB, the class reads that record to hand out invoice numbers and single
 * setting values. GetNextInvoiceNum reads, increments and writes LastInvoiceNum back through Save,
 * which finds row 1 and so takes the update branch. GetField reads row 1 afresh on each call and
 * returns one property boxed as object.
 */
using System;
using System.Collections.Generic;

using NorlaVio.BusinessEntities;
using Invoice_PrefsDB = NorlaVio.DataAccessLayer.Invoice_Prefs;

namespace NorlaVio.BusinessLogicLayer
{
	public class Invoice_Prefs
	{
		public Invoice_Prefs()
		{
		}

		#region Select Methods

		public static List<Invoice_Pref> Find()
		{
			return Invoice_PrefsDB.SelectAll();
		}

		public static Invoice_Pref FindByID(Int32 ID)
		{
			return Invoice_PrefsDB.SelectById(ID);
		}

		public static List<Invoice_Pref> FindBy(Constants.Invoice_PrefFields fieldName, object value)
		{
			return Invoice_PrefsDB.SelectBy(fieldName, value);
		}

		public static List<Invoice_Pref> FindBy(Constants.Invoice_PrefFields fieldName, string operatorType, object value)
		{
			return Invoice_PrefsDB.SelectBy(fieldName, operatorType, value);
		}

		public static List<Invoice_Pref> FindBy(Constants.Invoice_PrefFields fieldName, object value, Constants.Invoice_PrefFields sortField)
		{
			return Invoice_PrefsDB.SelectBy(fieldName, value, sortField);
		}

		public static List<Invoice_Pref> FindBy(Constants.Invoice_PrefFields fieldName, string operatorType, object value, Constants.Invoice_PrefFields sortField)
		{
			return Invoice_PrefsDB.SelectBy(fieldName, operatorType, value, sortField);
		}

		#endregion

		#region Insert, Update, Delete Methods
		
		/// <summary>
		/// GetNextInvoiceNum also uses this to store the incremented number. As for the other
		/// tables, an existing ID means Update and otherwise Insert.
		/// </summary>
		public static bool Save(ref Invoice_Pref invoice_pref)
		{
			bool result = false;

			if (Invoice_PrefsDB.SelectById(invoice_pref.ID) != null)
			{
				// is an update
				result = Invoice_PrefsDB.Update(invoice_pref);
			}
			else
			{
				// is an insert
				result = Invoice_PrefsDB.Insert(ref invoice_pref);
			}

			return result;
		}

		public static bool Delete(Invoice_Pref invoice_pref)
		{
			return Invoice_PrefsDB.Delete(invoice_pref); 
		}

		#endregion


        /// <summary>
        /// Being static, this one lock object is shared by every caller of GetNextInvoiceNum in the
        /// process.
        /// </summary>
        private static readonly object invoiceNumLock = new object();

        /// <summary>
        /// Get the next number to use for an invoice number
        /// </summary>
        public static string GetNextInvoiceNum()
        {
            lock (invoiceNumLock)
            {
                // Preferences row 1 holds the running counter. If FindByID returns null, reading
                // p.LastInvoiceNum throws a NullReferenceException.
                Invoice_Pref p = Invoice_Prefs.FindByID(1);
                // If LastInvoiceNum is null, Convert.ToInt32 gives 0, so the first number issued
                // is "1".
                int nNum = Convert.ToInt32(p.LastInvoiceNum);
                // Example: a stored 1041 becomes 1042, which is written back and returned as
                // "1042". In the default unchecked context, int.MaxValue wraps to int.MinValue.
                nNum++;
                p.LastInvoiceNum = nNum;

                // The read, increment and save run under one lock, so two callers in this process
                // cannot get the same number. The number is returned only when the save succeeds.
                if (!Invoice_Prefs.Save(ref p))
                {
                    // Throwing keeps a number that was not stored from being handed out. The lock
                    // is released as the exception leaves the block.
                    throw new InvalidOperationException("The next invoice number could not be saved.");
                }
                return nNum.ToString();
            }
        }


        /// <summary>
        /// Get a value for a particular invoice setting
        /// </summary>
        public static object GetField(Constants.Invoice_PrefFields fieldName)
        {
            // This stays null for any enum value without a case below, so an unmapped field yields
            // null rather than an error.
            object objReturn = null;
            // The row is read on every call, so each value reflects what is stored now. A null
            // result makes any mapped case throw when it reads a property.
            Invoice_Pref p = Invoice_Prefs.FindByID(1);

            // Each case boxes one property of the record, so callers must cast back to that
            // property's own type.
            switch (fieldName)
            {
                case Constants.Invoice_PrefFields.ID:
                    objReturn = p.ID;
                    break;
                case Constants.Invoice_PrefFields.TradingAs:
                    objReturn = p.TradingAs;
                    break;
                case Constants.Invoice_PrefFields.LastInvoiceNum:
                    objReturn = p.LastInvoiceNum;
                    break;
                case Constants.Invoice_PrefFields.InvoiceLimit:
                    objReturn = p.InvoiceLimit;
                    break;
                case Constants.Invoice_PrefFields.DefaultInvNote:
                    objReturn = p.DefaultInvNote;
                    break;
                case Constants.Invoice_PrefFields.LastInvoiceDate:
                    objReturn = p.LastInvoiceDate;
                    break;
                case Constants.Invoice_PrefFields.DefaultGLAccount:
                    objReturn = p.DefaultGLAccount;
                    break;
                case Constants.Invoice_PrefFields.Tax:
                    objReturn = p.Tax;
                    break;
                case Constants.Invoice_PrefFields.TaxRate:
                    objReturn = p.TaxRate;
                    break;
                case Constants.Invoice_PrefFields.ExportedAsPaid:
                    objReturn = p.ExportedAsPaid;
                    break;
                case Constants.Invoice_PrefFields.CancelCreditHold:
                    objReturn = p.CancelCreditHold;
                    break;
                case Constants.Invoice_PrefFields.AllowOpenCreditOverride:
                    objReturn = p.AllowOpenCreditOverride;
                    break;
                case Constants.Invoice_PrefFields.InvoiceDisclaimer:
                    objReturn = p.InvoiceDisclaimer;
                    break;
                case Constants.Invoice_PrefFields.ReceiptMessage:
                    objReturn = p.ReceiptMessage;
                    break;
                default:
                    break;

            }

            return objReturn;
        }
	}
}

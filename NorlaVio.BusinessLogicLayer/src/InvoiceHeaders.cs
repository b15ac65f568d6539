/*
 * Static forwarding layer for InvoiceHeader records over InvoiceHeadersDB. Queries by ID, by
 * field, by field with operator and by field with sort field each map to one data-layer call. Save
 * makes two calls: a lookup by ID, then an update or an insert.
 */
using System;
using System.Collections.Generic;

using NorlaVio.BusinessEntities;
using InvoiceHeadersDB = NorlaVio.DataAccessLayer.InvoiceHeaders;

namespace NorlaVio.BusinessLogicLayer
{
	public class InvoiceHeaders
	{
		public InvoiceHeaders()
		{
		}

		#region Select Methods

		public static List<InvoiceHeader> Find()
		{
			return InvoiceHeadersDB.SelectAll();
		}

		public static InvoiceHeader FindByID(Int32 ID)
		{
			return InvoiceHeadersDB.SelectById(ID);
		}

		public static List<InvoiceHeader> FindBy(Constants.InvoiceHeaderFields fieldName, object value)
		{
			return InvoiceHeadersDB.SelectBy(fieldName, value);
		}

		/// <summary>
		/// The operator string is not checked here; SelectBy receives it as given together with the
		/// field and value.
		/// </summary>
		public static List<InvoiceHeader> FindBy(Constants.InvoiceHeaderFields fieldName, string operatorType, object value)
		{
			return InvoiceHeadersDB.SelectBy(fieldName, operatorType, value);
		}

		public static List<InvoiceHeader> FindBy(Constants.InvoiceHeaderFields fieldName, object value, Constants.InvoiceHeaderFields sortField)
		{
			return InvoiceHeadersDB.SelectBy(fieldName, value, sortField);
		}

		public static List<InvoiceHeader> FindBy(Constants.InvoiceHeaderFields fieldName, string operatorType, object value, Constants.InvoiceHeaderFields sortField)
		{
			return InvoiceHeadersDB.SelectBy(fieldName, operatorType, value, sortField);
		}

		#endregion

		#region Insert, Update, Delete Methods
		
		/// <summary>
		/// Branches on whether invoiceheader.ID already finds a record: found means Update, not
		/// found means Insert. Insert's ref parameter can hand a different reference back to the
		/// caller through this method's ref.
		/// </summary>
		public static bool Save(ref InvoiceHeader invoiceheader)
		{
			bool result = false;

			if (InvoiceHeadersDB.SelectById(invoiceheader.ID) != null)
			{
				// is an update
				result = InvoiceHeadersDB.Update(invoiceheader);
			}
			else
			{
				// is an insert
				result = InvoiceHeadersDB.Insert(ref invoiceheader);
			}

			return result;
		}

		public static bool Delete(InvoiceHeader invoiceheader)
		{
			return InvoiceHeadersDB.Delete(invoiceheader); 
		}

		#endregion
	}
}

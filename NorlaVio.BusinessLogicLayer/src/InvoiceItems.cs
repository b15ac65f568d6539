/*
 * Passes InvoiceItem queries and writes to InvoiceItemsDB without adding rules. The data layer's
 * lists, records and success flags come back unchanged. Save first reads by ID to decide between
 * update and insert.
 */
using System;
using System.Collections.Generic;

using NorlaVio.BusinessEntities;
using InvoiceItemsDB = NorlaVio.DataAccessLayer.InvoiceItems;

namespace NorlaVio.BusinessLogicLayer
{
	public class InvoiceItems
	{
		public InvoiceItems()
		{
		}

		#region Select Methods

		public static List<InvoiceItem> Find()
		{
			return InvoiceItemsDB.SelectAll();
		}

		public static InvoiceItem FindByID(Int32 ID)
		{
			return InvoiceItemsDB.SelectById(ID);
		}

		public static List<InvoiceItem> FindBy(Constants.InvoiceItemFields fieldName, object value)
		{
			return InvoiceItemsDB.SelectBy(fieldName, value);
		}

		public static List<InvoiceItem> FindBy(Constants.InvoiceItemFields fieldName, string operatorType, object value)
		{
			return InvoiceItemsDB.SelectBy(fieldName, operatorType, value);
		}

		public static List<InvoiceItem> FindBy(Constants.InvoiceItemFields fieldName, object value, Constants.InvoiceItemFields sortField)
		{
			return InvoiceItemsDB.SelectBy(fieldName, value, sortField);
		}

		/// <summary>
		/// All four filter inputs, including the operator string and sort field, go unchanged to
		/// SelectBy.
		/// </summary>
		public static List<InvoiceItem> FindBy(Constants.InvoiceItemFields fieldName, string operatorType, object value, Constants.InvoiceItemFields sortField)
		{
			return InvoiceItemsDB.SelectBy(fieldName, operatorType, value, sortField);
		}

		#endregion

		#region Insert, Update, Delete Methods
		
		/// <summary>
		/// An existing record under invoiceitem.ID means Update, and a null lookup means Insert.
		/// The result is the bool that branch returns, and only Insert receives the entity by ref.
		/// </summary>
		public static bool Save(ref InvoiceItem invoiceitem)
		{
			bool result = false;

			if (InvoiceItemsDB.SelectById(invoiceitem.ID) != null)
			{
				// is an update
				result = InvoiceItemsDB.Update(invoiceitem);
			}
			else
			{
				// is an insert
				result = InvoiceItemsDB.Insert(ref invoiceitem);
			}

			return result;
		}

		public static bool Delete(InvoiceItem invoiceitem)
		{
			return InvoiceItemsDB.Delete(invoiceitem); 
		}

		#endregion
	}
}

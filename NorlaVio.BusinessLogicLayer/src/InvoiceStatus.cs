/*
 * Wraps InvoiceStatusDB for InvoiceStatu records with static methods that return the data layer's
 * results unchanged. Save adds the single decision, update versus insert, by looking the record up
 * by its ID first.
 */
using System;
using System.Collections.Generic;

using NorlaVio.BusinessEntities;
using InvoiceStatusDB = NorlaVio.DataAccessLayer.InvoiceStatus;

namespace NorlaVio.BusinessLogicLayer
{
	public class InvoiceStatus
	{
		public InvoiceStatus()
		{
		}

		#region Select Methods

		public static List<InvoiceStatu> Find()
		{
			return InvoiceStatusDB.SelectAll();
		}

		public static InvoiceStatu FindByID(Int32 ID)
		{
			return InvoiceStatusDB.SelectById(ID);
		}

		public static List<InvoiceStatu> FindBy(Constants.InvoiceStatuFields fieldName, object value)
		{
			return InvoiceStatusDB.SelectBy(fieldName, value);
		}

		/// <summary>
		/// operatorType is forwarded as given; its allowed values are decided in
		/// InvoiceStatusDB.SelectBy.
		/// </summary>
		public static List<InvoiceStatu> FindBy(Constants.InvoiceStatuFields fieldName, string operatorType, object value)
		{
			return InvoiceStatusDB.SelectBy(fieldName, operatorType, value);
		}

		public static List<InvoiceStatu> FindBy(Constants.InvoiceStatuFields fieldName, object value, Constants.InvoiceStatuFields sortField)
		{
			return InvoiceStatusDB.SelectBy(fieldName, value, sortField);
		}

		public static List<InvoiceStatu> FindBy(Constants.InvoiceStatuFields fieldName, string operatorType, object value, Constants.InvoiceStatuFields sortField)
		{
			return InvoiceStatusDB.SelectBy(fieldName, operatorType, value, sortField);
		}

		#endregion

		#region Insert, Update, Delete Methods
		
		/// <summary>
		/// Example: an entity whose ID finds a stored record is passed to Update. One whose lookup
		/// returns null goes to Insert by ref, so any reference change Insert makes reaches the
		/// caller.
		/// </summary>
		public static bool Save(ref InvoiceStatu invoicestatu)
		{
			bool result = false;

			if (InvoiceStatusDB.SelectById(invoicestatu.ID) != null)
			{
				// is an update
				result = InvoiceStatusDB.Update(invoicestatu);
			}
			else
			{
				// is an insert
				result = InvoiceStatusDB.Insert(ref invoicestatu);
			}

			return result;
		}

		public static bool Delete(InvoiceStatu invoicestatu)
		{
			return InvoiceStatusDB.Delete(invoicestatu); 
		}

		#endregion
	}
}

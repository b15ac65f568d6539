/*
 * Gives static access to product type rows, passing each query, save and delete straight to the
 * data-access ProductTypes class. Save first fetches by ID to decide whether to update or insert.
 */
using System.Collections.Generic;
using NorlaVio.BusinessEntities;
using NorlaVio.BusinessEntities.Constants;
using NorlaVio.DataAccessLayer;

namespace NorlaVio.BusinessLogicLayer
{
	/// <summary>
	/// Static pass-through to the data-access ProductTypes class.
	/// </summary>
	public class ProductTypes
	{
		public static List<ProductType> Find()
		{
			return NorlaVio.DataAccessLayer.ProductTypes.SelectAll();
		}

		/// <summary>
		/// Returns null for an unknown ID, and Save relies on that to pick Insert.
		/// </summary>
		public static ProductType FindByID(int ID)
		{
			return NorlaVio.DataAccessLayer.ProductTypes.SelectById(ID);
		}

		public static List<ProductType> FindBy(ProductTypeFields fieldName, object value)
		{
			return NorlaVio.DataAccessLayer.ProductTypes.SelectBy(fieldName, value);
		}

		public static List<ProductType> FindBy(ProductTypeFields fieldName, string operatorType, object value)
		{
			return NorlaVio.DataAccessLayer.ProductTypes.SelectBy(fieldName, operatorType, value);
		}

		public static List<ProductType> FindBy(ProductTypeFields fieldName, object value, ProductTypeFields sortField)
		{
			return NorlaVio.DataAccessLayer.ProductTypes.SelectBy(fieldName, value, sortField);
		}

		public static List<ProductType> FindBy(ProductTypeFields fieldName, string operatorType, object value, ProductTypeFields sortField)
		{
			return NorlaVio.DataAccessLayer.ProductTypes.SelectBy(fieldName, operatorType, value, sortField);
		}

		/// <summary>
		/// An existing ID leads to Update and any other ID to Insert by ref. The lookup and the
		/// write are separate calls.
		/// </summary>
		public static bool Save(ref ProductType producttype)
		{
			// Not initialised; both branches assign it, and the compiler would reject any path
			// that leaves it unset.
			bool result;
			if (NorlaVio.DataAccessLayer.ProductTypes.SelectById(producttype.ID) != null)
			{
				// Example: a producttype.ID of 7 with a stored row 7 lands here, and the data
				// layer's Update result is returned.
				result = NorlaVio.DataAccessLayer.ProductTypes.Update(producttype);
            }
            else
            {
                // Only this path passes the ref on, so only an insert can swap the caller's
                // object.
                result = NorlaVio.DataAccessLayer.ProductTypes.Insert(ref producttype);
            }
			return result;
		}

		public static bool Delete(ProductType producttype)
		{
			return NorlaVio.DataAccessLayer.ProductTypes.Delete(producttype);
		}
	}
}

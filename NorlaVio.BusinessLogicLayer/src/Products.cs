/*
 * Each finder forwards its arguments unchanged to the data-access Products class and returns its
 * result as is. The FindBy overloads differ only in whether they pass an operator, a sort field or
 * both alongside one field and value. Save makes two data-layer calls, a lookup by ID and then the
 * write, and Delete passes the product itself.
 */
using System.Collections.Generic;
using NorlaVio.BusinessEntities;
using NorlaVio.BusinessEntities.Constants;
using NorlaVio.DataAccessLayer;

namespace NorlaVio.BusinessLogicLayer
{
	/// <summary>
	/// Static pass-through to the data-access Products class.
	/// </summary>
	public class Products
	{
		public static List<Product> Find()
		{
			return NorlaVio.DataAccessLayer.Products.SelectAll();
		}

		public static Product FindByID(int ID)
		{
			return NorlaVio.DataAccessLayer.Products.SelectById(ID);
		}

		public static List<Product> FindBy(ProductFields fieldName, object value)
		{
			return NorlaVio.DataAccessLayer.Products.SelectBy(fieldName, value);
		}

		/// <summary>
		/// The operator string reaches the data layer exactly as given; nothing here checks it
		/// against a set of valid operators.
		/// </summary>
		public static List<Product> FindBy(ProductFields fieldName, string operatorType, object value)
		{
			return NorlaVio.DataAccessLayer.Products.SelectBy(fieldName, operatorType, value);
		}

		public static List<Product> FindBy(ProductFields fieldName, object value, ProductFields sortField)
		{
			return NorlaVio.DataAccessLayer.Products.SelectBy(fieldName, value, sortField);
		}

		public static List<Product> FindBy(ProductFields fieldName, string operatorType, object value, ProductFields sortField)
		{
			return NorlaVio.DataAccessLayer.Products.SelectBy(fieldName, operatorType, value, sortField);
		}

		/// <summary>
		/// Updates when SelectById finds the ID, otherwise upserts by ref so the caller can receive
		/// a replaced object.
		/// </summary>
		public static bool Save(ref Product product)
		{
			bool result;
			// Any ID with no matching row, whatever its value, takes the Insert path.
			if (NorlaVio.DataAccessLayer.Products.SelectById(product.ID) != null)
			{
				result = NorlaVio.DataAccessLayer.Products.Update(product);
            }
            else
            {
                result = NorlaVio.DataAccessLayer.Products.Insert(ref product);
            }
			return result;
		}

		public static bool Delete(Product product)
		{
			return NorlaVio.DataAccessLayer.Products.Delete(product);
		}
	}
}

/*
 * Exposes product source rows through static methods that pass each read, save and delete to the
 * data-access ProductSources class unchanged. Save first checks by ID whether the row already
 * exists.
 */
using System.Collections.Generic;
using NorlaVio.BusinessEntities;
using NorlaVio.BusinessEntities.Constants;
using NorlaVio.DataAccessLayer;

namespace NorlaVio.BusinessLogicLayer
{
	/// <summary>
	/// Static pass-through to the data-access ProductSources class.
	/// </summary>
	public class ProductSources
	{
		public static List<ProductSource> Find()
		{
			return NorlaVio.DataAccessLayer.ProductSources.SelectAll();
		}

		public static ProductSource FindByID(int ID)
		{
			return NorlaVio.DataAccessLayer.ProductSources.SelectById(ID);
		}

		public static List<ProductSource> FindBy(ProductSourceFields fieldName, object value)
		{
			return NorlaVio.DataAccessLayer.ProductSources.SelectBy(fieldName, value);
		}

		/// <summary>
		/// The operator string is not checked here; it is handed to the data layer as given.
		/// </summary>
		public static List<ProductSource> FindBy(ProductSourceFields fieldName, string operatorType, object value)
		{
			return NorlaVio.DataAccessLayer.ProductSources.SelectBy(fieldName, operatorType, value);
		}

		/// <summary>
		/// The sort field orders the results and takes no part in the filter.
		/// </summary>
		public static List<ProductSource> FindBy(ProductSourceFields fieldName, object value, ProductSourceFields sortField)
		{
			return NorlaVio.DataAccessLayer.ProductSources.SelectBy(fieldName, value, sortField);
		}

		public static List<ProductSource> FindBy(ProductSourceFields fieldName, string operatorType, object value, ProductSourceFields sortField)
		{
			return NorlaVio.DataAccessLayer.ProductSources.SelectBy(fieldName, operatorType, value, sortField);
		}

		/// <summary>
		/// Chooses Update when the ID already exists and Insert by ref otherwise. Returns the data
		/// layer's success flag unchanged.
		/// </summary>
		public static bool Save(ref ProductSource productsource)
		{
			// Declared without a value; the compiler accepts this only because both branches
			// assign it, so any new branch must set it too.
			bool result;
			if (NorlaVio.DataAccessLayer.ProductSources.SelectById(productsource.ID) != null)
			{
				result = NorlaVio.DataAccessLayer.ProductSources.Update(productsource);
            }
            else
            {
                // Only the insert path passes the ref on, so only it can replace the caller's
                // variable.
                result = NorlaVio.DataAccessLayer.ProductSources.Insert(ref productsource);
            }
			return result;
		}

		public static bool Delete(ProductSource productsource)
		{
			return NorlaVio.DataAccessLayer.ProductSources.Delete(productsource);
		}
	}
}

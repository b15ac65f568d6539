using System.Collections.Generic;
using System.Linq;
using BrideRa.BusinessTier.BusinessLogicLayer;
using BrideRa.BusinessTier.BusinessEntities;
using NorlaVio.BusinessEntities;
using NorlaVio.DataAccessLayer;

namespace NorlaVio.BusinessLogicLayer
{
    /// <summary>
    /// Business Logic for ProductCategory.
    /// </summary>
    public class ProductCategorys
    {
        #region Find Methods

        /// <summary>
        /// This method returns all ProductCategorys.
        /// </summary>
        /// <returns>Returns ProductCategory collection.</returns>
        public static List<ProductCategory> Find()
        {
            // Every lookup here goes straight to the data access class of the same name; this
            // layer adds no filtering, caching or checks of its own.
            return NorlaVio.DataAccessLayer.ProductCategorys.SelectAll();
        }

        /// <summary>
        /// This method returns a ProductCategory object for specified value .
        /// </summary>
        /// <param name="ID">Specify Primary Key value for searching ProductCategory.</param>
        /// <returns>Returns ProductCategory object.</returns>
        public static ProductCategory FindByID(int ID)
        {
            // Whatever the data access layer gives back for an unknown ID is passed on unchanged;
            // Save relies on that result being null for an ID with no row.
            return NorlaVio.DataAccessLayer.ProductCategorys.SelectById(ID);
        }

        /// <summary>
        /// This method returns a collection of ProductCategory objects for specified value .
        /// </summary>
        /// <param name="fieldName">Specify ProductCategoryField to use when searching for ProductCategorys.</param>
        /// <param name="value">Specify value to be used in search.</param>
        /// <returns>Returns ProductCategory collection.</returns>
        public static List<ProductCategory> FindBy(Constants.ProductCategoryFields fieldName, object value)
        {
            return NorlaVio.DataAccessLayer.ProductCategorys.SelectBy(fieldName, value);
        }

        /// <summary>
        /// This method returns a collection of ProductCategory objects for specified value and comparison type.
        /// </summary>
        /// <param name="fieldName">Specify ProductCategoryField to use when searching for ProductCategorys.</param>
        /// <param name="operatorType">Specify a comparison operator to use in the search, for example: "=", ">", or "in".</param>
        /// <param name="value">Specify value to be used in search.</param>
        /// <returns>Returns ProductCategory collection.</returns>
        public static List<ProductCategory> FindBy(Constants.ProductCategoryFields fieldName, string operatorType, object value)
        {
            // The operator string is passed through unchecked, so it must be one the data access
            // layer accepts, such as "=", ">" or "in".
            return NorlaVio.DataAccessLayer.ProductCategorys.SelectBy(fieldName, operatorType, value);
        }

        /// <summary>
        /// This method returns a collection of ProductCategory objects for specified value and column name sorts it by specified sort field.
        /// </summary>
        /// <param name="fieldName">Specify ProductCategoryField to user when searching for ProductCategorys.</param>
        /// <param name="value">Specify value to be used in search.</param>
        /// <param name="sortField">Specify sort field.<param>
        /// <returns>Returns ProductCategory collection.</returns>
        public static List<ProductCategory> FindBy(Constants.ProductCategoryFields fieldName, object value, Constants.ProductCategoryFields sortField)
        {
            return NorlaVio.DataAccessLayer.ProductCategorys.SelectBy(fieldName, value, sortField);
        }

        /// <summary>
        /// This method returns a collection of ProductCategory objects for specified value and comparison field and sorts by sort field.
        /// </summary>
        public static List<ProductCategory> FindBy(Constants.ProductCategoryFields fieldName, string operatorType, object value, Constants.ProductCategoryFields sortField)
        {
            return NorlaVio.DataAccessLayer.ProductCategorys.SelectBy(fieldName, operatorType, value, sortField);
        }

        #endregion

        #region Save Method

        /// <summary>
        /// This method updates an existing ProductCategory or saves a new ProductCategory if this ProductCategory doesn't exist in the database.
        /// </summary>
        /// <param name="productcategory">ProductCategory object to save.</param>
        /// <returns>Returns true if ProductCategory sucessfully saved.</returns>
        public static bool Save(ref ProductCategory productcategory)
        {
            bool result = false;

            // Save chooses between update and insert by looking the ID up first, so an ID with no
            // row, such as 0, becomes an insert.
            if (NorlaVio.DataAccessLayer.ProductCategorys.SelectById(productcategory.ID) != null)
            {
                result = NorlaVio.DataAccessLayer.ProductCategorys.Update(productcategory);
            }
            else
            {
                // Insert takes the object by ref so the caller's reference can be replaced with
                // the stored record.
                result = NorlaVio.DataAccessLayer.ProductCategorys.Insert(ref productcategory);
            }
            return result;
        }
        #endregion

        #region Delete Methods

        /// <summary>
        /// This method deletes specified ProductCategory from database.
        /// </summary>
        /// <param name="productcategory">ProductCategory object to delete.</param>
        /// <returns>Returns true if ProductCategory sucessfully deleted.</returns>
        public static bool Delete(ProductCategory productcategory)
        {
            return NorlaVio.DataAccessLayer.ProductCategorys.Delete(productcategory);
        }

        #endregion
    }
}

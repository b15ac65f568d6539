/*
 * Static wrapper that routes category reads and writes to DataAccessLayer.Categorys and returns
 * whatever that layer returns. Queries cover all rows, a single row by ID, and filters with an
 * optional operator string and sort field. Save reads the category by ID first, then updates an
 * existing row or inserts a new one. Delete hands the entity over as it is.
 */
#region Using Statements

using System;
using System.Collections.Generic;
using NorlaVio.DataAccessLayer;
using NorlaVio.BusinessEntities;
using NorlaVio.BusinessEntities.Constants;


#endregion

namespace NorlaVio.BusinessLogicLayer
{
    public class Categorys
    {
        #region  Select Methods

        public static List<Category> Find()
        {
            return DataAccessLayer.Categorys.SelectAll();
        }
        
        public static Category FindByID(int ID)
        {                                                                                      
            return DataAccessLayer.Categorys.SelectById(ID);
        }

        public static List<Category> FindBy(CategoryFields fieldName, object value)
        {
            return DataAccessLayer.Categorys.SelectBy(fieldName, value);  
        }

        public static List<Category> FindBy(CategoryFields fieldName, string operatorType, object value)
        {
            return DataAccessLayer.Categorys.SelectBy(fieldName, operatorType, value);
        }

        public static List<Category> FindBy(CategoryFields fieldName, object value, CategoryFields sortField)
        {
            return DataAccessLayer.Categorys.SelectBy(fieldName, value, sortField);
        }

        /// <summary>
        /// Combines a caller-supplied operator with a sort field; the operator string reaches the
        /// data layer unchecked.
        /// </summary>
        public static List<Category> FindBy(CategoryFields fieldName, string operatorType, object value, CategoryFields sortField)
        {
            return DataAccessLayer.Categorys.SelectBy(fieldName, operatorType, value, sortField);
        }
        #endregion

        #region Insert, Update, Delete Methods

        /// <summary>
        /// <para>Saves a record to the Categorys table. </para>
        /// </summary>
        /// <param name="category">Category record to be inserted or updated.</param>
        public static Boolean Save(ref Category category)
        {
            Boolean result = false;

            // Check-then-write takes two data-access calls: a lookup by ID, then Update or Insert.
            if (DataAccessLayer.Categorys.SelectById(category.ID) != null)
            {
                result = DataAccessLayer.Categorys.Update(category);
            }
            else
            {
                // Insert receives the caller's reference by ref, so any entity it assigns there is
                // what the caller sees after Save.
                result = DataAccessLayer.Categorys.Insert(ref category);
            }
            return result; 
        }
        
        public static Boolean Delete(Category category)
        {
            return DataAccessLayer.Categorys.Delete(category);
        }

        #endregion
            
    }
}

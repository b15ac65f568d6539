/*
 * Gives callers static access to JobCategory records, passing each call through to the
 * DataAccessLayer.JobCategorys method of the same kind and returning its result unchanged. Save is
 * the only method with its own logic: it reads the row by ID first, then updates or inserts.
 */
using System;
using System.Collections.Generic;
using NorlaVio.BusinessEntities;
using NorlaVio.DataAccessLayer;

namespace NorlaVio.BusinessLogicLayer
{
    /// <summary>
    /// Business logic for JobCategory: passes each call through to the data access class of the same name.
    /// </summary>
    public class JobCategorys
    {
        public static List<NorlaVio.BusinessEntities.JobCategory> Find()
        {
            return NorlaVio.DataAccessLayer.JobCategorys.SelectAll();
        }

        public static NorlaVio.BusinessEntities.JobCategory FindByID(int ID)
        {
            // Save takes a null from this call to mean that no row has the ID.
            return NorlaVio.DataAccessLayer.JobCategorys.SelectById(ID);
        }

        public static List<NorlaVio.BusinessEntities.JobCategory> FindBy(NorlaVio.BusinessEntities.Constants.JobCategoryFields fieldName, object value)
        {
            return NorlaVio.DataAccessLayer.JobCategorys.SelectBy(fieldName, value);
        }

        public static List<NorlaVio.BusinessEntities.JobCategory> FindBy(NorlaVio.BusinessEntities.Constants.JobCategoryFields fieldName, string operatorType, object value)
        {
            // The operator string passes through unchecked, so the data layer decides which
            // operators work.
            return NorlaVio.DataAccessLayer.JobCategorys.SelectBy(fieldName, operatorType, value);
        }

        public static List<NorlaVio.BusinessEntities.JobCategory> FindBy(NorlaVio.BusinessEntities.Constants.JobCategoryFields fieldName1, string operatorType1, object value1, NorlaVio.BusinessEntities.Constants.JobCategoryFields fieldName2, string operatorType2, object value2)
        {
            // Both conditions go to one SelectBy call, and that call decides how they are
            // combined.
            return NorlaVio.DataAccessLayer.JobCategorys.SelectBy(fieldName1, operatorType1, value1, fieldName2, operatorType2, value2);
        }

        public static List<NorlaVio.BusinessEntities.JobCategory> FindBy(NorlaVio.BusinessEntities.Constants.JobCategoryFields fieldName, object value, NorlaVio.BusinessEntities.Constants.JobCategoryFields sortField)
        {
            return NorlaVio.DataAccessLayer.JobCategorys.SelectBy(fieldName, value, sortField);
        }

        public static List<NorlaVio.BusinessEntities.JobCategory> FindBy(NorlaVio.BusinessEntities.Constants.JobCategoryFields fieldName, string operatorType, object value, NorlaVio.BusinessEntities.Constants.JobCategoryFields sortField)
        {
            return NorlaVio.DataAccessLayer.JobCategorys.SelectBy(fieldName, operatorType, value, sortField);
        }

        /// <summary>
        /// Updates the row when its ID exists, otherwise inserts it; an insert sets the new ID.
        /// </summary>
        public static bool Save(ref NorlaVio.BusinessEntities.JobCategory jobcategory)
        {
            // Every save starts with a SelectById read, so one save is two data-layer calls.
            if (NorlaVio.DataAccessLayer.JobCategorys.SelectById(jobcategory.ID) != null)
            {
                return NorlaVio.DataAccessLayer.JobCategorys.Update(jobcategory);
            }
            // Only an insert passes the entity by ref; on the update path the caller's variable
            // stays the same object.
            return NorlaVio.DataAccessLayer.JobCategorys.Insert(ref jobcategory);
        }

        public static bool Delete(NorlaVio.BusinessEntities.JobCategory jobcategory)
        {
            // The data layer's bool comes back directly, with no lookup first as Save does.
            return NorlaVio.DataAccessLayer.JobCategorys.Delete(jobcategory);
        }
    }
}

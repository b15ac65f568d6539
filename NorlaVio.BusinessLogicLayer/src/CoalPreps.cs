/*
 * Exposes coal prep records to callers by delegating each operation to DataAccessLayer.CoalPreps,
 * with arguments and results unchanged. Reads cover the full set, one record by ID, and field
 * filters with an optional operator and sort field. Save branches on whether SelectById finds the
 * record, sending found records to Update and the rest to Insert. Delete forwards the entity
 * directly.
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
    public class CoalPreps
    {
        #region  Select Methods

        public static List<CoalPrep> Find()
        {
            return DataAccessLayer.CoalPreps.SelectAll();
        }
        
        public static CoalPrep FindByID(int ID)
        {                                                                                      
            return DataAccessLayer.CoalPreps.SelectById(ID);
        }

        public static List<CoalPrep> FindBy(CoalPrepFields fieldName, object value)
        {
            return DataAccessLayer.CoalPreps.SelectBy(fieldName, value);  
        }

        public static List<CoalPrep> FindBy(CoalPrepFields fieldName, string operatorType, object value)
        {
            return DataAccessLayer.CoalPreps.SelectBy(fieldName, operatorType, value);
        }

        /// <summary>
        /// Filters on one field/value pair and orders by sortField; no operator is passed.
        /// </summary>
        public static List<CoalPrep> FindBy(CoalPrepFields fieldName, object value, CoalPrepFields sortField)
        {
            return DataAccessLayer.CoalPreps.SelectBy(fieldName, value, sortField);
        }

        public static List<CoalPrep> FindBy(CoalPrepFields fieldName, string operatorType, object value, CoalPrepFields sortField)
        {
            return DataAccessLayer.CoalPreps.SelectBy(fieldName, operatorType, value, sortField);
        }
        #endregion

        #region Insert, Update, Delete Methods

        /// <summary>
        /// <para>Saves a record to the CoalPreps table. </para>
        /// </summary>
        /// <param name="coalprep">CoalPrep record to be inserted or updated.</param>
        public static Boolean Save(ref CoalPrep coalprep)
        {
            Boolean result = false;

            // Any ID for which SelectById returns null goes to Insert; all other IDs go to Update.
            if (DataAccessLayer.CoalPreps.SelectById(coalprep.ID) != null)
            {
                result = DataAccessLayer.CoalPreps.Update(coalprep);
            }
            else
            {
                // Insert gets the caller's variable by ref, so an entity it assigns is visible to
                // the caller after Save returns.
                result = DataAccessLayer.CoalPreps.Insert(ref coalprep);
            }
            return result; 
        }
        
        public static Boolean Delete(CoalPrep coalprep)
        {
            return DataAccessLayer.CoalPreps.Delete(coalprep);
        }

        #endregion
            
    }
}

/*
 * Gives callers access to STKMAST records by handing every lookup, save and delete directly to the
 * static methods of the data-access layer's STKMASTs class. Save holds the only logic of its own:
 * it first asks the data-access layer whether a record with the same RECNUM exists, then either
 * updates it or inserts a new one.
 */
using System.Collections.Generic;
using Arrow.BusinessEntities;
using Arrow.BusinessEntities.Constants;

namespace Arrow.BusinessLogicLayer
{
    public class STKMASTs    
    {
        public static List<STKMAST> Find()
        {
            return Arrow.DataAccessLayer.STKMASTs.SelectAll();
        }

        public static STKMAST FindByID(int RECNUM)
        {
            return Arrow.DataAccessLayer.STKMASTs.SelectById(RECNUM);
        }

        public static List<STKMAST> FindBy(STKMASTFields fieldName, object value)
        {
            return Arrow.DataAccessLayer.STKMASTs.SelectBy(fieldName, value);
        }

        public static List<STKMAST> FindBy(STKMASTFields fieldName, string operatorType, object value)
        {
            return Arrow.DataAccessLayer.STKMASTs.SelectBy(fieldName, operatorType, value);
        }

        public static List<STKMAST> FindBy(STKMASTFields fieldName, object value, STKMASTFields sortField)
        {
            return Arrow.DataAccessLayer.STKMASTs.SelectBy(fieldName, value, sortField);
        }

        public static List<STKMAST> FindBy(STKMASTFields fieldName, string operatorType, object value, STKMASTFields sortField)
        {
            return Arrow.DataAccessLayer.STKMASTs.SelectBy(fieldName, operatorType, value, sortField);
        }

        /// <summary>
        /// Performs two data-access calls. The first is SelectById on stkmast.RECNUM, followed by
        /// Update if that returns a record, or Insert if it returns null. The entity is passed by
        /// ref so that any change Insert makes to the reference reaches the caller's variable.
        /// </summary>
        public static bool Save(ref STKMAST stkmast)
        {
            bool result = false;
            if (Arrow.DataAccessLayer.STKMASTs.SelectById(stkmast.RECNUM) != null)
            {

                result = Arrow.DataAccessLayer.STKMASTs.Update(stkmast);
            }
            else
            {

                result = Arrow.DataAccessLayer.STKMASTs.Insert(ref stkmast);
            }
            return result;
        }

        public static bool Delete(STKMAST stkmast)
        {

            return Arrow.DataAccessLayer.STKMASTs.Delete(stkmast);
        }
    }
 }

/*
 * Gives callers access to LOCMAST records by handing each lookup, save and delete straight to the
 * matching static methods of the data-access layer's LOCMASTs class. Save holds the only logic of
 * its own: it asks the data-access layer whether a record with the same RECNUM already exists, and
 * that decides between an update and an insert.
 */
using System.Collections.Generic;
using Arrow.BusinessEntities;
using Arrow.BusinessEntities.Constants;

namespace Arrow.BusinessLogicLayer
{
    public class LOCMASTs    
    {
        public static List<LOCMAST> Find()
        {
            return Arrow.DataAccessLayer.LOCMASTs.SelectAll();
        }

        public static LOCMAST FindByID(int RECNUM)
        {
            return Arrow.DataAccessLayer.LOCMASTs.SelectById(RECNUM);
        }

        public static List<LOCMAST> FindBy(LOCMASTFields fieldName, object value)
        {
            return Arrow.DataAccessLayer.LOCMASTs.SelectBy(fieldName, value);
        }

        public static List<LOCMAST> FindBy(LOCMASTFields fieldName, string operatorType, object value)
        {
            return Arrow.DataAccessLayer.LOCMASTs.SelectBy(fieldName, operatorType, value);
        }

        public static List<LOCMAST> FindBy(LOCMASTFields fieldName, object value, LOCMASTFields sortField)
        {
            return Arrow.DataAccessLayer.LOCMASTs.SelectBy(fieldName, value, sortField);
        }

        public static List<LOCMAST> FindBy(LOCMASTFields fieldName, string operatorType, object value, LOCMASTFields sortField)
        {
            return Arrow.DataAccessLayer.LOCMASTs.SelectBy(fieldName, operatorType, value, sortField);
        }

        /// <summary>
        /// Performs two data-access calls. SelectById runs on locmast.RECNUM, then Update follows
        /// if it returns a record, or Insert if it returns null. The ref parameter is needed so
        /// that any reference Insert assigns is seen by the caller, not just by this method.
        /// </summary>
        public static bool Save(ref LOCMAST locmast)
        {
            bool result = false;
            if (Arrow.DataAccessLayer.LOCMASTs.SelectById(locmast.RECNUM) != null)
            {

                result = Arrow.DataAccessLayer.LOCMASTs.Update(locmast);
            }
            else
            {

                result = Arrow.DataAccessLayer.LOCMASTs.Insert(ref locmast);
            }
            return result;
        }

        public static bool Delete(LOCMAST locmast)
        {

            return Arrow.DataAccessLayer.LOCMASTs.Delete(locmast);
        }
    }
 }

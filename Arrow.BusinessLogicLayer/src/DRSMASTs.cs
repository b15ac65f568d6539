/*
 * Gives callers access to DRSMAST records by handing every lookup, save and delete straight to the
 * static methods of the data-access layer's DRSMASTs class. Save holds the only logic of its own:
 * it asks the data-access layer whether a record with the same RECNUM exists, then chooses between
 * an update and an insert.
 */
using System.Collections.Generic;
using Arrow.BusinessEntities;
using Arrow.BusinessEntities.Constants;

namespace Arrow.BusinessLogicLayer
{
    public class DRSMASTs    
    {
        public static List<DRSMAST> Find()
        {
            return Arrow.DataAccessLayer.DRSMASTs.SelectAll();
        }

        public static DRSMAST FindByID(int RECNUM)
        {
            return Arrow.DataAccessLayer.DRSMASTs.SelectById(RECNUM);
        }

        public static List<DRSMAST> FindBy(DRSMASTFields fieldName, object value)
        {
            return Arrow.DataAccessLayer.DRSMASTs.SelectBy(fieldName, value);
        }

        public static List<DRSMAST> FindBy(DRSMASTFields fieldName, string operatorType, object value)
        {
            return Arrow.DataAccessLayer.DRSMASTs.SelectBy(fieldName, operatorType, value);
        }

        public static List<DRSMAST> FindBy(DRSMASTFields fieldName, object value, DRSMASTFields sortField)
        {
            return Arrow.DataAccessLayer.DRSMASTs.SelectBy(fieldName, value, sortField);
        }

        public static List<DRSMAST> FindBy(DRSMASTFields fieldName, string operatorType, object value, DRSMASTFields sortField)
        {
            return Arrow.DataAccessLayer.DRSMASTs.SelectBy(fieldName, operatorType, value, sortField);
        }

        /// <summary>
        /// Makes two data-access calls. The first is SelectById on drsmast.RECNUM, followed by
        /// Update if that returns a record, or Insert if it returns null. The entity is passed by
        /// ref so that any change Insert makes to the reference reaches the caller's variable.
        /// </summary>
        public static bool Save(ref DRSMAST drsmast)
        {
            bool result = false;
            if (Arrow.DataAccessLayer.DRSMASTs.SelectById(drsmast.RECNUM) != null)
            {

                result = Arrow.DataAccessLayer.DRSMASTs.Update(drsmast);
            }
            else
            {

                result = Arrow.DataAccessLayer.DRSMASTs.Insert(ref drsmast);
            }
            return result;
        }

        public static bool Delete(DRSMAST drsmast)
        {

            return Arrow.DataAccessLayer.DRSMASTs.Delete(drsmast);
        }
    }
 }

/*
 * Offers static find, save and delete access to area records through DataAccessLayer.Areas. Find
 * methods pass their filter, operator and sort arguments through unchanged. Save decides between
 * update and insert by looking the area up by ID first. Nothing is cached between calls.
 */
using System.Collections.Generic;
using System.Linq;
using NorlaVio.DataAccessLayer;
using NorlaVio.BusinessEntities;
using NorlaVio.BusinessEntities.Constants;

namespace NorlaVio.BusinessLogicLayer
{
    /// <summary>
    /// Static methods for inserting, updating, deleting, and
    /// selecting data to and from the Areas object.
    /// </summary>
    public class Areas
    {
        #region Find Methods

        public static List<NorlaVio.BusinessEntities.Area> Find()
        {
            return DataAccessLayer.Areas.SelectAll();
        }

        public static NorlaVio.BusinessEntities.Area FindByID(int ID)
        {
            // Save relies on this returning null for an ID that has no row.
            return DataAccessLayer.Areas.SelectById(ID);
        }

        public static List<NorlaVio.BusinessEntities.Area> FindBy(
            AreaFields fieldName, object value)
        {
            return DataAccessLayer.Areas.SelectBy(fieldName, 
                value);
        }

        public static List<NorlaVio.BusinessEntities.Area> FindBy(AreaFields fieldName, 
            string operatorType, object value)
        {
            // operatorType is passed as a string and is interpreted only by the data layer.
            return DataAccessLayer.Areas.SelectBy(fieldName, 
                operatorType, value);
        }

        public static List<NorlaVio.BusinessEntities.Area> FindBy(AreaFields fieldName, 
            object value, AreaFields sortField)
        {
            return DataAccessLayer.Areas.SelectBy(fieldName, 
                value, sortField);
        }

        public static List<NorlaVio.BusinessEntities.Area> FindBy(AreaFields fieldName, 
            string operatorType, object value, AreaFields sortField)
        {
            // Filters with the operator, then orders by sortField, all inside the data layer.
            return DataAccessLayer.Areas.SelectBy(fieldName, 
                operatorType, value, sortField);
        }
        #endregion

        #region Modify Methods

        public static bool Save(ref NorlaVio.BusinessEntities.Area area)
        {
            bool updated = false;

            // A stored row leads to Update; a null result leads to Insert. The check and the write
            // are separate calls.
            if (NorlaVio.DataAccessLayer.Areas.SelectById(area.ID) != null)
            {
                updated = NorlaVio.DataAccessLayer.Areas.Update(area);
            }
            else
            {
                // By ref, so the caller's variable ends up with whatever reference Insert leaves.
                updated = NorlaVio.DataAccessLayer.Areas.Insert(ref area);
            }

            return updated;
        }


        public static bool Delete(NorlaVio.BusinessEntities.Area area)
        {
            return NorlaVio.DataAccessLayer.Areas.Delete(area);
        }
        #endregion
    }
}

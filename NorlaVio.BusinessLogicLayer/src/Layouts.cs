/*
 * Gives the business tier a static gateway to stored layouts. Each finder, Save and Delete hands
 * its arguments unchanged to the data access class of the same name, so filtering, sorting and
 * operator handling all happen there. The class holds no state, and Save is the only method that
 * makes more than one call.
 */
using System;
using System.Collections.Generic;
using NorlaVio.BusinessEntities;
using NorlaVio.DataAccessLayer;

namespace NorlaVio.BusinessLogicLayer
{
    /// <summary>
    /// Business logic for Layout: passes each call through to the data access class of the same name.
    /// </summary>
    public class Layouts
    {
        public static List<NorlaVio.BusinessEntities.Layout> Find()
        {
            return NorlaVio.DataAccessLayer.Layouts.SelectAll();
        }

        public static NorlaVio.BusinessEntities.Layout FindByID(int ID)
        {
            return NorlaVio.DataAccessLayer.Layouts.SelectById(ID);
        }

        /// <summary>
        /// The field-and-value overloads build on each other: an optional operatorType string and
        /// an optional sortField are added in turn, and each overload forwards to the SelectBy
        /// overload with the same shape.
        /// </summary>
        public static List<NorlaVio.BusinessEntities.Layout> FindBy(NorlaVio.BusinessEntities.Constants.LayoutFields fieldName, object value)
        {
            return NorlaVio.DataAccessLayer.Layouts.SelectBy(fieldName, value);
        }

        public static List<NorlaVio.BusinessEntities.Layout> FindBy(NorlaVio.BusinessEntities.Constants.LayoutFields fieldName, string operatorType, object value)
        {
            return NorlaVio.DataAccessLayer.Layouts.SelectBy(fieldName, operatorType, value);
        }

        /// <summary>
        /// Two separate field conditions, each with its own operator, are passed in the same order
        /// to the data layer, which decides how they combine.
        /// </summary>
        public static List<NorlaVio.BusinessEntities.Layout> FindBy(NorlaVio.BusinessEntities.Constants.LayoutFields fieldName1, string operatorType1, object value1, NorlaVio.BusinessEntities.Constants.LayoutFields fieldName2, string operatorType2, object value2)
        {
            return NorlaVio.DataAccessLayer.Layouts.SelectBy(fieldName1, operatorType1, value1, fieldName2, operatorType2, value2);
        }

        public static List<NorlaVio.BusinessEntities.Layout> FindBy(NorlaVio.BusinessEntities.Constants.LayoutFields fieldName, object value, NorlaVio.BusinessEntities.Constants.LayoutFields sortField)
        {
            return NorlaVio.DataAccessLayer.Layouts.SelectBy(fieldName, value, sortField);
        }

        public static List<NorlaVio.BusinessEntities.Layout> FindBy(NorlaVio.BusinessEntities.Constants.LayoutFields fieldName, string operatorType, object value, NorlaVio.BusinessEntities.Constants.LayoutFields sortField)
        {
            return NorlaVio.DataAccessLayer.Layouts.SelectBy(fieldName, operatorType, value, sortField);
        }

        /// <summary>
        /// Updates the row when its ID exists, otherwise inserts it; an insert sets the new ID.
        /// </summary>
        public static bool Save(ref NorlaVio.BusinessEntities.Layout layout)
        {
            // The existence check and the write are two separate calls, not one atomic step. An ID
            // that is not stored goes to Insert, and any ID found goes to Update.
            if (NorlaVio.DataAccessLayer.Layouts.SelectById(layout.ID) != null)
            {
                return NorlaVio.DataAccessLayer.Layouts.Update(layout);
            }
            return NorlaVio.DataAccessLayer.Layouts.Insert(ref layout);
        }

        public static bool Delete(NorlaVio.BusinessEntities.Layout layout)
        {
            return NorlaVio.DataAccessLayer.Layouts.Delete(layout);
        }
    }
}

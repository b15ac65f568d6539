/*
 * Serves VehicleType records by forwarding each call to NorlaVio.DataAccessLayer.VehicleTypes,
 * with Find and FindBy mapping onto SelectAll, SelectById and the SelectBy overloads. Save alone
 * decides something: it looks the ID up and then chooses Update or Insert.
 */
using System;
using System.Collections.Generic;
using NorlaVio.BusinessEntities;
using NorlaVio.DataAccessLayer;

namespace NorlaVio.BusinessLogicLayer
{
    /// <summary>
    /// Business logic for VehicleType: passes each call through to the data access class of the same name.
    /// </summary>
    public class VehicleTypes
    {
        public static List<NorlaVio.BusinessEntities.VehicleType> Find()
        {
            // The class is qualified in full because the bare name VehicleTypes here would resolve
            // to this class, not to the data access class.
            return NorlaVio.DataAccessLayer.VehicleTypes.SelectAll();
        }

        public static NorlaVio.BusinessEntities.VehicleType FindByID(int ID)
        {
            return NorlaVio.DataAccessLayer.VehicleTypes.SelectById(ID);
        }

        public static List<NorlaVio.BusinessEntities.VehicleType> FindBy(NorlaVio.BusinessEntities.Constants.VehicleTypeFields fieldName, object value)
        {
            return NorlaVio.DataAccessLayer.VehicleTypes.SelectBy(fieldName, value);
        }

        public static List<NorlaVio.BusinessEntities.VehicleType> FindBy(NorlaVio.BusinessEntities.Constants.VehicleTypeFields fieldName, string operatorType, object value)
        {
            return NorlaVio.DataAccessLayer.VehicleTypes.SelectBy(fieldName, operatorType, value);
        }

        public static List<NorlaVio.BusinessEntities.VehicleType> FindBy(NorlaVio.BusinessEntities.Constants.VehicleTypeFields fieldName, object value, NorlaVio.BusinessEntities.Constants.VehicleTypeFields sortField)
        {
            // sortField names the column the data layer orders the matches by, while fieldName and
            // value still pick the rows.
            return NorlaVio.DataAccessLayer.VehicleTypes.SelectBy(fieldName, value, sortField);
        }

        public static List<NorlaVio.BusinessEntities.VehicleType> FindBy(NorlaVio.BusinessEntities.Constants.VehicleTypeFields fieldName, string operatorType, object value, NorlaVio.BusinessEntities.Constants.VehicleTypeFields sortField)
        {
            return NorlaVio.DataAccessLayer.VehicleTypes.SelectBy(fieldName, operatorType, value, sortField);
        }

        /// <summary>
        /// Updates the row when its ID exists, otherwise inserts it; an insert sets the new ID.
        /// </summary>
        public static bool Save(ref NorlaVio.BusinessEntities.VehicleType vehicletype)
        {
            // An ID the data layer finds means Update and a null lookup means Insert, so Save
            // makes two data calls either way.
            if (NorlaVio.DataAccessLayer.VehicleTypes.SelectById(vehicletype.ID) != null)
            {
                return NorlaVio.DataAccessLayer.VehicleTypes.Update(vehicletype);
            }
            // The entity goes by ref, so any object or ID that Insert writes into the reference
            // reaches the caller through Save.
            return NorlaVio.DataAccessLayer.VehicleTypes.Insert(ref vehicletype);
        }

        public static bool Delete(NorlaVio.BusinessEntities.VehicleType vehicletype)
        {
            return NorlaVio.DataAccessLayer.VehicleTypes.Delete(vehicletype);
        }
    }
}

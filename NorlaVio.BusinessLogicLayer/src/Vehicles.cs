/*
 * Gives the screens Vehicle records through thin pass-through methods on
 * NorlaVio.DataAccessLayer.Vehicles, returning results exactly as that layer produces them. Save
 * reads the row by ID before writing so it can pick Update or Insert.
 */
using System;
using System.Collections.Generic;
using NorlaVio.BusinessEntities;
using NorlaVio.DataAccessLayer;

namespace NorlaVio.BusinessLogicLayer
{
    /// <summary>
    /// Business logic for Vehicle: passes each call through to the data access class of the same name.
    /// </summary>
    public class Vehicles
    {
        public static List<NorlaVio.BusinessEntities.Vehicle> Find()
        {
            // The data access class needs its full name, because inside this class the simple name
            // Vehicles means this class.
            return NorlaVio.DataAccessLayer.Vehicles.SelectAll();
        }

        public static NorlaVio.BusinessEntities.Vehicle FindByID(int ID)
        {
            return NorlaVio.DataAccessLayer.Vehicles.SelectById(ID);
        }

        public static List<NorlaVio.BusinessEntities.Vehicle> FindBy(NorlaVio.BusinessEntities.Constants.VehicleFields fieldName, object value)
        {
            return NorlaVio.DataAccessLayer.Vehicles.SelectBy(fieldName, value);
        }

        public static List<NorlaVio.BusinessEntities.Vehicle> FindBy(NorlaVio.BusinessEntities.Constants.VehicleFields fieldName, string operatorType, object value)
        {
            // This form adds operatorType, which is passed through unchanged for the data layer to
            // interpret.
            return NorlaVio.DataAccessLayer.Vehicles.SelectBy(fieldName, operatorType, value);
        }

        public static List<NorlaVio.BusinessEntities.Vehicle> FindBy(NorlaVio.BusinessEntities.Constants.VehicleFields fieldName, object value, NorlaVio.BusinessEntities.Constants.VehicleFields sortField)
        {
            return NorlaVio.DataAccessLayer.Vehicles.SelectBy(fieldName, value, sortField);
        }

        public static List<NorlaVio.BusinessEntities.Vehicle> FindBy(NorlaVio.BusinessEntities.Constants.VehicleFields fieldName, string operatorType, object value, NorlaVio.BusinessEntities.Constants.VehicleFields sortField)
        {
            return NorlaVio.DataAccessLayer.Vehicles.SelectBy(fieldName, operatorType, value, sortField);
        }

        /// <summary>
        /// Updates the row when its ID exists, otherwise inserts it; an insert sets the new ID.
        /// </summary>
        public static bool Save(ref NorlaVio.BusinessEntities.Vehicle vehicle)
        {
            // The ID decides the branch: a stored row means Update with the entity as given, and
            // none means Insert.
            if (NorlaVio.DataAccessLayer.Vehicles.SelectById(vehicle.ID) != null)
            {
                return NorlaVio.DataAccessLayer.Vehicles.Update(vehicle);
            }
            // Only this branch passes the entity by ref, which lets Insert change the caller's
            // reference.
            return NorlaVio.DataAccessLayer.Vehicles.Insert(ref vehicle);
        }

        public static bool Delete(NorlaVio.BusinessEntities.Vehicle vehicle)
        {
            // The whole entity is handed over, and the data layer's answer is returned without
            // checking that the row exists first.
            return NorlaVio.DataAccessLayer.Vehicles.Delete(vehicle);
        }
    }
}

/*
 * Lets the business tier read and write MSDS register rows without calling the data access layer
 * directly. Every method forwards its arguments unchanged to the matching member of the data
 * access class of the same name and returns its result as is. Save alone combines two calls: a
 * lookup by ID, then an update or an insert.
 */
using System;
using System.Collections.Generic;
using NorlaVio.BusinessEntities;
using NorlaVio.DataAccessLayer;

namespace NorlaVio.BusinessLogicLayer
{
    /// <summary>
    /// Business logic for MSDSRegister: passes each call through to the data access class of the same name.
    /// </summary>
    public class MSDSRegisters
    {
        public static List<NorlaVio.BusinessEntities.MSDSRegister> Find()
        {
            return NorlaVio.DataAccessLayer.MSDSRegisters.SelectAll();
        }

        public static NorlaVio.BusinessEntities.MSDSRegister FindByID(int ID)
        {
            return NorlaVio.DataAccessLayer.MSDSRegisters.SelectById(ID);
        }

        public static List<NorlaVio.BusinessEntities.MSDSRegister> FindBy(NorlaVio.BusinessEntities.Constants.MSDSRegisterFields fieldName, object value)
        {
            return NorlaVio.DataAccessLayer.MSDSRegisters.SelectBy(fieldName, value);
        }

        /// <summary>
        /// operatorType is forwarded as text, so it must be a form that the data layer's SelectBy
        /// accepts.
        /// </summary>
        public static List<NorlaVio.BusinessEntities.MSDSRegister> FindBy(NorlaVio.BusinessEntities.Constants.MSDSRegisterFields fieldName, string operatorType, object value)
        {
            return NorlaVio.DataAccessLayer.MSDSRegisters.SelectBy(fieldName, operatorType, value);
        }

        public static List<NorlaVio.BusinessEntities.MSDSRegister> FindBy(NorlaVio.BusinessEntities.Constants.MSDSRegisterFields fieldName, object value, NorlaVio.BusinessEntities.Constants.MSDSRegisterFields sortField)
        {
            return NorlaVio.DataAccessLayer.MSDSRegisters.SelectBy(fieldName, value, sortField);
        }

        public static List<NorlaVio.BusinessEntities.MSDSRegister> FindBy(NorlaVio.BusinessEntities.Constants.MSDSRegisterFields fieldName, string operatorType, object value, NorlaVio.BusinessEntities.Constants.MSDSRegisterFields sortField)
        {
            return NorlaVio.DataAccessLayer.MSDSRegisters.SelectBy(fieldName, operatorType, value, sortField);
        }

        /// <summary>
        /// Updates the row when its ID exists, otherwise inserts it; an insert sets the new ID.
        /// </summary>
        public static bool Save(ref NorlaVio.BusinessEntities.MSDSRegister msdsregister)
        {
            // Insert receives the object by ref, so the caller's variable ends up holding whatever
            // object Insert leaves there; Update gets it by value and cannot replace it.
            if (NorlaVio.DataAccessLayer.MSDSRegisters.SelectById(msdsregister.ID) != null)
            {
                return NorlaVio.DataAccessLayer.MSDSRegisters.Update(msdsregister);
            }
            return NorlaVio.DataAccessLayer.MSDSRegisters.Insert(ref msdsregister);
        }

        /// <summary>
        /// The data layer's result is returned unchanged; no check is made here that the row exists
        /// first.
        /// </summary>
        public static bool Delete(NorlaVio.BusinessEntities.MSDSRegister msdsregister)
        {
            return NorlaVio.DataAccessLayer.MSDSRegisters.Delete(msdsregister);
        }
    }
}

/*
 * Exposes VehicleTransaction records to the screens by handing every read, save and delete
 * straight to NorlaVio.DataAccessLayer.VehicleTransactions, adding no caching or checks of its
 * own. The only logic is in Save, which reads by ID first to choose between the data layer's
 * Update and Insert.
 */
using System;
using System.Collections.Generic;
using NorlaVio.BusinessEntities;
using NorlaVio.DataAccessLayer;

namespace NorlaVio.BusinessLogicLayer
{
    /// <summary>
    /// Business logic for VehicleTransaction: passes each call through to the data access class of the same name.
    /// </summary>
    public class VehicleTransactions
    {
        public static List<NorlaVio.BusinessEntities.VehicleTransaction> Find()
        {
            // The data access class is written in full because inside this class the bare name
            // VehicleTransactions would bind to this class itself, and the call would recurse.
            return NorlaVio.DataAccessLayer.VehicleTransactions.SelectAll();
        }

        public static NorlaVio.BusinessEntities.VehicleTransaction FindByID(int ID)
        {
            return NorlaVio.DataAccessLayer.VehicleTransactions.SelectById(ID);
        }

        public static List<NorlaVio.BusinessEntities.VehicleTransaction> FindBy(NorlaVio.BusinessEntities.Constants.VehicleTransactionFields fieldName, object value)
        {
            return NorlaVio.DataAccessLayer.VehicleTransactions.SelectBy(fieldName, value);
        }

        public static List<NorlaVio.BusinessEntities.VehicleTransaction> FindBy(NorlaVio.BusinessEntities.Constants.VehicleTransactionFields fieldName, string operatorType, object value)
        {
            // operatorType goes to the data layer as given, so it must be one that layer accepts.
            return NorlaVio.DataAccessLayer.VehicleTransactions.SelectBy(fieldName, operatorType, value);
        }

        public static List<NorlaVio.BusinessEntities.VehicleTransaction> FindBy(NorlaVio.BusinessEntities.Constants.VehicleTransactionFields fieldName, object value, NorlaVio.BusinessEntities.Constants.VehicleTransactionFields sortField)
        {
            return NorlaVio.DataAccessLayer.VehicleTransactions.SelectBy(fieldName, value, sortField);
        }

        public static List<NorlaVio.BusinessEntities.VehicleTransaction> FindBy(NorlaVio.BusinessEntities.Constants.VehicleTransactionFields fieldName, string operatorType, object value, NorlaVio.BusinessEntities.Constants.VehicleTransactionFields sortField)
        {
            return NorlaVio.DataAccessLayer.VehicleTransactions.SelectBy(fieldName, operatorType, value, sortField);
        }

        /// <summary>
        /// Updates the row when its ID exists, otherwise inserts it; an insert sets the new ID.
        /// </summary>
        public static bool Save(ref NorlaVio.BusinessEntities.VehicleTransaction vehicletransaction)
        {
            // Every save costs one extra read. A non-null row for this ID sends the entity to
            // Update, and a null result sends it to Insert.
            if (NorlaVio.DataAccessLayer.VehicleTransactions.SelectById(vehicletransaction.ID) != null)
            {
                return NorlaVio.DataAccessLayer.VehicleTransactions.Update(vehicletransaction);
            }
            // Insert takes the entity by ref, and Save's own ref parameter carries whatever it
            // assigns back to the caller's variable.
            return NorlaVio.DataAccessLayer.VehicleTransactions.Insert(ref vehicletransaction);
        }

        public static bool Delete(NorlaVio.BusinessEntities.VehicleTransaction vehicletransaction)
        {
            // The data layer's result is returned as is, and no existence check comes first.
            return NorlaVio.DataAccessLayer.VehicleTransactions.Delete(vehicletransaction);
        }
    }
}

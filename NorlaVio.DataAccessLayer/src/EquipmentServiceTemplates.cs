/*
 * Maps rows of the EquipmentServiceTemplates table to EquipmentServiceTemplate objects and back,
 * using plain SQL text built from the column-name fields below. Every read method opens a
 * connection from DataConnection, runs a SELECT, turns each row into an object through ToObject
 * and passes the result through LoadObject or LoadObjects before returning. Insert, Update and
 * Delete each send one parameterised statement and report success as a positive affected-row
 * count. Insert also copies the identity value generated by the database back onto the caller's
 * object, so a later Update or Delete of that object targets the new row.
 */
using System;
using System.Collections.Generic;
using System.Linq;
using System.Data;
using DotNetHelpers;
using NorlaVio.BusinessEntities;
using NorlaVio.BusinessEntities.Constants;

namespace NorlaVio.DataAccessLayer
{
    /// <summary>
    ///  All Data Access methods for EquipmentServiceTemplates Table.
    /// </summary>	
    public class EquipmentServiceTemplates : DataAccessObject
    {
        #region Constructor
        
        #endregion

        #region Private Properties
        /// <summary>
        /// Table and column names shared by every SQL string and by ToObject's reader lookups; each
        /// must match the database schema exactly, or queries fail at run time and ToObject cannot
        /// find its columns.
        /// </summary>
        private static string _tableName = "EquipmentServiceTemplates";
		private static string _ID = "ID";
		private static string _ParentID = "ParentID";
		private static string _EquipID = "EquipID";
		private static string _EquipType = "EquipType";
		private static string _ServiceType = "ServiceType";
		private static string _ServiceName = "ServiceName";
		private static string _IntervalHours = "IntervalHours";
		private static string _IntervalKilometres = "IntervalKilometres";
		private static string _ServiceDetails = "ServiceDetails";
		private static string _PartsRequired = "PartsRequired";

        #endregion

        #region Public Methods
        /// <summary>
        ///  This method Select all the records from EquipmentServiceTemplates
        /// </summary>		
        public static List<EquipmentServiceTemplate> SelectAll()
        {
            // Rows are gathered while the connection is open; the using block closes the
            // connection before LoadObjects runs.
            List<EquipmentServiceTemplate> equipmentservicetemplates = new List<EquipmentServiceTemplate>();
            using (IDbConnection connection = DataConnection.Connection())
            {
                string sql = "SELECT * FROM " + _tableName;
                IDbCommand command = DataConnection.Command(connection, sql);
                connection.Open();
                IDataReader reader = command.ExecuteReader();
                while (reader.Read())
                {                    
                    equipmentservicetemplates.Add(ToObject(reader));
                }
            }
            // An empty table gives an empty list, never null.
            return LoadObjects(equipmentservicetemplates);
        }

		/// <summary>
        ///  This method selects one record by id from EquipmentServiceTemplates
        /// </summary>		
        public static EquipmentServiceTemplate SelectById(Int32 id)
        {
			// Starts from a new object so that, when no row matches, the ID test below sees the
			// freshly constructed value instead of a row's value.
			EquipmentServiceTemplate equipmentservicetemplate = new EquipmentServiceTemplate();
            using (IDbConnection connection = DataConnection.Connection())
            {
              	string sql = string.Format("SELECT * FROM {0} WHERE {1}=@ID", _tableName,_ID);
                IDbCommand command = DataConnection.Command(connection, sql);
                AddParameter(command,"ID", id);
                connection.Open();
                IDataReader reader = command.ExecuteReader();
                // The loop keeps only the last row read; with ID as the key at most one row is
                // expected.
                while (reader.Read())
                {
                    equipmentservicetemplate = ToObject(reader);
                }
            }
            // Returns the row only when its ID is above zero; when no row was read, or the row's
            // ID is zero or negative, the caller gets null.
            if (equipmentservicetemplate.ID > 0)
            {
                return LoadObject(equipmentservicetemplate);
            }
            else
            {
                return null;
            }
        
        }
	
		/// <summary>
        ///  This method Select all the  EquipmentServiceTemplates by specific condition
        /// </summary>	
        public static List<EquipmentServiceTemplate> SelectBy(EquipmentServiceTemplateFields fieldName, object value)
        {                                
            List<EquipmentServiceTemplate> equipmentservicetemplates = new List<EquipmentServiceTemplate>();
            using (IDbConnection connection = DataConnection.Connection())
            {
                // The column name comes from the enum member's name, so each member must be
                // spelled like its column; for a member named EquipID and a value of 5 this runs
                // "SELECT * FROM EquipmentServiceTemplates WHERE EquipID = @value" with @value set
                // to 5.
                string sql = "SELECT * FROM " + _tableName + " WHERE " + fieldName.ToString() + " = @value";
                IDbCommand command = DataConnection.Command(connection, sql);
                // The value travels as a parameter rather than being pasted into the SQL text,
                // which also lets strings and dates go through unchanged.
                AddParameter(command,"@value", value);
                connection.Open();
                IDataReader reader = command.ExecuteReader();
                while (reader.Read())
                {                    
                    equipmentservicetemplates.Add(ToObject(reader));
                }
            }
            return LoadObjects(equipmentservicetemplates);
        }
        
      	/// <summary>
        ///  This method Select all the EquipmentServiceTemplates by specific condition using Operator
        /// </summary>	
        public static List<EquipmentServiceTemplate> SelectBy(EquipmentServiceTemplateFields fieldName, string operatorType, object value)
        {
            List<EquipmentServiceTemplate> equipmentservicetemplates = new List<EquipmentServiceTemplate>();
            using (IDbConnection connection = DataConnection.Connection())
            {
                // The text returned by CheckOperator sits between the column and @value, so a
                // caller asking for rows above a number gets "WHERE IntervalHours > @value" style
                // SQL, provided CheckOperator returns that operator.
                string sql = "SELECT * FROM " + _tableName + " WHERE " + fieldName.ToString() + " " + CheckOperator(operatorType) + " @value";
                IDbCommand command = DataConnection.Command(connection, sql);
                AddParameter(command,"@value", value);
                connection.Open();
                IDataReader reader = command.ExecuteReader();
                while (reader.Read())
                {                    
                    equipmentservicetemplates.Add(ToObject(reader));
                }
            }
            return LoadObjects(equipmentservicetemplates);          
        }
        /// <summary>
        ///  This method Select all the EquipmentServiceTemplates by specific condition
        /// </summary>	
        public static List<EquipmentServiceTemplate> SelectBy(EquipmentServiceTemplateFields fieldName, object value, EquipmentServiceTemplateFields sortField)
        {                                
            List<EquipmentServiceTemplate> equipmentservicetemplates = new List<EquipmentServiceTemplate>();
            using (IDbConnection connection = DataConnection.Connection())
            {
                // Same filter as the two-argument overload, with the rows ordered by the sort
                // field's column name, ascending unless the database is told otherwise.
                string sql = "SELECT * FROM " + _tableName + " WHERE " + fieldName.ToString() + " = @value ORDER BY "+sortField.ToString();
                IDbCommand command = DataConnection.Command(connection, sql);
                AddParameter(command,"@value", value);
                connection.Open();
                IDataReader reader = command.ExecuteReader();
                while (reader.Read())
                {                    
                    equipmentservicetemplates.Add(ToObject(reader));
                }
            }
            return LoadObjects(equipmentservicetemplates);
        }
      	/// <summary>
        ///  This method Select all the EquipmentServiceTemplates by specific condition using Operator
        /// </summary>	
        public static List<EquipmentServiceTemplate> SelectBy(EquipmentServiceTemplateFields fieldName, string operatorType, object value, EquipmentServiceTemplateFields sortField)
        {
            List<EquipmentServiceTemplate> equipmentservicetemplates = new List<EquipmentServiceTemplate>();
            using (IDbConnection connection = DataConnection.Connection())
            {
                // Combines the operator filter with the ordering; both column names come from enum
                // member names, so both must match real columns.
                string sql = "SELECT * FROM " + _tableName + " WHERE " + fieldName.ToString() + " " + CheckOperator(operatorType) + " @value ORDER BY "+sortField.ToString();
                IDbCommand command = DataConnection.Command(connection, sql);
                AddParameter(command,"@value", value);
                connection.Open();
                IDataReader reader = command.ExecuteReader();
                while (reader.Read())
                {                    
                    equipmentservicetemplates.Add(ToObject(reader));
                }
            }
            return LoadObjects(equipmentservicetemplates);          
        }
		/// <summary>
        ///  This method Inserts a record into EquipmentServiceTemplates
        /// </summary>	
		public static Boolean Insert(ref EquipmentServiceTemplate equipmentservicetemplate)
		{
			// Stays zero if the statement never runs, which makes the method return false.
			int result = 0;
			using (IDbConnection connection = DataConnection.Connection())
			{
				// The INSERT and the SET run as one batch on SQL Server; SCOPE_IDENTITY() gives
				// the identity value created by this INSERT in this scope, so triggers or other
				// sessions inserting at the same time do not change the ID written to @ID.
				string sql = "INSERT INTO " + _tableName + " (" + _ParentID + ", " + _EquipID + ", " + _EquipType + ", " + _ServiceType + ", " + _ServiceName + ", " + _IntervalHours + ", " + 
_IntervalKilometres + ", " + _ServiceDetails + ", " + _PartsRequired + ") VALUES (@ParentID, @EquipID, @EquipType, @ServiceType, @ServiceName, @IntervalHours, @IntervalKilometres, @ServiceDetails, @PartsRequired) SET @ID = SCOPE_IDENTITY();";
				IDbCommand command = DataConnection.Command(connection, sql);
				AddParameter(command, "ParentID", equipmentservicetemplate.ParentID);
				AddParameter(command, "EquipID", equipmentservicetemplate.EquipID);
				AddParameter(command, "EquipType", equipmentservicetemplate.EquipType);
				AddParameter(command, "ServiceType", equipmentservicetemplate.ServiceType);
				AddParameter(command, "ServiceName", equipmentservicetemplate.ServiceName);
				AddParameter(command, "IntervalHours", equipmentservicetemplate.IntervalHours);
				AddParameter(command, "IntervalKilometres", equipmentservicetemplate.IntervalKilometres);
				AddParameter(command, "ServiceDetails", equipmentservicetemplate.ServiceDetails);
				AddParameter(command, "PartsRequired", equipmentservicetemplate.PartsRequired);
				// The ID parameter is output-only and typed Int32; its value is filled in by the
				// SET statement once the batch has run.
				AddParameter(command, "ID", null, DbType.Int32, ParameterDirection.Output);
				// The parameter is fetched by name from the collection so that its value can be
				// read after execution.
				IDataParameter outputParameter = (IDataParameter)command.Parameters["ID"];
				connection.Open();
				result = command.ExecuteNonQuery();
				// Writes the new key onto the passed object; if the batch leaves @ID without an
				// int value, this unboxing cast throws instead of setting the ID.
				equipmentservicetemplate.ID = (int) outputParameter.Value;
			}
			// ExecuteNonQuery counts the rows the INSERT changed, so one inserted row gives true.
			return result>0;
		}
        
		/// <summary>
        ///  This method updates a record's detail in the EquipmentServiceTemplates 
        /// </summary>	
	    public static Boolean Update(EquipmentServiceTemplate equipmentservicetemplate)
        {
            int result = 0;           
            using (IDbConnection connection = DataConnection.Connection())
            {
				// Every column except ID is overwritten, so fields left at their defaults on the
				// object replace whatever the row held; the WHERE clause matches on ID alone.
				string sql = "UPDATE " + _tableName + " SET " + _ParentID + "=@ParentID, " + _EquipID + "=@EquipID, " + _EquipType + "=@EquipType, " + _ServiceType + "=@ServiceType, " + _ServiceName + "=@ServiceName, " + _IntervalHours + "=@IntervalHours, " + 
_IntervalKilometres + "=@IntervalKilometres, " + _ServiceDetails + "=@ServiceDetails, " + _PartsRequired + "=@PartsRequired WHERE " + _ID + "=@ID";
                IDbCommand command = DataConnection.Command(connection, sql);
				// An ID that matches no row makes the UPDATE change nothing, and the method then
				// returns false instead of throwing.
				AddParameter(command,"ID", equipmentservicetemplate.ID);
				AddParameter(command, "ParentID", equipmentservicetemplate.ParentID);
				AddParameter(command, "EquipID", equipmentservicetemplate.EquipID);
				AddParameter(command, "EquipType", equipmentservicetemplate.EquipType);
				AddParameter(command, "ServiceType", equipmentservicetemplate.ServiceType);
				AddParameter(command, "ServiceName", equipmentservicetemplate.ServiceName);
				AddParameter(command, "IntervalHours", equipmentservicetemplate.IntervalHours);
				AddParameter(command, "IntervalKilometres", equipmentservicetemplate.IntervalKilometres);
				AddParameter(command, "ServiceDetails", equipmentservicetemplate.ServiceDetails);
				AddParameter(command, "PartsRequired", equipmentservicetemplate.PartsRequired);
                connection.Open();                
                result = command.ExecuteNonQuery();              
            }   
            return result > 0;         
        }
        
		/// <summary>
        ///  This method deletes a record from the EquipmentServiceTemplates 
        /// </summary>	
        public static Boolean Delete(EquipmentServiceTemplate equipmentservicetemplate)
        {
            int result = 0;
            using (IDbConnection connection = DataConnection.Connection())
            {
				// Only the object's ID is used; the other fields are ignored when choosing the row
				// to delete.
				string sql = string.Format("DELETE FROM {0} WHERE {1}=@ID", _tableName, _ID);
                IDbCommand command = DataConnection.Command(connection, sql);
				AddParameter(command,"ID", equipmentservicetemplate.ID);
                connection.Open();
                result = command.ExecuteNonQuery();
            }
            // False means no row had that ID, for example when the row was already deleted.
            return result > 0;      
        }          
        #endregion

        #region Private Methods
        

        /// <summary>
        /// Builds one object from the reader's current row, so the caller must already have called
        /// Read and got true. ID is read without a DBNull check and must hold a value; each other
        /// column is checked for DBNull, and a NULL leaves that property at whatever the new object
        /// starts with. Integer columns go through ToString and int.Parse, so a value outside the
        /// Int32 range or holding a decimal point throws a parse exception.
        /// </summary>
        private static EquipmentServiceTemplate ToObject(IDataReader reader)
        {
            EquipmentServiceTemplate equipmentservicetemplate = new EquipmentServiceTemplate();
			equipmentservicetemplate.ID = int.Parse(reader[_ID].ToString());
			if (reader[_ParentID] != DBNull.Value)
			{
				equipmentservicetemplate.ParentID = int.Parse(reader[_ParentID].ToString());
			}
			if (reader[_EquipID] != DBNull.Value)
			{
				equipmentservicetemplate.EquipID = int.Parse(reader[_EquipID].ToString());
			}
			if (reader[_EquipType] != DBNull.Value)
			{
				equipmentservicetemplate.EquipType = int.Parse(reader[_EquipType].ToString());
			}
			if (reader[_ServiceType] != DBNull.Value)
			{
				equipmentservicetemplate.ServiceType = reader[_ServiceType].ToString();
			}
			if (reader[_ServiceName] != DBNull.Value)
			{
				equipmentservicetemplate.ServiceName = reader[_ServiceName].ToString();
			}
			if (reader[_IntervalHours] != DBNull.Value)
			{
				equipmentservicetemplate.IntervalHours = int.Parse(reader[_IntervalHours].ToString());
			}
			if (reader[_IntervalKilometres] != DBNull.Value)
			{
				equipmentservicetemplate.IntervalKilometres = int.Parse(reader[_IntervalKilometres].ToString());
			}
			if (reader[_ServiceDetails] != DBNull.Value)
			{
				equipmentservicetemplate.ServiceDetails = reader[_ServiceDetails].ToString();
			}
			if (reader[_PartsRequired] != DBNull.Value)
			{
				// bool.Parse accepts only "True" or "False" in any letter case, which is what a
				// bit column gives through ToString; a column returning 1 or 0 as a number would
				// throw FormatException here.
				equipmentservicetemplate.PartsRequired = bool.Parse(reader[_PartsRequired].ToString());
			}
            return equipmentservicetemplate;
        }

        /// <summary>
        /// Returns the same instance unchanged; every select method passes its results through
        /// here, so extra per-object loading added in this method would apply to all reads.
        /// </summary>
        private static EquipmentServiceTemplate LoadObject(EquipmentServiceTemplate equipmentservicetemplate)
        {
           return equipmentservicetemplate;
        }

        private static List<EquipmentServiceTemplate> LoadObjects(List<EquipmentServiceTemplate> equipmentservicetemplates)
        {
            // A new list is built, so the list handed in is not changed even if LoadObject later
            // returns different instances.
            List<EquipmentServiceTemplate> loadedobjects = new List<EquipmentServiceTemplate>();
            foreach (EquipmentServiceTemplate item in equipmentservicetemplates)
            {
               loadedobjects.Add(LoadObject(item));
            }
            return loadedobjects;
        }
         
        #endregion
    }
}

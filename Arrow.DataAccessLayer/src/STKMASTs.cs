using System;
using System.Collections.Generic;
using System.Data;
using Arrow.BusinessEntities;
using Arrow.BusinessEntities.Constants;

namespace Arrow.DataAccessLayer
{
    /// <summary>
    /// Data access for the STKMAST table. Every method opens and disposes its own connection, so
    /// calls share no transaction, and each returns detached STKMAST objects.
    /// </summary>
    public class STKMASTs : DataAccessObject
    {
        /// <summary>
        /// These names must equal the database column names and the keys ToObject reads, or queries
        /// and mapping will fail at run time.
        /// </summary>
        private static string _tableName = "STKMAST";
        private static string _RECNUM = "RECNUM";        
        private static string _STOCK_CODE = "STOCK_CODE";
        private static string _STOCK_ALPHA = "STOCK_ALPHA";
        private static string _STOCK_FILLER = "STOCK_FILLER";
        private static string _ON_HAND_QTY = "ON_HAND_QTY";
        private static string _ALLOCATED_QTY = "ALLOCATED_QTY";
        private static string _BACKORDER_QTY = "BACKORDER_QTY";
        private static string _ON_ORDER_QTY = "ON_ORDER_QTY";
        private static string _UNIT_OF_MEASURE = "UNIT_OF_MEASURE";
        private static string _SELLING_PRICE1 = "SELLING_PRICE1";
        private static string _SELLING_PRICE2 = "SELLING_PRICE2";
        private static string _SELLING_PRICE3 = "SELLING_PRICE3";
        private static string _LAST_COST = "LAST_COST";
        private static string _STOCK_NAME = "STOCK_NAME";

        /// <summary>
        /// These are the only operators the operator overloads of SelectBy will put into the SQL
        /// text. Any entry added here is pasted into the query verbatim, so it has to be a
        /// complete, valid comparison operator.
        /// </summary>
        private static readonly string[] _allowedOperators =
            { "=", "<>", "!=", "<", ">", "<=", ">=", "LIKE", "NOT LIKE" };


/*
 * STKMAST SELECT functions
 */
            
 /*
  * This function selects all records in the table.
  */
        public static List<STKMAST> SelectAll()
        {
            List<STKMAST> stkmasts = new List<STKMAST>();

            // using block will ensure that everything disposes propertly
            using (IDbConnection connection = DataConnection.Connection())
            {
                // Specify the query and wrap with Command object...
                string sql = "SELECT * FROM " + STKMASTs._tableName;
                IDbCommand command = DataConnection.Command(connection, sql);

                // Open the connection...
                connection.Open();

                // Execute the command
                IDataReader reader = command.ExecuteReader();

                // Loop through the records
                while (reader.Read())
                {
                    // Tranform the record to an object
                    STKMAST stkmast = STKMASTs.ToObject(reader);

                    // Store the result
                    stkmasts.Add(stkmast);
                }
            }

            // Pass the results through the common loading step
            return STKMASTs.LoadObjects(stkmasts);
        }

/*
 * This function return the result for the specified ID.  
 * Ordering is moot because PK is unique.
 */
        public static STKMAST SelectById(int id)
        {
            // This placeholder stands in for "not found". The RECNUM check below treats a RECNUM
            // of zero or less as no match and returns null. If several rows ever matched, the loop
            // would keep only the last one.
            STKMAST stkmast = new STKMAST();
            

            using (IDbConnection connection = DataConnection.Connection())
            {
                // Specify the query and wrap with Command object...
                string sql = string.Format("SELECT * FROM {0} WHERE {1}=@RECNUM",
                                           STKMASTs._tableName, STKMASTs._RECNUM);
                IDbCommand command = DataConnection.Command(connection, sql);

                // Construct parameters and add them to the command object...
                DataAccessObject.AddParameter(command, "RECNUM", id);

                // Open the connection...
                connection.Open();

                // Execute the command...
                IDataReader reader = command.ExecuteReader();

                // Loop through the records
                while (reader.Read())
                {
                    // Transfrom the record to an object
                    stkmast = STKMASTs.ToObject(reader);
                }
            }

            // Pass the result through the common loading step
            if (stkmast.RECNUM > 0)
            {
                // Reached only when a row was read and its RECNUM is positive.
                return LoadObject(stkmast);
            }

            // If not found return null.
            return null;
        }


/*
 * This function accepts a enum containing the fieldName you want to search by
 * and an object value.
 */
        public static List<STKMAST> SelectBy(STKMASTFields fieldName, object value)
        {
            // An empty list is returned when no row matches.
            List<STKMAST> stkmasts = new List<STKMAST>();

            // using block will ensure that everything disposes propertly
            using (IDbConnection connection = DataConnection.Connection())
            {
                // Specify the query and wrap with Command object...
                string sql = "SELECT * FROM " + _tableName + " WHERE " 
                           + fieldName.ToString() + " = @value";
                // The WHERE column is fieldName.ToString(), so the enum member names must equal
                // the table's column names.
                IDbCommand command = DataConnection.Command(connection, sql);

                // Construct parameters and add them to the command object...
                DataAccessObject.AddParameter(command, "@value", value);

                // Open the connection...
                connection.Open();

                // Execute the command
                IDataReader reader = command.ExecuteReader();

                // Loop through the records
                while (reader.Read())
                {
                    // Tranform the record to an object
                    STKMAST stkmast = STKMASTs.ToObject(reader);

                    // Store the result
                    stkmasts.Add(stkmast);
                }
            }

            // Pass the results through the common loading step
            return STKMASTs.LoadObjects(stkmasts);
        }


/*
 * This function accepts a operator type as string, a enum containing the fieldName 
 * you want to search by and an object value.
 */
        public static List<STKMAST> SelectBy(STKMASTFields fieldName, string operatorType, object value)
        {
            List<STKMAST> stkmasts = new List<STKMAST>();

            // using block will ensure that everything disposes propertly
            using (IDbConnection connection = DataConnection.Connection())
            {
                // Specify the query and wrap with Command object...
                string sql = "SELECT * FROM " + _tableName + " WHERE "
                           + fieldName.ToString() + " " + CheckOperator(operatorType) + " @value";
                // The enum name is used directly as the column name, and the operator comes back
                // from CheckOperator. Only the value travels as a parameter.
                IDbCommand command = DataConnection.Command(connection, sql);

                // Construct parameters and add them to the command object...
                DataAccessObject.AddParameter(command, "@value", value);

                // Open the connection...
                connection.Open();

                // Execute the command
                IDataReader reader = command.ExecuteReader();

                // Loop through the records
                while (reader.Read())
                {
                    // Tranform the record to an object
                    STKMAST stkmast = STKMASTs.ToObject(reader);

                    // Store the result
                    stkmasts.Add(stkmast);
                }
            }

            // Pass the results through the common loading step
            return STKMASTs.LoadObjects(stkmasts);
        }


/*
 * This function accepts a enum containing the fieldName you want to search by
 * and an object value.
 *
 * The function also polls an enum parameter for sort field.
 */
        public static List<STKMAST> SelectBy(STKMASTFields fieldName, object value,
                                             STKMASTFields sortField)
        {
            List<STKMAST> stkmasts = new List<STKMAST>();

            // using block will ensure that everything disposes propertly
            using (IDbConnection connection = DataConnection.Connection())
            {
                // Specify the query and wrap with Command object...
                string sql = "SELECT * FROM " + _tableName + " WHERE "
                           + fieldName.ToString() + " = @value ORDER BY "
                           + sortField.ToString();
                // Ordering uses the enum name of sortField as the column, so each STKMASTFields
                // member must match a real column name.
                IDbCommand command = DataConnection.Command(connection, sql);

                // Construct parameters and add them to the command object...
                DataAccessObject.AddParameter(command, "@value", value);

                // Open the connection...
                connection.Open();

                // Execute the command
                IDataReader reader = command.ExecuteReader();

                // Loop through the records
                while (reader.Read())
                {
                    // Tranform the record to an object
                    STKMAST stkmast = STKMASTs.ToObject(reader);

                    // Store the result
                    stkmasts.Add(stkmast);
                }
            }

            // Pass the results through the common loading step
            return STKMASTs.LoadObjects(stkmasts);
        }


/*
 * This function accepts a operator type as string, a enum containing the fieldName
 * you want to search by and an object value.
 *
 * The function also polls an enum parameter for sort field.
 */
        public static List<STKMAST> SelectBy(STKMASTFields fieldName, string operatorType,
                                             object value, STKMASTFields sortField)
        {
            List<STKMAST> stkmasts = new List<STKMAST>();

            // using block will ensure that everything disposes propertly
            using (IDbConnection connection = DataConnection.Connection())
            {
                // Specify the query and wrap with Command object...
                string sql = "SELECT * FROM " + _tableName + " WHERE "
                           + fieldName.ToString() + " " + CheckOperator(operatorType) + " @value"
                           + " ORDER BY " + sortField.ToString();
                // The filter column and the sort column both come from enum names, and the
                // operator was checked by CheckOperator. Rows come back in the database's ORDER BY
                // order, and LoadObjects keeps that order.
                IDbCommand command = DataConnection.Command(connection, sql);

                // Construct parameters and add them to the command object...
                DataAccessObject.AddParameter(command, "@value", value);

                // Open the connection...
                connection.Open();

                // Execute the command
                IDataReader reader = command.ExecuteReader();

                // Loop through the records
                while (reader.Read())
                {
                    // Tranform the record to an object
                    STKMAST stkmast = STKMASTs.ToObject(reader);

                    // Store the result
                    stkmasts.Add(stkmast);
                }
            }

            // Pass the results through the common loading step
            return STKMASTs.LoadObjects(stkmasts);
        }
        

/*
 * This function inserts a database record for the values in the STKMAST object.
 * Result is true if successful, otherwise  false.
 *
 * This function uses an output parameter to return the auto created
 * PK value and update the STKMAST object.
 */
        public static bool Insert(ref STKMAST stkmast)
        {
            // Stays 0 if the command throws before running. The exception propagates, so false
            // means the database reported no affected rows.
            int result = 0;

            // Use using block to ensure proper disposal of objects
            using (IDbConnection connection = DataConnection.Connection())
            {
                // Specify the insert query
                string sql = "INSERT INTO " + _tableName + " ("
                           + _STOCK_CODE + ", "
                           + _STOCK_ALPHA + ", "
                           + _STOCK_FILLER + ", "
                           + _ON_HAND_QTY + ", "
                           + _ALLOCATED_QTY + ", "
                           + _BACKORDER_QTY + ", "
                           + _ON_ORDER_QTY + ", "
                           + _UNIT_OF_MEASURE + ", "
                           + _SELLING_PRICE1 + ", "
                           + _SELLING_PRICE2 + ", "
                           + _SELLING_PRICE3 + ", "
                           + _LAST_COST + ", "
                           + _STOCK_NAME + ") "
                           + "VALUES (@STOCK_CODE, @STOCK_ALPHA, @STOCK_FILLER, @ON_HAND_QTY, @ALLOCATED_QTY, @BACKORDER_QTY, @ON_ORDER_QTY, @UNIT_OF_MEASURE, @SELLING_PRICE1, @SELLING_PRICE2, @SELLING_PRICE3, @LAST_COST, @STOCK_NAME) SET @RECNUM = SCOPE_IDENTITY();";

                // Create the command object...
                IDbCommand command = DataConnection.Command(connection, sql);

                // Construct parameters and add them to the command object...
				DataAccessObject.AddParameter(command, "STOCK_CODE", stkmast.STOCK_CODE);
				// Parameter names must match the @names in the VALUES list. RECNUM is left out of
				// the insert, because the database assigns it.
				DataAccessObject.AddParameter(command, "STOCK_ALPHA", stkmast.STOCK_ALPHA);
				DataAccessObject.AddParameter(command, "STOCK_FILLER", stkmast.STOCK_FILLER);
				DataAccessObject.AddParameter(command, "ON_HAND_QTY", stkmast.ON_HAND_QTY);
				DataAccessObject.AddParameter(command, "ALLOCATED_QTY", stkmast.ALLOCATED_QTY);
				DataAccessObject.AddParameter(command, "BACKORDER_QTY", stkmast.BACKORDER_QTY);
				DataAccessObject.AddParameter(command, "ON_ORDER_QTY", stkmast.ON_ORDER_QTY);
				DataAccessObject.AddParameter(command, "UNIT_OF_MEASURE", stkmast.UNIT_OF_MEASURE);
				DataAccessObject.AddParameter(command, "SELLING_PRICE1", stkmast.SELLING_PRICE1);
				DataAccessObject.AddParameter(command, "SELLING_PRICE2", stkmast.SELLING_PRICE2);
				DataAccessObject.AddParameter(command, "SELLING_PRICE3", stkmast.SELLING_PRICE3);
				DataAccessObject.AddParameter(command, "LAST_COST", stkmast.LAST_COST);
				DataAccessObject.AddParameter(command, "STOCK_NAME", stkmast.STOCK_NAME);

                // Special parameter construction for work with output...
                DataAccessObject.AddParameter(command, "RECNUM", null, DbType.Int32,
                                              ParameterDirection.Output);

                // Obtain a reference to the query parameter...
                IDataParameter idKey = (IDataParameter)command.Parameters["RECNUM"];

                // Open the connection
                connection.Open();
         
                // Execute the command
                result = command.ExecuteNonQuery();

                // Update the key value with the result...
                stkmast.RECNUM = (int)idKey.Value;
            }
            // Return boolean result
            return result > 0;
        }

/*
 * This function updates a database record using the values in supplied object.
 * Result is true if successful, otherwise for concurrency or other failure false.
 */
        public static bool Update(STKMAST stkmast)
        {
            // The result is the affected-row count. A RECNUM with no matching row gives 0, so
            // Update returns false.
            int result = 0;

            // Use using block to ensure proper disposal of objects
            using (IDbConnection connection = DataConnection.Connection())
            {
                // Specify the update query
                string sql = "UPDATE " + _tableName + " SET "
                           + _STOCK_CODE + "=@STOCK_CODE, "
                           + _STOCK_ALPHA + "=@STOCK_ALPHA, "
                           + _STOCK_FILLER + "=@STOCK_FILLER, "
                           + _ON_HAND_QTY + "=@ON_HAND_QTY, "
                           + _ALLOCATED_QTY + "=@ALLOCATED_QTY, "
                           + _BACKORDER_QTY + "=@BACKORDER_QTY, "
                           + _ON_ORDER_QTY + "=@ON_ORDER_QTY, "
                           + _UNIT_OF_MEASURE + "=@UNIT_OF_MEASURE, "
                           + _SELLING_PRICE1 + "=@SELLING_PRICE1, "
                           + _SELLING_PRICE2 + "=@SELLING_PRICE2, "
                           + _SELLING_PRICE3 + "=@SELLING_PRICE3, "
                           + _LAST_COST + "=@LAST_COST, "
                           + _STOCK_NAME + "=@STOCK_NAME WHERE "
                           + _RECNUM + "=@RECNUM";

                // Create the command object...
                IDbCommand command = DataConnection.Command(connection, sql);

                // Construct parameters and add them to the command object...
                DataAccessObject.AddParameter(command, "RECNUM", stkmast.RECNUM);
				// RECNUM selects the row, and every other column is overwritten with the object's
				// current values, including empty or default ones. No column is left unchanged.
				DataAccessObject.AddParameter(command, "STOCK_CODE", stkmast.STOCK_CODE);
				DataAccessObject.AddParameter(command, "STOCK_ALPHA", stkmast.STOCK_ALPHA);
				DataAccessObject.AddParameter(command, "STOCK_FILLER", stkmast.STOCK_FILLER);
				DataAccessObject.AddParameter(command, "ON_HAND_QTY", stkmast.ON_HAND_QTY);
				DataAccessObject.AddParameter(command, "ALLOCATED_QTY", stkmast.ALLOCATED_QTY);
				DataAccessObject.AddParameter(command, "BACKORDER_QTY", stkmast.BACKORDER_QTY);
				DataAccessObject.AddParameter(command, "ON_ORDER_QTY", stkmast.ON_ORDER_QTY);
				DataAccessObject.AddParameter(command, "UNIT_OF_MEASURE", stkmast.UNIT_OF_MEASURE);
				DataAccessObject.AddParameter(command, "SELLING_PRICE1", stkmast.SELLING_PRICE1);
				DataAccessObject.AddParameter(command, "SELLING_PRICE2", stkmast.SELLING_PRICE2);
				DataAccessObject.AddParameter(command, "SELLING_PRICE3", stkmast.SELLING_PRICE3);
				DataAccessObject.AddParameter(command, "LAST_COST", stkmast.LAST_COST);
				DataAccessObject.AddParameter(command, "STOCK_NAME", stkmast.STOCK_NAME);

                // Open the connection
                connection.Open();

                // Execute the command
                result = command.ExecuteNonQuery();
            }

            // Return boolean result
            return result > 0;
        }


/*
 * This function deletes a database record using the primary key specified
 * in the supplied object.  Result is true if successful, otherwise false.
 */  
        public static bool Delete(STKMAST stkmast)
        {
            // Only RECNUM is used for the delete. The object's other fields play no part.
            int result = 0;

            // Use using block to ensure proper disposal of objects
            using (IDbConnection connection = DataConnection.Connection())
            {
                // Specify the delete query
                string sql = string.Format("DELETE FROM {0} WHERE {1}=@RECNUM",
                                           STKMASTs._tableName, STKMASTs._RECNUM);

                // Create the command object...
                IDbCommand command = DataConnection.Command(connection, sql);

                // Construct parameters and add them to the command object...
                DataAccessObject.AddParameter(command, "RECNUM", stkmast.RECNUM);

                // Open the connection
                connection.Open();

                // Returns 0 when no row has that RECNUM, for example with an unsaved object whose
                // RECNUM is 0, so Delete returns false.
                result = command.ExecuteNonQuery();
            }

            // Return boolean result
            return result > 0;
        }


/*
 * This function transform the current reader record into an object.  It assumes
 * that the reader is properly positioned at the record you want to load.
 *
 * Note: This function does not call read on the reader, it merely reads the data.
 */
        private static STKMAST ToObject(IDataReader reader)
        {
            // A fresh object is built for each row, so the caller's objects never share state.
            STKMAST stkmast = new STKMAST();

			// RECNUM has no DBNull check, unlike the other columns, so every row must carry a
			// record number that parses as an Int32.
			stkmast.RECNUM = Int32.Parse(reader[STKMASTs._RECNUM].ToString());
			// When a column is NULL, its property is left at whatever a new STKMAST holds, so NULL
			// and that default cannot be told apart afterwards.
			if (reader[STKMASTs._STOCK_CODE] != DBNull.Value)
			    stkmast.STOCK_CODE = reader[STKMASTs._STOCK_CODE].ToString();
			if (reader[STKMASTs._STOCK_ALPHA] != DBNull.Value)
			    stkmast.STOCK_ALPHA = reader[STKMASTs._STOCK_ALPHA].ToString();
			if (reader[STKMASTs._STOCK_FILLER] != DBNull.Value)
			    stkmast.STOCK_FILLER = reader[STKMASTs._STOCK_FILLER].ToString();
			// Numeric columns are converted through their text form with Decimal.Parse. That text
			// has to parse under the current culture.
			if (reader[STKMASTs._ON_HAND_QTY] != DBNull.Value)
			    stkmast.ON_HAND_QTY = Decimal.Parse(reader[STKMASTs._ON_HAND_QTY].ToString());
			if (reader[STKMASTs._ALLOCATED_QTY] != DBNull.Value)
			    stkmast.ALLOCATED_QTY = Decimal.Parse(reader[STKMASTs._ALLOCATED_QTY].ToString());
			if (reader[STKMASTs._BACKORDER_QTY] != DBNull.Value)
			    stkmast.BACKORDER_QTY = Decimal.Parse(reader[STKMASTs._BACKORDER_QTY].ToString());
			if (reader[STKMASTs._ON_ORDER_QTY] != DBNull.Value)
			    stkmast.ON_ORDER_QTY = Decimal.Parse(reader[STKMASTs._ON_ORDER_QTY].ToString());
			if (reader[STKMASTs._UNIT_OF_MEASURE] != DBNull.Value)
			    stkmast.UNIT_OF_MEASURE = reader[STKMASTs._UNIT_OF_MEASURE].ToString();
			if (reader[STKMASTs._SELLING_PRICE1] != DBNull.Value)
			    stkmast.SELLING_PRICE1 = Decimal.Parse(reader[STKMASTs._SELLING_PRICE1].ToString());
			if (reader[STKMASTs._SELLING_PRICE2] != DBNull.Value)
			    stkmast.SELLING_PRICE2 = Decimal.Parse(reader[STKMASTs._SELLING_PRICE2].ToString());
			if (reader[STKMASTs._SELLING_PRICE3] != DBNull.Value)
			    stkmast.SELLING_PRICE3 = Decimal.Parse(reader[STKMASTs._SELLING_PRICE3].ToString());
			if (reader[STKMASTs._LAST_COST] != DBNull.Value)
			    stkmast.LAST_COST = Decimal.Parse(reader[STKMASTs._LAST_COST].ToString());
			if (reader[STKMASTs._STOCK_NAME] != DBNull.Value)
			    stkmast.STOCK_NAME = reader[STKMASTs._STOCK_NAME].ToString();

            return stkmast;
        }


/*
 * This function allows for STKMAST objects to loaded in a single place to 
 * ensure consistency and reduce copying and pasting of code   
 */
        private static STKMAST LoadObject(STKMAST stkmast)
        {
            // This is the single hook that every select passes its results through. It currently
            // returns the same instance unchanged.
            return stkmast;
        }


/*
 * This function allows for a collection of STKMAST objects to be
 * loaded in a single place to ensure consistency and reduce
 * copying and pasting of code
 */
        private static List<STKMAST> LoadObjects(List<STKMAST> stkmasts)
        {
            // Builds a new list in the same order as the input. An empty input gives an empty
            // list.
            List<STKMAST> results = new List<STKMAST>();

            foreach (STKMAST stkmast in stkmasts)
            {
                // Every item goes through LoadObject, so any per-object step added there applies
                // to all the list queries.
                results.Add(LoadObject(stkmast));
            }

            return results;
        }


/*
 * This function makes sure that only a known comparison operator
 * is placed into the query text.
 */
        private static string CheckOperator(string operatorType)
        {
            // Trims surrounding spaces before the compare, so " >= " matches ">=". Inner spacing
            // must match exactly, so "NOT  LIKE" with two spaces is rejected.
            string trimmed = (operatorType ?? string.Empty).Trim();

            foreach (string allowed in _allowedOperators)
            {
                // The case-insensitive compare lets "not like" match "NOT LIKE".
                if (string.Equals(allowed, trimmed, StringComparison.OrdinalIgnoreCase))
                {
                    // Returns the entry from the list rather than the caller's text, so only the
                    // fixed spellings reach the SQL. For example, " like " becomes "LIKE".
                    return allowed;
                }
            }

            // Reached only when nothing in _allowedOperators matched. A null operator was turned
            // into an empty string above, so it also ends here instead of reaching the query text.
            throw new ArgumentException("Unsupported operator type.", "operatorType");
        }
    }
}

/*
 * Reads and writes rows of the RailOperations table, turning each result row into a RailOperation
 * entity and each entity back into command parameters. Every public method opens its own
 * connection inside a using block, builds SQL text from the static column-name strings, binds
 * values with the inherited AddParameter, executes, and lets the connection close when the block
 * ends. Query methods collect rows through ToObject and then pass the list through LoadObjects, so
 * single and list results both leave through LoadObject. Insert writes the database-generated ID
 * back into the entity, and Update and Delete use that ID as their key.
 */
using System;
using System.Collections.Generic;
using System.Data;
using NorlaVio.BusinessEntities;

namespace NorlaVio.DataAccessLayer
{
    ///<summary>
    ///This class is used to represent  a data access layer object for the RailOperations database table.
    ///</summary>
    public class RailOperations : DataAccessObject
    {

        #region Table & Column Names
        /// <summary>
        /// These strings are both spliced into SQL text and used as reader column keys in ToObject,
        /// so each must match the table's real column name exactly; changing one changes every
        /// query and mapping that uses it.
        /// </summary>
        static private string _tableName = "RailOperations";
        static private string _ID = "ID";
        static private string _RailDate = "RailDate";
        static private string _ConNote = "ConNote";
        static private string _TimeArrived = "TimeArrived";
        static private string _TimeDeparted = "TimeDeparted";
        static private string _TotalWagons = "TotalWagons";
        static private string _TotalTonnes = "TotalTonnes";
        static private string _ProductType = "ProductType";
        static private string _Slot = "Slot";
        static private string _PortStockpile = "PortStockpile";
        static private string _MinDelay = "MinDelay";
        static private string _DelayReason = "DelayReason";

        #endregion

        /// <summary>
        /// Returns every row with no filter or ordering; an empty table gives an empty list, not
        /// null.
        /// </summary>
        public static List<RailOperation> SelectAll()
        {
            List<RailOperation> items = new List<RailOperation>();

            using (IDbConnection cnn = DataConnection.Connection())
            {
                string stmt = "SELECT * FROM " + _tableName;

                IDbCommand cmd = DataConnection.Command(cnn, stmt);

                cnn.Open();

                IDataReader reader = cmd.ExecuteReader();

                while (reader.Read())
                {
                    items.Add(ToObject(reader));
                }
            }

            // LoadObjects hands back a new list holding the same entities, each passed through
            // LoadObject.
            return LoadObjects(items);
        }

        /// <summary>
        /// Looks up one row by its ID column and returns it, or null when no row is found.
        /// </summary>
        public static RailOperation SelectById(int id)
        {
            RailOperation railoperation = new RailOperation();

            using (IDbConnection cnn = DataConnection.Connection())
            {
                string stmt = string.Format("SELECT * FROM {0} WHERE {1}=@ID", _tableName, _ID);
                IDbCommand cmd = DataConnection.Command(cnn, stmt);
                AddParameter(cmd, "ID", id);
                cnn.Open();
                IDataReader reader = cmd.ExecuteReader();

                // Each row read overwrites the previous one, so if several rows matched, the last
                // row read is the one kept.
                while (reader.Read())
                {
                    railoperation = ToObject(reader);
                }
            }

            // When no row was read, the freshly constructed entity is still held here, and the ID
            // > 0 test is what separates that case from a real row; a stored row whose ID is zero
            // or negative is also reported as null.
            if (railoperation.ID > 0)
                return LoadObject(railoperation);
            else
                return null;
        }

        /// <summary>
        /// Filters on one column by equality. The enum member's name, via ToString, is spliced in
        /// as the column name, so each member must be spelled exactly like a column; the value
        /// itself travels as a parameter.
        /// </summary>
        public static List<RailOperation> SelectBy(Constants.RailOperationFields fieldName, object value)
        {
            List<RailOperation> items = new List<RailOperation>();

            using (IDbConnection cnn = DataConnection.Connection())
            {
                string stmt = "SELECT * FROM " + _tableName + " WHERE " + fieldName.ToString() + " = @value";

                IDbCommand cmd = DataConnection.Command(cnn, stmt);
                AddParameter(cmd, "@value", value);

                cnn.Open();

                IDataReader reader = cmd.ExecuteReader();

                while (reader.Read())
                {
                    items.Add(ToObject(reader));
                }
            }

            return LoadObjects(items);
        }

        /// <summary>
        /// The operator text is checked against the supported comparison operators and placed into
        /// the SQL between the column and the parameter, for example "&lt;" or "&gt;=". The caller
        /// must pass a valid SQL comparison operator.
        /// </summary>
        public static List<RailOperation> SelectBy(Constants.RailOperationFields fieldName, string operatorType, object value)
        {
            List<RailOperation> items = new List<RailOperation>();

            using (IDbConnection cnn = DataConnection.Connection())
            {
                // CheckOperator runs before the connection is opened, so an unsupported operator
                // throws ArgumentException here and the using block still disposes the connection;
                // an operatorType of " like " is normalized to LIKE, giving WHERE followed by the
                // field's column, LIKE and @value.
                string stmt = "SELECT * FROM " + _tableName + " WHERE " + fieldName.ToString() + " " + CheckOperator(operatorType) + " @value";

                IDbCommand cmd = DataConnection.Command(cnn, stmt);
                AddParameter(cmd, "@value", value);

                cnn.Open();

                IDataReader reader = cmd.ExecuteReader();

                while (reader.Read())
                {
                    items.Add(ToObject(reader));
                }
            }

            return LoadObjects(items);
        }

        /// <summary>
        /// Equality filter like the two-argument overload, with results ordered by sortField in
        /// ascending order, since no direction is given.
        /// </summary>
        public static List<RailOperation> SelectBy(Constants.RailOperationFields fieldName, object value, Constants.RailOperationFields sortField)
        {
            List<RailOperation> items = new List<RailOperation>();

            using (IDbConnection cnn = DataConnection.Connection())
            {
                string stmt = "SELECT * FROM " + _tableName + " WHERE " + fieldName.ToString() + " = @value ORDER BY " + sortField.ToString();

                IDbCommand cmd = DataConnection.Command(cnn, stmt);
                AddParameter(cmd, "@value", value);

                cnn.Open();

                IDataReader reader = cmd.ExecuteReader();

                while (reader.Read())
                {
                    items.Add(ToObject(reader));
                }
            }

            return LoadObjects(items);
        }

        /// <summary>
        /// Combines a checked operator with an ORDER BY; sortField is spliced in by its enum name
        /// the same way fieldName is.
        /// </summary>
        public static List<RailOperation> SelectBy(Constants.RailOperationFields fieldName, string operatorType, object value, Constants.RailOperationFields sortField)
        {
            List<RailOperation> items = new List<RailOperation>();
            using (IDbConnection cnn = DataConnection.Connection())
            {
                string stmt = "SELECT * FROM " + _tableName + " WHERE " + fieldName.ToString() + " " + CheckOperator(operatorType) + " @value ORDER BY " + sortField.ToString();

                IDbCommand cmd = DataConnection.Command(cnn, stmt);
                AddParameter(cmd, "@value", value);

                cnn.Open();

                IDataReader reader = cmd.ExecuteReader();

                while (reader.Read())
                {
                    items.Add(ToObject(reader));
                }
            }

            return LoadObjects(items);
        }

        /// <summary>
        /// Inserts a new row from the entity and writes the generated identity back into
        /// railoperation.ID, returning true when the insert affected at least one row.
        /// </summary>
        public static bool Insert(ref RailOperation railoperation)
        {
            int count = 0;

            using (IDbConnection cnn = DataConnection.Connection())
            {
                // ID is left out of the column list because its value comes from the database; the
                // trailing SET @ID = SCOPE_IDENTITY() runs in the same batch and copies the
                // identity value generated by this insert into the output parameter.
                string stmt = "INSERT INTO " + _tableName + " (" + _RailDate + ", " + _ConNote + ", " + _TimeArrived + ", " + _TimeDeparted + ", " + _TotalWagons + ", " + _TotalTonnes + ", " + _ProductType + ", " + _Slot + ", " + _PortStockpile + ", " + _MinDelay + ", " + _DelayReason + ") VALUES (@RailDate, @ConNote, @TimeArrived, @TimeDeparted, @TotalWagons, @TotalTonnes, @ProductType, @Slot, @PortStockpile, @MinDelay, @DelayReason) SET @ID = SCOPE_IDENTITY();";

                IDbCommand cmd = DataConnection.Command(cnn, stmt);
                AddParameter(cmd, "RailDate", railoperation.RailDate);
                AddParameter(cmd, "ConNote", railoperation.ConNote);
                AddParameter(cmd, "TimeArrived", railoperation.TimeArrived);
                AddParameter(cmd, "TimeDeparted", railoperation.TimeDeparted);
                AddParameter(cmd, "TotalWagons", railoperation.TotalWagons);
                AddParameter(cmd, "TotalTonnes", railoperation.TotalTonnes);
                AddParameter(cmd, "ProductType", railoperation.ProductType);
                AddParameter(cmd, "Slot", railoperation.Slot);
                AddParameter(cmd, "PortStockpile", railoperation.PortStockpile);
                AddParameter(cmd, "MinDelay", railoperation.MinDelay);
                AddParameter(cmd, "DelayReason", railoperation.DelayReason);

                // Registered as an output parameter with a null input value so the provider fills
                // it after execution; it is fetched from cmd.Parameters by the same name used
                // here.
                AddParameter(cmd, "ID", null, DbType.Int32, ParameterDirection.Output);
                IDataParameter idParam = (IDataParameter)cmd.Parameters["ID"];
                cnn.Open();
                count = cmd.ExecuteNonQuery();
                // The output value is only available after ExecuteNonQuery returns, so this read
                // must stay after the execute call.
                railoperation.ID = (int)idParam.Value;
            }

            return count > 0;
        }

        /// <summary>
        /// Overwrites every non-ID column of the row whose ID matches with the entity's current
        /// values, so properties left unset on the entity are written as they are rather than
        /// skipped. Returns false when no row has that ID.
        /// </summary>
        public static bool Update(RailOperation railoperation)
        {
            int count = 0;

            using (IDbConnection cnn = DataConnection.Connection())
            {
                string stmt = "UPDATE " + _tableName + " SET " + _RailDate + "=@RailDate, " + _ConNote + "=@ConNote, " + _TimeArrived + "=@TimeArrived, " + _TimeDeparted + "=@TimeDeparted, " + _TotalWagons + "=@TotalWagons, " + _TotalTonnes + "=@TotalTonnes, " + _ProductType + "=@ProductType, " + _Slot + "=@Slot, " + _PortStockpile + "=@PortStockpile, " + _MinDelay + "=@MinDelay, " + _DelayReason + "=@DelayReason WHERE " + _ID + "=@ID";

                IDbCommand cmd = DataConnection.Command(cnn, stmt);
                AddParameter(cmd, "ID", railoperation.ID);
                AddParameter(cmd, "RailDate", railoperation.RailDate);
                AddParameter(cmd, "ConNote", railoperation.ConNote);
                AddParameter(cmd, "TimeArrived", railoperation.TimeArrived);
                AddParameter(cmd, "TimeDeparted", railoperation.TimeDeparted);
                AddParameter(cmd, "TotalWagons", railoperation.TotalWagons);
                AddParameter(cmd, "TotalTonnes", railoperation.TotalTonnes);
                AddParameter(cmd, "ProductType", railoperation.ProductType);
                AddParameter(cmd, "Slot", railoperation.Slot);
                AddParameter(cmd, "PortStockpile", railoperation.PortStockpile);
                AddParameter(cmd, "MinDelay", railoperation.MinDelay);
                AddParameter(cmd, "DelayReason", railoperation.DelayReason);

                cnn.Open();
                count = cmd.ExecuteNonQuery();
            }

            return count > 0;
        }

        /// <summary>
        /// Only railoperation.ID is used and the other properties are ignored; returns false when
        /// no row with that ID existed.
        /// </summary>
        public static bool Delete(RailOperation railoperation)
        {
            int count = 0;

            using (IDbConnection cnn = DataConnection.Connection())
            {
                string stmt = string.Format("DELETE FROM {0} WHERE {1}=@ID", _tableName, _ID);
                IDbCommand cmd = DataConnection.Command(cnn, stmt);
                AddParameter(cmd, "ID", railoperation.ID);
            
                cnn.Open();
                count = cmd.ExecuteNonQuery();
            }

            return count > 0;
        }

        #region Internal Methods

        /// <summary>
        /// Maps the reader's current row into a new entity. Each value is turned into its string
        /// form and parsed back into the property type, so every column must hold text that the
        /// matching Parse accepts.
        /// </summary>
        private static RailOperation ToObject(IDataReader reader)
        {
            RailOperation railoperation = new RailOperation();

            // ID is parsed without a DBNull check, so every row read here must carry a non-null
            // ID.
            railoperation.ID = int.Parse(reader[_ID].ToString());
            // Columns holding DBNull are skipped, leaving the property at whatever value a new
            // RailOperation gives it.
            if (reader[_RailDate] != System.DBNull.Value)
                railoperation.RailDate = DateTime.Parse(reader[_RailDate].ToString());

            if (reader[_ConNote] != System.DBNull.Value)
                railoperation.ConNote = reader[_ConNote].ToString();

            if (reader[_TimeArrived] != System.DBNull.Value)
                railoperation.TimeArrived = DateTime.Parse(reader[_TimeArrived].ToString());

            if (reader[_TimeDeparted] != System.DBNull.Value)
                railoperation.TimeDeparted = DateTime.Parse(reader[_TimeDeparted].ToString());

            // int.Parse accepts only whole-number text such as "12", so TotalWagons through
            // MinDelay must hold integer values; text like "12.5" throws FormatException.
            if (reader[_TotalWagons] != System.DBNull.Value)
                railoperation.TotalWagons = int.Parse(reader[_TotalWagons].ToString());

            if (reader[_TotalTonnes] != System.DBNull.Value)
                railoperation.TotalTonnes = int.Parse(reader[_TotalTonnes].ToString());

            if (reader[_ProductType] != System.DBNull.Value)
                railoperation.ProductType = int.Parse(reader[_ProductType].ToString());

            if (reader[_Slot] != System.DBNull.Value)
                railoperation.Slot = int.Parse(reader[_Slot].ToString());

            if (reader[_PortStockpile] != System.DBNull.Value)
                railoperation.PortStockpile = int.Parse(reader[_PortStockpile].ToString());

            if (reader[_MinDelay] != System.DBNull.Value)
                railoperation.MinDelay = int.Parse(reader[_MinDelay].ToString());

            if (reader[_DelayReason] != System.DBNull.Value)
                railoperation.DelayReason = reader[_DelayReason].ToString();

            return railoperation;
        }

        /// <summary>
        /// Normalizes and validates the comparison operator that the SelectBy overloads splice into
        /// their SQL, returning the normalized text.
        /// </summary>
        private static string CheckOperator(string operatorType)
        {
            // Trimming and upper-casing let callers pass any casing or padding, so " not like "
            // becomes "NOT LIKE"; a null operator becomes empty and falls through to the
            // exception.
            string op = operatorType == null ? string.Empty : operatorType.Trim().ToUpperInvariant();
            switch (op)
            {
                // Only these exact forms pass, and inner spacing counts, so "NOT  LIKE" with two
                // spaces is rejected.
                case "=": case "<>": case "!=": case "<": case ">": case "<=": case ">=":
                case "!<": case "!>": case "LIKE": case "NOT LIKE":
                    return op;
            }
            throw new ArgumentException("Unsupported comparison operator.", "operatorType");
        }

        /// <summary>
        /// Returns the entity unchanged; every query result passes through this step before
        /// reaching the caller.
        /// </summary>
        private static RailOperation LoadObject(RailOperation railoperation)
        {
            return railoperation;
        }

        /// <summary>
        /// Builds a new list rather than returning the one passed in, keeping the same order, with
        /// each item passed through LoadObject.
        /// </summary>
        private static List<RailOperation> LoadObjects(List<RailOperation> railoperations)
        {
            List<RailOperation> railoperationItems = new List<RailOperation>();
            foreach (RailOperation railoperation in railoperations)
            {
                railoperationItems.Add(LoadObject(railoperation));
            }
            return railoperationItems;
        }

        #endregion

    }
}

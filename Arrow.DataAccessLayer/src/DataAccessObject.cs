/*
 * Shared static helpers for the data access classes: AddParameter overloads that bind values to a
 * command, conversion between images and byte arrays, and the operator check used when a
 * comparison is spliced into SQL. The first two AddParameter overloads turn a DateTime at or
 * before 1 January 1990 into DBNull and a Bitmap into GIF bytes before binding. The third binds
 * the value as given and sets its direction, for output parameters. The class holds no state.
 */
using System;
using System.Data;
using System.Drawing;
using System.Drawing.Imaging;
using System.IO;

namespace Arrow.DataAccessLayer
{
    //This abstract class serves as the base class for all derived Data Access Objects
    public abstract class DataAccessObject
    {
        /// <summary>
        /// Binds value under parameterName and leaves the provider to infer its type. The type
        /// checks compare exact runtime types, so a Bitmap is converted to bytes but other Image
        /// types are not.
        /// </summary>
        public static void AddParameter(IDbCommand command, string parameterName, object value)
        {
            IDataParameter parameter = command.CreateParameter();
            parameter.ParameterName = parameterName;

            if (value != null)
            {
                if (value.GetType() == typeof(System.DateTime))
                {
                    // The comparison is inclusive. A DateTime of 1989-06-30, or exactly midnight
                    // on 1 January 1990, is sent as DBNull, while 1990-01-02 is sent as is.
                    if ((DateTime)value <= new DateTime(1990, 1, 1, 0, 0, 0))
                    {
                        value = null;
                    }
                }
                else if (value.GetType() == typeof(System.Drawing.Bitmap))
                {
                    value = imageToByteArray((Image)value);
                }

                if (value == null)
                {
                    parameter.Value = DBNull.Value;
                }
                else
                {
                    parameter.Value = value;
                }

                command.Parameters.Add(parameter);
            }
        }

        /// <summary>
        /// Applies the same conversions as the three-argument overload, but the parameter is always
        /// added and its DbType is set explicitly. A null value is therefore sent as DBNull with
        /// that type.
        /// </summary>
        public static void AddParameter(IDbCommand command, string parameterName, object value, DbType databaseType)
        {
            IDataParameter parameter = command.CreateParameter();
            parameter.ParameterName = parameterName;

            if (value != null)
            {

                if (value.GetType() == typeof(System.DateTime))
                {
                    if ((DateTime)value <= new DateTime(1990, 1, 1, 0, 0, 0))
                    {
                        value = null;
                    }
                }
                else if (value.GetType() == typeof(System.Drawing.Bitmap))
                {
                    value = imageToByteArray((Image)value);
                }
            }

            if (value == null)
            {
                parameter.Value = DBNull.Value;
            }
            else
            {
                parameter.Value = value;
            }

            parameter.DbType = databaseType;

            command.Parameters.Add(parameter);
        }

        /// <summary>
        /// Does no DateTime or Bitmap conversion. Insert calls it with a null value and Output
        /// direction so the database can return the new key.
        /// </summary>
        public static void AddParameter(IDbCommand command, string parameterName, object value, DbType databaseType, ParameterDirection parameterDirection)
        {
            IDataParameter parameter = command.CreateParameter();
            parameter.ParameterName = parameterName;

            if (value == null)
            {
                parameter.Value = DBNull.Value;
            }
            else
            {
                parameter.Value = value;
            }

            parameter.DbType = databaseType;
            parameter.Direction = parameterDirection;

            command.Parameters.Add(parameter);
        }

        private static object GetReaderValue(IDataReader reader, string columnName)
        {
            if (reader[columnName] == DBNull.Value)
            {
                return null;
            }
            else
            {
                return reader[columnName];
            }
        }

        /// <summary>
        /// Encodes the image as GIF, so colours are reduced to GIF's palette. A null image gives
        /// null.
        /// </summary>
        public static byte[] imageToByteArray(Image imageIn)
        {

            if (imageIn != null)
            {
                MemoryStream ms = new MemoryStream();
                imageIn.Save(ms, ImageFormat.Gif);
                return ms.ToArray();
            }
            else
            {
                return null;
            }
        }

        /// <summary>
        /// Decodes bytes written by imageToByteArray, or any other format GDI+ can read. The
        /// MemoryStream is left open because an Image made by FromStream needs its stream for as
        /// long as the image is used.
        /// </summary>
        public static System.Drawing.Image byteArrayToImage(byte[] byteArrayIn)
        {
            if (byteArrayIn != null)
            {
                MemoryStream ms = new MemoryStream(byteArrayIn);
                return System.Drawing.Image.FromStream(ms);
            }
            else
            {
                return null;
            }
        }

        /// <summary>
        /// Returns the operator if it is a known SQL comparison; throws otherwise. The SelectBy
        /// methods put the operator into the SQL text, so only these reach it.
        /// </summary>
        public static string CheckOperator(string operatorType)
        {
            // Example: " not like " trims and upper-cases to NOT LIKE and passes. "NOT  LIKE" with
            // two spaces is rejected, and so is null.
            string op = (operatorType ?? string.Empty).Trim().ToUpperInvariant();
            if (Array.IndexOf(new[] { "=", "<>", "!=", "<", ">", "<=", ">=", "!<", "!>", "LIKE", "NOT LIKE" }, op) < 0)
                throw new ArgumentException("Unsupported comparison operator.", "operatorType");
            return op;
        }
    }
}

using System;
using System.Data;
using System.Drawing;
using System.Drawing.Imaging;
using System.IO;
using DotNetHelpers.UltimateImageResizer;

namespace NorlaVio.DataAccessLayer
{
	/// <summary>
	/// Base class contains static methods that are used by all of the table classes
	/// in the data access layer.
	/// </summary>
	public abstract class DataAccessObject
	{
		/// <summary>
		/// Add a new database parameter to the supplied database command object
		/// </summary>
		/// <param name="command">The database command object to which the parameter
		/// is added</param>
		/// <param name="parameterName">Name of the parameter to add</param>
		/// <param name="value">Value of the parameter to add</param>
		public static void AddParameter(IDbCommand command, string parameterName, object value)
		{
			// CreateParameter lets the same code work with whatever provider DataConnection
			// supplies.
			IDataParameter parameter = command.CreateParameter();
			parameter.ParameterName = parameterName;
			if (value != null)
			{
				if (value.GetType() == typeof (DateTime))
				{
					// Dates on or before the cut-off are stored as NULL, so a default
					// DateTime.MinValue becomes a database NULL rather than an out-of-range date.
					if ((DateTime)value <= new DateTime(1901, 1, 1, 0, 0, 0))
					{
						value = null;
					}
				}
				else if (value.GetType() == typeof (Bitmap))
				{
					// Bitmaps are sent as GIF-encoded bytes; see imageToByteArray.
					value = imageToByteArray((Image) value);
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
			command.Parameters.Add(parameter);
		}

		/// <summary>
		/// Add a new database parameter to the supplied database command object
		/// </summary>
		/// <param name="command">The database command object to which the parameter
		/// is added</param>
		/// <param name="parameterName">Name of the parameter to add</param>
		/// <param name="value">Value of the parameter to add</param>
		/// <param name="databaseType">Specifies the database type of the parameter</param>
		public static void AddParameter(IDbCommand command, string parameterName, object value, DbType databaseType)
		{
			IDataParameter parameter = command.CreateParameter();
			parameter.ParameterName = parameterName;
			if (value != null)
			{
				if (value.GetType() == typeof(DateTime))
				{
					// This overload uses the same cut-off as the one without a DbType, so a
					// date is treated the same by both.
					if((DateTime)value <= new DateTime(1901, 1, 1, 0, 0, 0))
					{
						value = null;
					}
				}
				else if (value.GetType() == typeof(Bitmap))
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
			// Set after Value so that the explicit type overrides any type the provider would
			// infer from the value.
			parameter.DbType = databaseType;
			command.Parameters.Add(parameter);
		}

		/// <summary>
		/// Add a new database parameter to the supplied database command object
		/// </summary>
		/// <param name="command">The database command object to which the parameter
		/// is added</param>
		/// <param name="parameterName">Name of the parameter to add</param>
		/// <param name="value">Value of the parameter to add</param>
		/// <param name="databaseType">Specifies the database type of the parameter</param>
		/// <param name="parameterDirection">Specifies the direction the parameter is to flow</param>
		public static void AddParameter(IDbCommand command, string parameterName, object value, DbType databaseType, ParameterDirection parameterDirection)
		{
			IDataParameter parameter = command.CreateParameter();
			parameter.ParameterName = parameterName;
			// This overload does no date or image conversion; the value is passed as given apart
			// from null becoming DBNull.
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

        /// <summary>
        /// Gets a value for a column in a data reader based on the column name.  Nulls values are converted to null
        /// </summary>
        /// <param name="reader">IDataReader holding the data values</param>
        /// <param name="columnName">Name of the column in the reader to return</param>
        /// <returns>Value of the column</returns>
        public static object GetReaderValue(IDataReader reader, string columnName)
        {
            // Indexes the reader twice by column name; a missing column name throws rather than
            // returning null.
            return (reader[columnName] == DBNull.Value) ? null : reader[columnName];
        }

		/// <summary>
		/// Loads the image file on disk and returns it as a byte array when an image value is supplied
		/// </summary>
		/// <param name="imageIn">An image value; when null nothing is loaded</param>
		/// <returns>Byte array representing the image file on disk</returns>
		public static byte[] imageToByteArrayFromDisk(Image imageIn)
		{
			// The image passed in only acts as a switch. The bytes always come from the fixed file
			// path below, not from imageIn.
			if (imageIn != null)
			{
				MemoryStream ms = new MemoryStream();
				using (IImageResizer resizer = new ImageResizer())
				{
					resizer.Load(@"C:\TTpic.jpg");
					ms = resizer.GetStream(default(OutputImageFormat));
				}
				return ms.ToArray();
			}
			return null;
		}

		/// <summary>
		/// Converts an image value to a byte array for use in a database command parameter
		/// </summary>
		/// <param name="imageIn">An image value to convert to a byte array</param>
		/// <returns>Byte array representing an image value</returns>
		public static byte[] imageToByteArray(Image imageIn)
		{
			if (imageIn != null)
			{
				MemoryStream ms = new MemoryStream();
				// Always re-encodes as GIF, whatever the source format was.
				imageIn.Save(ms, ImageFormat.Gif);
				return ms.ToArray();
			}
			return null;
		}

		/// <summary>
		/// Converts a byte value to an image for use in a database command parameter
		/// </summary>
		/// <param name="byteArrayIn">A byte array to convert to an image</param>
		/// <returns>Image represented by the byte array</returns>
		public static Image byteArrayToImage(byte[] byteArrayIn)
		{
			if (byteArrayIn != null)
			{
				// The stream is left open because Image.FromStream needs its stream to stay open
				// for as long as the image is used.
				MemoryStream ms = new MemoryStream(byteArrayIn);
				return Image.FromStream(ms);
			}
			return null;
		}

		/// <summary>
		/// Converts an image value to a byte array for use in a database command parameter
		/// </summary>
		/// <param name="fileIn">An image value to convert to a byte array</param>
		/// <returns>Byte array representing an image value</returns>
		public static byte[] binaryToByteArray(Image fileIn)
		{
			if (fileIn != null)
			{
				MemoryStream ms = new MemoryStream();
				fileIn.Save(ms, ImageFormat.Gif);
				return ms.ToArray();
			}
			return null;
		}

		/// <summary>
		/// Returns the operator if it is a known SQL comparison; throws otherwise. The SelectBy
		/// methods put the operator into the SQL text, so only these reach it.
		/// </summary>
		public static string CheckOperator(string operatorType)
		{
			string op = (operatorType ?? string.Empty).Trim().ToUpperInvariant();
			if (Array.IndexOf(new[] { "=", "<>", "!=", "<", ">", "<=", ">=", "!<", "!>", "LIKE", "NOT LIKE" }, op) < 0)
				throw new ArgumentException("Unsupported comparison operator.", "operatorType");
			return op;
		}
	}
}

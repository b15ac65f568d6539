namespace BrideRa.BusinessTier.DAL
{
	#region using directives

	using System;
	using System.Data;
	using System.Data.SqlClient;
	using System.Data.Odbc;
	using System.Data.OleDb;
	using System.Drawing;
	using System.Drawing.Imaging;
	using System.IO;

	using BrideRa.BusinessTier.BusinessEntities;
	using BrideRa.BusinessTier.BusinessEntities.Constants;
    using System.Linq;

    #endregion

	/// <summary>
	/// This class is the base class for all data connection approaches used through out the Data Access Tier. As a base class,
	/// this class provides wrapper methods to handle various tasks related to data access, such as providing parameters for
	/// database stored procedures.
	/// </summary>
	public abstract class DataAccessObject
	{

		#region Static Methods
		
		/// <summary>
		/// This method returns the name used to bind a parameter.
		/// </summary>
		/// <param name="name">
		/// Indicates the name used for binding or for use in a where clause.
		/// </param>
		private static string CreateRelationalName(string name)
		{
            return name;
		}

		/// <summary>
		/// Binds the value as given, with no DbType set and no DBNull conversion, so a null value
		/// here is not turned into DBNull.Value.
		/// </summary>
		public static void AddParameter(IDbCommand command, string parameterName, object value)
		{
			IDataParameter parameter = command.CreateParameter();
			parameter.ParameterName = parameterName;
			parameter.Value = value;

			command.Parameters.Add(parameter);
		}
		
		/// <summary>
		/// A null, a DateTime on or before 1990-01-01 midnight, or a Bitmap that converts to null
		/// is all sent as DBNull.Value. A Bitmap is stored as GIF bytes.
		/// </summary>
		public static void AddParameter(IDbCommand command, string parameterName, object value, SqlDbType databaseType)
		{
			IDataParameter parameter = command.CreateParameter();
            parameter.ParameterName = parameterName;

            if (value != null)
            {
                // The DateTime is compared as it is, so the result does not depend on the current culture.
                if (value.GetType() == typeof(DateTime) && (DateTime)value <= new DateTime(1990, 1, 1, 0, 0, 0))
                {
                    value = null;
                }

				// Only an exact Bitmap type matches this check. Other Image subclasses pass
				// through unconverted.
				if (value != null && value.GetType() == typeof(Bitmap))
				{
					value = imageToByteArray((Image)(value));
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

			// The SqlDbType member is mapped to its matching DbType through a SqlParameter, since the
			// two enums do not share numbering. For example, the member numbered 0 in SqlDbType is
			// BigInt, but 0 in DbType is AnsiString.
			parameter.DbType = new SqlParameter { SqlDbType = databaseType }.DbType;
			
			command.Parameters.Add(parameter);
		}
		
		/// <summary>
		/// The value is assigned as given, so a null value stays null rather than DBNull.
		/// </summary>
		public static void AddParameter(IDbCommand command, string parameterName, object value, DbType databaseType, ParameterDirection parameterDirection)
		{
			IDataParameter parameter = command.CreateParameter();
            parameter.ParameterName = parameterName;
			parameter.Value = value;
			parameter.DbType = databaseType;
			parameter.Direction = parameterDirection;
			
			command.Parameters.Add(parameter);
		}

		#region datareader helper methods

		/// <summary>
		/// Accepts an <cref ="IDataReader"> interface as a parameter and extracts data out
		/// of the stream without the programmer needing to bother with DBNull (nothing gets returned).
		/// </summary>
		private static object GetReaderValue(IDataReader reader, string columnName)
		{
			return (reader[columnName] == DBNull.Value) ? null : reader[columnName];
		}

		#endregion

		/// <summary>
		/// Always re-encodes the image as GIF, whatever its source format, and returns null for a
		/// null image.
		/// </summary>
		public static byte[] imageToByteArray(Image imageIn)
		{
			if (imageIn != null)
			{
				MemoryStream ms = new MemoryStream();
				imageIn.Save(ms, System.Drawing.Imaging.ImageFormat.Gif);
				return ms.ToArray();
			}

			return null;
		}

		/// <summary>
		/// Returns null for a null array. The stream stays open because Image.FromStream needs it
		/// for the life of the returned image.
		/// </summary>
		public static Image byteArrayToImage(byte[] byteArrayIn)
		{
			if (byteArrayIn != null)
			{
				MemoryStream ms = new MemoryStream(byteArrayIn);
				return Image.FromStream(ms);
			}

			return null;
		}
		#endregion
	}
}

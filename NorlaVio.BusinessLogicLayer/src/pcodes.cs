/*
 * Forwards pcode finds, saves and deletes to NorlaVio.DataAccessLayer.pcodes, returning its lists,
 * entities and bools without change. No state lives in the class. Save is the only method with
 * logic of its own: it reads by ID and then calls either Update or Insert.
 */
using System.Collections.Generic;
using NorlaVio.BusinessEntities;
using NorlaVio.BusinessEntities.Constants;
using NorlaVio.DataAccessLayer;

namespace NorlaVio.BusinessLogicLayer
{
	public class pcodes
	{
		public static List<pcode> Find()
		{
			return NorlaVio.DataAccessLayer.pcodes.SelectAll();
		}

		public static pcode FindByID(int ID)
		{
			return NorlaVio.DataAccessLayer.pcodes.SelectById(ID);
		}

		public static List<pcode> FindBy(pcodeFields fieldName, object value)
		{
			return NorlaVio.DataAccessLayer.pcodes.SelectBy(fieldName, value);
		}

		public static List<pcode> FindBy(pcodeFields fieldName, string operatorType, object value)
		{
			return NorlaVio.DataAccessLayer.pcodes.SelectBy(fieldName, operatorType, value);
		}

		public static List<pcode> FindBy(pcodeFields fieldName, object value, pcodeFields sortField)
		{
			return NorlaVio.DataAccessLayer.pcodes.SelectBy(fieldName, value, sortField);
		}

		/// <summary>
		/// Filter by field with an explicit operator string, then order by sortField; all three go
		/// to SelectBy unchanged.
		/// </summary>
		public static List<pcode> FindBy(pcodeFields fieldName, string operatorType, object value, pcodeFields sortField)
		{
			return NorlaVio.DataAccessLayer.pcodes.SelectBy(fieldName, operatorType, value, sortField);
		}

		/// <summary>
		/// Looks up by ID first, then updates an existing row or upserts a new one. The ref lets
		/// Insert reassign the caller's value.
		/// </summary>
		public static bool Save(ref pcode pcode)
		{
			bool result;
			// When this lookup returns a row, Update runs with pcode as given; otherwise Insert
			// gets it by ref.
			if (NorlaVio.DataAccessLayer.pcodes.SelectById(pcode.ID) != null)
			{
				result = NorlaVio.DataAccessLayer.pcodes.Update(pcode);
            }
            else
            {
                result = NorlaVio.DataAccessLayer.pcodes.Insert(ref pcode);
            }
			return result;
		}

		public static bool Delete(pcode pcode)
		{
			return NorlaVio.DataAccessLayer.pcodes.Delete(pcode);
		}
	}
}

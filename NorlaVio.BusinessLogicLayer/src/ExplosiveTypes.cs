/*
 * Business-layer facade over ExplosiveTypesDB for ExplosiveType records. It adds no rules of its
 * own, so every query result and write result comes straight from the data layer. Save is the one
 * method that combines two data-layer calls.
 */
using System;
using System.Collections.Generic;

using NorlaVio.BusinessEntities;
using ExplosiveTypesDB = NorlaVio.DataAccessLayer.ExplosiveTypes;

namespace NorlaVio.BusinessLogicLayer
{
	public class ExplosiveTypes
	{
		public ExplosiveTypes()
		{
		}

		#region Select Methods

		public static List<ExplosiveType> Find()
		{
			return ExplosiveTypesDB.SelectAll();
		}

		public static ExplosiveType FindByID(Int32 ID)
		{
			return ExplosiveTypesDB.SelectById(ID);
		}

		public static List<ExplosiveType> FindBy(Constants.ExplosiveTypeFields fieldName, object value)
		{
			return ExplosiveTypesDB.SelectBy(fieldName, value);
		}

		/// <summary>
		/// operatorType is handed on as given; which strings are accepted is decided by
		/// ExplosiveTypesDB.SelectBy.
		/// </summary>
		public static List<ExplosiveType> FindBy(Constants.ExplosiveTypeFields fieldName, string operatorType, object value)
		{
			return ExplosiveTypesDB.SelectBy(fieldName, operatorType, value);
		}

		public static List<ExplosiveType> FindBy(Constants.ExplosiveTypeFields fieldName, object value, Constants.ExplosiveTypeFields sortField)
		{
			return ExplosiveTypesDB.SelectBy(fieldName, value, sortField);
		}

		public static List<ExplosiveType> FindBy(Constants.ExplosiveTypeFields fieldName, string operatorType, object value, Constants.ExplosiveTypeFields sortField)
		{
			return ExplosiveTypesDB.SelectBy(fieldName, operatorType, value, sortField);
		}

		#endregion

		#region Insert, Update, Delete Methods
		
		/// <summary>
		/// A lookup by explosivetype.ID decides the branch: a found record means Update, and a null
		/// result means Insert. Insert's ref parameter lets it pass a changed reference back
		/// through this method's own ref parameter.
		/// </summary>
		public static bool Save(ref ExplosiveType explosivetype)
		{
			bool result = false;

			if (ExplosiveTypesDB.SelectById(explosivetype.ID) != null)
			{
				// is an update
				result = ExplosiveTypesDB.Update(explosivetype);
			}
			else
			{
				// is an insert
				result = ExplosiveTypesDB.Insert(ref explosivetype);
			}

			return result;
		}

		public static bool Delete(ExplosiveType explosivetype)
		{
			return ExplosiveTypesDB.Delete(explosivetype); 
		}

		#endregion
	}
}

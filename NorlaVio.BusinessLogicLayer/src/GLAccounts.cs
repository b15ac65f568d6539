/*
 * Delegates every GLAccount query and write to GLAccountsDB and returns its results unchanged.
 * Save is the one method that decides anything itself: it picks update or insert by checking
 * whether the ID is already stored.
 */
using System;
using System.Collections.Generic;

using NorlaVio.BusinessEntities;
using GLAccountsDB = NorlaVio.DataAccessLayer.GLAccounts;

namespace NorlaVio.BusinessLogicLayer
{
	public class GLAccounts
	{
		public GLAccounts()
		{
		}

		#region Select Methods

		public static List<GLAccount> Find()
		{
			return GLAccountsDB.SelectAll();
		}

		/// <summary>
		/// Returns the data layer's record for ID as is, with no further check here.
		/// </summary>
		public static GLAccount FindByID(Int32 ID)
		{
			return GLAccountsDB.SelectById(ID);
		}

		public static List<GLAccount> FindBy(Constants.GLAccountFields fieldName, object value)
		{
			return GLAccountsDB.SelectBy(fieldName, value);
		}

		public static List<GLAccount> FindBy(Constants.GLAccountFields fieldName, string operatorType, object value)
		{
			return GLAccountsDB.SelectBy(fieldName, operatorType, value);
		}

		public static List<GLAccount> FindBy(Constants.GLAccountFields fieldName, object value, Constants.GLAccountFields sortField)
		{
			return GLAccountsDB.SelectBy(fieldName, value, sortField);
		}

		public static List<GLAccount> FindBy(Constants.GLAccountFields fieldName, string operatorType, object value, Constants.GLAccountFields sortField)
		{
			return GLAccountsDB.SelectBy(fieldName, operatorType, value, sortField);
		}

		#endregion

		#region Insert, Update, Delete Methods
		
		/// <summary>
		/// Costs one SelectById round trip before writing. An ID that already finds a record goes
		/// to Update; otherwise the entity goes to Insert, by ref so Insert may replace the
		/// caller's reference.
		/// </summary>
		public static bool Save(ref GLAccount glaccount)
		{
			bool result = false;

			if (GLAccountsDB.SelectById(glaccount.ID) != null)
			{
				// is an update
				result = GLAccountsDB.Update(glaccount);
			}
			else
			{
				// is an insert
				result = GLAccountsDB.Insert(ref glaccount);
			}

			return result;
		}

		public static bool Delete(GLAccount glaccount)
		{
			return GLAccountsDB.Delete(glaccount); 
		}

		#endregion
	}
}

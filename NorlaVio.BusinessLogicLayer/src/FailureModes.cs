using System.Collections.Generic;
using System.Data.SqlTypes;

using NorlaVio.BusinessEntities;
using NorlaVio.BusinessEntities.Constants;

namespace NorlaVio.BusinessLogicLayer
{
	/// <summary>
	/// Business-layer entry point for failure modes; every method hands straight to
	/// DataAccessLayer.FailureModes, adding no validation, caching or transaction of its own.
	/// </summary>
	public class FailureModes
	{
		#region Find Methods
		/// <summary>
		/// Find Failure Modes
		/// </summary>
		public static List<FailureMode> Find()
		{
			return DataAccessLayer.FailureModes.SelectAll();
		}

		/// <summary>
		/// Find Failure Modes BY Id Methods
		/// </summary>
		public static FailureMode FindByID(int ID)
		{
			return DataAccessLayer.FailureModes.SelectById(ID);
		}

		/// <summary>
		/// Find Failure ModesBy method with 1 parameter
		/// </summary>
		public static List<FailureMode> FindBy(FailureModeFields fieldName, object value)
		{
			return DataAccessLayer.FailureModes.SelectBy(fieldName, value);
		}

		/// <summary>
		/// Find Failure Modes By method with 1 parameter
		/// </summary>
		public static List<FailureMode> FindBy(FailureModeFields fieldName, string operatorType, object value)
		{
			return DataAccessLayer.FailureModes.SelectBy(fieldName, operatorType, value);
		}

		/// <summary>
		/// Find Failure Modes By method with 2 parameters
		/// </summary>
		public static List<FailureMode> FindBy(FailureModeFields fieldName1, string operatorType1, object value1, FailureModeFields fieldName2 , string operatorType2, object value2)
		{
			// The two conditions are passed with no join operand; how they are combined is left to
			// the data layer.
			return DataAccessLayer.FailureModes.SelectBy(fieldName1, operatorType1, value1,fieldName2, operatorType2, value2);
		}

		/// <summary>
		/// Find Failure Modes By method with 2 parameters and an sql join operand
		/// </summary>
		public static List<FailureMode> FindBy(FailureModeFields fieldName1, string operatorType1, object value1, string joinOperand, FailureModeFields fieldName2 , string operatorType2, object value2)
		{
			// The join operand is a raw string passed on unchanged, so it must be something the
			// data layer accepts between two conditions.
			return DataAccessLayer.FailureModes.SelectBy(fieldName1, operatorType1, value1, joinOperand, fieldName2, operatorType2, value2);
		}

		/// <summary>
		/// Find Failure Modes By method with 3 parameters and an sql join operand
		/// </summary>
		public static List<FailureMode> FindBy(FailureModeFields fieldName1, string operatorType1, object value1, string joinOperand1, FailureModeFields fieldName2 , string operatorType2, object value2, string joinOperand2, FailureModeFields fieldName3, string operatorType3, object value3)
		{
			return DataAccessLayer.FailureModes.SelectBy(fieldName1, operatorType1, value1, joinOperand1, fieldName2, operatorType2, value2, joinOperand2, fieldName3, operatorType3, value3);
		}

		/// <summary>
		/// Find Failure Modes By method with 1 parameter and a sort field
		/// </summary>
		public static List<FailureMode> FindBy(FailureModeFields fieldName, object value, FailureModeFields sortField)
		{
			return DataAccessLayer.FailureModes.SelectBy(fieldName, value, sortField);
		}

		/// <summary>
		/// Find Failure Modes By method with 1 parameter and a sort field
		/// </summary>
		public static List<FailureMode> FindBy(FailureModeFields fieldName, string operatorType, object value, FailureModeFields sortField)
		{
			return DataAccessLayer.FailureModes.SelectBy(fieldName, operatorType, value, sortField);
		}

		#endregion

		#region Save
		/// <summary>
		/// Save the Failure Modes Class
		/// </summary>
		public static bool Save(ref FailureMode failuremode)
		{
			bool ret = false;
			// An existing row with this ID means update, otherwise insert. The check and the write
			// are separate calls, so a row added or removed between them by another caller can
			// change which branch is right.
			if(DataAccessLayer.FailureModes.SelectById(failuremode.ID) != null)
			{
				// Update takes the object by value, so the caller's reference is left as it was on
				// this branch.
				ret = DataAccessLayer.FailureModes.Update(failuremode);
			}
			else
			{
				// Passed by ref so the caller's variable is handed to Insert as well, which may
				// reassign it.
				ret = DataAccessLayer.FailureModes.Insert(ref failuremode);
			}
			return ret;
		}
		#endregion

		#region Delete
		/// <summary>
		/// Delete Failure Modes
		/// </summary>
		public static bool Delete(FailureMode failuremode)
		{
			return DataAccessLayer.FailureModes.Delete(failuremode);
		}
		#endregion

		#region DeleteAll
		/// <summary>
		/// Delete All Failure Modes
		/// </summary>
		public static bool DeleteAll()
		{
			// Removes every failure mode in one call, with no filter and no confirmation at this
			// layer.
			return DataAccessLayer.FailureModes.DeleteAll();
		}
		#endregion
	}
}

using System.Collections.Generic;
using System.Data.SqlTypes;

using NorlaVio.BusinessEntities;
using NorlaVio.BusinessEntities.Constants;

namespace NorlaVio.BusinessLogicLayer
{
	/// <summary>
	/// Business-layer entry point for user groups. Unlike some sibling classes it offers no
	/// multi-condition search, DeleteAll or GetField.
	/// </summary>
	public class Groups
	{
		#region Find Methods
		/// <summary>
		/// Find Groups
		/// </summary>
		public static List<Group> Find()
		{
			return DataAccessLayer.Groups.SelectAll();
		}

		/// <summary>
		/// Find Groups BY Id Methods
		/// </summary>
		public static Group FindByID(int ID)
		{
			return DataAccessLayer.Groups.SelectById(ID);
		}

		/// <summary>
		/// Find GroupsBy method with 1 parameter
		/// </summary>
		public static List<Group> FindBy(GroupFields fieldName, object value)
		{
			return DataAccessLayer.Groups.SelectBy(fieldName, value);
		}

		/// <summary>
		/// Find Groups By method with 1 parameter
		/// </summary>
		public static List<Group> FindBy(GroupFields fieldName, string operatorType, object value)
		{
			return DataAccessLayer.Groups.SelectBy(fieldName, operatorType, value);
		}

		/// <summary>
		/// Find Groups By method with 1 parameter and a sort field
		/// </summary>
		public static List<Group> FindBy(GroupFields fieldName, object value, GroupFields sortField)
		{
			return DataAccessLayer.Groups.SelectBy(fieldName, value, sortField);
		}

		/// <summary>
		/// Find Groups By method with 1 parameter and a sort field
		/// </summary>
		public static List<Group> FindBy(GroupFields fieldName, string operatorType, object value, GroupFields sortField)
		{
			return DataAccessLayer.Groups.SelectBy(fieldName, operatorType, value, sortField);
		}

		#endregion

		#region Save
		/// <summary>
		/// Save the Groups Class
		/// </summary>
		public static bool Save(ref Group group)
		{
			bool ret = false;
			// Chooses update when a group with this ID already exists, else insert. Lookup and
			// write are two separate calls, not one atomic step.
			if(DataAccessLayer.Groups.SelectById(group.ID) != null)
			{
				ret = DataAccessLayer.Groups.Update(group);
			}
			else
			{
				// The group goes by ref so the caller's variable is handed to Insert, which may
				// reassign it.
				ret = DataAccessLayer.Groups.Insert(ref group);
			}
			return ret;
		}
		#endregion

		#region Delete
		/// <summary>
		/// Delete Groups
		/// </summary>
		public static bool Delete(Group group)
		{
			return DataAccessLayer.Groups.Delete(group);
		}
		#endregion
	}
}

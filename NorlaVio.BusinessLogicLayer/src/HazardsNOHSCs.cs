using System.Collections.Generic;
using System.Data.SqlTypes;

using NorlaVio.BusinessEntities;
using NorlaVio.BusinessEntities.Constants;

namespace NorlaVio.BusinessLogicLayer
{
	/// <summary>
	/// Business-layer entry point for hazard codes. It offers single-condition searches, save and
	/// delete only, all passed straight to the data layer.
	/// </summary>
	public class HazardsNOHSCs
	{
		#region Find Methods
		/// <summary>
		/// Find Hazards NOHSCs
		/// </summary>
		public static List<HazardsNOHSC> Find()
		{
			return DataAccessLayer.HazardsNOHSCs.SelectAll();
		}

		/// <summary>
		/// Find Hazards NOHSCs BY Id Methods
		/// </summary>
		public static HazardsNOHSC FindByID(int ID)
		{
			return DataAccessLayer.HazardsNOHSCs.SelectById(ID);
		}

		/// <summary>
		/// Find Hazards NOHSCsBy method with 1 parameter
		/// </summary>
		public static List<HazardsNOHSC> FindBy(HazardsNOHSCFields fieldName, object value)
		{
			return DataAccessLayer.HazardsNOHSCs.SelectBy(fieldName, value);
		}

		/// <summary>
		/// Find Hazards NOHSCs By method with 1 parameter
		/// </summary>
		public static List<HazardsNOHSC> FindBy(HazardsNOHSCFields fieldName, string operatorType, object value)
		{
			return DataAccessLayer.HazardsNOHSCs.SelectBy(fieldName, operatorType, value);
		}

		/// <summary>
		/// Find Hazards NOHSCs By method with 1 parameter and a sort field
		/// </summary>
		public static List<HazardsNOHSC> FindBy(HazardsNOHSCFields fieldName, object value, HazardsNOHSCFields sortField)
		{
			return DataAccessLayer.HazardsNOHSCs.SelectBy(fieldName, value, sortField);
		}

		/// <summary>
		/// Find Hazards NOHSCs By method with 1 parameter and a sort field
		/// </summary>
		public static List<HazardsNOHSC> FindBy(HazardsNOHSCFields fieldName, string operatorType, object value, HazardsNOHSCFields sortField)
		{
			return DataAccessLayer.HazardsNOHSCs.SelectBy(fieldName, operatorType, value, sortField);
		}

		#endregion

		#region Save
		/// <summary>
		/// Save the Hazards NOHSCs Class
		/// </summary>
		public static bool Save(ref HazardsNOHSC hazardsnohsc)
		{
			bool ret = false;
			// An existing ID leads to update, a missing one to insert. Nothing here holds the two
			// calls together, so concurrent changes between them are not guarded against.
			if(DataAccessLayer.HazardsNOHSCs.SelectById(hazardsnohsc.ID) != null)
			{
				ret = DataAccessLayer.HazardsNOHSCs.Update(hazardsnohsc);
			}
			else
			{
				// Passed by ref so the caller's variable is handed to Insert, which may reassign
				// it.
				ret = DataAccessLayer.HazardsNOHSCs.Insert(ref hazardsnohsc);
			}
			return ret;
		}
		#endregion

		#region Delete
		/// <summary>
		/// Delete Hazards NOHSCs
		/// </summary>
		public static bool Delete(HazardsNOHSC hazardsnohsc)
		{
			return DataAccessLayer.HazardsNOHSCs.Delete(hazardsnohsc);
		}
		#endregion
	}
}

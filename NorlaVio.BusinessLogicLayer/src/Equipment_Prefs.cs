#region namespaces

using System;
using System.Collections.Generic;
using NorlaVio.BusinessEntities;
using NorlaVio.BusinessEntities.Constants;

#endregion namespaces

namespace NorlaVio.BusinessLogicLayer
{
	/// <summary>
	/// Summary description for Equipment_Prefs.
	/// </summary>
	public class Equipment_Prefs
	{
		#region GET

		/// <summary>
		/// Returns a list of Equipment_Prefs
		/// </summary>
		/// 
		/// <returns>List<Equipment_Pref></returns>
		public static List<Equipment_Pref> Find()
		{
			// Returns all preference rows. The rest of this class reads only the row with ID 1.
			return DataAccessLayer.Equipment_Prefs.SelectAll();
		}

		/// <summary>
		/// Returns a Equipment_Pref based on ID
		/// </summary>
		/// 
		/// <returns>Equipment_Pref</returns>
		public static Equipment_Pref FindByID(int ID)
		{
			// GetNextPlantID and GetField both read the settings through this method with ID 1.
			return DataAccessLayer.Equipment_Prefs.SelectById(ID);
		}

		/// <summary>
		/// Dynamically build meta and returns a list of Equipment_Prefs equal
		/// to a single value.
		/// </summary>
		/// <param name="fieldName">Field to search.</param>
		/// <param name="value">Value to compare.</param>
		/// <returns>List<Equipment_Pref></returns>
		public static List<Equipment_Pref> FindBy(Equipment_PrefFields fieldName, object value)
		{
			return DataAccessLayer.Equipment_Prefs.SelectBy(fieldName, value);
		}

		/// <summary>
		/// Dynamically build meta and returns a list of Equipment_Prefs based
		/// on any field criteria.
		/// </summary>
		/// <param name="fieldName">Field to search.</param>
		/// <param name="operatorType">Conditional operator.</param>
		/// <param name="value">Value to compare.</param>
		/// <returns>List<Equipment_Pref></returns>
		public static List<Equipment_Pref> FindBy(Equipment_PrefFields fieldName, string operatorType, object value)
		{
			// The operator is forwarded as text and must be valid for the data layer.
			return DataAccessLayer.Equipment_Prefs.SelectBy(fieldName, operatorType, value);
		}

		/// <summary>
		/// Dynamically build meta and returns a list of Equipment_Pref's sorted.
		/// </summary>
		/// 
		/// <returns>List<Equipment_Pref></returns>
		/// 
		/// <remarks>
		/// <para>Used to specify a given sort order.</para>
		/// <para>Provide a field name for the sort and overload Select.</para>
		/// </remarks>
		public static List<Equipment_Pref> FindBy(Equipment_PrefFields fieldName, object value, Equipment_PrefFields sortField)
		{
			return DataAccessLayer.Equipment_Prefs.SelectBy(fieldName, value, sortField);
		}
		
		/// <summary>
		/// Dynamically build meta criteria and returns a list of Equipment_Prefs 
		/// combining any field criteria.
		/// </summary>
		/// <param name="fieldName">Field to search.</param>
		/// <param name="operatorType">Conditional operator.</param>
		/// <param name="value">Value to compare.</param>
		/// <param name="sortField">Field to sort on.</param>
		/// <returns>List<Equipment_Pref></returns>
		public static List<Equipment_Pref> FindBy(Equipment_PrefFields fieldName, string operatorType, object value, Equipment_PrefFields sortField)
		{
			return DataAccessLayer.Equipment_Prefs.SelectBy(fieldName, operatorType, value, sortField);	
		}

		#endregion GET

		#region SAVE

		/// <summary>
		/// Inserts or updates an Equipment_Pref depending on whether a record with its ID already exists.
		/// </summary>
		/// 
		/// <returns>bool</returns>
		public static bool Save(ref Equipment_Pref equipment_pref)
		{
			bool isSuccess = false;

			// Update when the row exists, otherwise insert. GetNextPlantID saves row 1 through
			// this path.
			if (DataAccessLayer.Equipment_Prefs.SelectById(equipment_pref.ID) != null)
			{
				isSuccess = DataAccessLayer.Equipment_Prefs.Update(equipment_pref);
			}
			else
			{
				// By ref so any values set by the data layer on insert come back to the caller.
				isSuccess = DataAccessLayer.Equipment_Prefs.Insert(ref equipment_pref);	
			}

			return isSuccess;
		}

		#endregion SAVE

		#region DELETE

		/// <summary>
		/// Deletes an Equipment_Pref specified by an Equipment_Pref object.
		/// </summary>
		/// 
		/// <returns>bool</returns>
		public static bool Delete(Equipment_Pref equipment_pref)
		{
			// Deleting row 1 would leave GetNextPlantID and GetField with nothing to read.
			return DataAccessLayer.Equipment_Prefs.Delete(equipment_pref);
		}

		#endregion DELETE

		private static readonly object plantIDLock = new object();

		/// <summary>
		/// Issues the next plant identifier from the counter stored on preferences row 1. The
		/// prefix, if any, is prepended.
		/// </summary>
		public static string GetNextPlantID()
		{
			lock (plantIDLock)
			{
				string PlantID = "";
				// Row 1 holds the settings. If that row is missing, the next line fails on a null
				// reference.
				Equipment_Pref EquipPref = FindByID(1);

				// The counter is stored as text. Convert.ToInt32 turns null into 0 and throws
				// FormatException for non-numeric text.
				int lastPlantId = Convert.ToInt32(EquipPref.LastPlantID);

				// The issued number is one past the stored value, so a stored "41" issues 42.
				lastPlantId++;
				EquipPref.LastPlantID = lastPlantId.ToString();
				// The new counter is written back before the identifier is built, so the number counts
				// as used even if the caller discards the result.
				Save(ref EquipPref);

				// A prefix that is null, empty or only whitespace is ignored. For example, prefix "PL"
				// with counter 42 gives "PL42", and a blank prefix gives "42".
				if (string.IsNullOrWhiteSpace(EquipPref.PlantPrefix))
					PlantID = lastPlantId.ToString();
				else
					PlantID = EquipPref.PlantPrefix + lastPlantId.ToString();

				// The prefix is added only to the returned text. The stored counter stays purely
				// numeric.
				return PlantID;
			}
		}

		/// <summary>
		/// given a field name, return the value
		/// </summary>
		/// <param name="fieldName">Field name</param>
		/// <returns>field value as an appropriate object</returns>
		public static object GetField(Equipment_PrefFields fieldName)
		{
			// Any field not listed in the switch leaves this null.
			object returnValue = null;
			// Always reads preferences row 1. A missing row makes every case below fail on a null
			// reference.
			Equipment_Pref cSettings = Equipment_Prefs.FindByID(1);

			// Value-type fields come back boxed, so callers must cast to the property's own type.
			switch (fieldName)
			{
				case Equipment_PrefFields.ID:
					returnValue = cSettings.ID;
					break;
				case Equipment_PrefFields.TradingAs:
					returnValue = cSettings.TradingAs;
					break;
				case Equipment_PrefFields.LastPlantID:
					returnValue = cSettings.LastPlantID;
					break;
				case Equipment_PrefFields.PlantPrefix:
					returnValue = cSettings.PlantPrefix;
					break;
				case Equipment_PrefFields.LastEquipContactDate:
					returnValue = cSettings.LastEquipContactDate;
					break;
				case Equipment_PrefFields.DaysNoContact:
					returnValue = cSettings.DaysNoContact;
					break;
				case Equipment_PrefFields.DaysNoPreStart:
					returnValue = cSettings.DaysNoPreStart;
					break;
				case Equipment_PrefFields.NewItemDays:
					returnValue = cSettings.NewItemDays;
					break;
				case Equipment_PrefFields.AutomaticUpdates:
					returnValue = cSettings.AutomaticUpdates;
					break;
				case Equipment_PrefFields.RoundHours:
					returnValue = cSettings.RoundHours;
					break;
				case Equipment_PrefFields.LocationSpecific:
					returnValue = cSettings.LocationSpecific;
					break;
				case Equipment_PrefFields.SingleCustomer:
					returnValue = cSettings.SingleCustomer;
					break;
				case Equipment_PrefFields.EnforceCertification:
					returnValue = cSettings.EnforceCertification;
					break;
				case Equipment_PrefFields.EnforceServices:
					returnValue = cSettings.EnforceServices;
					break;
				case Equipment_PrefFields.UseNotificationService:
					returnValue = cSettings.UseNotificationService;
					break;
				case Equipment_PrefFields.CTFromEq:
					returnValue = cSettings.CTFromEq;
					break;
				case Equipment_PrefFields.AssignUserClient:
					returnValue = cSettings.AssignUserClient;
					break;
				case Equipment_PrefFields.UseMetrics:
					returnValue = cSettings.UseMetrics;
					break;
				case Equipment_PrefFields.CRUDForm:
					returnValue = cSettings.CRUDForm;
					break;
				case Equipment_PrefFields.ServiceBase:
					returnValue = cSettings.ServiceBase;
					break;
				case Equipment_PrefFields.DefaultServiceInterval:
					returnValue = cSettings.DefaultServiceInterval;
					break;
				case Equipment_PrefFields.DefaultTab:
					returnValue = cSettings.DefaultTab;
					break;
				case Equipment_PrefFields.UpdateUser:
					returnValue = cSettings.UpdateUser;
					break;
				case Equipment_PrefFields.Updated:
					returnValue = cSettings.Updated;
					break;
			}

			return returnValue;

		}
	}
}

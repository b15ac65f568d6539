/*
 * Gives callers one static entry point for incidents, and holds no state between calls. Most
 * methods pass their arguments unchanged to DataAccessLayer.Incidents and return its result. Save
 * adds one step: it first looks the record up by ID, then either updates or inserts it. GetField
 * reads a whole record and hands back a single property as object. Calling GetField for several
 * fields of one incident repeats the read each time.
 */
using System.Collections.Generic;
using System.Linq;
using System.Data.SqlTypes;

using NorlaVio.BusinessEntities;
using NorlaVio.BusinessEntities.Constants;

namespace NorlaVio.BusinessLogicLayer
{
	/// <summary>
	/// Static-only wrapper; the filter, operator and join strings are not checked here, so what
	/// they accept is decided by the data layer.
	/// </summary>
	public class Incidents
	{
		#region Find Methods
		/// <summary>
		/// Find Incidents
		/// </summary>
		public static List<Incident> Find()
		{
			return DataAccessLayer.Incidents.SelectAll();
		}

		/// <summary>
		/// Find Incidents BY Id Methods
		/// </summary>
		public static Incident FindByID(int ID)
		{
			return DataAccessLayer.Incidents.SelectById(ID);
		}

		/// <summary>
		/// Find IncidentsBy method with 1 parameter
		/// </summary>
		public static List<Incident> FindBy(IncidentFields fieldName, object value)
		{
			// Only a field and a value are passed, so the data layer picks the comparison used.
			return DataAccessLayer.Incidents.SelectBy(fieldName, value);
		}

		/// <summary>
		/// Find Incidents By method with 1 parameter
		/// </summary>
		public static List<Incident> FindBy(IncidentFields fieldName, string operatorType, object value)
		{
			// operatorType is sent as given, with no check that it is a comparison the data layer
			// supports.
			return DataAccessLayer.Incidents.SelectBy(fieldName, operatorType, value);
		}

		/// <summary>
		/// Find Incidents By method with 2 parameters
		/// </summary>
		public static List<Incident> FindBy(IncidentFields fieldName1, string operatorType1, object value1, IncidentFields fieldName2 , string operatorType2, object value2)
		{
			// Two conditions with no join operand; how they are combined is left to the data
			// layer.
			return DataAccessLayer.Incidents.SelectBy(fieldName1, operatorType1, value1,fieldName2, operatorType2, value2);
		}

		/// <summary>
		/// Find Incidents By method with 2 parameters and an sql join operand
		/// </summary>
		public static List<Incident> FindBy(IncidentFields fieldName1, string operatorType1, object value1, string joinOperand, IncidentFields fieldName2 , string operatorType2, object value2)
		{
			// joinOperand is passed as a plain string between the first and second conditions.
			return DataAccessLayer.Incidents.SelectBy(fieldName1, operatorType1, value1, joinOperand, fieldName2, operatorType2, value2);
		}

		/// <summary>
		/// Find Incidents By method with 3 parameters and an sql join operand
		/// </summary>
		public static List<Incident> FindBy(IncidentFields fieldName1, string operatorType1, object value1, string joinOperand1, IncidentFields fieldName2 , string operatorType2, object value2, string joinOperand2, IncidentFields fieldName3, string operatorType3, object value3)
		{
			// joinOperand1 joins conditions one and two, and joinOperand2 joins two and three, in
			// that order.
			return DataAccessLayer.Incidents.SelectBy(fieldName1, operatorType1, value1, joinOperand1, fieldName2, operatorType2, value2, joinOperand2, fieldName3, operatorType3, value3);
		}

		/// <summary>
		/// Find Incidents By method with 1 parameter and a sort field
		/// </summary>
		public static List<Incident> FindBy(IncidentFields fieldName, object value, IncidentFields sortField)
		{
			// sortField only orders the matches; it does not filter them.
			return DataAccessLayer.Incidents.SelectBy(fieldName, value, sortField);
		}

		/// <summary>
		/// Find Incidents By method with 1 parameter and a sort field
		/// </summary>
		public static List<Incident> FindBy(IncidentFields fieldName, string operatorType, object value, IncidentFields sortField)
		{
			return DataAccessLayer.Incidents.SelectBy(fieldName, operatorType, value, sortField);
		}

		#endregion

		#region Save
		/// <summary>
		/// Save the Incidents Class
		/// </summary>
		public static bool Save(ref Incident incident)
		{
			// Both branches below overwrite this value, so false is only a starting value.
			bool ret = false;
			// The existence test picks the branch. Any ID for which SelectById returns null,
			// including an ID never stored, leads to Insert rather than Update.
			if(DataAccessLayer.Incidents.SelectById(incident.ID) != null)
			{
				// Update receives the object by value, so it cannot replace the caller's
				// reference.
				ret = DataAccessLayer.Incidents.Update(incident);
			}
			else
			{
				// Insert gets the caller's variable by ref, through Save's own ref parameter, so
				// any object Insert assigns is what the caller holds afterwards.
				ret = DataAccessLayer.Incidents.Insert(ref incident);
			}
			// The result is whatever Update or Insert reported; Save adds no check of its own.
			return ret;
		}
		#endregion

		#region Delete
		/// <summary>
		/// Delete Incidents
		/// </summary>
		public static bool Delete(Incident incident)
		{
			// The whole entity is passed, so which of its values picks the row to remove is
			// decided by the data layer.
			return DataAccessLayer.Incidents.Delete(incident);
		}
		#endregion

		#region DeleteAll
		/// <summary>
		/// Delete All Incidents
		/// </summary>
		public static bool DeleteAll()
		{
			// Unfiltered: the result of removing every incident is returned as reported by the
			// data layer.
			return DataAccessLayer.Incidents.DeleteAll();
		}
		#endregion

		#region GetField
		/// <summary>
		/// Method to return any field from Incidents
		/// </summary>
		public static object GetField(int nID, IncidentFields fieldName)
		{
			// Stays null for a missing record, for a field with no case below, and for a property
			// whose value is null. Callers cannot tell these three apart.
			object ret = null;
			// Reads the incident with ID nID, one lookup per call. If it is missing, the result
			// is null.
			Incident incident = Incidents.FindByID(nID);
			if (incident == null)
				return ret;

			// Each case copies one property into the object result, so value-type properties come
			// back boxed. Callers must cast to the property's own type.
			switch(fieldName)
			{
				case IncidentFields.ID:
					ret = incident.ID;
					break;
				case IncidentFields.IncidentNum:
					ret = incident.IncidentNum;
					break;
				case IncidentFields.IncidentTitle:
					ret = incident.IncidentTitle;
					break;
				case IncidentFields.IncidentType:
					ret = incident.IncidentType;
					break;
				case IncidentFields.IncidentDateTime:
					ret = incident.IncidentDateTime;
					break;
				case IncidentFields.IncidentLocation:
					ret = incident.IncidentLocation;
					break;
				case IncidentFields.IncidentStatus:
					ret = incident.IncidentStatus;
					break;
				case IncidentFields.IncidentCategory:
					ret = incident.IncidentCategory;
					break;
				case IncidentFields.PersonReportingIncident:
					ret = incident.PersonReportingIncident;
					break;
				case IncidentFields.Supervisor:
					ret = incident.Supervisor;
					break;
				case IncidentFields.IncidentReviewed:
					ret = incident.IncidentReviewed;
					break;
				case IncidentFields.Shift:
					ret = incident.Shift;
					break;
				case IncidentFields.PersonID:
					ret = incident.PersonID;
					break;
				case IncidentFields.ClientID:
					ret = incident.ClientID;
					break;
				case IncidentFields.AssetID:
					ret = incident.AssetID;
					break;
				case IncidentFields.DepartmentID:
					ret = incident.DepartmentID;
					break;
				case IncidentFields.LocationID:
					ret = incident.LocationID;
					break;
				case IncidentFields.CrewID:
					ret = incident.CrewID;
					break;
				case IncidentFields.InjuryDescription:
					ret = incident.InjuryDescription;
					break;
				case IncidentFields.InjuryResponse:
					ret = incident.InjuryResponse;
					break;
				case IncidentFields.InjuryNature:
					ret = incident.InjuryNature;
					break;
				case IncidentFields.SiteExperience:
					ret = incident.SiteExperience;
					break;
				case IncidentFields.IndustryExperience:
					ret = incident.IndustryExperience;
					break;
				case IncidentFields.ReportedTo:
					ret = incident.ReportedTo;
					break;
				case IncidentFields.Witness:
					ret = incident.Witness;
					break;
				case IncidentFields.WitnessStatement:
					ret = incident.WitnessStatement;
					break;
				case IncidentFields.OtherWitness:
					ret = incident.OtherWitness;
					break;
				case IncidentFields.OtherWitnessStatement:
					ret = incident.OtherWitnessStatement;
					break;
				case IncidentFields.DrugTest:
					ret = incident.DrugTest;
					break;
				case IncidentFields.DrugTestResult:
					ret = incident.DrugTestResult;
					break;
				case IncidentFields.AlcoholTest:
					ret = incident.AlcoholTest;
					break;
				case IncidentFields.AlcoholTestResult:
					ret = incident.AlcoholTestResult;
					break;
				case IncidentFields.InjuryType:
					ret = incident.InjuryType;
					break;
				case IncidentFields.BodyLocation:
					ret = incident.BodyLocation;
					break;
				case IncidentFields.AssetDamage:
					ret = incident.AssetDamage;
					break;
				case IncidentFields.DamageType:
					ret = incident.DamageType;
					break;
				case IncidentFields.DamageResponse:
					ret = incident.DamageResponse;
					break;
				case IncidentFields.IncidentComments:
					ret = incident.IncidentComments;
					break;
				case IncidentFields.FollowUpRequired:
					ret = incident.FollowUpRequired;
					break;
			}

			// Example: GetField(5, IncidentFields.Shift) returns incident 5's Shift value, or null
			// if incident 5 does not exist.
			return ret;
		}
		#endregion
	}
}

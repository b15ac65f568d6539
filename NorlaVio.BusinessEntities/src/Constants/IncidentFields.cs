/*
 * Enumerates incident record fields as implicit int values in declaration order, starting with ID
 * as 0.
 */
using BrideRa.BusinessTier.BusinessEntities.Constants;

namespace NorlaVio.BusinessEntities.Constants
{
	public enum IncidentFields
	{
        ID,
        IncidentNum,
        IncidentTitle,
        IncidentType,
        IncidentDateTime,
        IncidentLocation,
        IncidentStatus,
        IncidentCategory,
        PersonReportingIncident,
        Supervisor,
        IncidentReviewed,
        Shift,
        PersonID,
        ClientID,
        AssetID,
        DepartmentID,
        LocationID,
        CrewID,
        JobID,
        ProjectID,
        InjuryDescription,
        InjuryResponse,
        InjuryNature,
        SiteExperience,
        IndustryExperience,
        ReportedTo,
        Witness,
        WitnessStatement,
        OtherWitness,
        OtherWitnessStatement,
        /// <summary>
        /// DrugTest is 30, and the test and result pairs that follow keep consecutive values, so
        /// DrugTestResult is 31.
        /// </summary>
        DrugTest,
        DrugTestResult,
        AlcoholTest,
        AlcoholTestResult,
        InjuryType,
        BodyLocation,
        AssetDamage,
        DamageType,
        DamageResponse,
        IncidentComments,
        FollowUpRequired,
        ActionType,
        SafetyControlType,
        /// <summary>
        /// FollowUpDetails is the last member, at 43, so members appended after it leave earlier
        /// values unchanged.
        /// </summary>
        FollowUpDetails
	}
}

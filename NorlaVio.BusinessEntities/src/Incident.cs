/*
 * Holds one incident record as plain serializable state: every public property reads and writes
 * its own private field directly, with no validation, computed values or cross-field rules.
 * Strings start as string.Empty and dates as DateTime.MinValue, while ints and bools start at 0
 * and false, so a fresh instance returns no nulls until a caller assigns null to a string
 * property. Related facts such as injury, witness, testing, damage and follow-up details sit side
 * by side as independent values, and callers must keep them consistent themselves.
 */
using System;

using BrideRa.BusinessTier.BusinessEntities;

namespace NorlaVio.BusinessEntities
{
   /// <summary>
   /// Incident entity
   /// </summary>
   [Serializable()]
   public class Incident : BusinessEntity
   {
      #region Member variables
      /// <summary>
      /// The class is marked [Serializable], so field-based serializers write these private fields
      /// rather than the properties. Renaming, removing or retyping a field changes the serialized
      /// form, and data serialized before such a change may no longer read back.
      /// </summary>
      private int _ID;
      private string _IncidentNum = string.Empty;
      private string _IncidentTitle = string.Empty;
      /// <summary>
      /// _IncidentType and the other int fields hold bare numbers with no range check. 0 is both
      /// the default and an assignable value, so this class cannot tell an unset reference from a
      /// real 0.
      /// </summary>
      private int _IncidentType;
      /// <summary>
      /// Starts at DateTime.MinValue, so an incident whose time was never set reads as that value
      /// rather than failing. Callers that test for "no time" must compare against MinValue.
      /// </summary>
      private DateTime _IncidentDateTime = DateTime.MinValue;
      private string _IncidentLocation = string.Empty;
      /// <summary>
      /// Typed int, so inside this class the name IncidentStatus refers to this number, not to the
      /// IncidentStatus entity declared in the same namespace.
      /// </summary>
      private int _IncidentStatus;
      private int _IncidentCategory;
      private int _PersonReportingIncident;
      private int _Supervisor;
      /// <summary>
      /// As with _IncidentDateTime, an incident shows a review time of DateTime.MinValue until
      /// someone assigns one.
      /// </summary>
      private DateTime _IncidentReviewed = DateTime.MinValue;
      private int _Shift;
      private int _PersonID;
      private int _ClientID;
      private int _AssetID;
      private int _DepartmentID;
      private int _LocationID;
      private int _CrewID;
      private int _JobID;
      private int _ProjectID;
      /// <summary>
      /// Injury fields are stored independently of the incident type, and nothing here clears them
      /// when the type changes.
      /// </summary>
      private string _InjuryDescription = string.Empty;
      private int _InjuryResponse;
      private int _InjuryNature;
      private string _SiteExperience = string.Empty;
      private string _IndustryExperience = string.Empty;
      private int _ReportedTo;
      private int _Witness;
      private string _WitnessStatement = string.Empty;
      private string _OtherWitness = string.Empty;
      private string _OtherWitnessStatement = string.Empty;
      /// <summary>
      /// _DrugTest and _DrugTestResult are not linked: setting DrugTest to false leaves any stored
      /// result in place, and a result can be set while the flag is false. The alcohol pair below
      /// behaves the same way.
      /// </summary>
      private bool _DrugTest;
      private int _DrugTestResult;
      private bool _AlcoholTest;
      private int _AlcoholTestResult;
      private int _InjuryType;
      private string _BodyLocation = string.Empty;
      private string _AssetDamage = string.Empty;
      private int _DamageType;
      private int _DamageResponse;
      private string _IncidentComments = string.Empty;
      /// <summary>
      /// FollowUpRequired does not gate FollowUpDetails, ActionType or SafetyControlType, and all
      /// three keep whatever was assigned regardless of the flag.
      /// </summary>
      private bool _FollowUpRequired;
      private int _ActionType;
      private int _SafetyControlType;
      private string _FollowUpDetails = string.Empty;
      #endregion

      #region Public properties

      /// <summary>
      /// ID is an int starting at 0, and nothing here assigns it, so a new instance reports 0 until
      /// a caller sets it.
      /// </summary>
      public int ID
      {
         get { return _ID; }
         set { _ID = value; }
      }
      public string IncidentNum
      {
         get { return _IncidentNum; }
         set { _IncidentNum = value; }
      }
      public string IncidentTitle
      {
         get { return _IncidentTitle; }
         set { _IncidentTitle = value; }
      }
      public int IncidentType
      {
         get { return _IncidentType; }
         set { _IncidentType = value; }
      }
      public DateTime IncidentDateTime
      {
         get { return _IncidentDateTime; }
         set { _IncidentDateTime = value; }
      }
      public string IncidentLocation
      {
         get { return _IncidentLocation; }
         set { _IncidentLocation = value; }
      }
      /// <summary>
      /// Getter and setter pass the raw int straight through, so any int, including a negative one,
      /// is accepted.
      /// </summary>
      public int IncidentStatus
      {
         get { return _IncidentStatus; }
         set { _IncidentStatus = value; }
      }
      public int IncidentCategory
      {
         get { return _IncidentCategory; }
         set { _IncidentCategory = value; }
      }
      public int PersonReportingIncident
      {
         get { return _PersonReportingIncident; }
         set { _PersonReportingIncident = value; }
      }
      public int Supervisor
      {
         get { return _Supervisor; }
         set { _Supervisor = value; }
      }
      public DateTime IncidentReviewed
      {
         get { return _IncidentReviewed; }
         set { _IncidentReviewed = value; }
      }
      public int Shift
      {
         get { return _Shift; }
         set { _Shift = value; }
      }
      public int PersonID
      {
         get { return _PersonID; }
         set { _PersonID = value; }
      }
      public int ClientID
      {
         get { return _ClientID; }
         set { _ClientID = value; }
      }
      public int AssetID
      {
         get { return _AssetID; }
         set { _AssetID = value; }
      }
      public int DepartmentID
      {
         get { return _DepartmentID; }
         set { _DepartmentID = value; }
      }
      public int LocationID
      {
         get { return _LocationID; }
         set { _LocationID = value; }
      }
      public int CrewID
      {
         get { return _CrewID; }
         set { _CrewID = value; }
      }
      public int JobID
      {
         get { return _JobID; }
         set { _JobID = value; }
      }
      public int ProjectID
      {
         get { return _ProjectID; }
         set { _ProjectID = value; }
      }
      public string InjuryDescription
      {
         get { return _InjuryDescription; }
         set { _InjuryDescription = value; }
      }
      public int InjuryResponse
      {
         get { return _InjuryResponse; }
         set { _InjuryResponse = value; }
      }
      public int InjuryNature
      {
         get { return _InjuryNature; }
         set { _InjuryNature = value; }
      }
      public string SiteExperience
      {
         get { return _SiteExperience; }
         set { _SiteExperience = value; }
      }
      public string IndustryExperience
      {
         get { return _IndustryExperience; }
         set { _IndustryExperience = value; }
      }
      public int ReportedTo
      {
         get { return _ReportedTo; }
         set { _ReportedTo = value; }
      }
      public int Witness
      {
         get { return _Witness; }
         set { _Witness = value; }
      }
      public string WitnessStatement
      {
         get { return _WitnessStatement; }
         set { _WitnessStatement = value; }
      }
      /// <summary>
      /// OtherWitness is a free-text string while Witness is an int, so the two kinds of witness
      /// are stored in different forms.
      /// </summary>
      public string OtherWitness
      {
         get { return _OtherWitness; }
         set { _OtherWitness = value; }
      }
      public string OtherWitnessStatement
      {
         get { return _OtherWitnessStatement; }
         set { _OtherWitnessStatement = value; }
      }
      public bool DrugTest
      {
         get { return _DrugTest; }
         set { _DrugTest = value; }
      }
      public int DrugTestResult
      {
         get { return _DrugTestResult; }
         set { _DrugTestResult = value; }
      }
      public bool AlcoholTest
      {
         get { return _AlcoholTest; }
         set { _AlcoholTest = value; }
      }
      public int AlcoholTestResult
      {
         get { return _AlcoholTestResult; }
         set { _AlcoholTestResult = value; }
      }
      public int InjuryType
      {
         get { return _InjuryType; }
         set { _InjuryType = value; }
      }
      public string BodyLocation
      {
         get { return _BodyLocation; }
         set { _BodyLocation = value; }
      }
      public string AssetDamage
      {
         get { return _AssetDamage; }
         set { _AssetDamage = value; }
      }
      public int DamageType
      {
         get { return _DamageType; }
         set { _DamageType = value; }
      }
      public int DamageResponse
      {
         get { return _DamageResponse; }
         set { _DamageResponse = value; }
      }
      public string IncidentComments
      {
         get { return _IncidentComments; }
         set { _IncidentComments = value; }
      }
      public bool FollowUpRequired
      {
         get { return _FollowUpRequired; }
         set { _FollowUpRequired = value; }
      }
      public int ActionType
      {
         get { return _ActionType; }
         set { _ActionType = value; }
      }
      public int SafetyControlType
      {
         get { return _SafetyControlType; }
         set { _SafetyControlType = value; }
      }
      public string FollowUpDetails
      {
         get { return _FollowUpDetails; }
         set { _FollowUpDetails = value; }
      }
      #endregion
   }
}

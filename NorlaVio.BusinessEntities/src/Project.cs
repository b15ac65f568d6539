/*
 * Holds the values for one project: numbers and names, four dates, status and type codes, client,
 * site and supervisor values, purchase-order details, two charge rates and a group of cost totals.
 * Every field is a plain get/set with an explicit initializer, and nothing is computed. Unlike the
 * other entity classes beside it, Project has no base class, so it carries none of
 * BusinessEntity's members.
 */
using System;

namespace NorlaVio.BusinessEntities
{
	public class Project
	{
		#region "Private Class Variables"
		private int _ID = 0;
		private string _ProjectNum = string.Empty;
		private string _ProjectName = string.Empty;
		private string _OldProjectNum = string.Empty;
		/// <summary>
		/// Convert.ToDateTime(null) binds to the string overload and returns DateTime.MinValue, so
		/// each date field initialized this way starts at MinValue, the same as default(DateTime).
		/// </summary>
		private DateTime _DateRaised = Convert.ToDateTime(null);
		private string _Description = string.Empty;
		/// <summary>
		/// Status and TypeID are bare ints starting at zero, and nothing here checks them against
		/// any other record.
		/// </summary>
		private int _Status = 0;
		private int _TypeID = 0;
		private int _ClientID = 0;
		/// <summary>
		/// ContactName is an int, not text; it starts at zero and holds whatever number is
		/// assigned.
		/// </summary>
		private int _ContactName = 0;
		private int _SiteID = 0;
		private string _PurchaseOrder = string.Empty;
		/// <summary>
		/// POValue starts at 0.0M and is independent of PurchaseOrder and PODate, so a value can
		/// exist alongside an empty order number.
		/// </summary>
		private decimal _POValue = 0.0M;
		private DateTime _PODate = Convert.ToDateTime(null);
		private int _Supervisor = 0;
		private DateTime _TargetCompletion = Convert.ToDateTime(null);
		private DateTime _FinishDate = Convert.ToDateTime(null);
		/// <summary>
		/// The two charge rates are ints, so they cannot hold fractional amounts, unlike the
		/// decimal totals below.
		/// </summary>
		private int _LabourChargeRate = 0;
		private int _EquipChargeRate = 0;
		private int _StoreID = 0;
		private decimal _LabourTotal = 0.0M;
		private decimal _EquipTotal = 0.0M;
		private decimal _MaterialsTotal = 0.0M;
		private decimal _AccommodationTotal = 0.0M;
		private decimal _TravelTotal = 0.0M;
		private decimal _MealsTotal = 0.0M;
		/// <summary>
		/// AllTotal is not summed from the other totals. For example, LabourTotal 100 and
		/// EquipTotal 50 leave AllTotal at 0 until it is assigned.
		/// </summary>
		private decimal _AllTotal = 0.0M;
		private string _InkFieldEmail = string.Empty;
		private int _GLCode = 0;
		private string _Comments = string.Empty;
		#endregion

		public Project()
		{ }

		#region "Class Properties"

		public int ID
		{
			get { return _ID; }
			set { _ID = value; }
		}
		public String ProjectNum
		{
			get { return _ProjectNum; }
			set { _ProjectNum = value; }
		}
		public String ProjectName
		{
			get { return _ProjectName; }
			set { _ProjectName = value; }
		}
		public String OldProjectNum
		{
			get { return _OldProjectNum; }
			set { _OldProjectNum = value; }
		}
		public DateTime DateRaised
		{
			get { return _DateRaised; }
			set { _DateRaised = value; }
		}
		public String Description
		{
			get { return _Description; }
			set { _Description = value; }
		}
		public int Status
		{
			get { return _Status; }
			set { _Status = value; }
		}
		public int TypeID
		{
			get { return _TypeID; }
			set { _TypeID = value; }
		}
		public int ClientID
		{
			get { return _ClientID; }
			set { _ClientID = value; }
		}
		public int ContactName
		{
			get { return _ContactName; }
			set { _ContactName = value; }
		}
		public int SiteID
		{
			get { return _SiteID; }
			set { _SiteID = value; }
		}
		public String PurchaseOrder
		{
			get { return _PurchaseOrder; }
			set { _PurchaseOrder = value; }
		}
		public decimal POValue
		{
			get { return _POValue; }
			set { _POValue = value; }
		}
		public DateTime PODate
		{
			get { return _PODate; }
			set { _PODate = value; }
		}
		public int Supervisor
		{
			get { return _Supervisor; }
			set { _Supervisor = value; }
		}
		public DateTime TargetCompletion
		{
			get { return _TargetCompletion; }
			set { _TargetCompletion = value; }
		}
		public DateTime FinishDate
		{
			get { return _FinishDate; }
			set { _FinishDate = value; }
		}
		public int LabourChargeRate
		{
			get { return _LabourChargeRate; }
			set { _LabourChargeRate = value; }
		}
		public int EquipChargeRate
		{
			get { return _EquipChargeRate; }
			set { _EquipChargeRate = value; }
		}
		public int StoreID
		{
			get { return _StoreID; }
			set { _StoreID = value; }
		}
		public decimal LabourTotal
		{
			get { return _LabourTotal; }
			set { _LabourTotal = value; }
		}
		public decimal EquipTotal
		{
			get { return _EquipTotal; }
			set { _EquipTotal = value; }
		}
		public decimal MaterialsTotal
		{
			get { return _MaterialsTotal; }
			set { _MaterialsTotal = value; }
		}
		public decimal AccommodationTotal
		{
			get { return _AccommodationTotal; }
			set { _AccommodationTotal = value; }
		}
		public decimal TravelTotal
		{
			get { return _TravelTotal; }
			set { _TravelTotal = value; }
		}
		public decimal MealsTotal
		{
			get { return _MealsTotal; }
			set { _MealsTotal = value; }
		}
		public decimal AllTotal
		{
			get { return _AllTotal; }
			set { _AllTotal = value; }
		}
		public string InkFieldEmail
		{
			get { return _InkFieldEmail; }
			set { _InkFieldEmail = value; }
		}
		public int GLCode
		{
			get { return _GLCode; }
			set { _GLCode = value; }
		}
		public string Comments
		{
			get { return _Comments; }
			set { _Comments = value; }
		}
		#endregion
	}
}

/*
 * Holds one time sheet row as settable properties, covering employee, job, equipment, material,
 * GPS, site, shift and costing details. Unlike TimeCard, every string field starts as
 * string.Empty, every decimal as 0.0m and FormDate as DateTime.MinValue, so a freshly built sheet
 * reads empty values rather than nulls. No property computes or checks another, and any value a
 * caller assigns, including null, is stored as given.
 */
using System;
using BrideRa.BusinessTier.BusinessEntities;

namespace NorlaVio.BusinessEntities
{
    public class TimeSheet : BusinessEntity
    {

        private int _ID;
        /// <summary>
        /// Starting at string.Empty means reads before any set return "" rather than null; the
        /// setters still accept null, so that guarantee lasts only until a caller assigns null.
        /// </summary>
        private string _TimeSheetNum = string.Empty;
        private int _EmployeeID;
        /// <summary>
        /// Same value as default(DateTime); the explicit initialiser makes the "no date" marker
        /// visible here.
        /// </summary>
        private DateTime _FormDate = DateTime.MinValue;
        private int _JobID;
        private string _JobLocation = string.Empty;
        /// <summary>
        /// 0.0m carries one decimal place, so an unset amount formats as "0.0" rather than "0".
        /// </summary>
        private decimal _HoursWorked = 0.0m;
        private decimal _Cost = 0.0m;
        private int _EquipmentUsedID;
        private string _Description = string.Empty;
        private int _MaterialID;
        private decimal _MaterialQty = 0.0m;
        private string _UnitOfMeasure = string.Empty;
        private int _ProjectID;
        /// <summary>
        /// Only stored; nothing in this class acts on the flag.
        /// </summary>
        private bool _LinkToEquipHistory;
        private bool _Exported;
        /// <summary>
        /// GPS coordinates are kept as text and never parsed, so a malformed value is stored
        /// unchanged.
        /// </summary>
        private string _GPSLong = string.Empty;
        private string _GPSLat = string.Empty;
        private int _SiteID;
        private int _ShiftID;
        private int _SupervisorID;
        private string _EmpCode = string.Empty;
        /// <summary>
        /// The fields from here to ChargeRate have the same names and types as TimeCard's, but
        /// nothing converts between the two types.
        /// </summary>
        private decimal _CardTime = 0.0m;
        private string _GLCostCode = string.Empty;
        private string _ActivityCode = string.Empty;
        private decimal _CostRate = 0.0m;
        private decimal _ChargeRate = 0.0m;
        private string _Comments = string.Empty;

        public int ID
        {
            set { _ID = value; }
            get { return _ID; }
        }
        public string TimeSheetNum
        {
            set { _TimeSheetNum = value; }
            get { return _TimeSheetNum; }
        }
        public int EmployeeID
        {
            set { _EmployeeID = value; }
            get { return _EmployeeID; }
        }
        public DateTime FormDate
        {
            set { _FormDate = value; }
            get { return _FormDate; }
        }
        public int JobID
        {
            set { _JobID = value; }
            get { return _JobID; }
        }
        public string JobLocation
        {
            set { _JobLocation = value; }
            get { return _JobLocation; }
        }
        public decimal HoursWorked
        {
            set { _HoursWorked = value; }
            get { return _HoursWorked; }
        }
        /// <summary>
        /// Cost is independent of HoursWorked, CostRate and ChargeRate; setting HoursWorked to 8
        /// and CostRate to 50 leaves Cost at its previous value, 0.0 if unset.
        /// </summary>
        public decimal Cost
        {
            set { _Cost = value; }
            get { return _Cost; }
        }
        public int EquipmentUsedID
        {
            set { _EquipmentUsedID = value; }
            get { return _EquipmentUsedID; }
        }
        public string Description
        {
            set { _Description = value; }
            get { return _Description; }
        }
        public int MaterialID
        {
            set { _MaterialID = value; }
            get { return _MaterialID; }
        }
        public decimal MaterialQty
        {
            set { _MaterialQty = value; }
            get { return _MaterialQty; }
        }
        public int ProjectID
        {
            set { _ProjectID = value; }
            get { return _ProjectID; }
        }
        public string UnitOfMeasure
        {
            set { _UnitOfMeasure = value; }
            get { return _UnitOfMeasure; }
        }
        public bool LinkToEquipHistory
        {
            set { _LinkToEquipHistory = value; }
            get { return _LinkToEquipHistory; }
        }
        public bool Exported
        {
            set { _Exported = value; }
            get { return _Exported; }
        }
        public string GPSLong
        {
            set { _GPSLong = value; }
            get { return _GPSLong; }
        }
        public string GPSLat
        {
            set { _GPSLat = value; }
            get { return _GPSLat; }
        }
        public int SiteID
        {
            set { _SiteID = value; }
            get { return _SiteID; }
        }
        public int ShiftID
        {
            set { _ShiftID = value; }
            get { return _ShiftID; }
        }
        public int SupervisorID
        {
            set { _SupervisorID = value; }
            get { return _SupervisorID; }
        }
        public string EmpCode
        {
            set { _EmpCode = value; }
            get { return _EmpCode; }
        }
        public decimal CardTime
        {
            set { _CardTime = value; }
            get { return _CardTime; }
        }
        public string GLCostCode
        {
            set { _GLCostCode = value; }
            get { return _GLCostCode; }
        }
        public string ActivityCode
        {
            set { _ActivityCode = value; }
            get { return _ActivityCode; }
        }
        public decimal CostRate
        {
            set { _CostRate = value; }
            get { return _CostRate; }
        }
        public decimal ChargeRate
        {
            set { _ChargeRate = value; }
            get { return _ChargeRate; }
        }
        public string Comments
        {
            set { _Comments = value; }
            get { return _Comments; }
        }
    }
}

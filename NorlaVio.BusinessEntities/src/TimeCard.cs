/*
 * Carries one time card entry as a bag of settable properties with no logic linking them. Nothing
 * here validates, derives or totals anything, so the calling code decides what each value means.
 * The string fields have no initialisers and start null, unlike TimeSheet, whose strings start
 * empty.
 */
using System;
using BrideRa.BusinessTier.BusinessEntities;

namespace NorlaVio.BusinessEntities
{
    public class TimeCard : BusinessEntity
    {
        private int _ID;
        private int _EmpID;
        private string _EmpCode;
        /// <summary>
        /// Unset, CardDate is default(DateTime), which is DateTime.MinValue, not null; callers
        /// testing for "no date" must compare against that value.
        /// </summary>
        private DateTime _CardDate;
        private string _GLCostCode;
        private string _ActivityCode;
        private string _Description;
        /// <summary>
        /// CardTime and HoursWorked are separate decimals, and setting one never updates the other.
        /// </summary>
        private decimal _CardTime;
        /// <summary>
        /// CostRate and ChargeRate are stored side by side, but no cost or charge total is computed
        /// from them and the hours; for example, 8 hours at a rate of 50 gives no 400 anywhere in
        /// this class.
        /// </summary>
        private decimal _CostRate;
        private decimal _ChargeRate;
        private int _JobID;
        private int _LocationID;
        private decimal _HoursWorked;
        private int _EquipmentID;
        private int _MaterialID;
        private decimal _MaterialQty;
        /// <summary>
        /// Exported starts false and changes only when a caller sets it.
        /// </summary>
        private Boolean _Exported;

        public int ID
        {
            set { _ID = value; }
            get { return _ID; }
        }
        public int EmpID
        {
            set { _EmpID = value; }
            get { return _EmpID; }
        }
        public string EmpCode
        {
            set { _EmpCode = value; }
            get { return _EmpCode; }
        }
        public DateTime CardDate
        {
            set { _CardDate = value; }
            get { return _CardDate; }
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
        public string Description
        {
            set { _Description = value; }
            get { return _Description; }
        }
        public decimal CardTime
        {
            set { _CardTime = value; }
            get { return _CardTime; }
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
        public int JobID
        {
            set { _JobID = value; }
            get { return _JobID; }
        }
        public int LocationID
        {
            set { _LocationID = value; }
            get { return _LocationID; }
        }
        public decimal HoursWorked
        {
            set { _HoursWorked = value; }
            get { return _HoursWorked; }
        }
        public int EquipmentID
        {
            set { _EquipmentID = value; }
            get { return _EquipmentID; }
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
        public Boolean Exported
        {
            set { _Exported = value; }
            get { return _Exported; }
        }
    }
}

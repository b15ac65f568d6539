/*
 * Holds one row of actual accrual figures: a year, an update time, Activity, Department and
 * BudgetItem keys, an opening balance, month-to-date and year-to-date amounts, one amount per
 * calendar month and an UpdateTo number. Each property reads and writes its own private field with
 * no validation, conversion or side effect. Any consistency between the figures is therefore up to
 * the code that fills the object, which can set the fields in any order.
 */
using System;

using BrideRa.BusinessTier.BusinessEntities;

namespace NorlaVio.BusinessEntities
{
    public class ActualAccruals : BusinessEntity
    {
        #region Variables

        private int _ID;
        /// <summary>
        /// ID starts at 0 and is never generated here, so whoever loads or saves the row must set
        /// it.
        /// </summary>
        public int ID
        {
            get { return _ID; }
            set { _ID = value; }
        }

        private int _ActualYear;
        /// <summary>
        /// ActualYear is a bare int with no range check, so 0 or a negative year is accepted as
        /// given.
        /// </summary>
        public int ActualYear
        {
            get { return _ActualYear; }
            set { _ActualYear = value; }
        }

        private DateTime _DateUpdated;
        /// <summary>
        /// A DateUpdated that was never assigned reads as DateTime.MinValue.
        /// </summary>
        public DateTime DateUpdated
        {
            get { return _DateUpdated; }
            set { _DateUpdated = value; }
        }

        private string _Activity;
        /// <summary>
        /// Activity and BudgetItem have no initialiser and start as null, not an empty string, so
        /// callers must check for null before use.
        /// </summary>
        public string Activity
        {
            get { return _Activity; }
            set { _Activity = value; }
        }

        private int _Department;
        public int Department
        {
            get { return _Department; }
            set { _Department = value; }
        }

        private string _BudgetItem;
        public string BudgetItem
        {
            get { return _BudgetItem; }
            set { _BudgetItem = value; }
        }

        private decimal _OpeningBalance;
        public decimal OpeningBalance
        {
            get { return _OpeningBalance; }
            set { _OpeningBalance = value; }
        }

        private decimal _MTD;
        /// <summary>
        /// MTD and YTD are stored, not computed. For example, setting January to 100 and February
        /// to 50 leaves YTD at whatever was last assigned, not 150.
        /// </summary>
        public decimal MTD
        {
            get { return _MTD; }
            set { _MTD = value; }
        }

        private decimal _YTD;
        public decimal YTD
        {
            get { return _YTD; }
            set { _YTD = value; }
        }

        private decimal _January;
        /// <summary>
        /// The month amounts are decimals, so sums of them stay exact in base 10. No month setter
        /// changes another month or the totals.
        /// </summary>
        public decimal January
        {
            get { return _January; }
            set { _January = value; }
        }

        private decimal _February;
        public decimal February
        {
            get { return _February; }
            set { _February = value; }
        }

        private decimal _March;
        public decimal March
        {
            get { return _March; }
            set { _March = value; }
        }

        private decimal _April;
        public decimal April
        {
            get { return _April; }
            set { _April = value; }
        }

        private decimal _May;
        public decimal May
        {
            get { return _May; }
            set { _May = value; }
        }

        private decimal _June;
        public decimal June
        {
            get { return _June; }
            set { _June = value; }
        }

        private decimal _July;
        public decimal July
        {
            get { return _July; }
            set { _July = value; }
        }

        private decimal _August;
        public decimal August
        {
            get { return _August; }
            set { _August = value; }
        }

        private decimal _September;
        public decimal September
        {
            get { return _September; }
            set { _September = value; }
        }

        private decimal _October;
        public decimal October
        {
            get { return _October; }
            set { _October = value; }
        }

        private decimal _November;
        public decimal November
        {
            get { return _November; }
            set { _November = value; }
        }

        private decimal _December;
        public decimal December
        {
            get { return _December; }
            set { _December = value; }
        }

        private int _UpdateTo;
        /// <summary>
        /// UpdateTo is a plain int with no bounds, and the class gives it no meaning of its own.
        /// </summary>
        public int UpdateTo
        {
            get { return _UpdateTo; }
            set { _UpdateTo = value; }
        }
        #endregion
    }
}

/*
 * Holds one row of yearly figures for a department and activity: an opening balance, month-to-date
 * and year-to-date amounts, and one amount per calendar month. Every amount is an independent
 * stored decimal. The class does not compute YTD from the months, MTD from the current month, or
 * either from OpeningBalance, so whoever fills the object must keep them consistent.
 */
using System;
using BrideRa.BusinessTier.BusinessEntities;

namespace NorlaVio.BusinessEntities
{
    /// <summary>
    /// Business Entity for RunningTotal
    /// </summary>
    public class RunningTotal : BusinessEntity
    {
        private int _ID = 0;
        public int ID
        {
            get { return _ID; }
            set { _ID = value; }
        }

        /// <summary>
        /// ActualYear is a plain int with no range check, and zero is its starting value.
        /// </summary>
        private int _ActualYear = 0;
        public int ActualYear
        {
            get { return _ActualYear; }
            set { _ActualYear = value; }
        }

        private DateTime _DateUpdated;
        public DateTime DateUpdated
        {
            get { return _DateUpdated; }
            set { _DateUpdated = value; }
        }

        private int _Department = 0;
        public int Department
        {
            get { return _Department; }
            set { _Department = value; }
        }

        /// <summary>
        /// Activity has no initializer and starts as null.
        /// </summary>
        private String _Activity;
        public String Activity
        {
            get { return _Activity; }
            set { _Activity = value; }
        }

        /// <summary>
        /// The decimal fields have no initializer and start at default(decimal), which is zero with
        /// no decimal places, so they format as "0", unlike the 0.0M-initialised decimals in other
        /// entities, which format as "0.0".
        /// </summary>
        private decimal _OpeningBalance;
        public decimal OpeningBalance
        {
            get { return _OpeningBalance; }
            set { _OpeningBalance = value; }
        }

        private decimal _MTD;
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

        /// <summary>
        /// The months are twelve separate properties rather than an array, so code that picks a
        /// month by number has to map it by name, for example month 3 to March.
        /// </summary>
        private decimal _January;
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

        public RunningTotal() { }
    }
    
    
}

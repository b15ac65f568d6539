/*
 * Holds one budget forecast row: a budget year, a commencement date, Activity, Department and
 * BudgetItem keys, an opening balance, twelve monthly amounts and a year total. It shares the
 * Activity, Department, BudgetItem, OpeningBalance and month fields with ActualAccruals, but has
 * DateCommenced and YearTotal in place of DateUpdated, MTD, YTD and UpdateTo. Every property is a
 * plain getter and setter over a private field, so nothing enforces how the months relate to the
 * total.
 */
using System;

using BrideRa.BusinessTier.BusinessEntities;

namespace NorlaVio.BusinessEntities
{
    public class BudgetForecast : BusinessEntity
    {
        #region Variables

        private int _ID;
        public int ID
        {
            get { return _ID; }
            set { _ID = value; }
        }

        private int _BudgetYear;
        /// <summary>
        /// BudgetYear accepts any int, including 0, which is also its value before assignment.
        /// </summary>
        public int BudgetYear
        {
            get { return _BudgetYear; }
            set { _BudgetYear = value; }
        }

        private DateTime _DateCommenced;
        /// <summary>
        /// DateCommenced reads DateTime.MinValue until a caller sets it.
        /// </summary>
        public DateTime DateCommenced
        {
            get { return _DateCommenced; }
            set { _DateCommenced = value; }
        }

        private string _Activity;
        /// <summary>
        /// Activity and BudgetItem start as null because they have no initialiser.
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

        private decimal _January;
        /// <summary>
        /// Month setters only store their value and do not touch other months or YearTotal.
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

        private decimal _YearTotal;
        /// <summary>
        /// YearTotal is stored, not derived. With January at 1,000 and the other months at 0,
        /// YearTotal stays 0 until a caller sets it, and OpeningBalance is never added in.
        /// </summary>
        public decimal YearTotal
        {
            get { return _YearTotal; }
            set { _YearTotal = value; }
        }
        #endregion
    }
}

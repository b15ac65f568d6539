/*
 * Records one coal preparation entry: a date and shift, plant feed and washed product quantities,
 * hours run, an ash percentage and daily and safety comments. All members are plain properties
 * over private fields, with no derived values, checks or links between them.
 */
using System;

using BrideRa.BusinessTier.BusinessEntities;

namespace NorlaVio.BusinessEntities
{
    public class CoalPrep : BusinessEntity
    {
        #region Variables

        private int _ID;
        public int ID
        {
            get { return _ID; }
            set { _ID = value; }
        }

        private DateTime _PrepDate;
        public DateTime PrepDate
        {
            get { return _PrepDate; }
            set { _PrepDate = value; }
        }

        private decimal _PlantFeed;
        public decimal PlantFeed
        {
            get { return _PlantFeed; }
            set { _PlantFeed = value; }
        }

        private decimal _WashedProduct;
        /// <summary>
        /// WashedProduct is not checked against PlantFeed, and no yield ratio is computed here.
        /// </summary>
        public decimal WashedProduct
        {
            get { return _WashedProduct; }
            set { _WashedProduct = value; }
        }

        private decimal _HoursRun;
        public decimal HoursRun
        {
            get { return _HoursRun; }
            set { _HoursRun = value; }
        }

        private decimal _AshPercentage;
        /// <summary>
        /// AshPercentage is stored with no range check, so values below 0 or above 100 are accepted
        /// as given.
        /// </summary>
        public decimal AshPercentage
        {
            get { return _AshPercentage; }
            set { _AshPercentage = value; }
        }

        private int _Shift;
        /// <summary>
        /// Shift is an unbounded int that defaults to 0.
        /// </summary>
        public int Shift
        {
            get { return _Shift; }
            set { _Shift = value; }
        }

        private string _DailyComment;
        /// <summary>
        /// DailyComment and SafetyComment start as null and accept text of any length.
        /// </summary>
        public string DailyComment
        {
            get { return _DailyComment; }
            set { _DailyComment = value; }
        }

        private string _SafetyComment;
        public string SafetyComment
        {
            get { return _SafetyComment; }
            set { _SafetyComment = value; }
        }
        #endregion
    }
}

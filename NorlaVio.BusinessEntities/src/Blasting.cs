/*
 * Holds one blast record as ten fields behind pass-through properties. Callers create it empty and
 * assign each property. Nothing here checks ranges or relations between values such as Burden,
 * Spacing and HolesLoaded.
 */
using System;
using BrideRa.BusinessTier.BusinessEntities;

namespace NorlaVio.BusinessEntities
{
    public class Blasting:BusinessEntity
    {
        #region Private Class Variables
        private int _ID = 0;
        /// <summary>
        /// With no initializer, a fresh instance carries default(DateTime), which equals
        /// DateTime.MinValue, until a date is assigned.
        /// </summary>
        private DateTime _BlastDate;
        /// <summary>
        /// DocketNumber and Comments start null, so readers of a new instance must handle null
        /// rather than an empty string.
        /// </summary>
        private string _DocketNumber;
        private int _PatternID = 0;
        private int _ShotFirer = 0;
        /// <summary>
        /// Burden, Spacing and AverageDepth default to decimal zero, and any assigned value,
        /// including a negative one, is stored unchanged.
        /// </summary>
        private decimal _Burden;
        private decimal _Spacing;
        private int _HolesLoaded = 0;
        private decimal _AverageDepth;
        private string _Comments;
        #endregion

        public Blasting()
        { }

        #region Public Access Properties
        public int ID
        {
            get { return _ID; }
            set { _ID = value; }
        }
        public DateTime BlastDate
        {
            get { return _BlastDate; }
            set { _BlastDate = value; }
        }
        public string DocketNumber
        {
            get { return _DocketNumber; }
            set { _DocketNumber = value; }
        }
        public int PatternID
        {
            get { return _PatternID; }
            set { _PatternID = value; }
        }
        public int ShotFirer
        {
            get { return _ShotFirer; }
            set { _ShotFirer = value; }
        }
        public decimal Burden
        {
            get { return _Burden; }
            set { _Burden = value; }
        }
        public decimal Spacing
        {
            get { return _Spacing; }
            set { _Spacing = value; }
        }
        public int HolesLoaded
        {
            get { return _HolesLoaded; }
            set { _HolesLoaded = value; }
        }
        public decimal AverageDepth
        {
            get { return _AverageDepth; }
            set { _AverageDepth = value; }
        }
        public string Comments
        {
            get { return _Comments; }
            set { _Comments = value; }
        }
        #endregion

    }
}

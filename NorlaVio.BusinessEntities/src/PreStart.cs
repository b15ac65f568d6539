/*
 * Records one pre-start entry: equipment and asset type IDs, a date, an operator, a form number,
 * the EquipHours, EquipKlms and FuelUsed readings, project and job IDs, and notes, each behind a
 * pass-through property. Every field has an explicit initializer, so a new instance is zero, empty
 * or DateTime.MinValue throughout. Nothing checks a reading against any earlier value.
 */
using System;
using BrideRa.BusinessTier.BusinessEntities;

namespace NorlaVio.BusinessEntities
{
    public class PreStart:BusinessEntity
    {
        #region Private Class Variables
        private int _ID = 0;
        private int _EquipmentID = 0;
        private int _AssetTypeID = 0;
        /// <summary>
        /// DateTime.MinValue is the initial value until a date is assigned.
        /// </summary>
        private DateTime _PreStartDate = DateTime.MinValue;
        private int _Operator = 0;
        private string _FormNum = string.Empty;
        /// <summary>
        /// The three readings are decimals starting at 0.0M, and assigned values are stored exactly
        /// as given, with no rounding or sign check.
        /// </summary>
        private decimal _EquipHours = 0.0M;
        private decimal _EquipKlms = 0.0M;
        private decimal _FuelUsed = 0.0M;
        /// <summary>
        /// ProjectID and JobID both start at zero and are independent, so either, both or neither
        /// may be set.
        /// </summary>
        private int _ProjectID = 0;
        private int _JobID = 0;
        private string _Notes = string.Empty;
        #endregion

        public PreStart()
        { }

        #region Public Access Properties
        public int ID
        {
            get { return _ID; }
            set { _ID = value; }
        }
        public int EquipmentID
        {
            get { return _EquipmentID; }
            set { _EquipmentID = value; }
        }
        public int AssetTypeID
        {
            get { return _AssetTypeID; }
            set { _AssetTypeID = value; }
        }
        public DateTime PreStartDate
        {
            get { return _PreStartDate; }
            set { _PreStartDate = value; }
        }
        public int Operator
        {
            get { return _Operator; }
            set { _Operator = value; }
        }
        public string FormNum
        {
            get { return _FormNum; }
            set { _FormNum = value; }
        }
        public decimal EquipHours
        {
            get { return _EquipHours; }
            set { _EquipHours = value; }
        }
        public decimal EquipKlms
        {
            get { return _EquipKlms; }
            set { _EquipKlms = value; }
        }
        public decimal FuelUsed
        {
            get { return _FuelUsed; }
            set { _FuelUsed = value; }
        }
        public int ProjectID
        {
            get { return _ProjectID; }
            set { _ProjectID = value; }
        }
        public int JobID
        {
            get { return _JobID; }
            set { _JobID = value; }
        }
        public string Notes
        {
            get { return _Notes; }
            set { _Notes = value; }
        }
        #endregion
    }
}

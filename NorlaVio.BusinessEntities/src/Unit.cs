/*
 * Holds one unit with a description, a decimal UnitValue, an integer ReferUnit, a decimal
 * ReferValue and an IsDefault flag, all stored as given.
 */
using BrideRa.BusinessTier.BusinessEntities;

namespace NorlaVio.BusinessEntities
{
    public class Unit : BusinessEntity
    {
        private int _ID;
        private string _UnitDesc;
        private decimal _UnitValue;
        /// <summary>
        /// ReferUnit is only an int; nothing here checks it against any Unit's ID or uses it with
        /// ReferValue.
        /// </summary>
        private int _ReferUnit;
        private decimal _ReferValue;
        /// <summary>
        /// Nothing prevents more than one Unit from having IsDefault set to true.
        /// </summary>
        private bool _IsDefault;

        public int ID
        {
            set { _ID = value; }
            get { return _ID; }
        }
        public string UnitDesc
        {
            set { _UnitDesc = value; }
            get { return _UnitDesc; }
        }
        public decimal UnitValue
        {
            set { _UnitValue = value; }
            get { return _UnitValue; }
        }
        public int ReferUnit
        {
            set { _ReferUnit = value; }
            get { return _ReferUnit; }
        }
        public decimal ReferValue
        {
            set { _ReferValue = value; }
            get { return _ReferValue; }
        }
        public bool IsDefault
        {
            set { _IsDefault = value; }
            get { return _IsDefault; }
        }
    }
}

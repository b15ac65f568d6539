/*
 * Holds an ID, a CoalType name, a TypeCode, an integer PrintOrder and a DailyNewspaper flag as
 * plain get/set properties with no checks; the strings are null, PrintOrder 0 and the flag false
 * until set.
 */
using System;
using BrideRa.BusinessTier.BusinessEntities;

namespace NorlaVio.BusinessEntities
{
    public class ProductType: BusinessEntity
    {
        private int _ID;
        public int ID
        {
            get { return _ID; }
            set { _ID = value; }
        }

        private string _CoalType;
        public string CoalType
        {
            get { return _CoalType; }
            set { _CoalType = value; }
        }

        private string _TypeCode;
        public string TypeCode
        {
            get { return _TypeCode; }
            set { _TypeCode = value; }
        }

        /// <summary>
        /// PrintOrder is only stored; nothing here sorts by it or stops two records sharing a
        /// value.
        /// </summary>
        private int _PrintOrder;
        public int PrintOrder
        {
            get { return _PrintOrder; }
            set { _PrintOrder = value; }
        }

        private bool _DailyNewspaper;
        public bool DailyNewspaper
        {
            get { return _DailyNewspaper; }
            set { _DailyNewspaper = value; }
        }
    }
}

/*
 * Holds a stockpile's location, type and tonnage figures as integers, together with a name, an
 * adjustment date, a print order and a RunningTotalID. Properties read and write their fields with
 * no calculation, so Tonnes is not derived from OpeningBalance or from any adjustment records
 * here.
 */
using System;
using BrideRa.BusinessTier.BusinessEntities;

namespace NorlaVio.BusinessEntities
{
    public class Stockpile : BusinessEntity
    {
        private int _ID;
        private int _StockpileLocation;
        /// <summary>
        /// StockpileName has no initializer, unlike most strings in these entities, so it is null
        /// until set.
        /// </summary>
        private String _StockpileName;
        private int _StockpileType;
        /// <summary>
        /// OpeningBalance and Tonnes are ints, so they hold whole numbers only and a value such as
        /// 12.5 cannot be stored.
        /// </summary>
        private int _OpeningBalance;
        private int _Tonnes;
        /// <summary>
        /// DateAdjusted has no initializer, so it starts at default(DateTime), which equals
        /// DateTime.MinValue.
        /// </summary>
        private DateTime _DateAdjusted;
        private int _PrintOrder;
        private int _RunningTotalID;

        public int ID
        {
            get { return _ID; }
            set { _ID = value; }
        }

        public int StockpileLocation
        {
            get { return _StockpileLocation; }
            set { _StockpileLocation = value; }
        }

        public string StockpileName
        {
            get { return _StockpileName; }
            set { _StockpileName = value; }
        }

        public int StockpileType
        {
            get { return _StockpileType; }
            set { _StockpileType = value; }
        }

        public int OpeningBalance
        {
            get { return _OpeningBalance; }
            set { _OpeningBalance = value; }
        }

        public int Tonnes
        {
            get { return _Tonnes; }
            set { _Tonnes = value; }
        }

        public DateTime DateAdjusted
        {
            get { return _DateAdjusted; }
            set { _DateAdjusted = value; }
        }

        public int PrintOrder
        {
            get { return _PrintOrder; }
            set { _PrintOrder = value; }
        }

        public int RunningTotalID
        {
            get { return _RunningTotalID; }
            set { _RunningTotalID = value; }
        }
    }
}

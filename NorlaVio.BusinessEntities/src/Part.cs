/*
 * Holds one part record: job, task and GL codes, buy and sell prices, quantity, stock item and
 * serial references, inbound and outbound courier and consignment details, location, vehicle,
 * description, codes and ordered, received and out dates. Each property is a plain get/set over a
 * private field with no checks. Every string field starts as string.Empty, the three dates start
 * at DateTime.MinValue and BuyPrice, Qty and SellPrice start at zero with two decimal places, so a
 * freshly made Part has no null text and only ImageLess numeric defaults.
 */
using System;
using BrideRa.BusinessTier.BusinessEntities;

namespace NorlaVio.BusinessEntities
{
    public class Part: BusinessEntity
    {        
        private int _ID;
        public int ID
        {
            get { return _ID; }
            set { _ID = value; }
        }

        /// <summary>
        /// PartParent is just an int defaulting to 0; nothing checks it against ID or against any
        /// other part.
        /// </summary>
        private int _PartParent;
        public int PartParent
        {
            get { return _PartParent; }
            set { _PartParent = value; }
        }

        private int _JobID;
        public int JobID
        {
            get { return _JobID; }
            set { _JobID = value; }
        }

        private int _TaskID;
        public int TaskID
        {
            get { return _TaskID; }
            set { _TaskID = value; }
        }

        private int _GLCostCode;
        public int GLCostCode
        {
            get { return _GLCostCode; }
            set { _GLCostCode = value; }
        }

        /// <summary>
        /// new decimal(0,0,0,false,2) is zero with a scale of 2, so it equals 0m in comparisons but
        /// formats as "0.00" rather than "0"; BuyPrice, Qty and SellPrice all start this way.
        /// </summary>
        private decimal _BuyPrice = new decimal (0,0,0,false,2);
        public decimal BuyPrice
        {
            get { return _BuyPrice; }
            set { _BuyPrice = value; }
        }

        private int _GLSaleCode;
        public int GLSaleCode
        {
            get { return _GLSaleCode; }
            set { _GLSaleCode = value; }
        }

        private string _OrderNum = string.Empty;
        public string OrderNum
        {
            get { return _OrderNum; }
            set { _OrderNum = value; }
        }

        private decimal _Qty = new decimal(0,0,0,false,2);
        public decimal Qty
        {
            get { return _Qty; }
            set { _Qty = value; }
        }

        private int _StockItemID;
        public int StockItemID
        {
            get { return _StockItemID; }
            set { _StockItemID = value; }
        }

        private int _StockSerialID;
        public int StockSerialID
        {
            get { return _StockSerialID; }
            set { _StockSerialID = value; }
        }

        private int _CourierIn;
        public int CourierIn
        {
            get { return _CourierIn; }
            set { _CourierIn = value; }
        }

        private string _InConsignmentNote = string.Empty;
        public string InConsignmentNote
        {
            get { return _InConsignmentNote; }
            set { _InConsignmentNote = value; }
        }

        /// <summary>
        /// Convert.ToDateTime(null) gives DateTime.MinValue, so DateOut, DateOrdered and
        /// DateReceived each read MinValue until set, and nothing orders them against each other.
        /// </summary>
        private DateTime _DateOut = Convert.ToDateTime(null);
        public DateTime DateOut
        {
            get { return _DateOut; }
            set { _DateOut = value; }
        }

        private int _CourierOut;
        public int CourierOut
        {
            get { return _CourierOut; }
            set { _CourierOut = value; }
        }

        private string _OutConsignmentNote = string.Empty;
        public string OutConsignmentNote
        {
            get { return _OutConsignmentNote; }
            set { _OutConsignmentNote = value; }
        }

        /// <summary>
        /// LocationID and LocationCode are set independently; nothing keeps the code matching the
        /// ID.
        /// </summary>
        private int _LocationID;
        public int LocationID
        {
            get { return _LocationID; }
            set { _LocationID = value; }
        }

        private string _LocationCode = string.Empty;
        public string LocationCode
        {
            get { return _LocationCode; }
            set { _LocationCode = value; }
        }

        private int _VehicleID;
        public int VehicleID
        {
            get { return _VehicleID; }
            set { _VehicleID = value; }
        }

        private string _Descrip = string.Empty;
        public string Descrip
        {
            get { return _Descrip; }
            set { _Descrip = value; }
        }

        private string _PartCode = string.Empty;
        public string PartCode
        {
            get { return _PartCode; }
            set { _PartCode = value; }
        }

        private DateTime _DateOrdered = Convert.ToDateTime(null);
        public DateTime DateOrdered
        {
            get { return _DateOrdered; }
            set { _DateOrdered = value; }
        }

        private DateTime _DateReceived = Convert.ToDateTime(null);
        public DateTime DateReceived
        {
            get { return _DateReceived; }
            set { _DateReceived = value; }
        }

        private decimal _SellPrice = new decimal(0, 0, 0, false, 2);
        public decimal SellPrice
        {
            get { return _SellPrice; }
            set { _SellPrice = value; }
        }

        /// <summary>
        /// StockLevel, unlike the other decimals here, has no initializer and starts as plain 0
        /// with scale 0, formatting as "0" rather than "0.00".
        /// </summary>
        private decimal _StockLevel;
        public decimal StockLevel
        {
            get { return _StockLevel; }
            set { _StockLevel = value; }
        }


        private string _SerialNum = string.Empty;
        public string SerialNum
        {
            get { return _SerialNum; }
            set { _SerialNum = value; }
        }

    }
}

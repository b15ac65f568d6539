/*
 * Records one stock movement: the item by ID and by StockCode, the quantity, the source and
 * destination locations, the date, the employee and an ActivityType string. StockItemID and
 * StockCode are stored separately, and nothing keeps them consistent.
 */
using System;
using BrideRa.BusinessTier.BusinessEntities;

namespace NorlaVio.BusinessEntities
{
    /// <summary>
    /// Business Entity for StockTransfer
    /// </summary>
    public class StockTransfer : BusinessEntity
    {
        private int _ID = 0;
        public int ID
        {
            get { return _ID; }
            set { _ID = value; }
        }

        private int _StockItemID = 0;
        public int StockItemID
        {
            get { return _StockItemID; }
            set { _StockItemID = value; }
        }

        private String _StockCode = String.Empty;
        public String StockCode
        {
            get { return _StockCode; }
            set { _StockCode = value; }
        }

        /// <summary>
        /// No check stops a zero or negative quantity, or a FromLocation equal to ToLocation; such
        /// records are stored as given.
        /// </summary>
        private decimal _QtyTransferred = 0.0M;
        public decimal QtyTransferred
        {
            get { return _QtyTransferred; }
            set { _QtyTransferred = value; }
        }

        private int _FromLocation = 0;
        public int FromLocation
        {
            get { return _FromLocation; }
            set { _FromLocation = value; }
        }

        private int _ToLocation = 0;
        public int ToLocation
        {
            get { return _ToLocation; }
            set { _ToLocation = value; }
        }

        private DateTime _ActivityDate = DateTime.MinValue;
        public DateTime ActivityDate
        {
            get { return _ActivityDate; }
            set { _ActivityDate = value; }
        }

        private int _EmpID = 0;
        public int EmpID
        {
            get { return _EmpID; }
            set { _EmpID = value; }
        }

        /// <summary>
        /// ActivityType is free text starting as String.Empty, so comparisons against it depend on
        /// the exact spelling stored.
        /// </summary>
        private String _ActivityType = String.Empty;
        public String ActivityType
        {
            get { return _ActivityType; }
            set { _ActivityType = value; }
        }

        public StockTransfer() { }
    }
    
    
}

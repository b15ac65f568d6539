/*
 * Links a supplier to a stock item by their int ids and records the supplier's own code for that
 * item, with properties that store values unchanged.
 */
using System;
using BrideRa.BusinessTier.BusinessEntities;

namespace NorlaVio.BusinessEntities
{
    /// <summary>
    /// Supplier Item record.
    /// </summary>
    public class SupplierItem : BusinessEntity
    {
        private int _ID;
        /// <summary>
        /// SupplierID and StockItemID default to 0 and are not checked against any record here, so
        /// an unset link reads as 0 and 0.
        /// </summary>
        private int _SupplierID;
        private int _StockItemID;
        private String _SupplierStockCode = String.Empty;

        public int ID
        {
            get { return _ID; }
            set { _ID = value; }
        }

        public int SupplierID
        {
            get { return _SupplierID; }
            set { _SupplierID = value; }
        }

        public int StockItemID
        {
            get { return _StockItemID; }
            set { _StockItemID = value; }
        }

        public String SupplierStockCode
        {
            get { return _SupplierStockCode; }
            set { _SupplierStockCode = value; }
        }
    }
}

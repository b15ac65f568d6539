/*
 * Records one serialised or batched unit of stock, linking it by integer IDs to a stock item,
 * purchase order, supplier, supplier invoice, project and location, with condition text, amount
 * used, serial and batch numbers and notes. Properties pass values straight to and from their
 * fields without checks, so nothing here confirms that the linked IDs exist.
 */
using System;
using BrideRa.BusinessTier.BusinessEntities;

namespace NorlaVio.BusinessEntities
{
    public class StockSerial : BusinessEntity
    {
        private int _ID;
        private int _StockItemID;
        private int _PurchaseOrderID;
        private string _Condition = String.Empty;        // new/used/refurb
        /// <summary>
        /// AmountUsed starts at 0.00M; as a decimal it can hold part of a unit, such as 0.25.
        /// </summary>
        private decimal _AmountUsed = 0.00M;
        /// <summary>
        /// SerialNumber and BatchNumber are independent strings that both start empty, so either or
        /// both may be blank on a stored record.
        /// </summary>
        private string _SerialNumber = String.Empty;
        private string _BatchNumber = String.Empty;
        /// <summary>
        /// StockType is a plain integer that defaults to 0; the setter accepts any value.
        /// </summary>
        private int _StockType;
        private int _SupplierID;
        private int _SupplierInvoiceID;
        private int _ProjectID;
        private int _LocationID;
        private string _Notes = String.Empty;

        public int ID
        {
            get { return _ID; }
            set { _ID = value; }
        }

        public int StockItemID
        {
            get { return _StockItemID; }
            set { _StockItemID = value; }
        }

        public int PurchaseOrderID
        {
            get { return _PurchaseOrderID; }
            set { _PurchaseOrderID = value; }
        }

        public string Condition
        {
            get { return _Condition; }
            set { _Condition = value; }
        }

        public decimal AmountUsed
        {
            get { return _AmountUsed; }
            set { _AmountUsed = value; }
        }

        public string SerialNumber
        {
            get { return _SerialNumber; }
            set { _SerialNumber = value; }
        }

        public string BatchNumber
        {
            get { return _BatchNumber; }
            set { _BatchNumber = value; }
        }

        public int StockType
        {
            get { return _StockType; }
            set { _StockType = value; }
        }

        public int SupplierID
        {
            get { return _SupplierID; }
            set { _SupplierID = value; }
        }

        public int SupplierInvoiceID
        {
            get { return _SupplierInvoiceID; }
            set { _SupplierInvoiceID = value; }
        }

        public int ProjectID
        {
            get { return _ProjectID; }
            set { _ProjectID = value; }
        }

        public int LocationID
        {
            get { return _LocationID; }
            set { _LocationID = value; }
        }

        public string Notes
        {
            get { return _Notes; }
            set { _Notes = value; }
        }
    }
}

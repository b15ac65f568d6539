/*
 * Holds one purchase order line: the PurchaseOrderID it belongs to, a ProductID with description,
 * bar code and supplier code text, quantities ordered and delivered, item cost and line total, a
 * GST flag, buy units and a GL code. Properties are plain get/set pairs with no checks; the
 * strings start as string.Empty and the decimals at 0.0m.
 */
using BrideRa.BusinessTier.BusinessEntities;

namespace NorlaVio.BusinessEntities
{
    public class PurchaseOrderItem: BusinessEntity
    {
        private int _ID;
        public int ID
        {
            get { return _ID; }
            set { _ID = value; }
        }

        private int _PurchaseOrderID;
        public int PurchaseOrderID
        {
            get { return _PurchaseOrderID; }
            set { _PurchaseOrderID = value; }
        }

        /// <summary>
        /// 0.0m is zero with one decimal place, so OrderQty, ItemCost, ItemTotal and DeliveredQty
        /// equal 0 but format as "0.0".
        /// </summary>
        private decimal _OrderQty = 0.0m;
        public decimal OrderQty
        {
            get { return _OrderQty; }
            set { _OrderQty = value; }
        }

        private int _ProductID;
        public int ProductID
        {
            get { return _ProductID; }
            set { _ProductID = value; }
        }

        private string _ProductDesc = string.Empty;
        public string ProductDesc
        {
            get { return _ProductDesc; }
            set { _ProductDesc = value; }
        }

        private string _BarCode = string.Empty;
        public string BarCode
        {
            get { return _BarCode; }
            set { _BarCode = value; }
        }

        private string _SupplierCode = string.Empty;
        public string SupplierCode
        {
            get { return _SupplierCode; }
            set { _SupplierCode = value; }
        }

        private decimal _ItemCost = 0.0m;
        public decimal ItemCost
        {
            get { return _ItemCost; }
            set { _ItemCost = value; }
        }

        /// <summary>
        /// ItemTotal is stored, not computed: setting OrderQty to 3 and ItemCost to 4.50 leaves
        /// ItemTotal at its last value, so the caller must assign 13.50 itself.
        /// </summary>
        private decimal _ItemTotal = 0.0m;
        public decimal ItemTotal
        {
            get { return _ItemTotal; }
            set { _ItemTotal = value; }
        }

        private bool _NoGST;
        public bool NoGST
        {
            get { return _NoGST; }
            set { _NoGST = value; }
        }

        private int _BuyUnits;
        public int BuyUnits
        {
            get { return _BuyUnits; }
            set { _BuyUnits = value; }
        }

        /// <summary>
        /// DeliveredQty is not limited by OrderQty, so an amount above the order or a negative
        /// value is stored as given.
        /// </summary>
        private decimal _DeliveredQty = 0.0m;
        public decimal DeliveredQty
        {
            get { return _DeliveredQty; }
            set { _DeliveredQty = value; }
        }

        /// <summary>
        /// PurchaseOrders is an int separate from PurchaseOrderID, defaults to 0, and nothing
        /// relates the two.
        /// </summary>
        private int _PurchaseOrders;
        public int PurchaseOrders
        {
            get { return _PurchaseOrders; }
            set { _PurchaseOrders = value; }
        }

        private int _GLCode;
        public int GLCode
        {
            get { return _GLCode; }
            set { _GLCode = value; }
        }

    }
}

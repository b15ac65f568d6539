/*
 * Holds the header of a supplier invoice: supplier and purchase order IDs, invoice number and
 * date, total, comments, and flags for invoice, delivery docket and payment. Values pass straight
 * through the properties without checks, so InvoiceTotal is not summed from any line items here.
 */
using System;
using BrideRa.BusinessTier.BusinessEntities;

namespace NorlaVio.BusinessEntities
{
    public class SupplierInvoice : BusinessEntity
    {
        private int _ID;
        private int _SupplierID;
        private string _InvoiceNum = String.Empty;
        /// <summary>
        /// InvoiceDate starts at DateTime.MinValue and InvoiceTotal at 0.0M, so an unfilled header
        /// reads as dated at that minimum with a zero total.
        /// </summary>
        private DateTime _InvoiceDate = DateTime.MinValue;
        private int _PurchaseOrderID;
        private decimal _InvoiceTotal = 0.0M;
        private string _Comments = String.Empty;
        /// <summary>
        /// Invoice and DeliveryDocket both start true while Paid starts false, so a new record is
        /// marked as having both documents and no payment until a caller changes them.
        /// </summary>
        private bool _Invoice = true;
        private bool _DeliveryDocket = true;
        private bool _Paid;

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

        public string InvoiceNum
        {
            get { return _InvoiceNum; }
            set { _InvoiceNum = value; }
        }

        public DateTime InvoiceDate
        {
            get { return _InvoiceDate; }
            set { _InvoiceDate = value; }
        }

        public int PurchaseOrderID
        {
            get { return _PurchaseOrderID; }
            set { _PurchaseOrderID = value; }
        }

        public decimal InvoiceTotal
        {
            get { return _InvoiceTotal; }
            set { _InvoiceTotal = value; }
        }

        public string Comments
        {
            get { return _Comments; }
            set { _Comments = value; }
        }

        public bool Invoice
        {
            get { return _Invoice; }
            set { _Invoice = value; }
        }

        public bool DeliveryDocket
        {
            get { return _DeliveryDocket; }
            set { _DeliveryDocket = value; }
        }

        public bool Paid
        {
            get { return _Paid; }
            set { _Paid = value; }
        }
    }
}

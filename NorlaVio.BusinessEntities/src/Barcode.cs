/*
 * Ties BarCode text to a ProductID; both ints start at 0 and BarCode at String.Empty, and no
 * setter checks the format or length of the code or whether ProductID matches any product.
 */
using System;
using BrideRa.BusinessTier.BusinessEntities;

namespace NorlaVio.BusinessEntities
{
    /// <summary>
    /// Barcode record.
    /// </summary>
    public class Barcode : BusinessEntity
    {
        private int _ID;
        private int _ProductID;
        private String _BarCode = String.Empty;

        public int ID
        {
            get { return _ID; }
            set { _ID = value; }
        }

        public int ProductID
        {
            get { return _ProductID; }
            set { _ProductID = value; }
        }

        public String BarCode
        {
            get { return _BarCode; }
            set { _BarCode = value; }
        }
    }
}

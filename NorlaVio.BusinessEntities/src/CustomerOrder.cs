/*
 * Holds one customer order as plain properties: an order number, date and amount, the linked
 * customer, project and job ids, and comments. The accessors carry no logic, so amounts, dates and
 * links are neither checked nor kept in step here.
 */
using System;
using BrideRa.BusinessTier.BusinessEntities;
using System.Data.Common;


namespace NorlaVio.BusinessEntities
{
    public class CustomerOrder : BusinessEntity
    {
        private int _ID;
        private String _OrderNum = String.Empty;
        /// <summary>
        /// Convert.ToDateTime with a null argument returns DateTime.MinValue, so an order with no
        /// date set reads as that value.
        /// </summary>
        private DateTime _OrderDate = Convert.ToDateTime(null);
        /// <summary>
        /// Amount is a decimal that starts at 0.00M. The setter does not round or reject negative
        /// values.
        /// </summary>
        private Decimal _Amount = 0.00M;
        private int _CustomerID = 0;
        private int _ProjectID = 0;
        private int _JobID = 0;
        private String _Comments = String.Empty;

        public int ID
        {
            get { return _ID; }
            set { _ID = value; }
        }
        public String OrderNum
        {
            get { return _OrderNum; }
            set { _OrderNum = value; }
        }
        public DateTime OrderDate
        {
            get { return _OrderDate; }
            set { _OrderDate = value; }
        }
        public Decimal Amount
        {
            get { return _Amount; }
            set { _Amount = value; }
        }

        public int CustomerID
        {
            get { return _CustomerID; }
            set { _CustomerID = value; }
        }
        public int ProjectID
        {
            get { return _ProjectID; }
            set { _ProjectID = value; }
        }
        public int JobID
        {
            get { return _JobID; }
            set { _JobID = value; }
        }
        public String Comments
        {
            get { return _Comments; }
            set { _Comments = value; }
        }

    }//CLASS ENDS HERE
}

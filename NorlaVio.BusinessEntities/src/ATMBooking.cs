/*
 * Holds one booking record as a flat set of get/set properties over private fields. There is no
 * validation, computation or side effect: each setter stores its value as given and each getter
 * returns it unchanged. The type derives from BusinessEntity, so any loading, saving or change
 * tracking comes from that base or from callers, not from this code. An unset date reads as
 * DateTime.MinValue, unset text as an empty string and an unset number as zero, so callers test
 * for those values rather than null to find a blank field.
 */
using System;
using BrideRa.BusinessTier.BusinessEntities;
using System.Data.Common;


namespace NorlaVio.BusinessEntities
{
    public class ATMBooking : BusinessEntity
    {
        private int _ID;
        private String _Type = String.Empty;
        private int _EmployeeID;
        private int _SupplierID;
        /// <summary>
        /// Convert.ToDateTime with a null argument returns DateTime.MinValue, so both date fields
        /// start at that value rather than at a real date. A caller checking for an unfilled range
        /// should compare against DateTime.MinValue.
        /// </summary>
        private DateTime _FromDate = Convert.ToDateTime(null);
        private DateTime _ToDate = Convert.ToDateTime(null);
        private int _PurchaseOrderID = 0;
        private Decimal _Cost = 0.00M;
        private int _ParentID;
        private String _BookingNum = String.Empty;
        private int _BedID;
        private String _FlightRegoNum = String.Empty;
        private String _Description = String.Empty;
        private bool _NotificationSent = false;
        /// <summary>
        /// This is the only flag here that starts as true. A new booking reads FlightUsed as true
        /// until a caller sets it false, while NotificationSent and Credited start false.
        /// </summary>
        private bool _FlightUsed = true;
        private bool _Credited = false;
        private int _ProjectID = 0;
        private String _Roster = String.Empty;

        public int ID
        {
            get { return _ID; }
            set { _ID = value; }
        }
        public String Type
        {
            get { return _Type; }
            set { _Type = value; }
        }
        public int EmployeeID
        {
            get { return _EmployeeID; }
            set { _EmployeeID = value; }
        }
        public int SupplierID
        {
            get { return _SupplierID; }
            set { _SupplierID = value; }
        }
        public DateTime FromDate
        {
            get { return _FromDate; }
            set { _FromDate = value; }
        }
        public DateTime ToDate
        {
            get { return _ToDate; }
            set { _ToDate = value; }
        }
        public int PurchaseOrderID
        {
            get { return _PurchaseOrderID; }
            set { _PurchaseOrderID = value; }
        }
        public Decimal Cost
        {
            get { return _Cost; }
            set { _Cost = value; }
        }
        public int ParentID
        {
            get { return _ParentID; }
            set { _ParentID = value; }
        }
        public String BookingNum
        {
            get { return _BookingNum; }
            set { _BookingNum = value; }
        }
        public int BedID
        {
            get { return _BedID; }
            set { _BedID = value; }
        }
        public String FlightRegoNum
        {
            get { return _FlightRegoNum; }
            set { _FlightRegoNum = value; }
        }
        public String Description
        {
            get { return _Description; }
            set { _Description = value; }
        }
        public bool NotificationSent
        {
            get { return _NotificationSent; }
            set { _NotificationSent = value; }
        }
        public bool FlightUsed
        {
            get { return _FlightUsed; }
            set { _FlightUsed = value; }
        }
        public bool Credited
        {
            get { return _Credited; }
            set { _Credited = value; }
        }
        public int ProjectID
        {
            get { return _ProjectID; }
            set { _ProjectID = value; }
        }

        public string Roster
        {
            get { return _Roster; }
            set { _Roster = value; }
        }


    }
}

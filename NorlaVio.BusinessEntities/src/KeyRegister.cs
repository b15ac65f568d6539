/*
 * Records one key as get/set properties derived from BusinessEntity: its number, area, lock
 * number, building, brand, IssuedTo text and issue and return dates.
 */
using BrideRa.BusinessTier.BusinessEntities;

namespace NorlaVio.BusinessEntities
{ 
    public class KeyRegister : BusinessEntity
    {
        private int _ID;
        private string _KeyNum;
        private string _Area;
        private string _LockNum;
        private string _Building;
        private string _Brand;
        /// <summary>
        /// IssuedTo is free text, not an int ID like JobHistory.EmpID, so it links to no other
        /// record here.
        /// </summary>
        private string _IssuedTo;
        private System.DateTime _IssueDate;
        /// <summary>
        /// Both dates are non-nullable, so a key not yet returned still has a ReturnDate, which is
        /// DateTime.MinValue on a new entry; a ReturnDate earlier than IssueDate is stored as
        /// given.
        /// </summary>
        private System.DateTime _ReturnDate;

        public int ID
        {
            get { return _ID; }
            set { _ID = value; }
        }
        public string KeyNum
        {
            get { return _KeyNum; }
            set { _KeyNum = value; }
        }
        public string Area
        {
            get { return _Area; }
            set { _Area = value; }
        }
        public string LockNum
        {
            get { return _LockNum; }
            set { _LockNum = value; }
        }
        public string Building
        {
            get { return _Building; }
            set { _Building = value; }
        }
        public string Brand
        {
            get { return _Brand; }
            set { _Brand = value; }
        }
        public string IssuedTo
        {
            get { return _IssuedTo; }
            set { _IssuedTo = value; }
        }
        public System.DateTime IssueDate
        {
            get { return _IssueDate; }
            set { _IssueDate = value; }
        }
        public System.DateTime ReturnDate
        {
            get { return _ReturnDate; }
            set { _ReturnDate = value; }
        }
        

    }
}

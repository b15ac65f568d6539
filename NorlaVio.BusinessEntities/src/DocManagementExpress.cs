/*
 * Holds a reduced set of document fields: type, path, revision, supervisor, in-use flag, change
 * data, and a subset of the link IDs found in DocManagement. It has no title, tags, review date or
 * content bytes. Its defaults differ from DocManagement: DateIn takes DateTime.Now including the
 * time of day, and ChangeDate starts at DateTime.MinValue rather than today. Every property is a
 * plain stored field.
 */
namespace NorlaVio.BusinessEntities
{
    using System;
    
    public class DocManagementExpress : BrideRa.BusinessTier.BusinessEntities.BusinessEntity
    {
        private int _ID;
        /// <summary>
        /// DateTime.Now keeps hours, minutes and seconds. An instance built at 14:30 therefore has
        /// DateIn at 14:30 of that day, whereas DocManagement would hold midnight of the same day,
        /// so comparing the two by DateIn needs the time part removed.
        /// </summary>
        private System.DateTime _DateIn = System.DateTime.Now;
        /// <summary>
        /// FileType, DocPath and Revision start as empty strings rather than null, matching
        /// DocManagement.
        /// </summary>
        private string _FileType = string.Empty;
        private int _DocType;
        private int _DocCategory;
        private string _DocPath = string.Empty;
        private string _Revision = string.Empty;
        private int _Supervisor;
        /// <summary>
        /// DocUsed starts true, as in DocManagement.
        /// </summary>
        private bool _DocUsed = true;
        /// <summary>
        /// Convert.ToDateTime with a null argument returns DateTime.MinValue, so ChangeDate starts
        /// at the same value an uninitialised DateTime field would have.
        /// </summary>
        private System.DateTime _ChangeDate = System.Convert.ToDateTime(null);
        /// <summary>
        /// Only the customer, equipment, equipment type, job, job type, project and quote links
        /// exist here. DocManagement's employee, purchase order, stock item, supplier,
        /// certification and similar links have no counterpart, so copying a DocManagement into
        /// this class drops them.
        /// </summary>
        private int _CustomerID;
        private int _EquipID;
        private int _EquipTypeID;
        private int _JobID;
        private int _JobTypeID;
        private int _ProjectID;
        private int _QuoteID;
        /// <summary>
        /// ChangedBy defaults to 0 and is not set automatically when ChangeDate is assigned.
        /// </summary>
        private int _ChangedBy;
        
        public int ID
        {
            get
            {
                return _ID;
            }
            set
            {
                _ID = value;
            }
        }
        
        public System.DateTime DateIn
        {
            get
            {
                return _DateIn;
            }
            set
            {
                _DateIn = value;
            }
        }
        
        public string FileType
        {
            get
            {
                return _FileType;
            }
            set
            {
                _FileType = value;
            }
        }
        
        public int DocType
        {
            get
            {
                return _DocType;
            }
            set
            {
                _DocType = value;
            }
        }
        
        public int DocCategory
        {
            get
            {
                return _DocCategory;
            }
            set
            {
                _DocCategory = value;
            }
        }
        
        public string DocPath
        {
            get
            {
                return _DocPath;
            }
            set
            {
                _DocPath = value;
            }
        }
        
        public string Revision
        {
            get
            {
                return _Revision;
            }
            set
            {
                _Revision = value;
            }
        }
        
        public int Supervisor
        {
            get
            {
                return _Supervisor;
            }
            set
            {
                _Supervisor = value;
            }
        }
        
        public bool DocUsed
        {
            get
            {
                return _DocUsed;
            }
            set
            {
                _DocUsed = value;
            }
        }
        
        public int CustomerID
        {
            get
            {
                return _CustomerID;
            }
            set
            {
                _CustomerID = value;
            }
        }
        
        public int EquipID
        {
            get
            {
                return _EquipID;
            }
            set
            {
                _EquipID = value;
            }
        }
        
        public int EquipTypeID
        {
            get
            {
                return _EquipTypeID;
            }
            set
            {
                _EquipTypeID = value;
            }
        }
        
        public int JobID
        {
            get
            {
                return _JobID;
            }
            set
            {
                _JobID = value;
            }
        }
        
        public int JobTypeID
        {
            get
            {
                return _JobTypeID;
            }
            set
            {
                _JobTypeID = value;
            }
        }
        
        public int ProjectID
        {
            get
            {
                return _ProjectID;
            }
            set
            {
                _ProjectID = value;
            }
        }
        
        public int QuoteID
        {
            get
            {
                return _QuoteID;
            }
            set
            {
                _QuoteID = value;
            }
        }
        
        public System.DateTime ChangeDate
        {
            get
            {
                return _ChangeDate;
            }
            set
            {
                _ChangeDate = value;
            }
        }
        
        public int ChangedBy
        {
            get
            {
                return _ChangedBy;
            }
            set
            {
                _ChangedBy = value;
            }
        }
    }
}

/*
 * Describes one managed document: title, path, file type, revision, dates, tags, and optionally
 * its content as a byte array. Many int references attach it to other records such as customers,
 * equipment, jobs, employees, purchase orders or certifications. Several fields are initialised,
 * so a new instance starts with DateIn and ChangeDate at the current date, DocUsed true, and every
 * string empty rather than null. Each property simply stores and returns its field. No link ID is
 * checked, and nothing stops several link IDs being set at once.
 */
namespace NorlaVio.BusinessEntities
{
    using System;
    
    public class DocManagement : BrideRa.BusinessTier.BusinessEntities.BusinessEntity
    {
        private int _ID;
        /// <summary>
        /// DateTime.Today gives the local date with the time at midnight. The value is taken when
        /// each instance is constructed, so two instances created either side of midnight carry
        /// different DateIn values.
        /// </summary>
        private System.DateTime _DateIn = System.DateTime.Today;
        /// <summary>
        /// ReviewDate has no initialiser and stays DateTime.MinValue until assigned. A reader
        /// cannot tell an unset review date from one explicitly set to MinValue.
        /// </summary>
        private System.DateTime _ReviewDate;
        /// <summary>
        /// ChangeDate also starts at today's midnight, so a brand-new document already appears
        /// changed on its creation date until a caller sets otherwise.
        /// </summary>
        private System.DateTime _ChangeDate = System.DateTime.Today;
        /// <summary>
        /// DocUsed starts true, so a document counts as in use unless a caller clears the flag.
        /// </summary>
        private bool _DocUsed = true;
        /// <summary>
        /// These strings start as string.Empty, so reading them straight after construction returns
        /// empty rather than null. Assigning null through a property is still accepted, and nothing
        /// replaces it with empty.
        /// </summary>
        private string _FileType = string.Empty;
        private string _DocTitle = string.Empty;
        private string _DocPath = string.Empty;
        private string _Revision = string.Empty;
        /// <summary>
        /// Supervisor, DocType, DocCategory and DocGroup are int codes defaulting to 0. Nothing
        /// here checks them against any list.
        /// </summary>
        private int _Supervisor;
        private int _DocType;
        private int _DocCategory;
        private int _DocGroup;
        /// <summary>
        /// Each link ID from CustomerID through CertificationID is an independent int defaulting to
        /// 0. This class imposes no rule that exactly one is set, so a document may carry several
        /// links or none.
        /// </summary>
        private int _CustomerID;
        private int _EquipID;
        private int _EquipTypeID;
        private int _JobID;
        private int _JobTypeID;
        private int _ProjectID;
        private int _EmployeeID;
        private int _TimeSheetID;
        private int _PreStartID;
        private int _TrainingID;
        private int _PurchaseOrderID;
        private int _StockItemID;
        private int _SupplierID;
        private int _MSDSID;
        private int _SOPID;
        private int _QuoteID;
        private int _CertificationID;
        /// <summary>
        /// ChangedBy sits alongside ChangeDate, but neither is updated automatically when another
        /// property changes. Recording an edit requires the caller to set both.
        /// </summary>
        private int _ChangedBy;
        private string _Password = string.Empty;
        private string _RFIDTag = string.Empty;
        /// <summary>
        /// DocTags is one string. Any splitting into separate tags happens outside this class.
        /// </summary>
        private string _DocTags = string.Empty;
        /// <summary>
        /// DocBlob has no initialiser and is null until assigned. The setter keeps the caller's
        /// array reference without copying, so later writes into that array show through DocBlob.
        /// </summary>
        private byte[] _DocBlob;
        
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
        
        public System.DateTime ReviewDate
        {
            get
            {
                return _ReviewDate;
            }
            set
            {
                _ReviewDate = value;
            }
        }
        
        /// <summary>
        /// Setting ChangeDate does not touch DateIn or ReviewDate, so the three dates can be set in
        /// any order and need not be in sequence.
        /// </summary>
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
        
        /// <summary>
        /// DocUsed is a plain flag. Clearing it removes nothing and changes no other property.
        /// </summary>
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
        
        public string DocTitle
        {
            get
            {
                return _DocTitle;
            }
            set
            {
                _DocTitle = value;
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
        
        public int DocGroup
        {
            get
            {
                return _DocGroup;
            }
            set
            {
                _DocGroup = value;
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
        
        public int EmployeeID
        {
            get
            {
                return _EmployeeID;
            }
            set
            {
                _EmployeeID = value;
            }
        }
        
        public int TimeSheetID
        {
            get
            {
                return _TimeSheetID;
            }
            set
            {
                _TimeSheetID = value;
            }
        }
        
        public int PreStartID
        {
            get
            {
                return _PreStartID;
            }
            set
            {
                _PreStartID = value;
            }
        }
        
        public int TrainingID
        {
            get
            {
                return _TrainingID;
            }
            set
            {
                _TrainingID = value;
            }
        }
        
        public int PurchaseOrderID
        {
            get
            {
                return _PurchaseOrderID;
            }
            set
            {
                _PurchaseOrderID = value;
            }
        }
        
        public int StockItemID
        {
            get
            {
                return _StockItemID;
            }
            set
            {
                _StockItemID = value;
            }
        }
        
        public int SupplierID
        {
            get
            {
                return _SupplierID;
            }
            set
            {
                _SupplierID = value;
            }
        }
        
        public int MSDSID
        {
            get
            {
                return _MSDSID;
            }
            set
            {
                _MSDSID = value;
            }
        }
        
        public int SOPID
        {
            get
            {
                return _SOPID;
            }
            set
            {
                _SOPID = value;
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
        
        public int CertificationID
        {
            get
            {
                return _CertificationID;
            }
            set
            {
                _CertificationID = value;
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
        
        public string Password
        {
            get
            {
                return _Password;
            }
            set
            {
                _Password = value;
            }
        }
        
        public string RFIDTag
        {
            get
            {
                return _RFIDTag;
            }
            set
            {
                _RFIDTag = value;
            }
        }
        
        public string DocTags
        {
            get
            {
                return _DocTags;
            }
            set
            {
                _DocTags = value;
            }
        }
        
        /// <summary>
        /// The getter returns the same array instance it holds, so a caller that edits the returned
        /// bytes changes the content held by this entity.
        /// </summary>
        public byte[] DocBlob
        {
            get
            {
                return _DocBlob;
            }
            set
            {
                _DocBlob = value;
            }
        }
    }
}

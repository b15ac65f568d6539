/*
 * Holds one set of document preferences as plain properties. These cover the organisation, the
 * last document number and date, a prefix, switches for automatic numbering, emailing and
 * notifications, a notification address list, a form choice and a delete-file switch. The
 * accessors only store and return values, so the switches change nothing by themselves. Whatever
 * reads them elsewhere decides what they do.
 */
using System;
using BrideRa.BusinessTier.BusinessEntities;
using System.Data.Common;


namespace NorlaVio.BusinessEntities
{
    public class Doc_Prefs : BusinessEntity
    {
        private int _ID;
        private int _Organisation;
        /// <summary>
        /// LastDocNum is text that starts empty, and LastDocDate starts at DateTime.MinValue, so a
        /// fresh instance has no previous number or date. Nothing here advances either one.
        /// </summary>
        private String _LastDocNum = String.Empty;
        private DateTime _LastDocDate = DateTime.MinValue;
        private String _DocPrefix = String.Empty;
        private bool _AutoDocNum = false;
        private bool _AutoDocEmail = false;
        private bool _DocEveryChange = false;
        private bool _DocClientNotif = false;
        private bool _DocSuperNotif = false;
        private String _DocNotificationEmails = String.Empty;
        /// <summary>
        /// DocForm is an integer choice that defaults to zero, with no range check.
        /// </summary>
        private int _DocForm = 0;
        /// <summary>
        /// DeleteFileFromFolder starts false, so a new instance reads as not deleting files until a
        /// caller turns it on.
        /// </summary>
        private bool _DeleteFileFromFolder = false;

        public int ID
        {
            get { return _ID; }
            set { _ID = value; }
        }
        public int Organisation
        {
            get { return _Organisation; }
            set { _Organisation = value; }
        }
        public String LastDocNum
        {
            get { return _LastDocNum; }
            set { _LastDocNum = value; }
        }
        public DateTime LastDocDate
        {
            get { return _LastDocDate; }
            set { _LastDocDate = value; }
        }
        public String DocPrefix
        {
            get { return _DocPrefix; }
            set { _DocPrefix = value; }

        }
        public bool AutoDocNum
        {
            get { return _AutoDocNum; }
            set { _AutoDocNum = value; }

        }
        public bool AutoDocEmail
        {
            get { return _AutoDocEmail; }
            set { _AutoDocEmail = value; }

        }

        public bool DocEveryChange
        {
            get { return _DocEveryChange; }
            set { _DocEveryChange = value; }

        }

        public bool DocClientNotif
        {
            get { return _DocClientNotif; }
            set { _DocClientNotif = value; }

        }

        public bool DocSuperNotif
        {
            get { return _DocSuperNotif; }
            set { _DocSuperNotif = value; }

        }



        public String DocNotificationEmails
        {
            get { return _DocNotificationEmails; }
            set { _DocNotificationEmails = value; }
        }

        public int DocForm
        {
            get { return _DocForm; }
            set { _DocForm = value; }

        }

        public bool DeleteFileFromFolder
        {
            get { return _DeleteFileFromFolder; }
            set { _DeleteFileFromFolder = value; }

        }

    }
}

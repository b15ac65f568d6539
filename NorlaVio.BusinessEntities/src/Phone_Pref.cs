/*
 * Holds a settings record keyed by ID: four boolean switches and one text value for notification
 * addresses. All switches start false and the text starts empty. No code here interprets the
 * switches or the text.
 */
using System;
using BrideRa.BusinessTier.BusinessEntities;

namespace NorlaVio.BusinessEntities
{
    public class Phone_Pref:BusinessEntity
    {
        #region Private Class Variables
        private int _ID = 0;
        private bool _AutoEmail = false;
        private bool _EmailToCustomer = false;
        private bool _EmailToReferred = false;
        /// <summary>
        /// Kept as one unparsed string; this class does no splitting and no address checking.
        /// </summary>
        private string _NotificationEmails = string.Empty;
        private bool _EnforceQA = false;
        #endregion

        public Phone_Pref()
        { }

        #region Public Access Properties
        public int ID
        {
            get { return _ID; }
            set { _ID = value; }
        }
        public bool AutoEmail
        {
            get { return _AutoEmail; }
            set { _AutoEmail = value; }
        }
        public bool EmailToCustomer
        {
            get { return _EmailToCustomer; }
            set { _EmailToCustomer = value; }
        }
        public bool EmailToReferred
        {
            get { return _EmailToReferred; }
            set { _EmailToReferred = value; }
        }
        /// <summary>
        /// The property order differs from the field order, with EnforceQA before
        /// NotificationEmails, which has no effect on behaviour.
        /// </summary>
        public bool EnforceQA
        {
            get { return _EnforceQA; }
            set { _EnforceQA = value; }
        }
        public String NotificationEmails
        {
            get { return _NotificationEmails; }
            set { _NotificationEmails = value; }
        }
        #endregion
    }
}

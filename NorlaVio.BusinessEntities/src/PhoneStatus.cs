/*
 * Holds an ID, a status code and a description as a plain lookup entry with get/set properties. It
 * has the same fields and defaults as PhonePriority.
 */
using System;
using BrideRa.BusinessTier.BusinessEntities;

namespace NorlaVio.BusinessEntities
{
    public class PhoneStatus:BusinessEntity
    {
        #region Private Class Variables
        private int _ID = 0;
        /// <summary>
        /// StatusCode and Description start as empty strings, so a new instance never returns null
        /// from them until null is assigned.
        /// </summary>
        private string _StatusCode = string.Empty;
        private string _Description = string.Empty;
        #endregion

        public PhoneStatus()
        { }

        #region Public Access Properties
        public int ID
        {
            get { return _ID; }
            set { _ID = value; }
        }
        public String StatusCode
        {
            get { return _StatusCode; }
            set { _StatusCode = value; }
        }
        public String Description
        {
            get { return _Description; }
            set { _Description = value; }
        }
        #endregion
    }
}

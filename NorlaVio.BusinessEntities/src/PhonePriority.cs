/*
 * Stores an ID with a code and a description as a simple lookup entry, with no logic of its own.
 * Its fields and defaults match PhoneStatus field for field.
 */
using System;
using BrideRa.BusinessTier.BusinessEntities;

namespace NorlaVio.BusinessEntities
{
    public class PhonePriority:BusinessEntity
    {
        #region Private Class Variables
        private int _ID=0;
        /// <summary>
        /// Both strings start empty rather than null, but their setters accept null, so only the
        /// initial value is guaranteed non-null.
        /// </summary>
        private string _StatusCode=string.Empty;
        private string _Description=string.Empty;
        #endregion

        public PhonePriority()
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

/*
 * Stores one entry of a control list as an ID, a ControlCode string and a description, both
 * strings starting as String.Empty. Nothing here orders entries or enforces unique codes, so any
 * ranking is not held in this class.
 */
using System;
using BrideRa.BusinessTier.BusinessEntities;

namespace NorlaVio.BusinessEntities
{
    /// <summary>
    /// Business Entity for SafetyControlHierarchy
    /// </summary>
    public class SafetyControlHierarchy : BusinessEntity
    {
        private int _ID = 0;
        public int ID
        {
            get { return _ID; }
            set { _ID = value; }
        }

        private String _ControlCode = String.Empty;
        public String ControlCode
        {
            get { return _ControlCode; }
            set { _ControlCode = value; }
        }

        private String _Description = String.Empty;
        public String Description
        {
            get { return _Description; }
            set { _Description = value; }
        }

        public SafetyControlHierarchy() { }
    }
    
    
}

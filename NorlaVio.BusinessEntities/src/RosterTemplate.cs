/*
 * Names a roster template and gives its Duration as an int; RosterDay objects refer back to it
 * through their RosterTemplateID. RosterName has no initializer and starts as null, and Duration
 * starts at zero.
 */
using System;
using BrideRa.BusinessTier.BusinessEntities;

namespace NorlaVio.BusinessEntities
{
    /// <summary>
    /// Business Entity for RosterTemplate
    /// </summary>
    public class RosterTemplate : BusinessEntity
    {
        private int _ID = 0;
        public int ID
        {
            get { return _ID; }
            set { _ID = value; }
        }

        private String _RosterName;
        public String RosterName
        {
            get { return _RosterName; }
            set { _RosterName = value; }
        }

        private int _Duration = 0;
        public int Duration
        {
            get { return _Duration; }
            set { _Duration = value; }
        }

        public RosterTemplate() { }
    }
    
    
}

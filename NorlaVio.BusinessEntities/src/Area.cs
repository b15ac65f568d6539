/*
 * Holds one area record as plain properties with no logic in the accessors. The this-qualified
 * accessors behave the same as the unqualified ones in the other entities.
 */
using System;
using BrideRa.BusinessTier.BusinessEntities;
using System.Data.Common;


namespace NorlaVio.BusinessEntities
{
    public class Area : BusinessEntity
    {
        private int _ID;
        /// <summary>
        /// AreaDesc has no initializer and stays null until set, while PrintReceipt starts false
        /// and SendTo starts at zero.
        /// </summary>
        private String _AreaDesc;
        private bool _PrintReceipt = false;
        private int _SendTo = 0;
        public int ID
        {
            get { return _ID; }
            set { _ID = value; }
        }
        public String AreaDesc
        {
            get { return this._AreaDesc; }
            set { this._AreaDesc = value; }
        }
        public bool PrintReceipt
        {
            get { return this._PrintReceipt; }
            set { this._PrintReceipt = value; }
        }
        public int SendTo
        {
            get { return this._SendTo; }
            set { this._SendTo = value; }
        }
    }
}

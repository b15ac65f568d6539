/*
 * A mutable record of four values behind plain get/set properties, with no validation or derived
 * values. It is created by the empty constructor and then filled by assigning properties.
 */
using BrideRa.BusinessTier.BusinessEntities;

namespace NorlaVio.BusinessEntities
{
    public class BlastExplosive:BusinessEntity
    {
        #region Private Class Variables
        private int _ID = 0;
        private int _ParentID = 0;
        /// <summary>
        /// Starts null because it has no initializer, unlike the int fields, which start at zero.
        /// </summary>
        private string _ExplosiveType;
        private int _QtyKgs = 0;
        #endregion

        public BlastExplosive()
        { }

        #region Public Access Properties
        public int ID
        {
            get { return _ID; }
            set { _ID = value; }
        }
        public int ParentID
        {
            get { return _ParentID; }
            set { _ParentID = value; }
        }
        public string ExplosiveType
        {
            get { return _ExplosiveType; }
            set { _ExplosiveType = value; }
        }
        public int QtyKgs
        {
            get { return _QtyKgs; }
            set { _QtyKgs = value; }
        }
        #endregion
    }
}

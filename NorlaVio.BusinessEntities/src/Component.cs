/*
 * Describes a component by an int ID, an EquipID and a description, all held as plain field-backed
 * properties.
 */
using BrideRa.BusinessTier.BusinessEntities;

namespace NorlaVio.BusinessEntities
{
    public class Component : BusinessEntity
    {
        #region Variables

        private int _ID;
        public int ID
        {
            get { return _ID; }
            set { _ID = value; }
        }

        private string _EquipID;
        /// <summary>
        /// EquipID is a string, not an int, so it is stored and compared as text, and both strings
        /// start as null.
        /// </summary>
        public string EquipID
        {
            get { return _EquipID; }
            set { _EquipID = value; }
        }

        private string _Descrip;
        public string Descrip
        {
            get { return _Descrip; }
            set { _Descrip = value; }
        }
        #endregion
    }
}

/*
 * Links a ProjectID to an EquipID under its own ID. The three ints start at zero, and the setters
 * store any value without a lookup.
 */
using BrideRa.BusinessTier.BusinessEntities;

namespace NorlaVio.BusinessEntities
{
    public class ProjectEquipment:BusinessEntity
    {
        #region Private Class Variables
        private int _ID = 0;
        private int _ProjectID = 0;
        /// <summary>
        /// Same shape as ProjectEmployee, with EquipID in place of EmpID; the two classes share no
        /// code.
        /// </summary>
        private int _EquipID = 0;
        #endregion

        public ProjectEquipment()
        { }

        #region Public Access Properties
        public int ID
        {
            get { return _ID; }
            set { _ID = value; }
        }
        public int ProjectID
        {
            get { return _ProjectID; }
            set { _ProjectID = value; }
        }
        public int EquipID
        {
            get { return _EquipID; }
            set { _EquipID = value; }
        }
        #endregion
    }
}

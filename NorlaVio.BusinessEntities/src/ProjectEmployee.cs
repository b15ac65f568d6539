/*
 * Pairs a ProjectID with an EmpID under its own ID. All three are ints that start at zero and
 * accept any value.
 */
using BrideRa.BusinessTier.BusinessEntities;

namespace NorlaVio.BusinessEntities
{
    public class ProjectEmployee:BusinessEntity
    {
        #region Private Class Variables
        /// <summary>
        /// ID is separate from the pair, so nothing here stops two instances from holding the same
        /// ProjectID and EmpID.
        /// </summary>
        private int _ID = 0;
        private int _ProjectID = 0;
        private int _EmpID = 0;
        #endregion

        public ProjectEmployee()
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
        public int EmpID
        {
            get { return _EmpID; }
            set { _EmpID = value; }
        }
        #endregion
    }
}

/*
 * Holds one formula row: an ID, project and activity IDs, a formula number, Field1, an operand, a
 * parameter, a parent value and a connector. All are stored as given, with no parsing or
 * evaluation here.
 */
using BrideRa.BusinessTier.BusinessEntities;

namespace NorlaVio.BusinessEntities
{
    public class ProjectFormulae:BusinessEntity
    {
        #region Private Class Variables
        private int _ID = 0;
        private int _ProjectID = 0;
        private int _ActivityID = 0;
        private int _FormulaNum = 0;
        private string _Field1 = string.Empty;
        /// <summary>
        /// Operand and Parameter are plain strings starting empty, and no set of allowed operators
        /// is enforced, so any text is kept.
        /// </summary>
        private string _Operand = string.Empty;
        private string _Parameter = string.Empty;
        /// <summary>
        /// Parent is an int starting at zero and Connector a string starting empty. This class
        /// neither follows the parent value nor applies the connector.
        /// </summary>
        private int _Parent = 0;
        private string _Connector = string.Empty;
        #endregion

        public ProjectFormulae()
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
        public int ActivityID
        {
            get { return _ActivityID; }
            set { _ActivityID = value; }
        }
        public int FormulaNum
        {
            get { return _FormulaNum; }
            set { _FormulaNum = value; }
        }
        public string Field1
        {
            get { return _Field1; }
            set { _Field1 = value; }
        }
        public string Operand
        {
            get { return _Operand; }
            set { _Operand = value; }
        }
        public string Parameter
        {
            get { return _Parameter; }
            set { _Parameter = value; }
        }
        public int Parent
        {
            get { return _Parent; }
            set { _Parent = value; }
        }
        public string Connector
        {
            get { return _Connector; }
            set { _Connector = value; }
        }
        #endregion
    }
}

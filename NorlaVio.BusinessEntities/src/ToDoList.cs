/*
 * Holds one to-do item: a name, a description, due and prompt dates, status, priority and an
 * active flag, plus optional integer links to an asset, customer, document, employee, project, job
 * or stock record. Strings start empty and dates start at DateTime.MinValue. Every link ID
 * defaults to 0, and nothing limits how many links are set at once or checks that they exist.
 */
using System;
using BrideRa.BusinessTier.BusinessEntities;

namespace NorlaVio.BusinessEntities
{
    public class ToDoList : BusinessEntity
    {
        private int _ID;
        private string _ItemName = string.Empty;
        /// <summary>
        /// DateTime.MinValue stands for "not set" for both dates; nothing requires PromptDate to
        /// come before DueDate.
        /// </summary>
        private DateTime _DueDate = DateTime.MinValue;
        private DateTime _PromptDate = DateTime.MinValue;
        private string _Description = string.Empty;
        private int _StatusID;
        private Boolean _Active;
        /// <summary>
        /// Priority is text, so if callers sort it ordinally, "10" comes before "2".
        /// </summary>
        private string _Priority = string.Empty;
        /// <summary>
        /// The link IDs from here to StockID default to 0, so an unset link and a link to ID 0 look
        /// the same.
        /// </summary>
        private int _AssetID;
        private int _CustomerID;
        private int _DocID;
        private int _EmpID;
        private int _ProjectID;
        private int _JobID;
        private int _StockID;

        public int ID
        {
            set { _ID = value; }
            get { return _ID; }
        }
        public string ItemName
        {
            set { _ItemName = value; }
            get { return _ItemName; }
        }
        public DateTime DueDate
        {
            set { _DueDate = value; }
            get { return _DueDate; }
        }
        public DateTime PromptDate
        {
            set { _PromptDate = value; }
            get { return _PromptDate; }
        }
        public string Description
        {
            set { _Description = value; }
            get { return _Description; }
        }
        public int StatusID
        {
            set { _StatusID = value; }
            get { return _StatusID; }
        }
        /// <summary>
        /// Active starts false, so a new item is inactive until a caller sets it.
        /// </summary>
        public Boolean Active
        {
            set { _Active = value; }
            get { return _Active; }
        }
        public string Priority
        {
            set { _Priority = value; }
            get { return _Priority; }
        }
        public int AssetID
        {
            set { _AssetID = value; }
            get { return _AssetID; }
        }
        public int CustomerID
        {
            set { _CustomerID = value; }
            get { return _CustomerID; }
        }
        public int DocID
        {
            set { _DocID = value; }
            get { return _DocID; }
        }
        public int EmpID
        {
            set { _EmpID = value; }
            get { return _EmpID; }
        }
        public int ProjectID
        {
            set { _ProjectID = value; }
            get { return _ProjectID; }
        }
        public int JobID
        {
            set { _JobID = value; }
            get { return _JobID; }
        }
        public int StockID
        {
            set { _StockID = value; }
            get { return _StockID; }
        }
    }
}

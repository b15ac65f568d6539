/*
 * Holds one transaction type as an ID, a group string and a description string, all set and read
 * directly with no checks.
 */
using BrideRa.BusinessTier.BusinessEntities;

namespace NorlaVio.BusinessEntities
{
	public class TransactionType : BusinessEntity
	{
        private int _ID;
        /// <summary>
        /// The group is free text, so two types belong to the same group only if their strings
        /// match exactly.
        /// </summary>
        private string _TransactionTypeGroup;
        private string _TransactionTypeDescrip;

        public int ID
        {
            set { _ID = value; }
            get { return _ID; }
        }
        public string TransactionTypeGroup
        {
            set { _TransactionTypeGroup = value; }
            get { return _TransactionTypeGroup; }
        }
        public string TransactionTypeDescrip
        {
            set { _TransactionTypeDescrip = value; }
            get { return _TransactionTypeDescrip; }
        }

	}
}

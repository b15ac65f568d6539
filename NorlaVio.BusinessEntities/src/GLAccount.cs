/*
 * Holds a general ledger account as plain properties: a code, a description and a decimal balance.
 */
namespace NorlaVio.BusinessEntities
{
    public class GLAccount : BrideRa.BusinessTier.BusinessEntities.BusinessEntity
    {
        private int _ID;
        /// <summary>
        /// GLCode is text, so codes keep leading zeros and separators as entered.
        /// </summary>
        private string _GLCode;
        private string _GLDescrip;
        /// <summary>
        /// Balance is a stored decimal defaulting to 0. Nothing here posts to it or recomputes it
        /// from other values.
        /// </summary>
        private decimal _Balance;
        
        public int ID
        {
            get
            {
                return _ID;
            }
            set
            {
                _ID = value;
            }
        }
        
        public string GLCode
        {
            get
            {
                return _GLCode;
            }
            set
            {
                _GLCode = value;
            }
        }
        
        public string GLDescrip
        {
            get
            {
                return _GLDescrip;
            }
            set
            {
                _GLDescrip = value;
            }
        }
        
        public decimal Balance
        {
            get
            {
                return _Balance;
            }
            set
            {
                _Balance = value;
            }
        }
    }
}

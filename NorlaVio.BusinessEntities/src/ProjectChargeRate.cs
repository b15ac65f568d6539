/*
 * Holds one named charge rate: an ID, ProjectID and ClientID values, a decimal rate, and integer
 * link, group and cost-centre values. Each is exposed as a pass-through property with no
 * calculation.
 */
using BrideRa.BusinessTier.BusinessEntities;

namespace NorlaVio.BusinessEntities
{
    public class ProjectChargeRate:BusinessEntity
    {
        #region Private Class Variables
        private int _ID = 0;
        private int _ProjectID = 0;
        private string _RateName = string.Empty;
        /// <summary>
        /// ChargeRate starts at 0.00M. The trailing zeros set the decimal's scale but not its
        /// value, and any assigned value replaces both.
        /// </summary>
        private decimal _ChargeRate = 0.00M;
        private int _ClientID = 0;
        /// <summary>
        /// LinkedCharge and LinkedQty are plain ints starting at zero, and no code here follows the
        /// link or multiplies by the quantity.
        /// </summary>
        private int _LinkedCharge = 0;
        private int _LinkedQty = 0;
        /// <summary>
        /// ChargeGroup and CostCentre are ints whose starting value is zero.
        /// </summary>
        private int _ChargeGroup = 0;
        private int _CostCentre = 0;
        #endregion

        public ProjectChargeRate()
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
        public string RateName
        {
            get { return _RateName; }
            set { _RateName = value; }
        }
        public decimal ChargeRate
        {
            get { return _ChargeRate; }
            set { _ChargeRate = value; }
        }
        public int ClientID
        {
            get { return _ClientID; }
            set { _ClientID = value; }
        }
        public int LinkedCharge
        {
            get { return _LinkedCharge; }
            set { _LinkedCharge = value; }
        }
        public int LinkedQty
        {
            get { return _LinkedQty; }
            set { _LinkedQty = value; }
        }
        public int ChargeGroup
        {
            get { return _ChargeGroup; }
            set { _ChargeGroup = value; }
        }
        public int CostCentre
        {
            get { return _CostCentre; }
            set { _CostCentre = value; }
        }
        #endregion

    }
}

/*
 * Stores automatic-update switches, an update schedule and two confirmation texts as plain mutable
 * state, with no behaviour of its own. With no initializers, flags start false, numbers at 0,
 * strings as null and UpdateTime at default(DateTime). Every property reads or writes its field
 * directly.
 */
using System;
using BrideRa.BusinessTier.BusinessEntities;
namespace NorlaVio.BusinessEntities
{
	///<summary>
	///Web_Sy Entity
	/// </summary>
	public class Web_Sy : BusinessEntity
	{
        #region Private members
        private int _ID;
        private bool _AutoUpdateAccounts;
        private bool _AutoUpdateOrders;
        private bool _AutoUpdateProducts;
        private bool _AutoUpdateStock;
        /// <summary>
        /// UpdateFrequency (a string) and UpdateInterval (an int) are stored separately; nothing
        /// here checks that they agree or parses the string.
        /// </summary>
        private string _UpdateFrequency;
        private int _UpdateInterval;
        /// <summary>
        /// Starts as null rather than string.Empty, so code that reads it before it is assigned
        /// must handle null.
        /// </summary>
        private string _ConfirmEmailText;
        private string _ConfirmReadyText;
        /// <summary>
        /// AutoStockUpdate is a separate field from AutoUpdateStock; setting one leaves the other
        /// unchanged.
        /// </summary>
        private bool _AutoStockUpdate;
        private bool _AutoPriceUpdate;
        /// <summary>
        /// A value type, so an unset time is default(DateTime), never null.
        /// </summary>
        private DateTime _UpdateTime;
        #endregion
        #region Public properties
        public int ID
        {
            get { return _ID; }
            set { _ID = value; }
        }
        public bool AutoUpdateAccounts
        {
            get { return _AutoUpdateAccounts; }
            set { _AutoUpdateAccounts = value; }
        }
        public bool AutoUpdateOrders
        {
            get { return _AutoUpdateOrders; }
            set { _AutoUpdateOrders = value; }
        }
        public bool AutoUpdateProducts
        {
            get { return _AutoUpdateProducts; }
            set { _AutoUpdateProducts = value; }
        }
        public bool AutoUpdateStock
        {
            get { return _AutoUpdateStock; }
            set { _AutoUpdateStock = value; }
        }
        public string UpdateFrequency
        {
            get { return _UpdateFrequency; }
            set { _UpdateFrequency = value; }
        }
        public int UpdateInterval
        {
            get { return _UpdateInterval; }
            set { _UpdateInterval = value; }
        }
        public string ConfirmEmailText
        {
            get { return _ConfirmEmailText; }
            set { _ConfirmEmailText = value; }
        }
        public string ConfirmReadyText
        {
            get { return _ConfirmReadyText; }
            set { _ConfirmReadyText = value; }
        }
        public bool AutoStockUpdate
        {
            get { return _AutoStockUpdate; }
            set { _AutoStockUpdate = value; }
        }
        public bool AutoPriceUpdate
        {
            get { return _AutoPriceUpdate; }
            set { _AutoPriceUpdate = value; }
        }
        public DateTime UpdateTime
        {
            get { return _UpdateTime; }
            set { _UpdateTime = value; }
        }
        #endregion
	}
}

/*
 * Holds one set of system and licensee details as plain state: company, contact and address
 * strings, registration and key strings, a DemoDate, a login count and two logo images. Each
 * property is an unvalidated get/set over its own backing field, so the class enforces no format,
 * range or link between values; any checks must happen in whatever code fills or saves it. It
 * derives from BusinessEntity, and no member here overrides or calls into it. With no
 * initializers, fields start at their type defaults: null strings and images, 0 integers and
 * default(DateTime).
 */
using System;
using System.Drawing;
using BrideRa.BusinessTier.BusinessEntities;
namespace NorlaVio.BusinessEntities
{
	///<summary>
	///NorlaVio_Sy Entity
	/// </summary>
	public class NorlaVio_Sy : BusinessEntity
	{
        #region Private members
        /// <summary>
        /// Zero until assigned; nothing here keeps it unique or positive.
        /// </summary>
        private int _ID;
        private string _SystemName;
        private string _Company;
        private string _TradingAs;
        /// <summary>
        /// Held as text, so it is stored exactly as given, with no check of length or digits.
        /// </summary>
        private string _ABN;
        private string _CustomerName;
        private string _Address1;
        private string _Address2;
        private string _Suburb;
        private string _State;
        /// <summary>
        /// A string rather than a number, so a postcode like "0800" keeps its leading zero, which
        /// an int would turn into 800.
        /// </summary>
        private string _PostCode;
        private string _WorkPhone;
        private string _Fax;
        private string _Email;
        private string _RegoNum;
        private string _KeyCode;
        /// <summary>
        /// Held as text; if two values are ever compared as strings, "10" sorts before "9".
        /// </summary>
        private string _Version;
        /// <summary>
        /// A value type, so it cannot be null; an unset date reads as default(DateTime), and code
        /// that needs to detect absence must test for that value.
        /// </summary>
        private DateTime _DemoDate;
        /// <summary>
        /// No bounds; the setter accepts negative counts as readily as positive ones.
        /// </summary>
        private int _CurrentLogins;
        /// <summary>
        /// The setter keeps the Image reference it is given. Replacing a logo does not dispose the
        /// previous one, so disposal stays with whoever created it.
        /// </summary>
        private Image _ClientLogo;
        private Image _DealerLogo;
        private string _UpdateURL;
        #endregion
        #region Public properties
        public int ID
        {
            get { return _ID; }
            set { _ID = value; }
        }
        public string SystemName
        {
            get { return _SystemName; }
            set { _SystemName = value; }
        }
        public string Company
        {
            get { return _Company; }
            set { _Company = value; }
        }
        public string TradingAs
        {
            get { return _TradingAs; }
            set { _TradingAs = value; }
        }
        public string ABN
        {
            get { return _ABN; }
            set { _ABN = value; }
        }
        public string CustomerName
        {
            get { return _CustomerName; }
            set { _CustomerName = value; }
        }
        public string Address1
        {
            get { return _Address1; }
            set { _Address1 = value; }
        }
        public string Address2
        {
            get { return _Address2; }
            set { _Address2 = value; }
        }
        public string Suburb
        {
            get { return _Suburb; }
            set { _Suburb = value; }
        }
        public string State
        {
            get { return _State; }
            set { _State = value; }
        }
        public string PostCode
        {
            get { return _PostCode; }
            set { _PostCode = value; }
        }
        public string WorkPhone
        {
            get { return _WorkPhone; }
            set { _WorkPhone = value; }
        }
        public string Fax
        {
            get { return _Fax; }
            set { _Fax = value; }
        }
        public string Email
        {
            get { return _Email; }
            set { _Email = value; }
        }
        public string RegoNum
        {
            get { return _RegoNum; }
            set { _RegoNum = value; }
        }
        public string KeyCode
        {
            get { return _KeyCode; }
            set { _KeyCode = value; }
        }
        public string Version
        {
            get { return _Version; }
            set { _Version = value; }
        }
        public DateTime DemoDate
        {
            get { return _DemoDate; }
            set { _DemoDate = value; }
        }
        public int CurrentLogins
        {
            get { return _CurrentLogins; }
            set { _CurrentLogins = value; }
        }
        public Image ClientLogo
        {
            get { return _ClientLogo; }
            set { _ClientLogo = value; }
        }
        public Image DealerLogo
        {
            get { return _DealerLogo; }
            set { _DealerLogo = value; }
        }
        public string UpdateURL
        {
            get { return _UpdateURL; }
            set { _UpdateURL = value; }
        }
        #endregion
	}
}

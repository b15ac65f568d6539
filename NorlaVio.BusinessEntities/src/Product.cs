/*
 * Holds one product record as a wide mutable property bag: descriptions and codes, supplier and
 * grouping references, a set of price fields, stock quantities and reorder settings, cost and
 * sales totals, an image, units, bin location, web and till settings and a linked product. Each
 * property simply returns or overwrites its private field; no property computes a price, margin or
 * stock figure from the others, and no setter checks ranges or nulls. Unset strings and the image
 * are null, numbers are 0, flags are false and the two dates are DateTime.MinValue.
 */
using System;
using BrideRa.BusinessTier.BusinessEntities;
using System.Drawing;

namespace NorlaVio.BusinessEntities
{
    public class Product : BusinessEntity
    {
        private int _ID;
        public int ID
        {
            get { return _ID; }
            set { _ID = value; }
        }

        private string _ProductDesc;
        public string ProductDesc
        {
            get { return _ProductDesc; }
            set { _ProductDesc = value; }
        }

        private string _PrintDesc;
        public string PrintDesc
        {
            get { return _PrintDesc; }
            set { _PrintDesc = value; }
        }

        private string _BarCode;
        public string BarCode
        {
            get { return _BarCode; }
            set { _BarCode = value; }
        }

        private int _SupplierID;
        public int SupplierID
        {
            get { return _SupplierID; }
            set { _SupplierID = value; }
        }

        private string _SupplierCode;
        public string SupplierCode
        {
            get { return _SupplierCode; }
            set { _SupplierCode = value; }
        }

        private int _DeptID;
        public int DeptID
        {
            get { return _DeptID; }
            set { _DeptID = value; }
        }

        private int _GroupID;
        public int GroupID
        {
            get { return _GroupID; }
            set { _GroupID = value; }
        }

        private int _AreaID;
        public int AreaID
        {
            get { return _AreaID; }
            set { _AreaID = value; }
        }

        private int _CategoryID;
        public int CategoryID
        {
            get { return _CategoryID; }
            set { _CategoryID = value; }
        }

        private bool _Active;
        public bool Active
        {
            get { return _Active; }
            set { _Active = value; }
        }

        private bool _TrackStock;
        public bool TrackStock
        {
            get { return _TrackStock; }
            set { _TrackStock = value; }
        }

        private bool _Extras;
        public bool Extras
        {
            get { return _Extras; }
            set { _Extras = value; }
        }

        /// <summary>
        /// RRPPrice, SellPrice, Price4, Price5, Price6, DiscountPrice, SpecialPrice and WebPrice
        /// are independent decimals; the class picks none of them, and OnSpecial does not switch
        /// SellPrice to SpecialPrice, so the caller decides which price applies.
        /// </summary>
        private decimal _RRPPrice;
        public decimal RRPPrice
        {
            get { return _RRPPrice; }
            set { _RRPPrice = value; }
        }
        
        private decimal _SellPrice;
        public decimal SellPrice
        {
            get { return _SellPrice; }
            set { _SellPrice = value; }
        }

        private decimal _Price4;
        public decimal Price4
        {
            get { return _Price4; }
            set { _Price4 = value; }
        }

        private decimal _Price5;
        public decimal Price5
        {
            get { return _Price5; }
            set { _Price5 = value; }
        }

        private decimal _Price6;
        public decimal Price6
        {
            get { return _Price6; }
            set { _Price6 = value; }
        }

        private decimal _DiscountPrice;
        public decimal DiscountPrice
        {
            get { return _DiscountPrice; }
            set { _DiscountPrice = value; }
        }

        private decimal _SpecialPrice;
        public decimal SpecialPrice
        {
            get { return _SpecialPrice; }
            set { _SpecialPrice = value; }
        }

        private decimal _WebPrice;
        public decimal WebPrice
        {
            get { return _WebPrice; }
            set { _WebPrice = value; }
        }

        private bool _OnSpecial;
        public bool OnSpecial
        {
            get { return _OnSpecial; }
            set { _OnSpecial = value; }
        }

        /// <summary>
        /// AverageSellprice is stored, not calculated; setting TotalSold or SellPrice leaves it
        /// unchanged.
        /// </summary>
        private decimal _AverageSellprice;
        public decimal AverageSellprice
        {
            get { return _AverageSellprice; }
            set { _AverageSellprice = value; }
        }

        /// <summary>
        /// NoGST is a bare flag; no price here changes on its account, so callers apply it when
        /// totalling.
        /// </summary>
        private bool _NoGST;
        public bool NoGST
        {
            get { return _NoGST; }
            set { _NoGST = value; }
        }

        /// <summary>
        /// OnHandQty, OnOrderQty, ReOrderQty and ReOrderLevel are decimals, so fractional stock
        /// such as 2.5 is allowed; AutoReOrder triggers nothing here, and a check such as OnHandQty
        /// plus OnOrderQty below ReOrderLevel, e.g. 3 + 0 under 5, must be done by the caller.
        /// </summary>
        private decimal _OnHandQty;
        public decimal OnHandQty
        {
            get { return _OnHandQty; }
            set { _OnHandQty = value; }
        }

        private decimal _OnOrderQty;
        public decimal OnOrderQty
        {
            get { return _OnOrderQty; }
            set { _OnOrderQty = value; }
        }

        private decimal _ReOrderQty;
        public decimal ReOrderQty
        {
            get { return _ReOrderQty; }
            set { _ReOrderQty = value; }
        }

        private decimal _ReOrderLevel;
        public decimal ReOrderLevel
        {
            get { return _ReOrderLevel; }
            set { _ReOrderLevel = value; }
        }

        private bool _AutoReOrder;
        public bool AutoReOrder
        {
            get { return _AutoReOrder; }
            set { _AutoReOrder = value; }
        }

        /// <summary>
        /// ProductCost, LastCost and AverageCost are separate stored values; setting LastCost does
        /// not recompute AverageCost.
        /// </summary>
        private decimal _ProductCost;
        public decimal ProductCost
        {
            get { return _ProductCost; }
            set { _ProductCost = value; }
        }

        private decimal _LastCost;
        public decimal LastCost
        {
            get { return _LastCost; }
            set { _LastCost = value; }
        }

        private decimal _AverageCost;
        public decimal AverageCost
        {
            get { return _AverageCost; }
            set { _AverageCost = value; }
        }

        private decimal _TotalPurchased;
        public decimal TotalPurchased
        {
            get { return _TotalPurchased; }
            set { _TotalPurchased = value; }
        }

        /// <summary>
        /// LastPurchased and LastSold have no initializer and read DateTime.MinValue until set.
        /// </summary>
        private DateTime _LastPurchased;
        public DateTime LastPurchased
        {
            get { return _LastPurchased; }
            set { _LastPurchased = value; }
        }

        private DateTime _LastSold;
        public DateTime LastSold
        {
            get { return _LastSold; }
            set { _LastSold = value; }
        }

        private decimal _TotalSold;
        public decimal TotalSold
        {
            get { return _TotalSold; }
            set { _TotalSold = value; }
        }

        private string _Comments;
        public string Comments
        {
            get { return _Comments; }
            set { _Comments = value; }
        }

        /// <summary>
        /// The setter keeps the Image reference it is given, so caller and product share one
        /// instance; disposing it elsewhere leaves this property pointing at a disposed image.
        /// </summary>
        private Image _ProductImage;
        public Image ProductImage
        {
            get { return _ProductImage; }
            set { _ProductImage = value; }
        }

        /// <summary>
        /// SellUnit and BuyUnit are int codes and SellBuyUnits is a decimal stored beside them; the
        /// class neither derives it from the two units nor uses it to convert quantities.
        /// </summary>
        private int _SellUnit;
        public int SellUnit
        {
            get { return _SellUnit; }
            set { _SellUnit = value; }
        }

        private int _BuyUnit;
        public int BuyUnit
        {
            get { return _BuyUnit; }
            set { _BuyUnit = value; }
        }

        private decimal _SellBuyUnits;
        public decimal SellBuyUnits
        {
            get { return _SellBuyUnits; }
            set { _SellBuyUnits = value; }
        }

        private int _LocationRow;
        public int LocationRow
        {
            get { return _LocationRow; }
            set { _LocationRow = value; }
        }

        private int _LocationBin;
        public int LocationBin
        {
            get { return _LocationBin; }
            set { _LocationBin = value; }
        }

        private string _LocationBay;
        public string LocationBay
        {
            get { return _LocationBay; }
            set { _LocationBay = value; }
        }

        private int _WineID;
        public int WineID
        {
            get { return _WineID; }
            set { _WineID = value; }
        }

        private int _ExciseID;
        public int ExciseID
        {
            get { return _ExciseID; }
            set { _ExciseID = value; }
        }

        /// <summary>
        /// AutoAdjustPrice and AdjustPercentage are only stored; setting either changes none of the
        /// price fields.
        /// </summary>
        private bool _AutoAdjustPrice;
        public bool AutoAdjustPrice
        {
            get { return _AutoAdjustPrice; }
            set { _AutoAdjustPrice = value; }
        }

        private decimal _AdjustPercentage;
        public decimal AdjustPercentage
        {
            get { return _AdjustPercentage; }
            set { _AdjustPercentage = value; }
        }

        private bool _NotSoldByWeight;
        public bool NotSoldByWeight
        {
            get { return _NotSoldByWeight; }
            set { _NotSoldByWeight = value; }
        }

        private string _FullDesc;
        public string FullDesc
        {
            get { return _FullDesc; }
            set { _FullDesc = value; }
        }

        /// <summary>
        /// CountDown and CountDownNum are independent; CountDownNum keeps its value when CountDown
        /// is false, and nothing here decrements it.
        /// </summary>
        private bool _CountDown;
        public bool CountDown
        {
            get { return _CountDown; }
            set { _CountDown = value; }
        }

        private int _CountDownNum;
        public int CountDownNum
        {
            get { return _CountDownNum; }
            set { _CountDownNum = value; }
        }

        /// <summary>
        /// DisplayOnWeb, WebID and UpdateToWeb are plain values; setting UpdateToWeb sends or
        /// resets nothing from this class.
        /// </summary>
        private bool _DisplayOnWeb;
        public bool DisplayOnWeb
        {
            get { return _DisplayOnWeb; }
            set { _DisplayOnWeb = value; }
        }

        private int _WebID;
        public int WebID
        {
            get { return _WebID; }
            set { _WebID = value; }
        }

        private bool _UpdateToWeb;
        public bool UpdateToWeb
        {
            get { return _UpdateToWeb; }
            set { _UpdateToWeb = value; }
        }

        /// <summary>
        /// new int(), new bool() and new decimal() produce 0, false and 0m, the same values these
        /// fields would hold without an initializer, so TillID, Wholesaled, LinkedProductID and
        /// LinkQty start like the other numeric and flag fields.
        /// </summary>
        private int _TillID = new int();
        public int TillID 
        {
            get { return _TillID; }
            set { _TillID = value; }
        }

        private bool _Wholesaled = new bool();
        public bool Wholesaled
        {
            get { return _Wholesaled; }
            set { _Wholesaled = value; }
        }

        /// <summary>
        /// LinkedProductID defaults to 0 with LinkQty beside it; nothing checks that it differs
        /// from ID or that LinkQty is positive.
        /// </summary>
        private int _LinkedProductID = new int();
        public int LinkedProductID
        {
            get { return _LinkedProductID; }
            set { _LinkedProductID = value; }
        }

        private decimal _LinkQty = new decimal();
        public decimal LinkQty
        {
            get { return _LinkQty; }
            set { _LinkQty = value; }
        }   
    }
}

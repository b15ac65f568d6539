/*
 * Carries one stock item as a flat set of settable values: identity and parent link, ledger
 * accounts, classification IDs, several price tiers, quantities on hand, on order and reserved,
 * cost and sales history, buy and sell unit conversion, shelf location, web flags, a linked
 * product and a use-by date. Every property reads or writes its own backing field with no checks
 * or calculation, so figures such as AverageCost or OnHandQty are only as current as the last code
 * that set them. The field initializers decide what a freshly constructed item holds before
 * anything loads or edits it.
 */
using System;
using BrideRa.BusinessTier.BusinessEntities;
using System.Drawing;

namespace NorlaVio.BusinessEntities
{
    public class StockItem : BusinessEntity
    {
        /// <summary>
        /// ID and ItemNum are separate integers; nothing in this class generates ItemNum or keeps
        /// it unique, so that has to come from whatever creates and saves the item.
        /// </summary>
        private int _ID;                          //mandatory
        private int _ItemNum;           //mandatory auto-generated
        /// <summary>
        /// ParentID is a plain integer that starts at 0; no reference to another StockItem object
        /// is held here.
        /// </summary>
        private int _ParentID;
        private string _Description= String.Empty;            //mandatory
        /// <summary>
        /// StockLocation starts at 1, so a new item reads as the first listed location until
        /// changed; the setter accepts any integer, including codes outside the two listed.
        /// </summary>
        private int _StockLocation=1;          // 1-Warehouse, 2-Yard
        /// <summary>
        /// New items start active, and TrackStock further down also starts true, so both have to be
        /// switched off explicitly.
        /// </summary>
        private bool _IsActive=true; 
        /// <summary>
        /// The three account fields have no initializer, so a new item reads as account 0 for
        /// income, asset and COGS until they are assigned.
        /// </summary>
        private int _IncomeAccount;               //mandatory
        private int _AssetAccount;                //mandatory
        private int _COGSAccount;                 //mandatory
        /// <summary>
        /// UOM is a decimal starting at 0.0M, so it holds a number rather than a unit name.
        /// </summary>
        private decimal _UOM=0.0M;   
        private int _SupplierID;
        private string _SupplierItemCode= String.Empty;
        private string _StockCode= String.Empty;
        private string _PrintDesc= String.Empty;
        private string _Brand= String.Empty;
        private string _Model=String.Empty;
        private string _Size= String.Empty;
        private bool _TrackStock = true;
        /// <summary>
        /// Tax and Extras have no initializer and start false, unlike TrackStock just above.
        /// </summary>
        private bool _Tax;                         //mandatory
        private bool _Extras;//mandatory
        private string _BarCode= String.Empty;

        /// <summary>
        /// The explicit =0 on the classification IDs matches the int default; 0 is what an
        /// unclassified item carries.
        /// </summary>
        private int _DeptID=0;                      //mandatory
        private int _GroupID=0;                   //mandatory
        private int _AreaID=0;                    //mandatory
        private int _CategoryID=0;                 //mandatory
        private int _TypeID=0;
        /// <summary>
        /// Every price field is a decimal starting at 0.0M; nothing here ties SellPrice,
        /// DiscountPrice, SpecialPrice or WebPrice to each other or to OnSpecial, so choosing which
        /// price applies is left to callers.
        /// </summary>
        private decimal _RRPPrice=0.0M;
        private decimal _SellPrice=0.0M;
        private decimal _Price4=0.0M;
        private decimal _Price5=0.0M;
        private decimal _Price6=0.0M;
        private decimal _DiscountPrice=0.0M;
        private decimal _SpecialPrice=0.0M;
        private decimal _WebPrice=0.0M;
        /// <summary>
        /// OnSpecial is a bare flag and does not change what SpecialPrice or SellPrice return.
        /// </summary>
        private bool _OnSpecial;  
        private decimal _AverageSellprice=0.0M;
        /// <summary>
        /// Quantities are decimals, so fractional amounts such as 2.5 of an item with SoldByWeight
        /// set can be held; ReservedQty has no initializer but the decimal default is also zero.
        /// </summary>
        private decimal _OnHandQty=0.0M;                   //mandatory
        private decimal _OnOrderQty=0.0M;                  //mandatory
        private decimal _ReservedQty;              //mandatory
        private decimal _ReOrderQty=0.0M;                  //mandatory
        /// <summary>
        /// ReOrderLevel is an int while ReOrderQty and OnHandQty are decimals, so the level holds
        /// whole numbers only.
        /// </summary>
        private int _ReOrderLevel;
        private int _LeadTime = 0;
        private bool _AutoReOrder;
        /// <summary>
        /// ProductCost, LastCost and AverageCost are stored separately and no averaging happens in
        /// this class, so AverageCost changes only when a caller assigns it.
        /// </summary>
        private decimal _ProductCost=0.0M; 
        private decimal _LastCost=0.0M; 
        private decimal _AverageCost=0.0M;
        private decimal _TotalPurchased=0.0M;                           //mandatory
        /// <summary>
        /// LastPurchased and LastSold start at DateTime.MinValue, which callers can compare against
        /// to tell an unset date from a real one.
        /// </summary>
        private DateTime _LastPurchased=DateTime.MinValue;                         //mandatory
        private DateTime _LastSold=DateTime.MinValue;                              //mandatory
        private decimal _TotalSold=0.0M;

        private String _Comments= String.Empty;
        /// <summary>
        /// ProductImage has no initializer, so it is null until set; the field keeps the Image
        /// reference it is given rather than a copy.
        /// </summary>
        private Image _ProductImage;
        /// <summary>
        /// SellUnit and BuyUnit start at 1 and SellBuyUnits at 1.0M, so a new item converts one
        /// buying unit to one selling unit.
        /// </summary>
        private int _SellUnit=1;
        private int _BuyUnit=1;
        private decimal _SellBuyUnits= 1.0M;
        /// <summary>
        /// LocationRow and LocationBin are integers starting at 0, while LocationBay is a string
        /// starting empty.
        /// </summary>
        private int _LocationRow;
        private int _LocationBin;
        private String _LocationBay= String.Empty;
        /// <summary>
        /// AutoAdjustPrice, AdjustPercentage and AdjustPrice are only stored; setting them changes
        /// no price field in this class.
        /// </summary>
        private bool _AutoAdjustPrice;
        private decimal _AdjustPercentage =0.0M;
        private bool _SoldByWeight;
        private String _FullDesc= String.Empty;
        /// <summary>
        /// CountDownNum is held apart from the CountDown flag and is not decremented here.
        /// </summary>
        private bool _CountDown;
        private int _CountDownNum;
        /// <summary>
        /// DisplayOnWeb, WebID and UpdateToWeb start false, 0 and false, so a new item is not
        /// flagged for the web until a caller sets them.
        /// </summary>
        private bool _DisplayOnWeb;
        private int _WebID;
        private bool _UpdateToWeb;
        /// <summary>
        /// LinkedProductID and LinkQty are stored independently, and the setters accept any
        /// combination of the two.
        /// </summary>
        private int _LinkedProductID;
        private decimal _LinkQty = 0.0M;
        private decimal _AdjustPrice=0.0M;
        private String _ItemType = String.Empty;
        private int _AlternativeItem;
        /// <summary>
        /// UseByDate starts at DateTime.MinValue like the other dates in this class.
        /// </summary>
        private DateTime _UseByDate = DateTime.MinValue;

        public int ID
        {
            get { return _ID; }
            set { _ID = value; }
        }

        public int ItemNum
        {
            get { return _ItemNum; }
            set { _ItemNum = value; }
        }

        public int ParentID
        {
            get { return _ParentID; }
            set { _ParentID = value; }
        }

        public string Description
        {
            get { return _Description; }
            set { _Description = value; }
        }

        public int StockLocation
        {
            get { return _StockLocation; }
            set { _StockLocation = value; }
        }

        public bool IsActive
        {
            get { return _IsActive; }
            set { _IsActive = value; }
        }

        public int IncomeAccount
        {
            get { return _IncomeAccount; }
            set { _IncomeAccount = value; }
        }

        public int AssetAccount
        {
            get { return _AssetAccount; }
            set { _AssetAccount = value; }
        }

        public int COGSAccount
        {
            get { return _COGSAccount; }
            set { _COGSAccount = value; }
        }

        public decimal UOM
        {
            get { return _UOM; }
            set { _UOM = value; }
        }

        public int SupplierID
        {
            get { return _SupplierID; }
            set { _SupplierID = value; }
        }

        public string SupplierItemCode
        {
            get { return _SupplierItemCode; }
            set { _SupplierItemCode = value; }
        }

        public string StockCode
        {
            get { return _StockCode; }
            set { _StockCode = value; }
        }

        public string PrintDesc
        {
            get { return _PrintDesc; }
            set { _PrintDesc = value; }
        }

        public string Brand
        {
            get { return _Brand; }
            set { _Brand = value; }
        }

        public string Model
        {
            get { return _Model; }
            set { _Model = value; }
        }

        public string Size
        {
            get { return _Size; }
            set { _Size = value; }
        }

        public bool TrackStock
        {
            get { return _TrackStock; }
            set { _TrackStock = value; }
        }

        public bool Tax
        {
            get { return _Tax; }
            set { _Tax = value; }
        }

        public bool Extras
        {
            get { return _Extras; }
            set { _Extras = value; }
        }

        public string BarCode
        {
            get { return _BarCode; }
            set { _BarCode = value; }
        }

        public int DeptID
        {
            get { return _DeptID; }
            set { _DeptID = value; }
        }
        public int GroupID
        {
            get { return _GroupID; }
            set { _GroupID = value; }
        }

        public int AreaID
        {
            get { return _AreaID; }
            set { _AreaID = value; }
        }

        public int CategoryID
        {
            get { return _CategoryID; }
            set { _CategoryID = value; }
        }

        public int TypeID
        {
            get { return _TypeID; }
            set { _TypeID = value; }
        }

        public decimal RRPPrice
        {
            get { return _RRPPrice; }
            set { _RRPPrice = value; }
        }

        public decimal SellPrice
        {
            get { return _SellPrice; }
            set { _SellPrice = value; }
        }

        public decimal Price4
        {
            get { return _Price4; }
            set { _Price4 = value; }
        }

        public decimal Price5
        {
            get { return _Price5; }
            set { _Price5 = value; }
        }

        public decimal Price6
        {
            get { return _Price6; }
            set { _Price6 = value; }
        }

        public decimal DiscountPrice
        {
            get { return _DiscountPrice; }
            set { _DiscountPrice = value; }
        }

        public decimal SpecialPrice
        {
            get { return _SpecialPrice; }
            set { _SpecialPrice = value; }
        }

        public decimal WebPrice
        {
            get { return _WebPrice; }
            set { _WebPrice = value; }
        }

        public bool OnSpecial
        {
            get { return _OnSpecial; }
            set { _OnSpecial = value; }
        }

        public decimal AverageSellprice
        {
            get { return _AverageSellprice; }
            set { _AverageSellprice = value; }
        }

        public decimal OnHandQty
        {
            get { return _OnHandQty; }
            set { _OnHandQty = value; }
        }

        public decimal OnOrderQty
        {
            get { return _OnOrderQty; }
            set { _OnOrderQty = value; }
        }

        public decimal ReservedQty
        {
            get { return _ReservedQty; }
            set { _ReservedQty = value; }
        }

        public decimal ReOrderQty
        {
            get { return _ReOrderQty; }
            set { _ReOrderQty = value; }
        }

        public int ReOrderLevel
        {
            get { return _ReOrderLevel; }
            set { _ReOrderLevel = value; }
        }
               
        public int LeadTime
        {
            get { return _LeadTime; }
            set { _LeadTime = value; }
        }

        public bool AutoReOrder
        {
            get { return _AutoReOrder; }
            set { _AutoReOrder = value; }
        }

        public decimal ProductCost
        {
            get { return _ProductCost; }
            set { _ProductCost = value; }
        }

        public decimal LastCost
        {
            get { return _LastCost; }
            set { _LastCost = value; }
        }

        public decimal AverageCost
        {
            get { return _AverageCost; }
            set { _AverageCost = value; }
        }

        public decimal TotalPurchased
        {
            get { return _TotalPurchased; }
            set { _TotalPurchased = value; }
        }

        public DateTime LastPurchased
        {
            get { return _LastPurchased; }
            set { _LastPurchased = value; }
        }

        public DateTime LastSold
        {
            get { return _LastSold; }
            set { _LastSold = value; }
        }

        public decimal TotalSold
        {
            get { return _TotalSold; }
            set { _TotalSold = value; }
        }

        public string Comments
        {
            get { return _Comments; }
            set { _Comments = value; }
        }

        /// <summary>
        /// Returns whatever Image reference was last assigned, or null if none was.
        /// </summary>
        public Image ProductImage
        {
            get { return _ProductImage; }
            set { _ProductImage = value; }
        }
        public int SellUnit
        {
            get { return _SellUnit; }
            set { _SellUnit = value; }
        }

        public int BuyUnit
        {
            get { return _BuyUnit; }
            set { _BuyUnit = value; }
        }

        /// <summary>
        /// SellBuyUnits is not recomputed when SellUnit or BuyUnit change: setting BuyUnit to 12
        /// leaves SellBuyUnits at 1.0M until it is set as well.
        /// </summary>
        public decimal SellBuyUnits
        {
            get { return _SellBuyUnits; }
            set { _SellBuyUnits = value; }
        }

        public int LocationRow
        {
            get { return _LocationRow; }
            set { _LocationRow = value; }
        }

        public int LocationBin
        {
            get { return _LocationBin; }
            set { _LocationBin = value; }
        }

        public string LocationBay
        {
            get { return _LocationBay; }
            set { _LocationBay = value; }
        }

        public bool AutoAdjustPrice
        {
            get { return _AutoAdjustPrice; }
            set { _AutoAdjustPrice = value; }
        }

        public decimal AdjustPercentage
        {
            get { return _AdjustPercentage; }
            set { _AdjustPercentage = value; }
        }

        public bool SoldByWeight
        {
            get { return _SoldByWeight; }
            set { _SoldByWeight = value; }
        }

        public string FullDesc
        {
            get { return _FullDesc; }
            set { _FullDesc = value; }
        }

        public bool CountDown
        {
            get { return _CountDown; }
            set { _CountDown = value; }
        }

        public int CountDownNum
        {
            get { return _CountDownNum; }
            set { _CountDownNum = value; }
        }

        public bool DisplayOnWeb
        {
            get { return _DisplayOnWeb; }
            set { _DisplayOnWeb = value; }
        }
        public int WebID
        {
            get { return _WebID; }
            set { _WebID = value; }
        }

        public bool UpdateToWeb
        {
            get { return _UpdateToWeb; }
            set { _UpdateToWeb = value; }
        }
        public int LinkedProductID
        {
            get { return _LinkedProductID; }
            set { _LinkedProductID = value; }
        }
        public decimal LinkQty
        {
            get { return _LinkQty; }
            set { _LinkQty = value; }
        }
        
        public decimal AdjustPrice
        {
            get { return _AdjustPrice; }
            set { _AdjustPrice = value; }
        }

        public String ItemType
        {
            get { return _ItemType; }
            set { _ItemType = value; }
        }

        public int AlternativeItem
        {
            get { return _AlternativeItem; }
            set { _AlternativeItem = value; }
        }

        public DateTime UseByDate
        {
            get { return _UseByDate; }
            set { _UseByDate = value; }
        }
    }
}

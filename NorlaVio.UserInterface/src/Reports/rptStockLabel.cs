using System.Collections.Generic;
using DevExpress.XtraReports.UI;
using PE = NorlaVio.Presentation.PE;
using PL = NorlaVio.Presentation.PL;

namespace NorlaVio.UserInterface
{
    /// <summary>
    /// Shelf labels, one per stock item: the stock code printed as text, the description, the bar
    /// code and the sell price.
    /// </summary>
    public class rptStockLabel : XtraReport
    {
        public rptStockLabel(int stockItemID) : this(new List<PE.StockProfile> { PL.StockProfile.FindByID(stockItemID) })
        {
        }

        public rptStockLabel(List<PE.StockProfile> stockProfiles)
        {
            DataSource = stockProfiles;
            Bands.Add(ReportLayout.Fields("Code|StockItem.StockCode", "Description|StockItem.Description", "Bar Code|StockItem.BarCode",
                "Price|StockItem.SellPrice|{0:c}"));
        }
    }
}

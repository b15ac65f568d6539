using DevExpress.XtraReports.UI;
using PL = NorlaVio.Presentation.PL;

namespace NorlaVio.UserInterface
{
    /// <summary>
    /// The price list: every stock item with its category and its prices.
    /// </summary>
    public class rptStockList : XtraReport
    {
        public rptStockList()
        {
            DataSource = PL.StockProfile.Find();
            Bands.Add(ReportLayout.Title("Price List"));
            Bands.Add(ReportLayout.ColumnHeads("Code", "Description", "Category", "RRP", "Sell Price"));
            Bands.Add(ReportLayout.Row("Code|StockItem.StockCode", "Description|StockItem.Description", "Category|Category.Name",
                "RRP|StockItem.RRPPrice|{0:c}", "Sell Price|StockItem.SellPrice|{0:c}"));
        }
    }
}

using DevExpress.XtraReports.UI;
using PL = NorlaVio.Presentation.PL;

namespace NorlaVio.UserInterface
{
    /// <summary>
    /// Stock holdings: every stock item with its quantities on hand, reserved and on order, and
    /// its re-order level.
    /// </summary>
    public class rptStockHolding : XtraReport
    {
        public rptStockHolding()
        {
            DataSource = PL.StockProfile.Find();
            Bands.Add(ReportLayout.Title("Stock Holdings"));
            Bands.Add(ReportLayout.ColumnHeads("Code", "Description", "On Hand", "Reserved", "On Order", "Re-order Level"));
            Bands.Add(ReportLayout.Row("Code|StockItem.StockCode", "Description|StockItem.Description", "On Hand|StockItem.OnHandQty",
                "Reserved|StockItem.ReservedQty", "On Order|StockItem.OnOrderQty", "Re-order Level|StockItem.ReOrderLevel"));
        }
    }
}

/*
 * Lists one supplier's stock items. The items found by SupplierID are each loaded again as a stock
 * profile and bound as rows, under a title that carries the supplier's name.
 */
using System.Linq;
using DevExpress.XtraReports.UI;
using NorlaVio.BusinessEntities;
using NorlaVio.BusinessLogicLayer;
using PL = NorlaVio.Presentation.PL;

namespace NorlaVio.UserInterface
{
    /// <summary>
    /// The products one supplier supplies, with the supplier's own code and the costs and prices.
    /// </summary>
    public class rptSupplierProducts : XtraReport
    {
        public rptSupplierProducts(int supplierID)
        {
            Supplier supplier = Suppliers.FindByID(supplierID);
            // Each row is a StockProfile found again by the item's ID, so the row paths use
            // StockItem.* as the other stock reports do.
            DataSource = StockItems.FindBy(NorlaVio.BusinessEntities.Constants.StockItemFields.SupplierID, supplierID)
                .Select(s => PL.StockProfile.FindByID(s.ID)).ToList();
            // An unknown supplier ID leaves the subtitle empty instead of failing on a null
            // supplier.
            Bands.Add(ReportLayout.Title("Products by Supplier", supplier == null ? string.Empty : supplier.SupplierName));
            Bands.Add(ReportLayout.ColumnHeads("Code", "Supplier Code", "Description", "Last Cost", "Sell Price"));
            Bands.Add(ReportLayout.Row("Code|StockItem.StockCode", "Supplier Code|StockItem.SupplierItemCode", "Description|StockItem.Description",
                "Last Cost|StockItem.LastCost|{0:c}", "Sell Price|StockItem.SellPrice|{0:c}"));
        }
    }
}

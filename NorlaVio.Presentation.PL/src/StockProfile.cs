/*
 * Builds a PE.StockProfile for one stock item, with its supplier, department, group, area,
 * category, type, serial numbers, transfers and alternative item. Each single-record lookup is
 * assigned only when it finds something, so a missing reference leaves that property at its
 * default. Find builds one profile per stock item by calling FindByID for each, and FindByID makes
 * ten business-layer calls per item.
 */
using System;
using System.Collections.Generic;

using NorlaVio.BusinessEntities;
using NorlaVio.BusinessLogicLayer;
using NorlaVio.Presentation.PE;
using StockSerialFields = NorlaVio.BusinessEntities.Constants.StockSerialFields;
using StockTransferFields = NorlaVio.BusinessEntities.Constants.StockTransferFields;

namespace NorlaVio.Presentation.PL
{
    public class StockProfile
    {
        /// <summary>
        /// Find by ID
        /// </summary>
        public static NorlaVio.Presentation.PE.StockProfile FindByID(int nID)
        {
            NorlaVio.Presentation.PE.StockProfile stockProfile = new NorlaVio.Presentation.PE.StockProfile();
            StockItem oStock = StockItems.FindByID(nID);
            // An unknown item ID returns an empty profile with no related data.
            if ( oStock != null)
            {
                stockProfile.StockItem = oStock;

                // Get supplier
                Supplier oSupplier = Suppliers.FindByID(oStock.SupplierID);
                if (oSupplier != null)
                {
                    stockProfile.Supplier = oSupplier;
                }

                Department oDepartment = Departments.FindByID(oStock.DeptID);
                if (oDepartment != null)
                {
                    stockProfile.Dept = oDepartment;
                }

                Group oGroup = Groups.FindByID(oStock.GroupID);
                if (oGroup != null)
                {
                    stockProfile.Group = oGroup;
                }

                Area oArea = Areas.FindByID(oStock.AreaID);
                if (oArea != null)
                {
                    stockProfile.Area = oArea;
                }

                ProductCategory oCategory = ProductCategorys.FindByID(oStock.CategoryID);
                if (oCategory != null)
                {
                    stockProfile.Category = oCategory;
                }

                StockItemType oType = StockItemTypes.FindByID(oStock.TypeID);
                if (oType != null)
                {
                    stockProfile.Type = oType;
                }

                // Serial and transfer lists are assigned as returned, without a null check.
                List<StockSerial> oSerials = StockSerials.FindBy(StockSerialFields.StockItemID, oStock.ID);
                stockProfile.Serials = oSerials;

                List<StockTransfer> oTransfers = StockTransfers.FindBy(StockTransferFields.StockItemID, oStock.ID);
                stockProfile.Transfers = oTransfers;

                // AlternativeItem is used as another stock item's ID. When no item matches,
                // AlternativeItem is left unset.
                StockItem oAlterItem = StockItems.FindByID(oStock.AlternativeItem);
                if (oAlterItem != null)
                {
                    stockProfile.AlternativeItem = oAlterItem;
                }

            }
            return stockProfile;
        }

        /// <summary>
        /// Each profile costs a full FindByID. For example, 50 items take 1 + 50 × 10 = 501
        /// business-layer calls.
        /// </summary>
        public static List<NorlaVio.Presentation.PE.StockProfile> Find()
        {
            List<NorlaVio.Presentation.PE.StockProfile> stockProfiles = new List<NorlaVio.Presentation.PE.StockProfile>();
            List<StockItem> oStocks = StockItems.Find();
            foreach (StockItem oStock in oStocks)
            {
               // The item is re-read by its ID inside FindByID, although it was already loaded by
               // StockItems.Find.
               NorlaVio.Presentation.PE.StockProfile oStockProfile = StockProfile.FindByID(oStock.ID);
                stockProfiles.Add(oStockProfile);
            }

            return stockProfiles;
        }

    }
}

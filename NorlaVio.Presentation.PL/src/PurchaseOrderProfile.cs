/*
 * Assembles a PE.PurchaseOrderProfile for one purchase order. It holds the order, profiles of its
 * items, the stock control preferences, the customer, supplier, courier and equipment it
 * references, and the supplier invoices raised against it. If the order is not found, an empty
 * profile is returned with every property left at its default.
 */
using System.Collections.Generic;

using NorlaVio.BusinessEntities;
using NorlaVio.BusinessLogicLayer;
using NorlaVio.Presentation.PE;
using PurchaseOrderItemFields = NorlaVio.BusinessEntities.Constants.PurchaseOrderItemFields;
using SupplierInvoiceFields = NorlaVio.BusinessEntities.Constants.SupplierInvoiceFields;

namespace NorlaVio.Presentation.PL
{
    public class PurchaseOrderProfile
    {
        public static NorlaVio.Presentation.PE.PurchaseOrderProfile FindByID(int nID)
        {
            NorlaVio.Presentation.PE.PurchaseOrderProfile PurchaseOrderProfile = new NorlaVio.Presentation.PE.PurchaseOrderProfile();
            PurchaseOrder oPurchaseOrder = PurchaseOrders.FindByID(nID);
            if (oPurchaseOrder != null)
            {
                PurchaseOrderProfile.PurchaseOrder = oPurchaseOrder;
                List<NorlaVio.Presentation.PE.POItemProfile> POItemProfiles = new List<NorlaVio.Presentation.PE.POItemProfile>();
                List<PurchaseOrderItem> oOrderItems = PurchaseOrderItems.FindBy(PurchaseOrderItemFields.PurchaseOrderID, oPurchaseOrder.ID);
                foreach (PurchaseOrderItem oOrderItem in oOrderItems)
                {
                    // Each order item is re-read by its ID as a POItemProfile, and the result is
                    // added as returned, including null.
                    NorlaVio.Presentation.PE.POItemProfile oItemProfile = POItemProfile.FindByID(oOrderItem.ID);
                    POItemProfiles.Add(oItemProfile);
                }
                PurchaseOrderProfile.orderItems = POItemProfiles;

                // Get the preferences
                StockControl_Pref oPrefs = StockControl_Prefs.FindByID(1);
                // The preferences come from the fixed record ID 1, not from anything on the order,
                // so every profile gets the same preferences.
                PurchaseOrderProfile.Prefs = oPrefs;

                Customer oCustomer = Customers.FindByID(oPurchaseOrder.CustomerID);
                PurchaseOrderProfile.Customer = oCustomer;

                Supplier oSupplier = Suppliers.FindByID(oPurchaseOrder.SupplierID);
                PurchaseOrderProfile.Supplier = oSupplier;

                // FreightBy is used as the courier's ID.
                Courier oCourier = Couriers.FindByID(oPurchaseOrder.FreightBy);
                PurchaseOrderProfile.Courier = oCourier;

                Equipment oEquipment = Equipments.FindByID(oPurchaseOrder.EquipmentID);
                PurchaseOrderProfile.Equipment = oEquipment;

                // The invoices list is assigned as returned and may be empty when nothing has been
                // invoiced against this order.
                List<NorlaVio.BusinessEntities.SupplierInvoice> si = SupplierInvoices.FindBy(SupplierInvoiceFields.PurchaseOrderID, oPurchaseOrder.ID);
                PurchaseOrderProfile.supInvoices = si;
            }
            return PurchaseOrderProfile;
        }
    }
}

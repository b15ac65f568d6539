/*
 * Menu, toolbar and navigation-bar handlers on the main MDI form that open the screens for
 * documents, pre-starts, timesheets, fuel transactions, purchase orders, stock, suppliers,
 * employees, training and the lookup tables behind customers, documents, equipment and jobs. Most
 * handlers share one gate: open the screen when Employees.Authorise accepts the current user's
 * effective permissions for one named permission, or when the global security level is above
 * StandardUser; otherwise show a refusal box and open nothing. Where a menu item and a nav-bar
 * link lead to the same place, both call one private helper so the gate is written once. Screens
 * open in three ways: as MDI children of this form, as separate top-level windows, or as modal
 * dialogs that are disposed on close.
 */
#region section Using

using System;
using System.Windows.Forms;
using NorlaVio.BusinessLogicLayer;
using NorlaVio.BusinessEntities;
using NorlaVio.UserInterface;
using BrideRa.PresentationLayer.UserInterface;
using DevExpress.XtraReports.UI;
using System.Data.SqlClient;
using Permissions = NorlaVio.BusinessEntities.Constants.Permissions;
using Operations_PrefsFields = NorlaVio.BusinessEntities.Constants.Operations_PrefsFields;

#endregion

#region section Namespace
namespace NorlaVio
{
// ReSharper disable once CheckNamespace
    public partial class NorlaVioMain : DevExpress.XtraEditors.XtraForm
    {

        /// <summary>
        /// Shared by the documents toolbar button. Document browsing is gated on EQUIPMENT_ENQUIRY,
        /// not on a document-specific permission, so changing who may see documents means changing
        /// this constant.
        /// </summary>
        private void BrowseDocs()
        {
            // The condition short-circuits: when Authorise returns true the security level is
            // never read. A user whose level is above StandardUser passes even with no matching
            // permission, so both values must be set before any handler in this form runs.
            if (Employees.Authorise(GlobalVars.gcEffectivePermissions, Permissions.EQUIPMENT_ENQUIRY) ||
                GlobalVars.gintSecurityLevel > (byte)Constants.SecurityLevels.StandardUser)
            {
                BrowseDocManagements oFrm = new BrowseDocManagements();
                // Setting MdiParent before Show makes the browser a child window inside this
                // form's client area rather than a free-floating window; closing this form also
                // closes it.
                oFrm.MdiParent = this;
                oFrm.Show();
            }
            else
            {
                // The refusal text and caption are repeated word for word in every gated handler,
                // so a wording change has to be made in each one.
                MessageBox.Show("You do not have authority to access this information", "Small Problem");
            }
        }

        private void btnDocs_ItemClick(object sender, DevExpress.XtraBars.ItemClickEventArgs e)
        {
            BrowseDocs();
        }

        /// <summary>
        /// Browsing pre-starts is gated on TIMESHEET_RECONCILIATION, the same permission that gates
        /// browsing timesheets and timesheet activities.
        /// </summary>
        private void mnuBrowsePreStarts_ItemClick(object sender, DevExpress.XtraBars.ItemClickEventArgs e)
        {
            if (Employees.Authorise(GlobalVars.gcEffectivePermissions, Permissions.TIMESHEET_RECONCILIATION) ||
                GlobalVars.gintSecurityLevel > (byte)Constants.SecurityLevels.StandardUser)
            {
                BrowsePreStarts oFrm = new BrowsePreStarts();
                oFrm.MdiParent = this;
                oFrm.Show();
            }
            else
            {
                MessageBox.Show("You do not have authority to access this information", "Small Problem");
            }
        }

        /// <summary>
        /// Adding a pre-start needs TIMESHEET_CREATION, the permission that also gates adding a
        /// timesheet.
        /// </summary>
        private void mnuAddPreStart_ItemClick(object sender, DevExpress.XtraBars.ItemClickEventArgs e)
        {
            if (Employees.Authorise(GlobalVars.gcEffectivePermissions, Permissions.TIMESHEET_CREATION) ||
                GlobalVars.gintSecurityLevel > (byte)Constants.SecurityLevels.StandardUser)
            {
                // Every add or new handler here passes 0 to its CRUD form's constructor; keep that
                // value when adding another entry point for the same form.
                CRUDPreStart oFrm = new CRUDPreStart(0);
                oFrm.MdiParent = this;
                oFrm.Show();
            }
            else
            {
                MessageBox.Show("You do not have authority to access this information", "Small Problem");
            }
        }

        /// <summary>
        /// Opens the same pre-start browser as mnuBrowsePreStarts_ItemClick but with no permission
        /// check, so a user turned away from the menu item can still reach it through this button.
        /// </summary>
        private void btnPrestarts_ItemClick(object sender, DevExpress.XtraBars.ItemClickEventArgs e)
        {
            BrowsePreStarts oFrm = new BrowsePreStarts();
            oFrm.MdiParent = this;
            oFrm.Show();
        }

        /// <summary>
        /// Shown modally: ShowDialog blocks this form until the summary closes, and the using block
        /// disposes the dialog as soon as it returns.
        /// </summary>
        private void btnPreStartEquipSummary_ItemClick(object sender, DevExpress.XtraBars.ItemClickEventArgs e)
        {
            using (PreStartSummary oFrm = new PreStartSummary())
            {
                oFrm.ShowDialog();
            }
        }

        /// <summary>
        /// Gated on TIMESHEET_RECONCILIATION, so the same users who may reconcile pre-starts may
        /// browse timesheets.
        /// </summary>
        private void mnuBrowseTimesheets_ItemClick(object sender, DevExpress.XtraBars.ItemClickEventArgs e)
        {
            if (Employees.Authorise(GlobalVars.gcEffectivePermissions, Permissions.TIMESHEET_RECONCILIATION) ||
                GlobalVars.gintSecurityLevel > (byte)Constants.SecurityLevels.StandardUser)
            {
                BrowseTimesheets oFrm = new BrowseTimesheets();
                oFrm.MdiParent = this;
                oFrm.Show();
            }
            else
            {
                MessageBox.Show("You do not have authority to access this information", "Small Problem");
            }
        }

        /// <summary>
        /// Same gate as the timesheet browser; the activity list opens as a separate MDI child.
        /// </summary>
        private void mnuBrowseTimesheetActivities_ItemClick(object sender, DevExpress.XtraBars.ItemClickEventArgs e)
        {
            if (Employees.Authorise(GlobalVars.gcEffectivePermissions, Permissions.TIMESHEET_RECONCILIATION) ||
                GlobalVars.gintSecurityLevel > (byte)Constants.SecurityLevels.StandardUser)
            {
                BrowseTimeSheetActivitys oFrm = new BrowseTimeSheetActivitys();
                oFrm.MdiParent = this;
                oFrm.Show();
            }
            else
            {
                MessageBox.Show("You do not have authority to access this information", "Small Problem");
            }
        }

        /// <summary>
        /// Picks which of three timesheet entry forms to open from an operations preference, so the
        /// layout can change without code changes.
        /// </summary>
        private void mnuAddTimesheet_ItemClick(object sender, DevExpress.XtraBars.ItemClickEventArgs e)
        {
            if (Employees.Authorise(GlobalVars.gcEffectivePermissions, Permissions.TIMESHEET_CREATION) ||
                GlobalVars.gintSecurityLevel > (byte)Constants.SecurityLevels.StandardUser)
            {
                // The preference is read on every click, so changing it takes effect on the next
                // add without a restart. If the stored value cannot be turned into an integer,
                // Convert.ToInt32 throws before any form opens.
                int intTimesheetVersion = Convert.ToInt32(Operations_Prefs.GetField(Operations_PrefsFields.TimesheetForm));
                // Example: a stored value of 2 opens CRUD2Timesheet; 3 opens CRUD3Timesheet.
                switch (intTimesheetVersion)
                {
                    case 1:
                        CRUD1Timesheet oFrm1 = new CRUD1Timesheet(0);
                        oFrm1.MdiParent = this;
                        oFrm1.Show();
                        break;
                    case 2:
                        CRUD2Timesheet oFrm2 = new CRUD2Timesheet(0);
                        oFrm2.MdiParent = this;
                        oFrm2.Show();
                        break;
                    case 3:
                        CRUD3Timesheet oFrm3 = new CRUD3Timesheet(0);
                        oFrm3.MdiParent = this;
                        oFrm3.Show();
                        break;
                    // Any value other than 1, 2 or 3, such as 0 or 7, falls back to the first
                    // form, so an unset or out-of-range preference still gives the user a working
                    // timesheet screen.
                    default:
                        CRUD1Timesheet oFrmDefault = new CRUD1Timesheet(0);
                        oFrmDefault.MdiParent = this;
                        oFrmDefault.Show();
                        break;
                }
            }
            else
            {
                MessageBox.Show("You do not have authority to access this information", "Small Problem");
            }
        }

        /// <summary>
        /// No gate and no MdiParent: the fuel transaction browser opens as its own top-level window
        /// for any user.
        /// </summary>
        private void mnuBrowseFuelTrans_ItemClick(object sender, DevExpress.XtraBars.ItemClickEventArgs e)
        {
            BrowseVehicleTransactions oFrm = new BrowseVehicleTransactions();
            oFrm.Show();
        }

        /// <summary>
        /// Modal and disposed after closing, like the pre-start summary; the 0 argument matches the
        /// other add handlers.
        /// </summary>
        private void mnuAddFuelTrans_ItemClick(object sender, DevExpress.XtraBars.ItemClickEventArgs e)
        {
            using (CRUDVehicleTransaction oFrm = new CRUDVehicleTransaction(0))
            {
                oFrm.ShowDialog();
            }
        }

        /// <summary>
        /// The toolbar button and the nav-bar link below both go through BrowsePO, so their
        /// permission rule cannot drift apart.
        /// </summary>
        private void btnBrowsePO_ItemClick(object sender, DevExpress.XtraBars.ItemClickEventArgs e)
        {
            BrowsePO();
        }

        private void navItemBrowsePOs_LinkClicked(object sender, DevExpress.XtraNavBar.NavBarLinkEventArgs e)
        {
            BrowsePO();
        }

        /// <summary>
        /// New purchase orders are reached from both the nav bar and the toolbar through NewPO.
        /// </summary>
        private void navItemNewPO_LinkClicked(object sender, DevExpress.XtraNavBar.NavBarLinkEventArgs e)
        {
            NewPO();
        }

        private void btnNewPO_ItemClick(object sender, DevExpress.XtraBars.ItemClickEventArgs e)
        {
            NewPO();
        }

        /// <summary>
        /// The item-level purchase order browser has no gate and no MdiParent, unlike BrowsePO,
        /// which needs PURCHASE_ORDER_REVIEW.
        /// </summary>
        private void btnBrowsePOItems_ItemClick(object sender, DevExpress.XtraBars.ItemClickEventArgs e)
        {
            BrowsePurchaseOrderItems oFrm = new BrowsePurchaseOrderItems();
            oFrm.Show();
        }

        /// <summary>
        /// PURCHASE_ORDER_REVIEW also gates suppliers, supplier invoices and stock browsing below,
        /// so revoking it removes all of those screens together.
        /// </summary>
        private void BrowsePO()
        {
            if (Employees.Authorise(GlobalVars.gcEffectivePermissions, Permissions.PURCHASE_ORDER_REVIEW) ||
                GlobalVars.gintSecurityLevel > (byte)Constants.SecurityLevels.StandardUser)
            {
                BrowsePurchaseOrders oFrm = new BrowsePurchaseOrders();
                oFrm.MdiParent = this;
                oFrm.Show();
            }
            else
            {
                MessageBox.Show("You do not have authority to access this information", "Small Problem");
            }
        }

        /// <summary>
        /// Creating a purchase order needs PURCHASE_ORDER_ENTRY, the same permission NewStock
        /// checks for new stock items.
        /// </summary>
        private void NewPO()
        {
            if (Employees.Authorise(GlobalVars.gcEffectivePermissions, Permissions.PURCHASE_ORDER_ENTRY)
                || GlobalVars.gintSecurityLevel > (byte)Constants.SecurityLevels.StandardUser)
            {
                CRUDPurchaseOrder oFrm = new CRUDPurchaseOrder(0);
                oFrm.MdiParent = this;
                oFrm.Show();
            }
            else
            {
                MessageBox.Show("You do not have authority to access this information", "Small Problem");
            }
        }

        /// <summary>
        /// Toolbar and nav-bar entries for stock both route through BrowseStock and NewStock.
        /// </summary>
        private void btnStockControl_ItemClick(object sender, DevExpress.XtraBars.ItemClickEventArgs e)
        {
            BrowseStock();
        }

        private void navItemBrowseStock_LinkClicked(object sender, DevExpress.XtraNavBar.NavBarLinkEventArgs e)
        {
            BrowseStock();
        }

        private void navItemNewStock_LinkClicked(object sender, DevExpress.XtraNavBar.NavBarLinkEventArgs e)
        {
            NewStock();
        }

        /// <summary>
        /// Menu and nav-bar supplier entries share ViewSuppliers.
        /// </summary>
        private void mnuSuppliers_ItemClick(object sender, DevExpress.XtraBars.ItemClickEventArgs e)
        {
            ViewSuppliers();
        }

        private void navBarSuppliers_LinkClicked(object sender, DevExpress.XtraNavBar.NavBarLinkEventArgs e)
        {
            ViewSuppliers();
        }

        /// <summary>
        /// Supplier invoices reuse PURCHASE_ORDER_REVIEW rather than a permission of their own.
        /// </summary>
        private void mnuSupplierInvoices_ItemClick(object sender, DevExpress.XtraBars.ItemClickEventArgs e)
        {
            if (Employees.Authorise(GlobalVars.gcEffectivePermissions, Permissions.PURCHASE_ORDER_REVIEW) ||
                GlobalVars.gintSecurityLevel > (byte)Constants.SecurityLevels.StandardUser)
            {
                BrowseSupplierInvoices oFrm = new BrowseSupplierInvoices();
                oFrm.MdiParent = this;
                oFrm.Show();
            }
            else
            {
                MessageBox.Show("You do not have authority to access this information", "Small Problem");
            }
        }

        /// <summary>
        /// Opens the supplier browser as an MDI child under the purchase order review gate.
        /// </summary>
        private void ViewSuppliers()
        {
            if (Employees.Authorise(GlobalVars.gcEffectivePermissions, Permissions.PURCHASE_ORDER_REVIEW) ||
                GlobalVars.gintSecurityLevel > (byte)Constants.SecurityLevels.StandardUser)
            {
                BrowseSuppliers oFrm = new BrowseSuppliers();
                oFrm.MdiParent = this;
                oFrm.Show();
            }
            else
            {
                MessageBox.Show("You do not have authority to access this information", "Small Problem");
            }
        }

        /// <summary>
        /// Lookup-table screens such as stock types, supplier types, roles, charge rates and
        /// document, customer, equipment and job categories are all gated on DATABASE_MAINTENANCE.
        /// </summary>
        private void mnuStockTypes_ItemClick(object sender, DevExpress.XtraBars.ItemClickEventArgs e)
        {
            if (Employees.Authorise(GlobalVars.gcEffectivePermissions, Permissions.DATABASE_MAINTENANCE) ||
                GlobalVars.gintSecurityLevel > (byte)Constants.SecurityLevels.StandardUser)
            {
                // No MdiParent here, so the stock type browser opens as a separate window even
                // though supplier types, opened the same way through the same gate, sits inside
                // this form.
                BrowseStockItemTypes oFrm = new BrowseStockItemTypes();
                oFrm.Show();
            }
            else
            {
                MessageBox.Show("You do not have authority to access this information", "Small Problem");
            }
        }

        /// <summary>
        /// Viewing stock uses the purchase order review permission, not a stock-specific one.
        /// </summary>
        private void BrowseStock()
        {
            if (Employees.Authorise(GlobalVars.gcEffectivePermissions, Permissions.PURCHASE_ORDER_REVIEW) ||
                GlobalVars.gintSecurityLevel > (byte)Constants.SecurityLevels.StandardUser)
            {
                BrowseStockItems oFrm = new BrowseStockItems();
                oFrm.MdiParent = this;
                oFrm.Show();
            }
            else
            {
                MessageBox.Show("You do not have authority to access this information", "Small Problem");
            }
        }

        /// <summary>
        /// Mirrors NewPO: PURCHASE_ORDER_ENTRY or a level above StandardUser, then an MDI child
        /// CRUD form given 0.
        /// </summary>
        private void NewStock()
        {
            if (Employees.Authorise(GlobalVars.gcEffectivePermissions, Permissions.PURCHASE_ORDER_ENTRY)
                || GlobalVars.gintSecurityLevel > (byte)Constants.SecurityLevels.StandardUser)
            {
                CRUDStockItem oFrm = new CRUDStockItem(0);
                oFrm.MdiParent = this;
                oFrm.Show();
            }
            else
            {
                MessageBox.Show("You do not have authority to access this information", "Small Problem");
            }
        }

        /// <summary>
        /// Same DATABASE_MAINTENANCE gate as the other lookup tables; opens inside this form.
        /// </summary>
        private void mnuSupplierTypes_ItemClick(object sender, DevExpress.XtraBars.ItemClickEventArgs e)
        {
            if (Employees.Authorise(GlobalVars.gcEffectivePermissions, Permissions.DATABASE_MAINTENANCE) ||
                GlobalVars.gintSecurityLevel > (byte)Constants.SecurityLevels.StandardUser)
            {
                BrowseSupplierTypes oFrm = new BrowseSupplierTypes();
                oFrm.MdiParent = this;
                oFrm.Show();
            }
            else
            {
                MessageBox.Show("You do not have authority to access this information", "Small Problem");
            }
        }

        /// <summary>
        /// Approved parts open with no permission check as a top-level window.
        /// </summary>
        private void mnuApprovedParts_ItemClick(object sender, DevExpress.XtraBars.ItemClickEventArgs e)
        {
            BrowseApprovedParts oFrm = new BrowseApprovedParts();
            oFrm.Show();
        }

        /// <summary>
        /// Builds the stock holding report and shows it in a modal print preview. The report object
        /// is created on every click and not kept by this form.
        /// </summary>
        private void mnuStockAvailability_ItemClick(object sender, DevExpress.XtraBars.ItemClickEventArgs e)
        {
            rptStockHolding oRpt = new rptStockHolding();
            oRpt.ShowPreviewDialog();
        }

        /// <summary>
        /// Stock transfers open with no gate and no MdiParent.
        /// </summary>
        private void mnuBrowseStockTransfers_ItemClick(object sender, DevExpress.XtraBars.ItemClickEventArgs e)
        {
            BrowseStockTransfers oFrm = new BrowseStockTransfers();
            oFrm.Show();
        }

        /// <summary>
        /// Return approvals, both the new-record form and the browser, open as MDI children with no
        /// permission check.
        /// </summary>
        private void mnuReturnApproval_ItemClick(object sender, DevExpress.XtraBars.ItemClickEventArgs e)
        {
            CRUDReturnApproval oFrm = new CRUDReturnApproval(0);
            oFrm.MdiParent = this;
            oFrm.Show();
        }

        private void mnuReturnApprovals_ItemClick(object sender, DevExpress.XtraBars.ItemClickEventArgs e)
        {
            BrowseReturnApprovals oFrm = new BrowseReturnApprovals();
            oFrm.MdiParent = this;
            oFrm.Show();
        }

        /// <summary>
        /// Nav-bar and menu employee entries both call the BrowseEmployees and CRUDEmployees
        /// helpers.
        /// </summary>
        private void navBrowseEmployees_LinkClicked(object sender, DevExpress.XtraNavBar.NavBarLinkEventArgs e)
        {
            BrowseEmployees();
        }

        private void navNewEmployee_LinkClicked(object sender, DevExpress.XtraNavBar.NavBarLinkEventArgs e)
        {
            CRUDEmployees();
        }

        private void mnuBrowseEmployees_ItemClick(object sender, DevExpress.XtraBars.ItemClickEventArgs e)
        {
            BrowseEmployees();
        }

        private void mnuAddEmployee_ItemClick(object sender, DevExpress.XtraBars.ItemClickEventArgs e)
        {
            CRUDEmployees();
        }

        /// <summary>
        /// The helper shares its name with the form class it opens; inside it, new
        /// BrowseEmployees() names the type, because new can only be followed by a type, so it
        /// builds the form rather than calling itself.
        /// </summary>
        private void BrowseEmployees()
        {
            // Viewing employees needs EMPLOYEE_REVIEW or a level above StandardUser.
            if (Employees.Authorise(GlobalVars.gcEffectivePermissions, Permissions.EMPLOYEE_REVIEW) ||
                GlobalVars.gintSecurityLevel > (byte)Constants.SecurityLevels.StandardUser)
            {
                BrowseEmployees oFrm = new BrowseEmployees();
                oFrm.MdiParent = this;
                oFrm.Show();
            }
            else
            {
                MessageBox.Show("You do not have authority to access this information", "Small Problem");
            }
        }

        /// <summary>
        /// Needs EMPLOYEE_ENTRY, and the employee form opens as a top-level window rather than an
        /// MDI child.
        /// </summary>
        private void CRUDEmployees()
        {
            // The level test compares against the literal 4, not the StandardUser enum cast used
            // everywhere else, so a change to the enum's numbering would not move this threshold.
            if (Employees.Authorise(GlobalVars.gcEffectivePermissions, Permissions.EMPLOYEE_ENTRY) ||
                GlobalVars.gintSecurityLevel > 4)
            {
                CRUDEmployee oFrm = new CRUDEmployee(0);
                oFrm.Show();
            }
            else
            {
                MessageBox.Show("You do not have authority to access this information", "Small Problem");
            }
        }

        /// <summary>
        /// Roles are treated as a lookup table and need DATABASE_MAINTENANCE.
        /// </summary>
        private void btnRoles_ItemClick(object sender, DevExpress.XtraBars.ItemClickEventArgs e)
        {
            if (Employees.Authorise(GlobalVars.gcEffectivePermissions, Permissions.DATABASE_MAINTENANCE) ||
                GlobalVars.gintSecurityLevel > (byte)Constants.SecurityLevels.StandardUser)
            {
                BrowseRole oFrm = new BrowseRole();
                oFrm.MdiParent = this;
                oFrm.Show();
            }
            else
            {
                MessageBox.Show("You do not have authority to access this information", "Small Problem");
            }
        }

        /// <summary>
        /// Licences and training both use EMPLOYEE_TRAINING, so one permission gives access to both
        /// screens.
        /// </summary>
        private void mnuLicenses_ItemClick(object sender, DevExpress.XtraBars.ItemClickEventArgs e)
        {
            if (Employees.Authorise(GlobalVars.gcEffectivePermissions, Permissions.EMPLOYEE_TRAINING) ||
                GlobalVars.gintSecurityLevel > (byte)Constants.SecurityLevels.StandardUser)
            {
                BrowseCertifications oFrm = new BrowseCertifications("E");  //E for Employee licence // V for Vehicle licence
                oFrm.MdiParent = this;
                oFrm.Show();
            }
            else
            {
                MessageBox.Show("You do not have authority to access this information", "Small Problem");
            }
        }

        private void mnuBrowseTraining_ItemClick(object sender, DevExpress.XtraBars.ItemClickEventArgs e)
        {
            if (Employees.Authorise(GlobalVars.gcEffectivePermissions, Permissions.EMPLOYEE_TRAINING) ||
                GlobalVars.gintSecurityLevel > (byte)Constants.SecurityLevels.StandardUser)
            {
                BrowseTrainings oFrm = new BrowseTrainings();
                oFrm.MdiParent = this;
                oFrm.Show();
            }
            else
            {
                MessageBox.Show("You do not have authority to access this information", "Small Problem");
            }
        }

        /// <summary>
        /// Charge rates need DATABASE_MAINTENANCE and open outside this form.
        /// </summary>
        private void mnuEmployeeChargeRates_ItemClick(object sender, DevExpress.XtraBars.ItemClickEventArgs e)
        {
            if (Employees.Authorise(GlobalVars.gcEffectivePermissions, Permissions.DATABASE_MAINTENANCE) ||
                GlobalVars.gintSecurityLevel > (byte)Constants.SecurityLevels.StandardUser)
            {
                BrowseEmployeeChargeRates oFrm = new BrowseEmployeeChargeRates();
                oFrm.Show();
            }
            else
            {
                MessageBox.Show("You do not have authority to access this information", "Small Problem");
            }
        }

        /// <summary>
        /// A third route to the employee browser, going through the same gated helper.
        /// </summary>
        private void btnEmployees_ItemClick(object sender, DevExpress.XtraBars.ItemClickEventArgs e)
        {
            BrowseEmployees();
        }

        /// <summary>
        /// Builds the annual leave report and previews it modally with no permission check.
        /// </summary>
        private void mnuAnnualLeave_ItemClick(object sender, DevExpress.XtraBars.ItemClickEventArgs e)
        {
            rptAnnualLeave oRpt = new rptAnnualLeave();
            oRpt.ShowPreviewDialog();
        }

        /// <summary>
        /// Customer types, market types and satisfactions share the DATABASE_MAINTENANCE gate and
        /// open as MDI children.
        /// </summary>
        private void mnuCustomerTypes_ItemClick(object sender, DevExpress.XtraBars.ItemClickEventArgs e)
        {
            if (Employees.Authorise(GlobalVars.gcEffectivePermissions, Permissions.DATABASE_MAINTENANCE) ||
                GlobalVars.gintSecurityLevel > (byte)Constants.SecurityLevels.StandardUser)
            {
                BrowseCustomerTypes oFrm = new BrowseCustomerTypes();
                oFrm.MdiParent = this;
                oFrm.Show();
            }
            else
            {
                MessageBox.Show("You do not have authority to access this information", "Small Problem");
            }
        }

        private void mnuMarketTypes_ItemClick(object sender, DevExpress.XtraBars.ItemClickEventArgs e)
        {
            if (Employees.Authorise(GlobalVars.gcEffectivePermissions, Permissions.DATABASE_MAINTENANCE) ||
                GlobalVars.gintSecurityLevel > (byte)Constants.SecurityLevels.StandardUser)
            {
                BrowseMarketTypes oFrm = new BrowseMarketTypes();
                oFrm.MdiParent = this;
                oFrm.Show();
            }
            else
            {
                MessageBox.Show("You do not have authority to access this information", "Small Problem");
            }
        }

        private void mnuSatisfactions_ItemClick(object sender, DevExpress.XtraBars.ItemClickEventArgs e)
        {
            if (Employees.Authorise(GlobalVars.gcEffectivePermissions, Permissions.DATABASE_MAINTENANCE) ||
                GlobalVars.gintSecurityLevel > (byte)Constants.SecurityLevels.StandardUser)
            {
                BrowseSatisfactions oFrm = new BrowseSatisfactions();
                oFrm.MdiParent = this;
                oFrm.Show();
            }
            else
            {
                MessageBox.Show("You do not have authority to access this information", "Small Problem");
            }
        }

        /// <summary>
        /// Customer site conditions open with no gate as a top-level window.
        /// </summary>
        private void btnCustomerSiteConditions_ItemClick(object sender, DevExpress.XtraBars.ItemClickEventArgs e)
        {
            BrowseCustomerSiteConditions oFrm = new BrowseCustomerSiteConditions();
            oFrm.Show();
        }

        /// <summary>
        /// Document categories, types and groups need DATABASE_MAINTENANCE and each opens as a
        /// separate window, not inside this form.
        /// </summary>
        private void mnuDocCategories_ItemClick(object sender, DevExpress.XtraBars.ItemClickEventArgs e)
        {
            if (Employees.Authorise(GlobalVars.gcEffectivePermissions, Permissions.DATABASE_MAINTENANCE) ||
                GlobalVars.gintSecurityLevel > (byte)Constants.SecurityLevels.StandardUser)
            {
                BrowseDocCategorys oFrm = new BrowseDocCategorys();
                oFrm.Show();
            }
            else
            {
                MessageBox.Show("You do not have authority to access this information", "Small Problem");
            }
        }

        private void mnuDocTypes_ItemClick(object sender, DevExpress.XtraBars.ItemClickEventArgs e)
        {
            if (Employees.Authorise(GlobalVars.gcEffectivePermissions, Permissions.DATABASE_MAINTENANCE) ||
                GlobalVars.gintSecurityLevel > (byte)Constants.SecurityLevels.StandardUser)
            {
                BrowseDocTypes oFrm = new BrowseDocTypes();
                oFrm.Show();
            }
            else
            {
                MessageBox.Show("You do not have authority to access this information", "Small Problem");
            }
        }

        private void mnuDocGroups_ItemClick(object sender, DevExpress.XtraBars.ItemClickEventArgs e)
        {
            if (Employees.Authorise(GlobalVars.gcEffectivePermissions, Permissions.DATABASE_MAINTENANCE) ||
                GlobalVars.gintSecurityLevel > (byte)Constants.SecurityLevels.StandardUser)
            {
                BrowseDocGroups oFrm = new BrowseDocGroups();
                oFrm.Show();
            }
            else
            {
                MessageBox.Show("You do not have authority to access this information", "Small Problem");
            }
        }

        /// <summary>
        /// Equipment categories and types are gated lookup tables opened inside this form.
        /// </summary>
        private void mnuEquipCategories_ItemClick(object sender, DevExpress.XtraBars.ItemClickEventArgs e)
        {
            if (Employees.Authorise(GlobalVars.gcEffectivePermissions, Permissions.DATABASE_MAINTENANCE) ||
                GlobalVars.gintSecurityLevel > (byte)Constants.SecurityLevels.StandardUser)
            {
                BrowseEquipmentCategorys oFrm = new BrowseEquipmentCategorys();
                oFrm.MdiParent = this;
                oFrm.Show();
            }
            else
            {
                MessageBox.Show("You do not have authority to access this information", "Small Problem");
            }
        }

        private void mnuEquipTypes_ItemClick(object sender, DevExpress.XtraBars.ItemClickEventArgs e)
        {
            if (Employees.Authorise(GlobalVars.gcEffectivePermissions, Permissions.DATABASE_MAINTENANCE) ||
                GlobalVars.gintSecurityLevel > (byte)Constants.SecurityLevels.StandardUser)
            {
                BrowseEquipmentTypes oFrm = new BrowseEquipmentTypes();
                oFrm.MdiParent = this;
                oFrm.Show();
            }
            else
            {
                MessageBox.Show("You do not have authority to access this information", "Small Problem");
            }
        }

        /// <summary>
        /// Service templates share the maintenance gate but open as a separate window.
        /// </summary>
        private void mnuTemplates_ItemClick(object sender, DevExpress.XtraBars.ItemClickEventArgs e)
        {
            if (Employees.Authorise(GlobalVars.gcEffectivePermissions, Permissions.DATABASE_MAINTENANCE) ||
                GlobalVars.gintSecurityLevel > (byte)Constants.SecurityLevels.StandardUser)
            {
                BrowseEquipmentServiceTemplates oFrm = new BrowseEquipmentServiceTemplates();
                oFrm.Show();
            }
            else
            {
                MessageBox.Show("You do not have authority to access this information", "Small Problem");
            }
        }

        /// <summary>
        /// Equipment statuses open as an MDI child with no permission check, unlike the other
        /// equipment lookup tables.
        /// </summary>
        private void mnuEquipStatus_ItemClick(object sender, DevExpress.XtraBars.ItemClickEventArgs e)
        {
            // ReSharper disable once UseObjectOrCollectionInitializer
            BrowseEquipStatus oFrm = new BrowseEquipStatus();
            oFrm.MdiParent = this;
            oFrm.Show();
        }

        /// <summary>
        /// Job types and job categories complete the DATABASE_MAINTENANCE lookup set, both shown as
        /// MDI children.
        /// </summary>
        private void mnuJobTypes_ItemClick(object sender, DevExpress.XtraBars.ItemClickEventArgs e)
        {
            if (Employees.Authorise(GlobalVars.gcEffectivePermissions, Permissions.DATABASE_MAINTENANCE) ||
                GlobalVars.gintSecurityLevel > (byte)Constants.SecurityLevels.StandardUser)
            {
                BrowseJobTypes oFrm = new BrowseJobTypes();
                oFrm.MdiParent = this;
                oFrm.Show();
            }
            else
            {
                MessageBox.Show("You do not have authority to access this information", "Small Problem");
            }
        }

        private void mnuJobCategories_ItemClick(object sender, DevExpress.XtraBars.ItemClickEventArgs e)
        {
            if (Employees.Authorise(GlobalVars.gcEffectivePermissions, Permissions.DATABASE_MAINTENANCE) ||
                GlobalVars.gintSecurityLevel > (byte)Constants.SecurityLevels.StandardUser)
            {
                BrowseJobCategorys oFrm = new BrowseJobCategorys();
                oFrm.MdiParent = this;
                oFrm.Show();
            }
            else
            {
                MessageBox.Show("You do not have authority to access this information", "Small Problem");
            }
        }
    }
}
#endregion

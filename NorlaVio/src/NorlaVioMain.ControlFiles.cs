/*
 * Handles the main form's Control Files menu and toolbar clicks. Most lookup-table items go
 * through ControlFile, which checks the current user's effective permissions or security level
 * from GlobalVars. Only then does it build the editor, show it as a modal dialog and dispose it on
 * close. Import and the audit log do their own checks, because they open as non-modal MDI children
 * of this form. A few items forward to other members, and the rest have empty bodies.
 */
using System;
using System.Windows.Forms;
using NorlaVio.BusinessLogicLayer;
using NorlaVio.UserInterface;
using DevExpress.XtraBars;
using Permissions = NorlaVio.BusinessEntities.Constants.Permissions;

namespace NorlaVio
{
    /// <summary>
    /// Handlers of the menu and toolbar items that the designer wires. Lookup tables open their
    /// editor behind the DATABASE_MAINTENANCE check of the other Control Files items.
    /// </summary>
    public partial class NorlaVioMain : DevExpress.XtraEditors.XtraForm
    {
        /// <summary>
        /// Opens a lookup-table editor modally when the user holds the permission or a level above 3.
        /// </summary>
        private void ControlFile(Permissions permission, Func<Form> create)
        {
            // The check passes if Employees.Authorise grants the permission from the effective
            // permission set, or if the security level alone is above StandardUser. Either one is
            // enough.
            if (Employees.Authorise(GlobalVars.gcEffectivePermissions, permission) ||
                GlobalVars.gintSecurityLevel > (byte)Constants.SecurityLevels.StandardUser)
            {
                // create runs only after the check passes, so a refused user never causes the
                // editor to be built. The using block disposes it once ShowDialog returns.
                using (Form oFrm = create())
                {
                    // ShowDialog blocks until the editor closes, so this menu handler does not
                    // return while the editor is open.
                    oFrm.ShowDialog();
                }
            }
            else
            {
                // A refused user gets the same message as in the Import and audit-log handlers.
                MessageBox.Show("You do not have authority to access this information", "Small Problem");
            }
        }

        private void btnExit_ItemClick(object sender, ItemClickEventArgs e)
        {
            Exit();
        }

        private void btnImport_ItemClick(object sender, ItemClickEventArgs e)
        {
            // Import needs its own ImportNorlaVio permission, or a security level above 4,
            // compared as a plain number instead of against StandardUser as the other checks are.
            if (Employees.Authorise(GlobalVars.gcEffectivePermissions, Permissions.ImportNorlaVio) || GlobalVars.gintSecurityLevel > 4)
            {
                // Opened as a non-modal MDI child of this form, so it is not disposed here and
                // stays open while the user works elsewhere.
                NorlaVio.Import.ImportCSV oFrm = new NorlaVio.Import.ImportCSV();
                // MdiParent is set before Show so the form opens inside this main window.
                oFrm.MdiParent = this;
                oFrm.Show();
            }
            else
            {
                MessageBox.Show("You do not have authority to access this information", "Small Problem");
            }
        }

        private void mnuAuditLog_ItemClick(object sender, ItemClickEventArgs e)
        {
            // Uses the same test as ControlFile, written out here because the audit log opens as
            // an MDI child, not as a modal dialog that ControlFile would dispose.
            if (Employees.Authorise(GlobalVars.gcEffectivePermissions, Permissions.DATABASE_MAINTENANCE) ||
                GlobalVars.gintSecurityLevel > (byte)Constants.SecurityLevels.StandardUser)
            {
                BrowseAuditLogs oFrm = new BrowseAuditLogs();
                oFrm.MdiParent = this;
                oFrm.Show();
            }
            else
            {
                MessageBox.Show("You do not have authority to access this information", "Small Problem");
            }
        }

        /// <summary>
        /// Each handler here passes DATABASE_MAINTENANCE and a factory lambda, so its editor is
        /// constructed only after access is granted. Every CRUD editor gets 0 as its argument.
        /// </summary>
        private void btnPhoneCallStatus_ItemClick(object sender, ItemClickEventArgs e) { ControlFile(Permissions.DATABASE_MAINTENANCE, () => new CRUDPhoneStatus(0)); }
        private void btnVehicles_ItemClick(object sender, ItemClickEventArgs e) { ControlFile(Permissions.DATABASE_MAINTENANCE, () => new CRUDVehicle(0)); }
        private void mnuCrewTypes_ItemClick(object sender, ItemClickEventArgs e) { ControlFile(Permissions.DATABASE_MAINTENANCE, () => new CRUDCrewType(0)); }
        private void mnuCrews_ItemClick(object sender, ItemClickEventArgs e) { ControlFile(Permissions.DATABASE_MAINTENANCE, () => new CRUDCrew(0)); }
        private void mnuFailureCodes_ItemClick(object sender, ItemClickEventArgs e) { ControlFile(Permissions.DATABASE_MAINTENANCE, () => new CRUDFailureMode(0)); }
        private void mnuGLCodes_ItemClick(object sender, ItemClickEventArgs e) { ControlFile(Permissions.DATABASE_MAINTENANCE, () => new CRUDGLAccount(0)); }
        private void mnuGroups_ItemClick(object sender, ItemClickEventArgs e) { ControlFile(Permissions.DATABASE_MAINTENANCE, () => new CRUDGroup(0)); }
        private void mnuJobCauses_ItemClick(object sender, ItemClickEventArgs e) { ControlFile(Permissions.DATABASE_MAINTENANCE, () => new CRUDJobCause(0)); }
        private void mnuJobPriorities_ItemClick(object sender, ItemClickEventArgs e) { ControlFile(Permissions.DATABASE_MAINTENANCE, () => new CRUDJobResponse(0)); }
        private void mnuJobSources_ItemClick(object sender, ItemClickEventArgs e) { ControlFile(Permissions.DATABASE_MAINTENANCE, () => new CRUDJobSource(0)); }
        /// <summary>
        /// This handler and the next open the same CRUDPreStartIssue editor behind the same check.
        /// </summary>
        private void mnuPreStartIssue_ItemClick(object sender, ItemClickEventArgs e) { ControlFile(Permissions.DATABASE_MAINTENANCE, () => new CRUDPreStartIssue(0)); }
        private void mnuPreStartIssues_ItemClick(object sender, ItemClickEventArgs e) { ControlFile(Permissions.DATABASE_MAINTENANCE, () => new CRUDPreStartIssue(0)); }
        private void mnuProductCategories_ItemClick(object sender, ItemClickEventArgs e) { ControlFile(Permissions.DATABASE_MAINTENANCE, () => new CRUDProductCategory(0)); }
        private void mnuProjectStatus_ItemClick(object sender, ItemClickEventArgs e) { ControlFile(Permissions.DATABASE_MAINTENANCE, () => new CRUDProjectStatus(0)); }
        private void mnuProjectTypes_ItemClick(object sender, ItemClickEventArgs e) { ControlFile(Permissions.DATABASE_MAINTENANCE, () => new CRUDProjectType(0)); }
        private void mnuShifts_ItemClick(object sender, ItemClickEventArgs e) { ControlFile(Permissions.DATABASE_MAINTENANCE, () => new CRUDShift(0)); }
        private void mnuSites_ItemClick(object sender, ItemClickEventArgs e) { ControlFile(Permissions.DATABASE_MAINTENANCE, () => new CRUDSite(0)); }
        private void mnuStockStores_ItemClick(object sender, ItemClickEventArgs e) { ControlFile(Permissions.DATABASE_MAINTENANCE, () => new CRUDStockLocation(0)); }
        private void mnuTips_ItemClick(object sender, ItemClickEventArgs e) { ControlFile(Permissions.DATABASE_MAINTENANCE, () => new CRUDTip(0)); }
        private void mnuUoM_ItemClick(object sender, ItemClickEventArgs e) { ControlFile(Permissions.DATABASE_MAINTENANCE, () => new CRUDUnit(0)); }
        /// <summary>
        /// The Browse forms take no argument, but they go through the same check and the same modal
        /// display as the CRUD editors.
        /// </summary>
        private void mnuCertCategories_ItemClick(object sender, ItemClickEventArgs e) { ControlFile(Permissions.DATABASE_MAINTENANCE, () => new BrowseCertificationCategories()); }
        private void mnuCertGroups_ItemClick(object sender, ItemClickEventArgs e) { ControlFile(Permissions.DATABASE_MAINTENANCE, () => new BrowseCertificationGroups()); }
        private void mnuCertTypes_ItemClick(object sender, ItemClickEventArgs e) { ControlFile(Permissions.DATABASE_MAINTENANCE, () => new BrowseCertificationTypes()); }
        private void mnuChargeTypes_ItemClick(object sender, ItemClickEventArgs e) { ControlFile(Permissions.DATABASE_MAINTENANCE, () => new BrowseChargeTypes()); }
        private void mnuCouriers_ItemClick(object sender, ItemClickEventArgs e) { ControlFile(Permissions.DATABASE_MAINTENANCE, () => new BrowseCouriers()); }
        private void mnuDepartments_ItemClick(object sender, ItemClickEventArgs e) { ControlFile(Permissions.DATABASE_MAINTENANCE, () => new BrowseDepartments()); }
        private void mnuEmployeeAllowances_ItemClick(object sender, ItemClickEventArgs e) { ControlFile(Permissions.DATABASE_MAINTENANCE, () => new BrowseAllowances()); }
        /// <summary>
        /// mnuGL opens BrowseGLAccounts, while mnuGLCodes opens CRUDGLAccount; both use the same
        /// check.
        /// </summary>
        private void mnuGL_ItemClick(object sender, ItemClickEventArgs e) { ControlFile(Permissions.DATABASE_MAINTENANCE, () => new BrowseGLAccounts()); }
        private void mnuJobStausCodes_ItemClick(object sender, ItemClickEventArgs e) { ControlFile(Permissions.DATABASE_MAINTENANCE, () => new BrowseJobStatuses()); }
        private void mnuLayouts_ItemClick(object sender, ItemClickEventArgs e) { ControlFile(Permissions.DATABASE_MAINTENANCE, () => new BrowseLayouts()); }
        private void mnuLocations_ItemClick(object sender, ItemClickEventArgs e) { ControlFile(Permissions.DATABASE_MAINTENANCE, () => new BrowseLocations()); }

        /// <summary>
        /// These four skip ControlFile and call other members of the form directly.
        /// </summary>
        private void mnuSuppliersControl_ItemClick(object sender, ItemClickEventArgs e) { ViewSuppliers(); }
        private void mnuEmployees_ItemClick(object sender, ItemClickEventArgs e) { BrowseEmployees(); }
        /// <summary>
        /// Passes the same sender and arguments on, so this item behaves exactly as the item whose
        /// handler it calls.
        /// </summary>
        private void mnuTraining_ItemClick(object sender, ItemClickEventArgs e) { mnuBrowseTraining_ItemClick(sender, e); }
        private void mnuTaskStatusCodes_ItemClick(object sender, ItemClickEventArgs e) { mnuTaskStatus_ItemClick(sender, e); }

        // The Control Files submenu opens its own item list; pressing it needs nothing more.
        private void mnuControl_ItemPress(object sender, ItemClickEventArgs e) { }

        // No screen for these items exists in the code (no form, list or report of that name).
        private void btnVehicleTypes_ItemClick(object sender, ItemClickEventArgs e) { }
        private void mnuAltParts_ItemClick(object sender, ItemClickEventArgs e) { }
        private void mnuCustomerRegister_ItemClick(object sender, ItemClickEventArgs e) { }
        private void mnuFuelTransactions_ItemClick(object sender, ItemClickEventArgs e) { }
        private void mnuFuelUsage_ItemClick(object sender, ItemClickEventArgs e) { }
        private void mnuJobsByLocation_ItemClick(object sender, ItemClickEventArgs e) { }
        private void mnuOutstandingInvoices_ItemClick(object sender, ItemClickEventArgs e) { }
        private void mnuOutstandingJobs_ItemClick(object sender, ItemClickEventArgs e) { }
        private void mnuWORegister_ItemClick(object sender, ItemClickEventArgs e) { }
        private void mnuWOxEmployee_ItemClick(object sender, ItemClickEventArgs e) { }
    }
}

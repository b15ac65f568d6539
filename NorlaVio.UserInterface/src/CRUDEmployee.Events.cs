/*
 * Lets an employee editing form open child records from its grids and build its permission list.
 * Each grid double-click reads the focused row's ID column, opens the matching edit dialog modally
 * and disposes it when it closes, and most of them then reload the form with RefreshData. The add
 * buttons open the same dialogs with an ID of 0, and the licence and training buttons also pass
 * the current Employee's ID. FormatName and FindGroupName turn packed permission names into labels
 * and groups. SetPermissions and GetPermissions move a combined Permissions flag value into and
 * out of the permission editor's checkboxes.
 */
namespace NorlaVio
{
    using System;
    using DevExpress.XtraBars;
    using DevExpress.XtraEditors;
    using DevExpress.XtraGrid.Columns;
    using DevExpress.XtraGrid.Views.Base;
    using DevExpress.XtraGrid.Views.Grid;
    using System.Windows.Forms;
    using System.Linq;
    using NorlaVio.BusinessEntities;
    using NorlaVio.BusinessLogicLayer;
    using NorlaVio.UserInterface;
    using DevExpress.XtraPrinting;
    using DevExpress.XtraReports.UI;


    public partial class CRUDEmployee : BaseCRUD
    {
        private void gvwCerts_DoubleClick(Object sender, EventArgs e)
        {
            // Only a grid view sender opens a dialog, and the ID comes from the focused row of the
            // grid itself, not from the sender.
            if (sender is BaseView)
            {
                System.Int32 _instanceId = Convert.ToInt32(gvwCerts.GetFocusedRowCellValue("ID"));
                using (CRUDCertification _crud = new CRUDCertification(_instanceId))
                {
                    _crud.ShowDialog();
                }
                RefreshData();
            }
        }

        private void gvwTimesheets_DoubleClick(Object sender, EventArgs e)
        {
            if (sender is BaseView)
            {
                System.Int32 _id = Convert.ToInt32(gvwTimesheets.GetFocusedRowCellValue("ID"));

                // The TimesheetForm preference picks the dialog: 2 opens CRUD2Timesheet, while 1
                // and any other number open CRUD1Timesheet.
                int timesheetMode = Convert.ToInt32(BusinessLogicLayer.Operations_Prefs.GetField(Constants.Operations_PrefsFields.TimesheetForm));
                switch (timesheetMode)
                {
                    case 1:
                        using (CRUD1Timesheet x = new CRUD1Timesheet(_id))
                        {
                            x.ShowDialog();
                        }
                        break;
                    case 2:
                        using (CRUD2Timesheet x = new CRUD2Timesheet(_id))
                        {
                            x.ShowDialog();
                        }
                        break;
                    default:
                        using (CRUD1Timesheet x = new CRUD1Timesheet(_id))
                        {
                            x.ShowDialog();
                        }
                        break;
                }
                // Reloads after the dialog closes so the grid shows any changes made in it.
                RefreshData();
            }
        }

        private void gvw_DoubleClick(Object sender, EventArgs e)
        {
            if (sender is BaseView)
            {
                System.Int32 _instanceId = Convert.ToInt32(gvw.GetFocusedRowCellValue("ID"));
                using (CRUDDoc _crud = new CRUDDoc(_instanceId))
                {
                    _crud.ShowDialog();
                }
                RefreshData();
            }
        }
        /// <summary>
        /// Unlike the other grids, this handler does not check the sender. A missing type value
        /// reads as empty text, so the row opens as a non-SMS notification.
        /// </summary>
        private void gvwNotifications_DoubleClick(Object sender, EventArgs e)
        {
            int _instanceId = Convert.ToInt32(gvwNotifications.GetFocusedRowCellValue("ID"));
            string _type = Convert.ToString(gvwNotifications.GetFocusedRowCellValue("NotificationType"));
            if (_type == "SMS")
            {
                // For SMS rows the row ID goes in the second constructor argument; other types put
                // it in the first.
                using (CRUDNotification _crud = new CRUDNotification(0, _instanceId))
                {
                    _crud.ShowDialog();
                }
            }
            else
            {
                using (CRUDNotification _crud = new CRUDNotification(_instanceId, 0))
                {
                    _crud.ShowDialog();
                }
            }
            RefreshData();
        }
        private void gvwTraining_DoubleClick(Object sender, EventArgs e)
        {
            if (sender is BaseView)
            {
                System.Int32 _instanceId = Convert.ToInt32(gvwTraining.GetFocusedRowCellValue("ID"));
                using (CRUDTraining _crud = new CRUDTraining(_instanceId))
                {
                    _crud.ShowDialog();
                }
                RefreshData();
            }
        }

        /// <summary>
        /// Splits a packed name into words by putting a space before an uppercase letter that
        /// follows a lowercase one. When groupName is given, that name with its spaces removed is
        /// first cut out of the text. For example, "ViewReports" becomes "View Reports". Uppercase
        /// runs stay joined: "GetAB" becomes "Get AB", because B follows an uppercase letter. An
        /// empty name gives an empty string.
        /// </summary>
        private string FormatName(String name,String groupName = null)
        {
            string newName = String.Empty;
            bool wasUpper = false;

            if (groupName != null)
            {
                name = name.Replace(groupName.Replace(" ", ""), "");
            }

            foreach (char ch in name)
            {
                // The first character never gets a space because newName is still empty at that
                // point.
                if (Char.IsUpper(ch) && !String.IsNullOrEmpty(newName) && !wasUpper)
                {
                    newName += " " + ch;
                    // A spaced letter marks the run as uppercase, so a capital right after it is
                    // joined on with no space.
                    wasUpper = true;
                }
                else
                { 
                    newName += ch;
                    wasUpper = Char.IsUpper(ch);
                }
            }

            return newName;
        }

        private string FindGroupName(string name, string defaultGroup)
        {
            int p = 0;
            String rv = null;
            // Returns the first group in the editor's order, so if two group names both start the
            // name, list order decides which one wins.
            foreach (ListViewItem i in this.permissionEditor.Groups)
            {
                // Group text is compared with its spaces removed, because the packed names carry
                // none. A match counts only when it is at the very start of the name.
                p = name.IndexOf(i.Text.Replace(" ", ""));
                if (p == 0)
                {
                    if (name.Contains(i.Text.Replace(" ", "")))
                    {
                        rv = i.Text;
                        break;
                    }
                }
            }

            if (rv == null)
            {
                // When no group starts the name, the caller's default group is returned.
                return defaultGroup;
            }
            else
            {
                return rv;
            }
        }

        private void SetPermissions(Constants.Permissions permissions)
        {
            foreach (PermissionEditorPermission permission in this.permissionEditor.Permissions)
            {
                Constants.Permissions p = (Constants.Permissions)permission.Value;
                // A permission is ticked only when every bit of its value is set in the given
                // flags. A permission whose value has no bits set is therefore always ticked.
                if ((permissions & p) == p)
                {
                    System.Console.WriteLine("Allowed: " + permission.GroupName + permission.Name);
                    permission.Allow = true;
                }
                else
                {
                    permission.Allow = false;
                }
            }
        }

        /// <summary>
        /// Builds the reverse of SetPermissions by ORing the values of all ticked permissions onto
        /// Nothing. If no box is ticked, it returns Nothing.
        /// </summary>
        private Constants.Permissions GetPermissions()
        {
            Constants.Permissions p = Constants.Permissions.Nothing;
            foreach (PermissionEditorPermission permission in this.permissionEditor.Permissions)
            {
                if (permission.Allow)
                {
                    p = p | (Constants.Permissions)permission.Value;
                    System.Console.WriteLine("Get: " + permission.GroupName + permission.Name);
                }
            }

            return p;
        }
        private void mnuHoursWorked_ItemClick(Object sender, ItemClickEventArgs e)
        {
            // Opens a modal preview of the hours report for the employee being edited.
            using (rptEmployeeHours _report = new rptEmployeeHours(Employee.ID))
                _report.ShowPreviewDialog();
        }
        protected override void btnAddDoc_ItemClick(Object sender, ItemClickEventArgs e)
        {
            // Passes 0 where the double-click handlers pass a row's ID.
            using (CRUDDoc _crud = new CRUDDoc(0))
            {
                _crud.ShowDialog();
            }
        }

        private void btnAddLicense_Click(object sender, EventArgs e)
        {
            // The licence dialog gets 0 for its own ID and the employee's ID as its owner.
            using (CRUDLicense _crud = new CRUDLicense(0, Employee.ID))
            {
                _crud.ShowDialog();
            }
        }

        private void btnAddTraining_Click(object sender, EventArgs e)
        {
            using (CRUDTraining _crud = new CRUDTraining(0,Employee.ID))
            {
                _crud.ShowDialog();
            }
        }
        private void gvwIncidents_DoubleClick(Object sender, EventArgs e)
        {
            if (sender is BaseView)
            {
                System.Int32 _instanceId = Convert.ToInt32(gvwIncidents.GetFocusedRowCellValue("ID"));
                using (CRUDIncident _crud = new CRUDIncident(_instanceId))
                {
                    _crud.ShowDialog();
                }
            }
        }

        /// <summary>
        /// Disposes the form's component container before the base class tidies up. It does this
        /// only on an explicit Dispose, and only when that container was created.
        /// </summary>
        protected override void Dispose(bool disposing)
        {
            if (disposing && components != null)
            {
                components.Dispose();
            }
            base.Dispose(disposing);
        }
    }
}

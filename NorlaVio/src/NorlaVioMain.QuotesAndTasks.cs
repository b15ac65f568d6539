/*
 * Handles ribbon and menu item clicks on the main form by building a fresh browse or edit form for
 * the chosen area and showing it. No state is shared between the handlers. Each click creates a
 * new window, so clicking an item twice opens two copies. Most windows open modeless with Show,
 * which leaves the main form usable, while the pay types and testing forms open modally with
 * ShowDialog.
 */
using System.Windows.Forms;
using NorlaVio.BusinessLogicLayer;
using NorlaVio.UserInterface;
using DevExpress.XtraEditors;
using NorlaVio.BusinessEntities;
using DevExpress.XtraBars;


namespace NorlaVio
{
    public partial class NorlaVioMain: DevExpress.XtraEditors.XtraForm
    {
        /// <summary>
        /// The handlers for injury body parts, damage types and damage responses follow the same
        /// pattern: construct the form and show it modeless, keeping no reference, so the window
        /// stays open until the user closes it.
        /// </summary>
        private void mnuBodyParts_ItemClick(object sender, DevExpress.XtraBars.ItemClickEventArgs e)
        {
            BrowseInjuryBodyParts newBrowse = new BrowseInjuryBodyParts();
            newBrowse.Show();
        }

        private void mnuDamageTypes_ItemClick(object sender, DevExpress.XtraBars.ItemClickEventArgs e)
        {
            BrowseDamageTypes newBrowse = new BrowseDamageTypes();
            newBrowse.Show();
        }

        private void mnuDamageResponses_ItemClick(object sender, DevExpress.XtraBars.ItemClickEventArgs e)
        {
            BrowseDamageResponses newBrowse = new BrowseDamageResponses();
            newBrowse.Show();
        }

        private void btnSafetyHierarchy_ItemClick(object sender, DevExpress.XtraBars.ItemClickEventArgs e)
        {
            // The local is named newCRUDUpdate but holds a browse form, and it is shown the same
            // way as the other browse forms.
            BrowseSafetyControlHierarchy newCRUDUpdate = new BrowseSafetyControlHierarchy();
            newCRUDUpdate.Show();
        }

        private void btnCorrectiveActions_ItemClick(object sender, DevExpress.XtraBars.ItemClickEventArgs e)
        {
            BrowseCorrectiveActionType newBrowse = new BrowseCorrectiveActionType();
            newBrowse.Show();
        }

        private void mnuTesting_ItemClick(object sender, DevExpress.XtraBars.ItemClickEventArgs e)
        {
            // Access depends on an exact, case-sensitive match of the user code held in
            // GlobalVars. Any other value, including null, gets the message box instead of the
            // form.
            if (GlobalVars.gstrUserCode == "ABC")
            {
                CRUD4Job newCRUDJob = new CRUD4Job(2);
                // ShowDialog blocks this handler until the job form closes, unlike the modeless
                // windows opened elsewhere.
                newCRUDJob.ShowDialog();
            }
            else
            {
                XtraMessageBox.Show("You do not have authorisation to access this area", "Small Problem");
            }
        }


        private void btnPayTypes_ItemClick(object sender, DevExpress.XtraBars.ItemClickEventArgs e)
        {
            BrowsePayTypes newBrowse = new BrowsePayTypes();
            // Pay types open modally, so the main form cannot be used until this browse window is
            // closed.
            newBrowse.ShowDialog();
        }

        private void btnNewCall_ItemClick(object sender, DevExpress.XtraBars.ItemClickEventArgs e)
        {
            // Passes 0 to the phone call form, as the add handlers for quotes and tasks do with
            // their own forms.
            CRUDPhoneCall newCall = new CRUDPhoneCall(0);
            newCall.Show();
        }

        private void btnBrowseCalls_ItemClick(object sender, DevExpress.XtraBars.ItemClickEventArgs e)
        {
            BrowsePhoneCalls newBrowseCalls = new BrowsePhoneCalls();
            newBrowseCalls.Show();
        }

        private void mnuPhonePriorities_ItemClick(object sender, DevExpress.XtraBars.ItemClickEventArgs e)
        {
            BrowsePhonePriorities newBrowse = new BrowsePhonePriorities();
            newBrowse.Show();
        }

        private void btnAddQuote_ItemClick(object sender, DevExpress.XtraBars.ItemClickEventArgs e)
        {
            CRUDQuote newQuote = new CRUDQuote(0);
            newQuote.Show();
        }

        private void btnBrowseQuotes_ItemClick(object sender, DevExpress.XtraBars.ItemClickEventArgs e)
        {
            BrowseQuotes newBrowse = new BrowseQuotes();
            newBrowse.Show();
        }
        /// <summary>
        /// btnBrowseQuotes and btnQuotes run identical code, so either item opens a separate
        /// BrowseQuotes window.
        /// </summary>
        private void btnQuotes_ItemClick(object sender, DevExpress.XtraBars.ItemClickEventArgs e)
        {
            BrowseQuotes newBrowse = new BrowseQuotes();
            newBrowse.Show();
        }

        private void btnCustomerCategories_ItemClick(object sender, DevExpress.XtraBars.ItemClickEventArgs e)
        {
            BrowseCustomerCategories newBrowse = new BrowseCustomerCategories();
            newBrowse.Show();
        }

        private void mnuQuoteStatus_ItemClick(object sender, DevExpress.XtraBars.ItemClickEventArgs e)
        {
            BrowseQuoteStatus newBrowse = new BrowseQuoteStatus();
            newBrowse.Show();
        }

        private void mnuProjectTasks_ItemClick(object sender, DevExpress.XtraBars.ItemClickEventArgs e)
        {
            // Project tasks and job tasks share the BrowseTasks form. The only difference is the
            // flag passed in: false here, and true for the job tasks menu below.
            BrowseTasks newBrowse = new BrowseTasks(false);
            newBrowse.Show();
        }

        private void mnuBrowseJobTasks_ItemClick(object sender, DevExpress.XtraBars.ItemClickEventArgs e)
        {
            BrowseTasks newBrowse = new BrowseTasks(true);
            newBrowse.Show();
        }

        private void mnuAddProjectTask_ItemClick(object sender, DevExpress.XtraBars.ItemClickEventArgs e)
        {
            CRUDTask newTask = new CRUDTask(0);
            newTask.Show();
        }

        private void mnuTaskStatus_ItemClick(object sender, DevExpress.XtraBars.ItemClickEventArgs e)
        {
            BrowseTaskStatus newBrowse = new BrowseTaskStatus();
            newBrowse.Show();
        }

        private void mnuTaskType_ItemClick(object sender, DevExpress.XtraBars.ItemClickEventArgs e)
        {
            BrowseTaskTypes newBrowse = new BrowseTaskTypes();
            newBrowse.Show();
        }

        private void btnToDo_ItemClick(object sender, DevExpress.XtraBars.ItemClickEventArgs e)
        {
            // To-do lists open modeless, like the other browse forms, with a new window on every
            // click.
            BrowseToDoLists newBrowse = new BrowseToDoLists();
            newBrowse.Show();
        }
   }
}

/*
 * Event handlers and helpers for the job form: deleting a job photo, stamping the current date and
 * time into a chosen pair of date and time editors, texting the first technician about the job,
 * loading parent jobs into a binding source, and opening or previewing the SWMS for the current
 * job. The handlers share form state set elsewhere, chiefly Job, Tech1, Customer, the parentJobs
 * field and the bsParentJobs binding source. Dispose also releases the Equipment field along with
 * the designer components.
 */
using System;
using System.Windows.Forms;
using DevExpress.XtraGrid.Views.Base;
using DevExpress.XtraEditors;
using DevExpress.XtraReports.UI;

using NorlaVio.BusinessEntities;
using NorlaVio.BusinessLogicLayer;
using DevExpress.XtraGrid;

namespace NorlaVio.UserInterface 
{
    public partial class BaseJob : DevExpress.XtraEditors.XtraForm
    {

        #region Events

        private void btnDeletePic_Click(object sender, EventArgs e)
        {
            // Deletion goes ahead if the effective permissions include AllowDelete, or if the
            // security level is above StandardUser, even without that permission.
            if (NorlaVio.BusinessLogicLayer.Employees.Authorise(NorlaVio.BusinessLogicLayer.GlobalVars.gcEffectivePermissions, Constants.Permissions.AllowDelete) || GlobalVars.gintSecurityLevel > (byte)Constants.SecurityLevels.StandardUser)
            {
                // The dialog defaults to No (Button2), so pressing Enter does not delete.
                if (DevExpress.XtraEditors.XtraMessageBox.Show("Are you sure you wish to Delete the selected photo?", "Delete photo", MessageBoxButtons.YesNo, MessageBoxIcon.Question,MessageBoxDefaultButton.Button2) == System.Windows.Forms.DialogResult.Yes) 
                {
                    // The photo ID comes from the focused grid row's ID column; the record is then
                    // reloaded by that ID before it is deleted.
                    int intJobPhotoID = System.Convert.ToInt32(gvwJobPics.GetFocusedRowCellValue("ID"));
                    NorlaVio.BusinessEntities.JobPhoto JobPhoto = NorlaVio.BusinessLogicLayer.JobPhotos.FindByID(intJobPhotoID);
                    NorlaVio.BusinessLogicLayer.JobPhotos.Delete(JobPhoto);
                    JobPhoto = null;
                    // The form closes after a delete, so the grid is not refreshed in place.
                    this.Close();
                }
            }
        }
        private void gvwJobPics_CalcRowHeight(object sender, DevExpress.XtraGrid.Views.Grid.RowHeightEventArgs e)
        {
            // Every row gets a fixed 220-pixel height, whatever it contains.
            e.RowHeight = 220;
        }
        private void lbldteJobIn_Click(object sender, System.EventArgs e)
        {
        }
        #endregion

        /// <summary>
        /// Pages are matched on their caption text, not on the control name; the first match is
        /// returned, and null if no caption matches.
        /// </summary>
        private DevExpress.XtraTab.XtraTabPage GetTabPageByName(string name)
        {
            foreach (DevExpress.XtraTab.XtraTabPage myPage in xtraTabJobs.TabPages)
            {
                if (myPage.Text == name)
                {
                    return myPage;
                }
            }
            return null;
        }
        private void btnDate_Click(object sender, EventArgs e)
        {
            DevExpress.XtraEditors.SimpleButton btnDate = sender as DevExpress.XtraEditors.SimpleButton;
            // The button's Tag chooses which editor pair to set, so a button with no Tag throws
            // here.
            switch (btnDate.Tag.ToString())
            {
                case "Job In":
                    dteJobIn.DateTime = DateTime.Now;
                    timeJobIn.Time = DateTime.Now;
                    break;
                case "Equip In":
                    dteEquipIn.DateTime = DateTime.Now;
                    timeEquipIn.Time = DateTime.Now;
                    break;
                case "Quoted":
                    dteQuoted.DateTime = DateTime.Now;
                    timeQuoted.Time = DateTime.Now;
                    break;
                case "Approved":
                    dteApproved.DateTime = DateTime.Now;
                    timeApproved.Time = DateTime.Now;
                    break;
                case "Job Due":
                    dteJobDue.DateTime = DateTime.Now;
                    timeJobDue.Time = DateTime.Now;
                    break;
                case "Repaired":
                    dteRepaired.DateTime = DateTime.Now;
                    timeRepaired.Time = DateTime.Now;
                    break;
                case "Picked Up":
                    dtePickedUp.DateTime = DateTime.Now;
                    timePickedUp.Time = DateTime.Now;
                    break;
                case "Invoiced":
                    dteInvoiced.DateTime = DateTime.Now;
                    timeInvoiced.Time = DateTime.Now;
                    break;
                case "Completed":
                    dteJobCompleted.DateTime = DateTime.Now;
                    timeJobCompleted.Time = DateTime.Now;
                    break;
                case "Activity":
                    dteActivity.DateTime = DateTime.Now;
                    timeActivity.Time = DateTime.Now;
                    break;
                // Any Tag not listed falls back to the Activity date and time.
                default:
                    dteActivity.DateTime = DateTime.Now;
                    timeActivity.Time = DateTime.Now;
                    break;
            }
            btnDate = null;
        }
        private void btnSMSJob_Click(object sender, EventArgs e)
        {
            string strURL = "http://jobs.example/JobFormBase.aspx?";

            // A message is built only when Tech1.Mobile is not blank, and it is sent to
            // Tech1.Mobile.
            if (!String.IsNullOrWhiteSpace(Tech1.Mobile)) 
            {
                Notification SMS = new Notification();
                // The code joins year, month, day, minute and second with no zero padding and no
                // hour, so its length changes with the date and time.
                string sCode = String.Format("{0}{1}{2}{3}{4}",DateTime.Now.Year,DateTime.Now.Month,DateTime.Now.Day,DateTime.Now.Minute,DateTime.Now.Second);
                SMS.NotificationType = "SMS";
                SMS.NotificationReference = sCode;
                SMS.Message = "From: " + NorlaVio.BusinessLogicLayer.GlobalVars.gstrUser + ". Please attend job " + Job.JobNum + " for " + Customer.MainName +  " at " + memoAddress.Text + Environment.NewLine + strURL; 
                SMS.NotificationAddress = Tech1.Mobile;
                SMS.NotificationDateTime = DateTime.Now;
                SMS.NotificationTo = Tech1.Mobile;
                // The gateway settings all come from GlobalVars, and the call returns false when
                // sending fails.
                bool blnSuccess = NorlaVio.BusinessLogicLayer.Notifications.SendSMSViaGateway(NorlaVio.BusinessLogicLayer.GlobalVars.gstrSMSURL, NorlaVio.BusinessLogicLayer.GlobalVars.gstrSMSUser, NorlaVio.BusinessLogicLayer.GlobalVars.gstrSMSPassword, NorlaVio.BusinessLogicLayer.GlobalVars.gstrSMSOriginator, NorlaVio.BusinessLogicLayer.GlobalVars.gstrTradingAs, SMS);

                if (blnSuccess) 
                {
                    Utils.UpdateAudit("SMS Notification sent to " + Tech1.AKA);
                }
                else
                {
                    Utils.UpdateAudit("SMS Notification to " + Tech1.AKA + " failed");
                }
                // The notification is saved whether or not sending succeeded; only the audit text
                // differs.
                NorlaVio.BusinessLogicLayer.Notifications.Save(ref SMS);
                SMS = null;
            }
        }
        private void xcbParents_Enter(object sender, System.EventArgs e)
        {
            // The full job list is reloaded each time the control gets focus. This replaces any
            // list that LoadJobParent set earlier.
            LoadJobParents();
        }
        private void LoadJobParents()
        {
            parentJobs = NorlaVio.BusinessLogicLayer.Jobs.Find();
            bsParentJobs.DataSource = parentJobs;
        }
        /// <summary>
        /// Unlike LoadJobParents, this loads only the job whose ID equals Job.ParentJob, into the
        /// same field and binding source.
        /// </summary>
        private void LoadJobParent()
        {
            parentJobs = NorlaVio.BusinessLogicLayer.Jobs.FindBy(Constants.JobFields.ID, Job.ParentJob);
            bsParentJobs.DataSource = parentJobs;
        }
        private void btnSWMS_Click(object sender, System.EventArgs e)
        {
            // When there is no SWMS yet, the editor opens first as a modal dialog.
            if (! boolhasSWMS) 
            {
                OpenSWMS();
            }
            // The flags are read again after the dialog. The report is shown if an SWMS exists or
            // if none is required.
            if (boolhasSWMS || ! boolSWMSRequired) 
            {
                rptSWMS myRpt = new rptSWMS(Job.ID, true);
#pragma warning disable 618
                myRpt.ShowPreviewDialog();
#pragma warning restore 618
            }
        }
        private void OpenSWMS()
        {
            // The using block disposes the dialog once it has closed.
            using (CRUDSWMS myForm = new CRUDSWMS(0, Job.ID)) {
                myForm.ShowDialog();
            }
        }

        protected override void Dispose(bool disposing)
        {
            if (disposing && (components != null))
            {
                components.Dispose();
            }
            // Equipment is released alongside the designer components. Setting it to null stops a
            // second Dispose call from disposing it again.
            if (Equipment != null)
            {
                Equipment.Dispose();
                Equipment = null;
            }
            base.Dispose(disposing);
        }
    }
}

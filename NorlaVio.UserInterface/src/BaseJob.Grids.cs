/*
 * Lazily fills the job form's related-data tabs and handles double-clicks on their grids and on
 * the report menu items. Each Get...Data method queries only while its bool flag is false. It then
 * binds the results to that tab's binding sources and sets the flag, so later calls skip the
 * query. Grid double-click handlers read the focused row's ID and open an edit dialog modally; the
 * task, picture and SWMS handlers then call RefreshData. Menu handlers show report previews, and
 * the profile item checks print permission and SWMS state before previewing and printing the work
 * pack.
 */
using DevExpress.XtraEditors;
using DevExpress.XtraReports.UI;
using System;
using System.Diagnostics;
using System.IO;
using System.Windows.Forms;
using NorlaVio.BusinessEntities;
using NorlaVio.BusinessEntities.Constants;
using NorlaVio.BusinessLogicLayer;


namespace NorlaVio.UserInterface
{
    public partial class BaseJob : DevExpress.XtraEditors.XtraForm
    {
        // Load related data to tabs
        #region Tab data

        private void GetActivityData()
        {
            // Runs only on the first call; once boolActivities is true, later calls keep the lists
            // already bound, so the flag must be reset to see fresh data.
            if (!boolActivities)
            {
                activities = Activitys.FindBy(ActivityFields.JobID, Job.ID);
                activityTypes = ActivityTypes.Find();
                this.bsActivityLog.DataSource = activities;
                this.bsActivityType.DataSource = activityTypes;
                boolActivities = true;
            }
        }

        private void GetDocsData()
        {
            if (!boolDocs)
            {
                // With equipment present, an OR filter fetches documents tied either to this job's
                // ID or to its serial number as EquipID, so equipment-level documents appear next
                // to job documents.
                if (Equipment != null)
                {
                    docs = NorlaVio.BusinessLogicLayer.DocManagement.ShortFindBy(
                    DocManagementFields.JobID, "=", Job.ID,
                    "OR",
                    DocManagementFields.EquipID, "=", Job.SerialNum);
                }
                else
                {
                    docs = NorlaVio.BusinessLogicLayer.DocManagement.ShortFindBy(
                    DocManagementFields.JobID, Job.ID);
                }
                // The type, category and group lookup lists load in both branches, because the
                // grid's lookup columns need them whatever documents were found.
                docTypes = DocTypes.Find();
                docCategories = DocCategorys.Find();
                docGroups = DocGroups.Find();
                this.bsDocs.DataSource = docs;
                this.bsDocType.DataSource = docTypes;
                this.bsDocCategory.DataSource = docCategories;
                this.bsDocGroup.DataSource = docGroups;
                boolDocs = true;
            }
        }

        private void GetPOData()
        {
            if (!boolPOs)
            {
                // Filters on intID, the same value used for the work-pack report and new tasks,
                // while the other tabs filter on Job.ID.
                purchOrders = PurchaseOrders.FindBy(PurchaseOrderFields.JobID, intID);
                this.bsPurchaseOrders.DataSource = purchOrders;
                boolPOs = true;
            }
        }

        private void GetHistoryData()
        {
            if (!boolHistory)
            {
                jobHistory = JobHistorys.FindBy(JobHistoryFields.JobID, Job.ID);
                this.bsJobHistory.DataSource = jobHistory;
                boolHistory = true;
            }
        }

        private void GetInvoiceData()
        {
            if (!boolInvoices)
            {
                // Invoices are matched by comparing their MasterJobNum field with Job.ID.
                invoices = InvoiceHeaders.FindBy(InvoiceHeaderFields.MasterJobNum, Job.ID);
                this.bsInvoices.DataSource = invoices;
                boolInvoices = true;
            }
        }

        private void GetTasksData()
        {
            if (!boolTasks)
            {
                tasks = Tasks.FindBy(TaskFields.JobID, Job.ID);
                taskTypes = TaskTypes.Find();
                taskStatuses = TaskStatus.Find();
                this.bsTasks.DataSource = tasks;
                this.bsTaskTypes.DataSource = taskTypes;
                this.bsTaskStatuses.DataSource = taskStatuses;
                boolTasks = true;
            }
        }
        private void GetPhotoData()
        {
            if (!boolPhotos)
            {
                photos = JobPhotos.FindBy(JobPhotoFields.JobID, Job.ID);
                this.bsJobPics.DataSource = photos;
                boolPhotos = true;
            }
        }

        private void GetSWMSData()
        {
            // When the job does not require SWMS, nothing is queried and boolSWMSData stays false,
            // so a later call after boolSWMSRequired turns true still loads.
            if ((boolSWMSRequired) && (!boolSWMSData))
            {
                swms = NorlaVio.BusinessLogicLayer.SWMS.FindBy(SWMSFields.JobID, Job.ID);
                this.bsSwms.DataSource = swms;
                boolSWMSData = true;
            }
        }

        #endregion

        // Tab events
        #region Activity
        private void gvwActivities_DoubleClick(object sender, EventArgs e)
        {
            // Convert.ToInt32 turns a null cell value into 0, which is then passed to the job
            // history edit dialog.
            Int32 id = Convert.ToInt32(gvwActivities.GetFocusedRowCellValue("ID"));

            using (CRUDJobHistory newEdit = new CRUDJobHistory(id))
            {
                newEdit.ShowDialog();
            }
        }
        #endregion

        #region Parts
        private void gvwParts_DoubleClick(object sender, EventArgs e)
        {
            Int32 id = Convert.ToInt32(gvwParts.GetFocusedRowCellValue("ID"));

            using (CRUDPart newEdit = new CRUDPart(id))
            {
                newEdit.ShowDialog();
            }
        }
        #endregion
        #region PurchOrders

        private void gvwPurchaseOrders_DoubleClick(object sender, EventArgs e)
        {
            Int32 id = Convert.ToInt32(gvwPurchaseOrders.GetFocusedRowCellValue("ID"));

            using (CRUDPurchaseOrder newEdit = new CRUDPurchaseOrder(id))
            {
                newEdit.ShowDialog();
            }
        }

        #endregion
        #region Tasks

        private void gvwJobTasks_DoubleClick(object sender, EventArgs e)
        {
            // Acts only when the event comes from a grid view.
            if (sender is DevExpress.XtraGrid.Views.Base.BaseView)
            {
                Int32 id = Convert.ToInt32(gvwJobTasks.GetFocusedRowCellValue("ID"));
                // An ID of 0 means the focused row has no stored task, for example a null cell
                // converted to 0. That case uses the three-argument constructor, so CRUDTask(0,
                // intID, Job.SerialNum) ties the new task to this job and its serial number.
                if (id != 0)
                {
                    using (CRUDTask newEditTask = new CRUDTask(id))
                    {
                        newEditTask.ShowDialog();
                    }
                }
                else
                {
                    using (CRUDTask newEditTask = new CRUDTask(id,intID,Job.SerialNum))
                    {
                        newEditTask.ShowDialog();
                    }
                }
                // Runs after the modal dialog closes, so the grid reflects whatever was added or
                // edited.
                this.RefreshData();

            }
        }
        #endregion

        #region Docs

        private void gvwJobDocs_DoubleClick(object sender, EventArgs e)
        {
            #region Validation

            if (sender is DevExpress.XtraGrid.Views.Base.BaseView)
            {
                #endregion

                Int32 id = Convert.ToInt32(gvwJobDocs.GetFocusedRowCellValue("ID"));
                
                // The full record is fetched by ID because the grid's short list does not carry
                // DocBlob.
                NorlaVio.BusinessEntities.DocManagement doc = NorlaVio.BusinessLogicLayer.DocManagement.FindByID(id);

                // A document without a stored blob is opened from the DocPath file through the
                // shell's default handler for its file type, after first checking that the file
                // exists.
                if (doc.DocBlob == null)
                {
                    string strFilePath = gvwJobDocs.GetFocusedRowCellValue("DocPath").ToString();

                    if (File.Exists(strFilePath))
                        System.Diagnostics.Process.Start(strFilePath);
                    else
                        XtraMessageBox.Show("The document could not be found in the location specified.", "Small problem");
                }
                else
                {

                    bool result;

                    // Blob-backed documents go through OpenDocument; a false result is reported to
                    // the user as the document not being stored in the database.
                    result = NorlaVio.BusinessLogicLayer.DocManagement.OpenDocument(doc,false);

                         
                    if (!result)
                    {
                        XtraMessageBox.Show("Document is not stored in the database", "Small problem");
                    }
                }
                doc = null;
            }
        }

        #endregion

        #region Pictures

        private void gvwJobPics_DoubleClick(object sender, EventArgs e)
        {
            if (sender is DevExpress.XtraGrid.Views.Base.BaseView)
            {
                Int32 id = Convert.ToInt32(gvwJobPics.GetFocusedRowCellValue("ID"));

                // Passes the picture ID together with the job ID and the literal "Job" as the
                // owner of the picture.
                using (CRUDPic newEditPic = new CRUDPic(id, Job.ID, "Job"))
                {
                    newEditPic.ShowDialog();
                }
                this.RefreshData();
            }
        }
        #endregion

        #region SWMS

        private void gvwSWMS_DoubleClick(object sender, EventArgs e)
        {
            if (sender is DevExpress.XtraGrid.Views.Base.BaseView)
            {
                int id = Convert.ToInt32(gvwSWMS.GetFocusedRowCellValue("ID"));

                using (CRUDSWMS newEdit = new CRUDSWMS(id))
                {
                    newEdit.ShowDialog();
                }
                this.RefreshData();

            }
        } 
        #endregion

        //Menu Events
        #region Menu 
        private void mnuProfile_ItemClick(object sender, DevExpress.XtraBars.ItemClickEventArgs e)
        {
            // The profile item does nothing at all unless the effective permissions include
            // PrintWorkPacks.
            if (Employees.Authorise(GlobalVars.gcEffectivePermissions, global::NorlaVio.BusinessEntities.Constants.Permissions.PrintWorkPacks) == true)
            {
                // Proceeds when SWMS is not required, or when it is required and boolhasSWMS is
                // true; in any other case the click is silently ignored.
                if (boolSWMSRequired == false || (boolSWMSRequired && boolhasSWMS))
                {
                    // The preview is modal, so PrintWorkPack runs only after the user closes it.
                    NorlaVio.UserInterface.rptJob workpack = new rptJob(intID);
                    workpack.ShowPreviewDialog();

                    PrintWorkPack();
                    workpack = null;
                }
            }
        }

        private void mnuWorkPack_ItemClick(object sender, DevExpress.XtraBars.ItemClickEventArgs e)
        {
            // Calls PrintWorkPack directly, with none of the permission or SWMS checks that the
            // profile item makes.
            PrintWorkPack();
        }

        private void mnuPartsAvailability_ItemClick(object sender, DevExpress.XtraBars.ItemClickEventArgs e)
        {

            // The using block disposes the report once its modal preview window closes.
            using (NorlaVio.UserInterface.rptJobPartsAvailability workpack = new rptJobPartsAvailability(Job.ID, Job.JobNum))
            {
                workpack.ShowPreviewDialog();
            }
        }
        private void mnuHistory_ItemClick(object sender, DevExpress.XtraBars.ItemClickEventArgs e)
        {
            using (NorlaVio.UserInterface.rptJobHistoryFull rptHistory = new rptJobHistoryFull(Job.ID))
            {
                rptHistory.ShowPreviewDialog();
            }
        }


        private void mnuServicesList_ItemClick(object sender, DevExpress.XtraBars.ItemClickEventArgs e)
        {
            using (NorlaVio.UserInterface.rptJobServices rptJobServicesList = new rptJobServices(Job.ID))
            {
                rptJobServicesList.ShowPreviewDialog();
            }
        }
        #endregion
    }
}

/*
 * Moves the values in the Preferences form's editors into the settings objects (Sys, Prefs, AISys,
 * WAPsys, MapPrefs and the area objects such as jobPrefs, commPrefs and invPrefs), and handles the
 * form's smaller events. GetDataFromControls reads the editors top to bottom, so a field written
 * twice keeps the value from its later line. The check box handlers only show, hide or tick other
 * editors; they never write settings objects, so their effect reaches the settings only when
 * GetDataFromControls next reads those editors. The tip buttons work on Tip records through
 * BusinessLogicLayer.Tips and then call RefreshData. The lat/long button fills in geo data for
 * assets that have no latitude.
 */
using System;
using System.Collections.Generic;
using System.Drawing;
using System.Windows.Forms;
using DevExpress.XtraEditors;
using DevExpress.XtraEditors.Controls;
using DevExpress.XtraGrid;
using DevExpress.XtraGrid.Columns;
using DevExpress.XtraGrid.Views.Grid;
using DevExpress.XtraScheduler;
using NorlaVio.BusinessLogicLayer;
using NorlaVio.BusinessEntities;

namespace NorlaVio.UserInterface
{
    public partial class Preferences : DevExpress.XtraEditors.XtraForm
    {

        /// <summary>
        /// Copies every control on the form into the shared settings objects. Nothing is saved
        /// here. Only the last invoice date and number, typed as text, are checked: text that does
        /// not convert keeps their stored values.
        /// </summary>
        void GetDataFromControls()
        {
            // Master
            Sys.ABN = txtABN.Text.Trim();
            Sys.Address1 = txtAddr1.Text.Trim();
            Sys.Address2 = txtAddr2.Text.Trim();
            Sys.Company = txtCompany.Text.Trim();
            Sys.CustomerName = txtCustName.Text.Trim();
            Sys.Email = txtEmail.Text.Trim();
            Sys.Fax = txtFax.Text.Trim();
            Sys.KeyCode = txtKeyCode.Text.Trim();
            Sys.PostCode = txtPostCode.Text.Trim();
            Sys.RegoNum = txtRegoNum.Text.Trim();
            Sys.State = txtState.Text.Trim();
            Sys.Suburb = txtSuburb.Text.Trim();
            Sys.TradingAs = txtTradingAs.Text.Trim();
            Sys.Version = txtVersion.Text.Trim();
            Sys.WorkPhone = txtWork.Text.Trim();
            Sys.ClientLogo = this.picClientLogo.Image;
            // Convert.ToDateTime on a null string returns DateTime.MinValue rather than throwing,
            // so DemoDate is always set to the minimum date here, whatever the form holds.
            Sys.DemoDate = Convert.ToDateTime((string)null);
            // SystemName is a fixed value and is not read from any editor.
            Sys.SystemName = "NorlaVio";

            Prefs.RptPath = txtRptPath.Text.Trim();
            Prefs.BackupPath = txtBackupPath.Text.Trim();
            Prefs.MDFPath = txtMDFPath.Text.Trim();

            // Each case sets exactly one of the four accounting flags and clears the other three.
            // An index outside 0 to 3, such as -1 when nothing is selected, matches no case and
            // leaves all four flags as they were.
            switch (rgExtAccounting.SelectedIndex)
            {
                case 0:
                    // Arrow
                    accountingPrefs.UseArrow = true;
                    accountingPrefs.UseMYOB = false;
                    accountingPrefs.UseQuicken = false;
                    accountingPrefs.UseXero = false;
                    break;
                case 1:
                    // MYOB
                    accountingPrefs.UseArrow = false;
                    accountingPrefs.UseMYOB = true;
                    accountingPrefs.UseQuicken = false;
                    accountingPrefs.UseXero = false;
                    break;
                case 2:
                    // Quicken
                    accountingPrefs.UseArrow = false;
                    accountingPrefs.UseMYOB = false;
                    accountingPrefs.UseQuicken = true;
                    accountingPrefs.UseXero = false;
                    break;
                case 3:
                    // Xero
                    accountingPrefs.UseArrow = false;
                    accountingPrefs.UseMYOB = false;
                    accountingPrefs.UseQuicken = false;
                    accountingPrefs.UseXero = true;
                    break;

            }

            accountingPrefs.Active = chkAccountsActive.Checked;
            accountingPrefs.EnforceCreditHold = chkCreditHold.Checked;
            accountingPrefs.FlagExportedAsPaid = chkFlagExportedAsPaid.Checked;

            //equipPrefs
            equipPrefs.RoundHours = chkRoundHours.Checked;
            equipPrefs.EnforceCertification = chkEnforceCertifications.Checked;
            equipPrefs.EnforceServices = chkEnforceServicing.Checked;
            equipPrefs.SingleCustomer = chkSingleCustomer.Checked;
            equipPrefs.UseMetrics = chkUseMetrics.Checked;
            equipPrefs.LocationSpecific = chkLocationSpecific.Checked;
            equipPrefs.AutomaticUpdates = chkAutomaticUpdates.Checked;
            // Spin editor values are decimals, and Convert.ToInt32 rounds them to the nearest
            // whole number, with halves going to the even number: 2.5 becomes 2 and 3.5 becomes 4.
            equipPrefs.CRUDForm = Convert.ToInt32(spinCRUDForm.Value);

            equipPrefs.DaysNoPreStart = Convert.ToInt32(spinPrestartDays.Value);
            equipPrefs.DaysNoContact = Convert.ToInt32(spinContactDays.Value);
            equipPrefs.DefaultServiceInterval = Convert.ToInt32(spinDefaultServiceInterval.Value);

            equipPrefs.LastEquipContactDate = dteLastContact.DateTime;
            equipPrefs.LastPlantID = txtLastPlantID.Text;
            equipPrefs.PlantPrefix = txtPlantPrefix.Text;

            equipPrefs.DefaultTab = txtAssetDefaultTab.Text;

            // The update stamp uses the logged-in user held in GlobalVars and the local clock at
            // the time of the call, not the time of any later save.
            equipPrefs.UpdateUser = GlobalVars.gstrUser;
            equipPrefs.Updated = DateTime.Now;

            // ToString is called on EditValue directly, so the combo must hold a value here. The
            // display text maps to a code: "Chronological (Months)" gives 0, "Hour Meter" gives 1
            // and "Odometer" gives 2. Any other text also gives 0, so an unknown entry is stored
            // as chronological.
            switch (cbServiceBase.EditValue.ToString())
            {
                case "Chronological (Months)":
                    equipPrefs.ServiceBase = 0;
                    break;
                case "Hour Meter":
                    equipPrefs.ServiceBase = 1;
                    break;
                case "Odometer":
                    equipPrefs.ServiceBase = 2;
                    break;
                default:
                    equipPrefs.ServiceBase = 0;
                    break;
            }

            // customerPrefs
            customerPrefs.LastCustomerID = this.txtCustomerNum.Text;
            customerPrefs.LastContactDate = dteLastCustomerDate.DateTime;
            customerPrefs.CRUDForm = Convert.ToInt32(spinCustomerCRUD.Value);
            customerPrefs.Prefix = txtCustomerPrefix.Text;

            customerPrefs.EnforceQA = chkEnforceCustomerQA.Checked;
            customerPrefs.AutoEmail = chkCustomerAutoEmail.Checked;
            customerPrefs.AutoConfirm = chkCustomerAutoConfirm.Checked;
            customerPrefs.AutoEdit = chkCustomerAutoEdit.Checked;
            customerPrefs.AutoClose = chkCustomerAutoClose.Checked;
            customerPrefs.EncryptCCDetails = chkEncryptCC.Checked;
            // The key is copied exactly as typed, without trimming, so spaces at the ends become
            // part of it.
            customerPrefs.EncryptionKey = txtCCEncryptKey.Text;

            customerPrefs.DefaultTab = txtCustomerDefaultTab.Text;

            customerPrefs.NotificationEmails = txtCustomerNotificationEmails.Text;

            //Prefs
            Prefs.AppLaunch = chkAppLaunch.Checked;
            Prefs.AutoEdit = chkAutoEdit.Checked;
            Prefs.AutoEmail = chkAutoEmail.Checked;
            Prefs.AutoConfirm = chkAutoEdit.Checked;
            Prefs.StartDiary = chkStartDiary.Checked;
            Prefs.StartJobs = chkStartJobs.Checked;
            Prefs.EnforceQA = chkEnforceQA.Checked;
            Prefs.ShowTips = chkTips.Checked;
            Prefs.SaveLayouts = chkSaveLayouts.Checked;
            Prefs.UserLayouts = chkUserLayouts.Checked;

            // projectPrefs
            projectPrefs.LastProjectNum = this.txtLastProjectNum.Text;
            projectPrefs.NotificationEmails = txtProjectNotificationEmails.Text;
            projectPrefs.ProjectPrefix = txtProjectPrefix.Text;
            projectPrefs.ProjectForm = Convert.ToInt32(spinProjectForm.Value);
            projectPrefs.LastProjectDate = dteLastProject.DateTime;
            projectPrefs.ProjectConditions = memoProjectTerms.Text;

            projectPrefs.AutoEmail = chkProjectAutoEmail.Checked;
            projectPrefs.CustNotif = chkProjectCustomerNotify.Checked;
            projectPrefs.EveryChange = chkProjectEveryChange.Checked;
            projectPrefs.SuperNotif = chkProjectSuperNotify.Checked;
            projectPrefs.ClientNotif = chkProjectClientNotify.Checked;

            projectPrefs.AutoProjectNum = chkAutoProjectNum.Checked;

            projectPrefs.ComplexCalculations = chkComplexCalcs.Checked;

            projectPrefs.UseProjectStores = chkProjectStores.Checked;  

            // jobPrefs
            jobPrefs.AutoEmail = chkAutoEmail.Checked;
            jobPrefs.AutoJobNum = chkAutoJobNum.Checked;
            jobPrefs.BillingInterval = Convert.ToInt32(spinBillingInterval.Value);
            jobPrefs.ClientNotif = chkNotifyClient.Checked;
            jobPrefs.CustNotif = chkNotifyCustomer.Checked;
            jobPrefs.SuperNotif = chkNotifySupervisor.Checked;
            jobPrefs.TechNotif = chkNotifyTech.Checked;
            jobPrefs.LastJobDate = dteLastJobDate.DateTime;
            jobPrefs.LastJobNum = txtLastJobNum.Text.Trim();
            jobPrefs.RoundHours = chkRoundHours.Checked;
            // Target and rate spin values are assigned as decimals without conversion, so
            // fractions such as 1.5 are kept, unlike the form numbers that are rounded to int.
            jobPrefs.RRUWTarget = spinRRUW.Value;
            jobPrefs.TATTarget = spinTAT.Value;
            jobPrefs.JobPrefix = txtJobPrefix.Text.Trim();
            jobPrefs.FTFTarget = spinFTF.Value;
            jobPrefs.EveryChange = chkEveryChange.Checked;
            jobPrefs.DefaultRate = spinDefaultRate.Value;
            jobPrefs.JobForm = Convert.ToInt32(spinJobForm.Value);

            jobPrefs.UnifyInspectionJobs = chkUnifyInspectionJobs.Checked;

            jobPrefs.JobConditions = memoJobConditions.Text.Trim();

            // Convert.ToInt32 on an object gives 0 for a null EditValue and converts a numeric
            // string such as "3" to 3; a string that is not a number throws a FormatException.
            jobPrefs.NewJobStatus = Convert.ToInt32(xcbNewJobStatus.EditValue);
            jobPrefs.TaskUpdatesJob = chkTaskUpdatesJob.Checked;

            jobPrefs.EnforcePartsPOs = chkEnforcePartPOs.Checked;

            jobPrefs.CheckPartStocks = chkPartStocks.Checked;

            jobPrefs.UseSWMS = chkSWMS.Checked;
            jobPrefs.DefaultTab = txtJobDefaultTab.Text;

            jobPrefs.GoodsTime = Convert.ToInt32(spinGoodsTime.Value);

            //docPrefs
            docPrefs.LastDocNum = txtLastDocNum.Text;
            // This is the only last-date field read through EditValue rather than the DateTime
            // property. Convert.ToDateTime returns a boxed DateTime unchanged and gives
            // DateTime.MinValue for null.
            docPrefs.LastDocDate = Convert.ToDateTime(dteLastDoc.EditValue);
            docPrefs.DocPrefix = txtDocPrefix.Text;
            // Checked is already a bool, so Convert.ToBoolean returns the same value.
            docPrefs.AutoDocNum = Convert.ToBoolean(chkAutoDocNum.Checked);
            docPrefs.AutoDocEmail = Convert.ToBoolean(chkDocAutoEmail.Checked);
            docPrefs.DocEveryChange = Convert.ToBoolean(chkDocEveryChange.Checked);
            docPrefs.DocClientNotif = Convert.ToBoolean(chkDocNotifyClient.Checked);
            docPrefs.DocSuperNotif = Convert.ToBoolean(chkDocNotifySupervisor.Checked);

            docPrefs.DocNotificationEmails = txtDocNotificationEmails.Text;
            docPrefs.DeleteFileFromFolder = Convert.ToBoolean(chkDeleteFileFromFolder.Checked);
            // DocForm is fixed at 1 and is not read from any editor, unlike JobForm, QuoteForm and
            // the other form numbers.
            docPrefs.DocForm = 1;

            // operationPrefs
            operationPrefs.LastIncidentNum = txtLastIncidentNum.Text;
            operationPrefs.LastIncidentDate = dteLastIncident.DateTime;
            operationPrefs.AutoIncidentNum = chkAutoIncidentNum.Checked;
            operationPrefs.IncidentPrefix = txtIncidentPrefix.Text;
            operationPrefs.IncidentNotificationEmails = txtIncidentNotifications.Text;
            operationPrefs.AutoIncidentEmail = chkIncidentAutoEmail.Checked;
            operationPrefs.IncidentEveryChange = chkIncidentEveryChange.Checked;
            operationPrefs.IncidentClientNotif = chkIncidentNotifyClient.Checked;
            operationPrefs.IncidentCustNotif = chkIncidentNotifyCustomer.Checked;
            operationPrefs.IncidentSuperNotif = chkIncidentNotifySuper.Checked;

            operationPrefs.LastPrestartNum = txtLastInspectionNum.Text;
            operationPrefs.LastPrestartDate = dteLastInspection.DateTime;
            operationPrefs.AutoPrestartNum = chkAutoInspectionNum.Checked;
            operationPrefs.PrestartPrefix = txtInspectionPrefix.Text;
            operationPrefs.AutoPrestartEmail = chkInspectAutoEmail.Checked;
            operationPrefs.PrestartEveryChange = chkInspectEveryChange.Checked;
            operationPrefs.PrestartClientNotif = chkInspectNotifyClient.Checked;
            operationPrefs.PrestartCustNotif = chkInspectNotifyCustomer.Checked;
            operationPrefs.PrestartSuperNotif = chkInspectNotifySupervisor.Checked;
            operationPrefs.PrestartNotificationEmails = txtInspectionEmails.Text;

            operationPrefs.LastTimesheetNum = txtLastTimesheetNum.Text;
            operationPrefs.LastTimesheetDate = dteLastTimesheet.DateTime;
            operationPrefs.AutoTimesheetNum = chkAutoTimesheetNum.Checked;
            operationPrefs.TimesheetPrefix = txtTimesheetPrefix.Text;
            operationPrefs.AutoTimesheetEmail = chkTimesheetAutoEmail.Checked;
            operationPrefs.TimesheetEveryChange = chkTimesheetEveryChange.Checked;
            operationPrefs.TimesheetClientNotif = chkTimesheetNotifyClient.Checked;
            operationPrefs.TimesheetCustNotif = chkTimesheetNotifyCustomer.Checked;
            operationPrefs.TimesheetSuperNotif = chkTimesheetNotifySupervisor.Checked;
            operationPrefs.TimesheetNotificationEmails = txtTimesheetEmails.Text;
            // TimesheetForm is rounded to int like the other form numbers. The shift and overtime
            // values below are stored as decimals, and OverTimePaid stores the position of the
            // chosen overtime option, counted from 0.
            operationPrefs.TimesheetForm = Convert.ToInt32(spinTimeForm.Value);
            operationPrefs.ShiftHours = spinShiftHours.Value;
            operationPrefs.ShiftMaxHours = spinShiftMaxHours.Value;
            operationPrefs.OrdinaryHours = spinOrdinaryHours.Value;
            operationPrefs.OverTime1 = spinOvertime1.Value;
            operationPrefs.OverTime2 = spinOvertime2.Value;
            operationPrefs.OverTimePaid = rgOvertime.SelectedIndex;

            // These Display flags are assigned again at the end of the method from a second set of
            // check boxes, and those later values are the ones left in operationPrefs.
            operationPrefs.DisplayInspections = chkInspectionsOnOff.Checked;
            operationPrefs.DisplayCertifications = chkCertificationOnOff.Checked;
            operationPrefs.DisplayLicenses = chkLicensingOnOff.Checked;
            operationPrefs.DisplaySafety = chkSafetyOnOff.Checked;
            operationPrefs.DisplayATM = chkATM.Checked;
            operationPrefs.DisplayServices = chkServicesOnOff.Checked;
            operationPrefs.DisplayProjects = chkProjectsOnOff.Checked;

            // quotePrefs
            quotePrefs.QuotePrefix = txtQuotePrefix.Text;
            quotePrefs.LastQuoteNum = txtLastQuoteNum.Text;
            quotePrefs.LastQuoteDate = dteLastQuoteDate.DateTime;
            quotePrefs.AutoQuoteEmail = chkAutoQuoteEmail.Checked;
            quotePrefs.AutoQuoteNum = chkAutoQuoteNum.Checked;
            quotePrefs.QuoteCustNotif = chkQuoteCustNotif.Checked;
            quotePrefs.QuoteEveryChange = chkQuoteEveryChange.Checked;
            quotePrefs.QuoteSuperNotif = chkQuoteSuperNotif.Checked;

            // Percentages are stored as the raw decimal shown in the spin editor; no scaling to a
            // fraction is done here.
            quotePrefs.DefaultAdminPercentage = spinDefaultAdminPercentage.Value;
            quotePrefs.DefaultMarginPercentage = spinDefaultMarginPercentage.Value;

            quotePrefs.QuoteForm = Convert.ToInt32(spinQuoteForm.Value);

            quotePrefs.QuoteNotificationEmails = txtQuoteNotificationEmails.Text;

            MapPrefs.AutoCalcGeo = chkAutoCalcGeo.Checked;
            MapPrefs.UseAssetAddress = chkUseAssetAddressForGeo.Checked;
            MapPrefs.UseCustomerAddress = chkUseCustomerAddressForGeo.Checked;
            MapPrefs.MapZoomLevel = Convert.ToInt32(spinZoom.Value);
            MapPrefs.MapMarkerImage = txtMarkerImage.Text;

            // The provider is stored as the list position of the selected item, so reordering the
            // combo's items changes what each stored number refers to.
            MapPrefs.MapProvider = cbMapProvider.SelectedIndex;


            // phonePrefs
            phonePrefs.AutoEmail = chkAutoEmailCalls.Checked;
            phonePrefs.EmailToCustomer = chkEmailToCustomer.Checked;
            phonePrefs.EmailToReferred = chkEmailToReferred.Checked;
            phonePrefs.EnforceQA = chkEnforceQA.Checked;

            phonePrefs.NotificationEmails = txtPhoneNotificationEmails.Text;

            //stockPrefs
            stockPrefs.LastPONum = txtLastPONum.Text;
            stockPrefs.LastPODate = dteLastPO.DateTime;
            stockPrefs.AutoPONum = chkAutoPONum.Checked;
            stockPrefs.PurchaseOrderLimit = spinPOLimit.Value;
            stockPrefs.NotificationEmails = memoPOEmails.Text;
            stockPrefs.PODefaultText = memoPOText.Text;

            stockPrefs.MultiStockLocations = chkMultiStockLocations.Checked;

            //commPref
            commPrefs.HasEmail = chkHasEmail.Checked;
            commPrefs.HasSkype = chkHasSkype.Checked;
            commPrefs.HasSMS = chkHasSMS.Checked;
            commPrefs.HasTwitter = chkHasTwitter.Checked;
            commPrefs.HasLinkedIn = chkLinkedIn.Checked;
            // HasFacebook and SQLPort are fixed values and are not read from the form.
            commPrefs.HasFacebook = false;
            commPrefs.SenderEmail = txtSenderEmail.Text;
            commPrefs.BCCEmail = txtBCCEmail.Text;
            commPrefs.SMTPServer = txtSMTPServer.Text;
            commPrefs.SMSPassword = txtSMSPassword.Text;
            commPrefs.SMSUsername = txtSMSUsername.Text;
            commPrefs.SQLPort = 0;
            commPrefs.SMSOriginator = txtSMSOriginator.Text.Trim();
            commPrefs.SMSURL = txtSMSURL.Text.Trim();
            // Device port numbers are rounded to int the same way as the other spin values.
            commPrefs.PoleDisplayPort = Convert.ToInt32(spinPoleDisplayPort.Value);
            commPrefs.DocketPrinterPort = Convert.ToInt32(spinDocketPrinterPort.Value);
            commPrefs.CashDrawerPort = Convert.ToInt32(spinCashDrawerPort.Value);

            // Twitter
            commPrefs.TwitterAccessToken = txtTwitterAccessToken.Text.Trim();
            commPrefs.TwitterAccessTokenSecret = txtTwitterTokenSecret.Text.Trim();
            commPrefs.TwitterAPIKey = txtTwitterAPIKey.Text.Trim();
            commPrefs.TwitterConsumerKey = txtTwitterConsumerKey.Text.Trim();
            commPrefs.TwitterConsumerSecret = txtTwitterComsumerSecret.Text.Trim();
            commPrefs.TwitterPassword = txtTwitterPassword.Text.Trim();
            commPrefs.TwitterRequestURI = txtTwitterURI.Text.Trim();
            commPrefs.TwitterUsername = txtTwitterUsername.Text.Trim();

            //LinkedIn
            commPrefs.LinkedInAccessToken = txtLinkedInAccessToken.Text.Trim();
            commPrefs.LinkedInAccessTokenSecret = txtLinkedInTokenSecret.Text.Trim();
            commPrefs.LinkedInAPIKey = txtLinkedInAPIKey.Text.Trim();
            commPrefs.LinkedInConsumerKey = txtLinkedInConsumerKey.Text.Trim();
            commPrefs.LinkedInConsumerSecret = txtLinkedInConsumerSecret.Text.Trim();
            commPrefs.LinkedInPassword = txtLinkedInPassword.Text.Trim();
            commPrefs.LinkedInRequestURI = txtLinkedInURI.Text.Trim();
            commPrefs.LinkedInUsername = txtLinkedInUsername.Text.Trim();


            //invPrefs
            invPrefs.DefaultGLAccount = Convert.ToInt32(xcbInvGL.EditValue);
            invPrefs.DefaultInvNote = memoInvNote.Text.Trim();
            invPrefs.InvoiceLimit = spinInvLimit.Value;
            // Text that is empty or not a date, or not a whole number, keeps the stored value.
            if (DateTime.TryParse(txtLastInvDate.Text, out DateTime lastInvDate)) invPrefs.LastInvoiceDate = lastInvDate;
            // int.TryParse accepts surrounding spaces and a sign, so " 42 " stores 42, while "4.2"
            // or "12a" fails and LastInvoiceNum keeps its stored value.
            if (int.TryParse(txtLastInvoiceNum.Text, out int lastInvNum)) invPrefs.LastInvoiceNum = lastInvNum;
            invPrefs.InvoiceDisclaimer = memoInvDisclaimer.Text.Trim();
            invPrefs.ReceiptMessage = memoReceiptNote.Text.Trim();

            //AI Stuff
            AISys.AIDataPath = txtAIDataPath.Text.Trim();
            AISys.AIFormName = txtAIDefaultForm.Text.Trim();
            AISys.AIFormPath = txtAIFormPath.Text.Trim();
            AISys.DefaultFieldEmail = txtDefaultFieldEmail.Text.Trim();
            AISys.DefaultHQEmail = txtHQEmail.Text.Trim();
            // Each stock lookup converts the combo's EditValue in the same way: null gives 0 and a
            // numeric string gives its number.
            AISys.StockLookup1 = Convert.ToInt32(xcbStock1.EditValue);
            AISys.StockLookup2 = Convert.ToInt32(xcbStock2.EditValue);
            AISys.StockLookup3 = Convert.ToInt32(xcbStock3.EditValue);
            AISys.StockLookup4 = Convert.ToInt32(xcbStock4.EditValue);

            //WAP Stuff - Web Asset Portal
            WAPsys.ComplianceEmails = txtComplianceEmails.Text.Trim();
            WAPsys.CustomerEmails = txtCustomerEmails.Text.Trim();
            WAPsys.EmployeeEmails = txtEmployeeEmails.Text.Trim();
            WAPsys.EquipmentEmails = txtEquipmentEmails.Text.Trim();
            WAPsys.JobEmails = txtJobEmails.Text.Trim();
            WAPsys.ProjectEmails = txtProjectEmails.Text.Trim();
            WAPsys.QuoteEmails = txtQuoteEmails.Text.Trim();
            WAPsys.StockEmails = txtStockPartsEmails.Text.Trim();
            WAPsys.FaxEmails = txtSupervisorEmails.Text.Trim();
            WAPsys.WorkshopEmails = txtWorkshopEmails.Text.Trim();

            // These lines run after the first Display assignments, so these check boxes decide the
            // stored Display flags. DisplaySOPs is set only here.
            operationPrefs.DisplayATM = chkATM.Checked;
            operationPrefs.DisplayCertifications = chkCertifications.Checked;
            operationPrefs.DisplayInspections = chkInspections.Checked;
            operationPrefs.DisplayLicenses = chkLicenses.Checked;
            operationPrefs.DisplayProjects = chkProjects.Checked;
            operationPrefs.DisplaySafety = chkSafety.Checked;
            operationPrefs.DisplayServices = chkServices.Checked;
            operationPrefs.DisplaySOPs = chkSOPs.Checked;

        }

        /// <summary>
        /// The chkJobIsTask box is shown only while the job form number is exactly 3. Hiding it
        /// does not change its Checked state.
        /// </summary>
        private void spinJobForm_EditValueChanged(object sender, EventArgs e)
        {
            if (spinJobForm.Value == 3)
            {
                //JIT
                chkJobIsTask.Visible = true;
            }
            else
            {
                chkJobIsTask.Visible = false;
            }
        }

        private void btnBackup_Click(object sender, EventArgs e)
        {      
        }

        /// <summary>
        /// Ticking auto-email also ticks every-change and all four notify boxes. Unticking it
        /// leaves them as they are. If chkEveryChange was unticked, setting it raises
        /// chkEveryChange_CheckedChanged, which sets the same four boxes again. chkAutoEmail is
        /// also the box read for Prefs.AutoEmail and jobPrefs.AutoEmail.
        /// </summary>
        private void chkAutoEmail_CheckedChanged(object sender, EventArgs e)
        {
            if (chkAutoEmail.CheckState == System.Windows.Forms.CheckState.Checked)
            {
                this.chkEveryChange.Checked = true;
                this.chkNotifyTech.Checked = true;
                this.chkNotifyClient.Checked = true;
                this.chkNotifyCustomer.Checked = true;
                this.chkNotifySupervisor.Checked = true;
            }
        }

        /// <summary>
        /// Ticking every-change ticks the four notify boxes; unticking it clears none of them.
        /// </summary>
        private void chkEveryChange_CheckedChanged(object sender, EventArgs e)
        {
            if (chkEveryChange.CheckState == System.Windows.Forms.CheckState.Checked)
            {
                this.chkNotifyTech.Checked = true;
                this.chkNotifyClient.Checked = true;
                this.chkNotifyCustomer.Checked = true;
                this.chkNotifySupervisor.Checked = true;
            }
        }

        /// <summary>
        /// The dialog is modal, so RefreshData runs only after it closes, whatever the user chose
        /// in it. The using block disposes the dialog afterwards.
        /// </summary>
        private void btnAddTip_Click(object sender, EventArgs e)
        {
            using (CRUDTip f = new CRUDTip(0))
            {
                f.ShowDialog();
                RefreshData();
            }
        }

        /// <summary>
        /// Button2 makes No the default answer, so pressing Enter on the prompt cancels the delete.
        /// </summary>
        private void btnDeleteTip_Click(object sender, EventArgs e)
        {
            if (DevExpress.XtraEditors.XtraMessageBox.Show("Are you sure you want to delete this Tip?", "Are you sure", System.Windows.Forms.MessageBoxButtons.YesNo, System.Windows.Forms.MessageBoxIcon.Question, System.Windows.Forms.MessageBoxDefaultButton.Button2) == System.Windows.Forms.DialogResult.Yes)
            {
                // The ID is taken from the focused grid row. Convert.ToInt32 turns a null cell
                // value into 0.
                int rowHandle = Convert.ToInt32(gvw.GetFocusedRowCellValue("ID"));
                NorlaVio.BusinessEntities.Tip t = BusinessLogicLayer.Tips.FindByID(rowHandle);

                // An audit entry is written only when Delete reports success, but the grid is
                // refreshed in both cases.
                if (BusinessLogicLayer.Tips.Delete(t))
                {
                    Utils.UpdateAudit("DELETE Contact: " + t.Title, GlobalVars.gintUserID);
                }
                RefreshData();
            }
        }

        /// <summary>
        /// Every tip is marked as not shown and saved one by one. A single audit entry is written
        /// after the loop, not one per tip.
        /// </summary>
        private void btnResetTips_Click(object sender, EventArgs e)
        {
            if (DevExpress.XtraEditors.XtraMessageBox.Show("Are you sure you want to reset all Tips?", "Are you sure", System.Windows.Forms.MessageBoxButtons.YesNo, System.Windows.Forms.MessageBoxIcon.Question, System.Windows.Forms.MessageBoxDefaultButton.Button2) == System.Windows.Forms.DialogResult.Yes)
            {
                List<NorlaVio.BusinessEntities.Tip> tips = BusinessLogicLayer.Tips.Find();
                foreach (NorlaVio.BusinessEntities.Tip tip in tips)
                {
                    tip.Shown = false;
                    // A foreach iteration variable cannot be passed by ref in C#, so the tip is
                    // copied into a local before Save is called.
                    NorlaVio.BusinessEntities.Tip t = tip;
                    BusinessLogicLayer.Tips.Save(ref t);
                }
                Utils.UpdateAudit("Reset Tips", NorlaVio.BusinessLogicLayer.GlobalVars.gintUserID);
                RefreshData();
            }
        }

        /// <summary>
        /// chkTips and chkShowTips mirror each other, so a change to either one shows in both.
        /// Prefs.ShowTips is read from chkTips.
        /// </summary>
        private void chkTips_CheckedChanged(object sender, EventArgs e)
        {
            chkShowTips.CheckState = chkTips.CheckState;
        }

        private void chkShowTips_CheckedChanged(object sender, EventArgs e)
        {
            chkTips.CheckState = chkShowTips.CheckState;
        }

        private void spinPOLimit_EditValueChanged(object sender, EventArgs e)
        {
        }

        private void spinInvLimit_EditValueChanged(object sender, EventArgs e)
        {
        }

        /// <summary>
        /// The user-layouts option is shown only while save-layouts is ticked. Hiding it does not
        /// clear it, so GetDataFromControls still stores its Checked value.
        /// </summary>
        private void chkSaveLayouts_CheckedChanged(object sender, EventArgs e)
        {
            if (chkSaveLayouts.CheckState == CheckState.Checked)
            {
                chkUserLayouts.Visible = true;
            }
            else
            {
                chkUserLayouts.Visible = false;
            }
        }

        /// <summary>
        /// The part-stocks option is shown only while part POs are enforced. Hiding it does not
        /// clear it, so CheckPartStocks is still stored from its Checked value.
        /// </summary>
        private void chkEnforcePartPOs_CheckedChanged(object sender, EventArgs e)
        {
            if (chkEnforcePartPOs.CheckState == CheckState.Checked)
            {
                chkPartStocks.Visible = true;
            }
            else
            {
                chkPartStocks.Visible = false;
            }
        }

        /// <summary>
        /// The count is shown in the closing message. It counts each asset passed to CalcLatLong,
        /// whatever that call does.
        /// </summary>
        private void btnSetLatLongs_Click(object sender, EventArgs e)
        {
            int updated = 0;
            // get all Equip and calc address where Latitude is empty or zero
            List<Equipment> equipments = Equipments.Find();
            foreach (Equipment eq in equipments)
            {
                // Only a blank or whitespace latitude, or the exact text "0", is treated as
                // missing; "0.0" is not. With 10 assets, where 3 are blank, 1 is "0" and 1 is
                // "0.0", CalcLatLong runs 4 times and the message reports 4.
                if (String.IsNullOrWhiteSpace(eq.Latitude) || eq.Latitude == "0")
                {
                    Equipments.CalcLatLong(eq);
                    updated = updated + 1;
                }
            }
            XtraMessageBox.Show("Geo data for " + updated + " assets updated", "Process finished");
        }

    }

}

/*
 * Copies the stored preference values into the editor controls of the Preferences form, one
 * settings area at a time: setup, accounting, equipment, customers, projects, jobs, documents,
 * quotes, stock, operations, mapping, phone and communications, invoices, AI settings and
 * notification email lists. The values come from the objects Sys, Prefs, AISys, WAPsys and the
 * fields ending in Prefs, which must already hold loaded data when the method runs. Stored codes
 * for service base and map provider become display text through switch statements, and the
 * external accounting flags are turned into one radio group index. Several controls are written
 * more than once, so the order of the statements decides what the user finally sees. The method
 * also reads the file version of an SDK library from disk to complete a label.
 */
using System;
using System.Diagnostics;
using System.Drawing;
using System.Windows.Forms;
using DevExpress.XtraEditors;
using DevExpress.XtraEditors.Controls;
using System.Xml.Serialization;
using NorlaVio.BusinessEntities;
using NorlaVio.BusinessLogicLayer;

namespace NorlaVio.UserInterface
{
    public partial class Preferences : XtraForm
    {
        /// <summary>
        /// Works as a straight sequence of assignments with no checks, so the objects it reads must
        /// be set before the call; a null commPrefs, equipPrefs or other field ending in Prefs
        /// throws NullReferenceException where it is first read, and every control after that point
        /// keeps its old value. The order matters: when one control is assigned twice, the later
        /// line wins. The SDK version label is appended to rather than replaced, so calling this
        /// method a second time on the same form repeats the version text.
        /// </summary>
        private void BindDataToControls()
        {
            // SETUP OPTIONS
            txtSystemName.Text = Sys.SystemName;
            // Plain copies from Sys; nothing here trims, validates or formats the strings before
            // they reach the text boxes.
            txtABN.Text = Sys.ABN;
            txtAddr1.Text = Sys.Address1;
            txtAddr2.Text = Sys.Address2;
            txtCompany.Text = Sys.Company;
            txtCustName.Text = Sys.CustomerName;
            txtEmail.Text = Sys.Email;
            txtFax.Text = Sys.Fax;
            txtKeyCode.Text = Sys.KeyCode;
            txtPostCode.Text = Sys.PostCode;
            txtRegoNum.Text = Sys.RegoNum;
            // The sender address and SMTP server are written here and again in the communications
            // section from the same commPrefs fields, so both writes leave the same text.
            txtSenderEmail.Text = commPrefs.SenderEmail;
            txtSMTPServer.Text = commPrefs.SMTPServer;
            txtState.Text = Sys.State;
            txtSuburb.Text = Sys.Suburb;
            txtTradingAs.Text = Sys.TradingAs;
            txtVersion.Text = Sys.Version;
            txtWork.Text = Sys.WorkPhone;

            // Hands the Image held by Sys to the picture editor; nothing here resizes it, and if
            // the value is null the picture box is left empty.
            picClientLogo.Image = Sys.ClientLogo;

            chkAppLaunch.Checked = Prefs.AppLaunch;
            // These four check boxes are set through EditValue, which takes the stored value as an
            // object, while the others in this block use the Checked bool.
            chkManagerReport.EditValue = Prefs.ManagerRpt;
            chkTips.EditValue = Prefs.ShowTips;
            chkStartDiary.EditValue = Prefs.StartDiary;
            chkStartJobs.EditValue = Prefs.StartJobs;
            chkAutoEmail.Checked = Prefs.AutoEmail;
            chkAutoEdit.Checked = Prefs.AutoEdit;
            chkAutoConfirm.Checked = Prefs.AutoConfirm;
            chkSaveLayouts.Checked = Prefs.SaveLayouts;
            chkUserLayouts.Checked = Prefs.UserLayouts;

            // Folder paths are shown exactly as stored; nothing here checks that the folders
            // exist.
            txtRptPath.Text = Prefs.RptPath;
            txtBackupPath.Text = Prefs.BackupPath;
            txtMDFPath.Text = Prefs.MDFPath;

            //Determine External Accounting
            if (accountingPrefs.UseArrow == true)
            {
                // The four checks are separate if statements, not else-if, so when more than one
                // flag is true the last true one wins, in the order Arrow, MYOB, Quicken, Xero.
                // For example, if UseMYOB and UseXero are both true, the index is set to 1 and
                // then to 3. If no flag is true, SelectedIndex keeps whatever value it had before.
                rgExtAccounting.SelectedIndex = 0;
            }
            if (accountingPrefs.UseMYOB == true)
            {
                rgExtAccounting.SelectedIndex = 1;
            }
            if (accountingPrefs.UseQuicken == true)
            {
                rgExtAccounting.SelectedIndex = 2;
            }
            if (accountingPrefs.UseXero == true)
            {
                rgExtAccounting.SelectedIndex = 3;
            }

            chkAccountsActive.Checked = accountingPrefs.Active;
            chkCreditHold.Checked = accountingPrefs.EnforceCreditHold;
            chkFlagExportedAsPaid.Checked = accountingPrefs.FlagExportedAsPaid;

            //Assemble Equipment Register Preferences
            chkRoundHours.Checked = equipPrefs.RoundHours;
            chkEnforceCertifications.Checked = equipPrefs.EnforceCertification;
            chkEnforceServicing.Checked = equipPrefs.EnforceServices;
            chkSingleCustomer.Checked = equipPrefs.SingleCustomer;
            chkUseMetrics.Checked = equipPrefs.UseMetrics;
            chkLocationSpecific.Checked = equipPrefs.LocationSpecific;
            chkAutomaticUpdates.Checked = equipPrefs.AutomaticUpdates;

            // Form number and day counts go into spin editors, whose Value is a decimal, so the
            // stored numbers are shown as decimal values.
            spinCRUDForm.Value = equipPrefs.CRUDForm;
            spinPrestartDays.Value = equipPrefs.DaysNoPreStart;
            spinContactDays.Value = equipPrefs.DaysNoContact;

            // This raw ServiceBase number does not stay in the editor, because the switch below
            // always replaces it with display text.
            cbServiceBase.EditValue = equipPrefs.ServiceBase;

            dteLastContact.DateTime = equipPrefs.LastEquipContactDate;
            txtLastPlantID.Text = equipPrefs.LastPlantID;
            txtPlantPrefix.Text = equipPrefs.PlantPrefix;

            txtAssetDefaultTab.Text = equipPrefs.DefaultTab;

            spinDefaultServiceInterval.Value = equipPrefs.DefaultServiceInterval;
            // Turns the stored service base code into the text the combo box shows: 0 gives
            // months, 1 gives hour meter and 2 gives odometer. Any other value, including a
            // negative one, falls to the default and shows the same text as 0. For example, a
            // stored 7 is displayed as Chronological (Months).
            switch (equipPrefs.ServiceBase)
            {
                case (0):
                    cbServiceBase.EditValue = "Chronological (Months)";
                    break;
                case (1):
                    cbServiceBase.EditValue = "Hour Meter";
                    break;
                case (2):
                    cbServiceBase.EditValue = "Odometer";
                    break;
                default:
                    cbServiceBase.EditValue = "Chronological (Months)";
                    break;
            }

            //Assemble Customer Details
            txtCustomerNum.Text = customerPrefs.LastCustomerID;
            // Customer numbering values are shown as stored; the last customer ID is a string, so
            // any prefix or padding it holds stays as it is.
            dteLastCustomerDate.DateTime = customerPrefs.LastContactDate;
            spinCustomerCRUD.Value = customerPrefs.CRUDForm;

            txtCustomerPrefix.Text = customerPrefs.Prefix;
            // This box is written again in the email section from WAPsys.CustomerEmails, and that
            // later value is the one left on screen.
            txtCustomerEmails.Text = customerPrefs.NotificationEmails;
            chkEnforceCustomerQA.Checked = customerPrefs.EnforceQA;
            chkCustomerAutoEmail.Checked = customerPrefs.AutoEmail;
            chkCustomerAutoConfirm.Checked = customerPrefs.AutoConfirm;
            chkCustomerAutoEdit.Checked = customerPrefs.AutoEdit;
            chkCustomerAutoClose.Checked = customerPrefs.AutoClose;
            chkEncryptCC.Checked = customerPrefs.EncryptCCDetails;
            txtCCEncryptKey.Text = customerPrefs.EncryptionKey;

            txtCustomerDefaultTab.Text = customerPrefs.DefaultTab;
            // Reads the same NotificationEmails field that was given to txtCustomerEmails above.
            txtCustomerNotificationEmails.Text = customerPrefs.NotificationEmails;

            //Assemble Project Preferences
            txtLastProjectNum.Text = projectPrefs.LastProjectNum;
            txtProjectNotificationEmails.Text = projectPrefs.NotificationEmails;
            txtProjectPrefix.Text = projectPrefs.ProjectPrefix;

            spinProjectForm.Value = projectPrefs.ProjectForm;
            dteLastProject.DateTime = projectPrefs.LastProjectDate;

            memoProjectTerms.Text = projectPrefs.ProjectConditions;

            chkProjectAutoEmail.Checked = projectPrefs.AutoEmail;
            chkProjectCustomerNotify.Checked = projectPrefs.CustNotif;
            chkProjectEveryChange.Checked = projectPrefs.EveryChange;
            chkProjectSuperNotify.Checked = projectPrefs.SuperNotif;
            chkProjectClientNotify.Checked = projectPrefs.ClientNotif;
            // The project flags map one to one to check boxes; CustNotif, SuperNotif and
            // ClientNotif become the customer, supervisor and client notify boxes.
            chkAutoProjectNum.Checked = projectPrefs.AutoProjectNum;
            chkComplexCalcs.Checked = projectPrefs.ComplexCalculations;
            chkProjectStores.Checked = projectPrefs.UseProjectStores;

            // Writes four check boxes again through EditValue. chkAppLaunch, chkAutoEdit and
            // chkAutoEmail get the same Prefs values they already received through Checked.
            // chkEnforceQA is overwritten later from phonePrefs.EnforceQA, so that is the value it
            // ends with.
            chkAppLaunch.EditValue = Prefs.AppLaunch;
            chkAutoEdit.EditValue = Prefs.AutoEdit;
            chkAutoEmail.EditValue = Prefs.AutoEmail;
            chkEnforceQA.EditValue = Prefs.EnforceQA;

            //Assemble Job Preferences
            txtLastJobNum.Text = jobPrefs.LastJobNum;
            dteLastJobDate.DateTime = jobPrefs.LastJobDate;
            txtJobPrefix.Text = jobPrefs.JobPrefix;

            // Job flags and numbers are set through EditValue, so each editor receives the stored
            // value as an object and does its own conversion.
            chkAutoJobNum.EditValue = jobPrefs.AutoJobNum;
            chkEveryChange.EditValue = jobPrefs.EveryChange;
            chkNotifyClient.EditValue = jobPrefs.ClientNotif;
            chkNotifyCustomer.EditValue = jobPrefs.CustNotif;
            chkNotifySupervisor.EditValue = jobPrefs.SuperNotif;
            chkNotifyTech.EditValue = jobPrefs.TechNotif;
            // chkRoundHours was set from equipPrefs.RoundHours in the equipment block, and this
            // line replaces it with jobPrefs.RoundHours. The box therefore shows the job setting
            // whenever the two differ.
            chkRoundHours.EditValue = jobPrefs.RoundHours;
            chkSWMS.EditValue = jobPrefs.UseSWMS;
            spinBillingInterval.EditValue = jobPrefs.BillingInterval;
            spinDefaultRate.EditValue = jobPrefs.DefaultRate;
            spinJobForm.EditValue = jobPrefs.JobForm;
            chkUnifyInspectionJobs.Checked = jobPrefs.UnifyInspectionJobs;

            memoJobConditions.Text = jobPrefs.JobConditions;

            // The combo box gets the stored status value itself, so what it displays depends on
            // that value matching one of the editor's items.
            xcbNewJobStatus.EditValue = jobPrefs.NewJobStatus;

            txtJobDefaultTab.Text = jobPrefs.DefaultTab;
            chkTaskUpdatesJob.EditValue = jobPrefs.TaskUpdatesJob;
            chkEnforcePartPOs.EditValue = jobPrefs.EnforcePartsPOs;
            chkPartStocks.EditValue = jobPrefs.CheckPartStocks;
            // GoodsTime goes into a spin editor as its decimal Value, like the other numeric
            // settings.
            spinGoodsTime.Value = jobPrefs.GoodsTime;

            //Assemble Document Preferences
            txtLastDocNum.Text = docPrefs.LastDocNum;
            // Unlike the other date editors, which are given DateTime, this one is set through
            // EditValue with the stored date as an object.
            dteLastDoc.EditValue = docPrefs.LastDocDate;
            txtDocPrefix.Text = docPrefs.DocPrefix;

            chkAutoDocNum.Checked = docPrefs.AutoDocNum;
            chkDocAutoEmail.Checked = docPrefs.AutoDocEmail;
            chkDocEveryChange.Checked = docPrefs.DocEveryChange;
            chkDocNotifyClient.Checked = docPrefs.DocClientNotif;
            chkDocNotifySupervisor.Checked = docPrefs.DocSuperNotif;
            txtDocNotificationEmails.Text = docPrefs.DocNotificationEmails;
            chkDeleteFileFromFolder.Checked = docPrefs.DeleteFileFromFolder;

            //Assemble Quote Preferences
            txtQuotePrefix.Text = quotePrefs.QuotePrefix;
            txtLastQuoteNum.Text = quotePrefs.LastQuoteNum;
            dteLastQuoteDate.DateTime = quotePrefs.LastQuoteDate;

            chkAutoQuoteEmail.Checked = quotePrefs.AutoQuoteEmail;
            chkAutoQuoteNum.Checked = quotePrefs.AutoQuoteNum;
            chkQuoteCustNotif.Checked = quotePrefs.QuoteCustNotif;
            chkQuoteEveryChange.Checked = quotePrefs.QuoteEveryChange;
            chkQuoteSuperNotif.Checked = quotePrefs.QuoteSuperNotif;

            // The admin and margin percentages are shown as the stored numbers; nothing here
            // converts them between fractions and whole percentages.
            spinDefaultAdminPercentage.Value = quotePrefs.DefaultAdminPercentage;
            spinDefaultMarginPercentage.Value = quotePrefs.DefaultMarginPercentage;
            spinQuoteForm.Value = quotePrefs.QuoteForm;

            txtQuoteNotificationEmails.Text = quotePrefs.QuoteNotificationEmails;

            //Assemble Stock Preferences
            txtLastPONum.Text = stockPrefs.LastPONum;
            dteLastPO.DateTime = stockPrefs.LastPODate;

            chkAutoPONum.Checked = stockPrefs.AutoPONum;
            // The purchase order limit is shown as a number in the spin editor; the related
            // notification emails and default PO text go into memo editors so they can span
            // several lines.
            spinPOLimit.Value = stockPrefs.PurchaseOrderLimit;

            memoPOEmails.Text = stockPrefs.NotificationEmails;
            memoPOText.Text = stockPrefs.PODefaultText;

            chkMultiStockLocations.Checked = stockPrefs.MultiStockLocations;

            //Assemble Operations Preferences
            txtLastIncidentNum.Text = operationPrefs.LastIncidentNum;
            dteLastIncident.DateTime = operationPrefs.LastIncidentDate;
            chkAutoIncidentNum.Checked = operationPrefs.AutoIncidentNum;
            txtIncidentPrefix.Text = operationPrefs.IncidentPrefix;
            txtIncidentNotifications.Text = operationPrefs.IncidentNotificationEmails;

            chkIncidentAutoEmail.Checked = operationPrefs.AutoIncidentEmail;
            chkIncidentEveryChange.Checked = operationPrefs.IncidentEveryChange;
            chkIncidentNotifyClient.Checked = operationPrefs.IncidentClientNotif;
            chkIncidentNotifyCustomer.Checked = operationPrefs.IncidentCustNotif;
            chkIncidentNotifySuper.Checked = operationPrefs.IncidentSuperNotif;

            // The inspection controls read the Prestart fields of operationPrefs, so the screen
            // says inspection where the data says prestart.
            txtLastInspectionNum.Text = operationPrefs.LastPrestartNum;
            dteLastInspection.DateTime = operationPrefs.LastPrestartDate;
            chkAutoInspectionNum.Checked = operationPrefs.AutoPrestartNum;
            txtInspectionPrefix.Text = operationPrefs.PrestartPrefix;

            chkInspectAutoEmail.Checked = operationPrefs.AutoPrestartEmail;
            chkInspectEveryChange.Checked = operationPrefs.PrestartEveryChange;
            chkInspectNotifyClient.Checked = operationPrefs.PrestartClientNotif;
            chkInspectNotifyCustomer.Checked = operationPrefs.PrestartCustNotif;
            chkInspectNotifySupervisor.Checked = operationPrefs.PrestartSuperNotif;
            txtInspectionEmails.Text = operationPrefs.PrestartNotificationEmails;
            // These display flags are shown again near the end of the method in a second set of
            // check boxes; chkATM and chkServices are the same controls in both places and get the
            // same values twice.
            chkInspectionsOnOff.Checked = operationPrefs.DisplayInspections;
            chkCertificationOnOff.Checked = operationPrefs.DisplayCertifications;
            chkLicensingOnOff.Checked = operationPrefs.DisplayLicenses;
            chkSafetyOnOff.Checked = operationPrefs.DisplaySafety;
            chkATM.Checked = operationPrefs.DisplayATM;
            chkServices.Checked = operationPrefs.DisplayServices;
            chkProjectsOnOff.Checked = operationPrefs.DisplayProjects;

            txtLastTimesheetNum.Text = operationPrefs.LastTimesheetNum;
            dteLastTimesheet.DateTime = operationPrefs.LastTimesheetDate;
            chkAutoTimesheetNum.Checked = operationPrefs.AutoTimesheetNum;
            txtTimesheetPrefix.Text = operationPrefs.TimesheetPrefix;

            chkTimesheetAutoEmail.Checked = operationPrefs.AutoTimesheetEmail;
            chkTimesheetEveryChange.Checked = operationPrefs.TimesheetEveryChange;
            chkTimesheetNotifyClient.Checked = operationPrefs.TimesheetClientNotif;
            chkTimesheetNotifyCustomer.Checked = operationPrefs.TimesheetCustNotif;
            chkTimesheetNotifySupervisor.Checked = operationPrefs.TimesheetSuperNotif;
            txtTimesheetEmails.Text = operationPrefs.TimesheetNotificationEmails;

            spinTimeForm.Value = operationPrefs.TimesheetForm;
            spinShiftHours.Value = operationPrefs.ShiftHours;
            spinShiftMaxHours.Value = operationPrefs.ShiftMaxHours;
            spinOrdinaryHours.Value = operationPrefs.OrdinaryHours;
            spinOvertime1.Value = operationPrefs.OverTime1;
            spinOvertime2.Value = operationPrefs.OverTime2;
            // The stored overtime code is used directly as a position in the radio group, so 0
            // selects the first item. The order of the items therefore has to match the codes that
            // are saved.
            rgOvertime.SelectedIndex = operationPrefs.OverTimePaid;

            //Assemble Mapping Prefs
            chkAutoCalcGeo.Checked = MapPrefs.AutoCalcGeo;
            chkUseAssetAddressForGeo.Checked = MapPrefs.UseAssetAddress;
            chkUseCustomerAddressForGeo.Checked = MapPrefs.UseCustomerAddress;
            spinZoom.Value = MapPrefs.MapZoomLevel;
            txtMarkerImage.Text = MapPrefs.MapMarkerImage;
            // Turns the provider code into the combo box text: each code from 0 to 15 maps to one
            // provider name. Any other value, including a negative one, falls back to Google Maps,
            // the same as 0. For example, 9 shows Open Street Maps and 20 shows Google Maps. The
            // text is set through Text rather than by index.
            switch (MapPrefs.MapProvider)
            {
                case 0:
                    cbMapProvider.Text = "Google Maps";
                    break;
                case 1:
                    cbMapProvider.Text = "Google Satellite Maps";
                    break;
                case 2:
                    cbMapProvider.Text = "Google Terrain Maps";
                    break;
                case 3:
                    cbMapProvider.Text = "Bing Maps";
                    break;
                case 4:
                    cbMapProvider.Text = "Bing Hybrid Maps";
                    break;
                case 5:
                    cbMapProvider.Text = "Bing Satellite Maps";
                    break;
                case 6:
                    cbMapProvider.Text = "Open Cycle Maps";
                    break;
                case 7:
                    cbMapProvider.Text = "Open Cycle Landscape Maps";
                    break;
                case 8:
                    cbMapProvider.Text = "Open Cycle Transport Maps";
                    break;
                case 9:
                    cbMapProvider.Text = "Open Street Maps";
                    break;
                case 10:
                    cbMapProvider.Text = "Open Street Quest Maps";
                    break;
                case 11:
                    cbMapProvider.Text = "Open Street Quest Hybrid Maps";
                    break;
                case 12:
                    cbMapProvider.Text = "WikiMapia";
                    break;
                case 13:
                    cbMapProvider.Text = "Yahoo Maps";
                    break;
                case 14:
                    cbMapProvider.Text = "Yahoo Hybrid Maps";
                    break;
                case 15:
                    cbMapProvider.Text = "Yahoo Satellite Maps";
                    break;
                default:
                    cbMapProvider.Text = "Google Maps";
                    break;
            }

            //Assemble Phone Prefs
            chkAutoEmailCalls.Checked = phonePrefs.AutoEmail;
            chkEmailToCustomer.Checked = phonePrefs.EmailToCustomer;
            chkEmailToReferred.Checked = phonePrefs.EmailToReferred;
            // This is the last write to chkEnforceQA, so the phone setting replaces the
            // Prefs.EnforceQA value set in the project block.
            chkEnforceQA.Checked = phonePrefs.EnforceQA;
            txtPhoneNotificationEmails.Text = phonePrefs.NotificationEmails;

            chkHasEmail.Checked = commPrefs.HasEmail;
            chkHasSkype.Checked = commPrefs.HasSkype;
            chkHasSMS.Checked = commPrefs.HasSMS;
            chkHasTwitter.Checked = commPrefs.HasTwitter;
            chkLinkedIn.Checked = commPrefs.HasLinkedIn;
            txtSMTPServer.Text = commPrefs.SMTPServer;
            txtSenderEmail.Text = commPrefs.SenderEmail;
            txtBCCEmail.Text = commPrefs.BCCEmail;

            // Port numbers for the pole display, docket printer and cash drawer are shown as
            // numbers only; nothing here checks whether those ports exist.
            spinPoleDisplayPort.Value = commPrefs.PoleDisplayPort;
            spinDocketPrinterPort.Value = commPrefs.DocketPrinterPort;
            spinCashDrawerPort.Value = commPrefs.CashDrawerPort;

            // SMS, Twitter and LinkedIn connection fields are copied as stored strings, one text
            // box each.
            txtSMSOriginator.Text = commPrefs.SMSOriginator;
            txtSMSURL.Text = commPrefs.SMSURL;
            txtSMSPassword.Text = commPrefs.SMSPassword;
            txtSMSUsername.Text = commPrefs.SMSUsername;

            txtTwitterAccessToken.Text = commPrefs.TwitterAccessToken;
            txtTwitterTokenSecret.Text = commPrefs.TwitterAccessTokenSecret;
            txtTwitterAPIKey.Text = commPrefs.TwitterAPIKey;
            txtTwitterConsumerKey.Text = commPrefs.TwitterConsumerKey;
            txtTwitterComsumerSecret.Text = commPrefs.TwitterConsumerSecret;
            txtTwitterPassword.Text = commPrefs.TwitterPassword;
            txtTwitterURI.Text = commPrefs.TwitterRequestURI;
            txtTwitterUsername.Text = commPrefs.TwitterUsername;

            txtLinkedInAccessToken.Text = commPrefs.LinkedInAccessToken;
            txtLinkedInTokenSecret.Text = commPrefs.LinkedInAccessTokenSecret;
            txtLinkedInAPIKey.Text = commPrefs.LinkedInAPIKey;
            txtLinkedInConsumerKey.Text = commPrefs.LinkedInConsumerKey;
            txtLinkedInConsumerSecret.Text = commPrefs.LinkedInConsumerSecret;
            txtLinkedInPassword.Text = commPrefs.LinkedInPassword;
            txtLinkedInURI.Text = commPrefs.LinkedInRequestURI;
            txtLinkedInUsername.Text = commPrefs.LinkedInUsername;

            //Assemble Invoice Prefs
            xcbInvGL.EditValue = invPrefs.DefaultGLAccount;
            memoInvNote.Text = invPrefs.DefaultInvNote;
            spinInvLimit.Value = invPrefs.InvoiceLimit;
            // Converts the date to text with ToShortDateString, which follows the current
            // culture's short date pattern. The box therefore shows the date in the user's
            // regional format and no time.
            txtLastInvDate.Text = invPrefs.LastInvoiceDate.ToShortDateString();
            // The invoice number is turned into a string with ToString, because the text box takes
            // text; it shows whatever the stored value's default formatting gives.
            txtLastInvoiceNum.Text = invPrefs.LastInvoiceNum.ToString();
            memoInvDisclaimer.Text = invPrefs.InvoiceDisclaimer;
            memoReceiptNote.Text = invPrefs.ReceiptMessage;

            //Assemble AI Preferences
            txtAIDataPath.Text = AISys.AIDataPath;
            txtAIDefaultForm.Text = AISys.AIFormName;
            txtAIFormPath.Text = AISys.AIFormPath;
            txtDefaultFieldEmail.Text = AISys.DefaultFieldEmail;
            txtHQEmail.Text = AISys.DefaultHQEmail;
            // The four stock lookup editors get the stored lookup values as objects, and each
            // editor's own items decide how the value is displayed.
            xcbStock1.EditValue = AISys.StockLookup1;
            xcbStock2.EditValue = AISys.StockLookup2;
            xcbStock3.EditValue = AISys.StockLookup3;
            xcbStock4.EditValue = AISys.StockLookup4;

            //Reads the file version from the shared file 'JalnoLor SDK.dll'
            FileVersionInfo info = FileVersionInfo.GetVersionInfo("JalnoLor SDK.dll");
            lblSDKVersion.Text = lblSDKVersion.Text + info.FileMajorPart + "." + info.FileMinorPart + "." + info.FileBuildPart;

            //Assemble Email Preferences
            txtCustomerEmails.Text = WAPsys.CustomerEmails;
            // These boxes come from WAPsys, not from the preference objects above. The customer
            // emails box, written before this line, ends up with WAPsys.CustomerEmails instead of
            // the customerPrefs list.
            txtEquipmentEmails.Text = WAPsys.EquipmentEmails;
            txtEmployeeEmails.Text = WAPsys.EmployeeEmails;
            txtQuoteEmails.Text = WAPsys.QuoteEmails;
            txtStockPartsEmails.Text = WAPsys.StockEmails;
            txtWorkshopEmails.Text = WAPsys.WorkshopEmails;
            txtJobEmails.Text = WAPsys.JobEmails;
            txtComplianceEmails.Text = WAPsys.ComplianceEmails;
            txtProjectEmails.Text = WAPsys.ProjectEmails;
            txtSupervisorEmails.Text = WAPsys.FaxEmails;

            // Each Display flag of operationPrefs feeds a second check box here as well as its
            // OnOff box above. chkATM and chkServices are set to the same values they already got,
            // and chkSOPs is set only here.
            chkATM.Checked = operationPrefs.DisplayATM;
            chkCertifications.Checked = operationPrefs.DisplayCertifications;
            chkInspections.Checked = operationPrefs.DisplayInspections;
            chkLicenses.Checked = operationPrefs.DisplayLicenses;
            chkProjects.Checked = operationPrefs.DisplayProjects;
            chkSafety.Checked = operationPrefs.DisplaySafety;
            chkServices.Checked = operationPrefs.DisplayServices;
            chkSOPs.Checked = operationPrefs.DisplaySOPs;
        }
    }
}

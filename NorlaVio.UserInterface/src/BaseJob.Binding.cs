using System;
using System.Windows.Forms;
using DevExpress.XtraEditors;
using System.Collections.Generic;
using DevExpress.XtraBars;
using DevExpress.XtraEditors.Repository;
using DevExpress.XtraMap;
using DevExpress.XtraRichEdit;

namespace NorlaVio.UserInterface
{
    public partial class BaseJob : XtraForm
    {
        // It inherits from XtraForm and the actual form that uses it inherits from this class.
        protected void LockControls(bool boolLock)
        {
            // This procedure locks to unlocks all controls on the Job Form and formats it for either new records or existing records
            if (BusinessLogicLayer.Employees.Authorise(BusinessLogicLayer.GlobalVars.gcEffectivePermissions, editPermission))
            {
                // A fresh history record is created on every authorised lock or unlock. SaveJob
                // relies on this to find activity non-null and write a history entry for the save.
                activity = new BusinessEntities.JobHistory();

                txtJobNum.Properties.ReadOnly = boolLock;
                txtJobPrefix.Properties.ReadOnly = boolLock;
                xcbParents.Properties.ReadOnly = boolLock;
                xcbJobStatus.Properties.ReadOnly = boolLock;
                xcbJobType.Properties.ReadOnly = boolLock;
                xcbCategory.Properties.ReadOnly = boolLock;
                xcbDepartments.Properties.ReadOnly = boolLock;
                xcbCustomer.Properties.ReadOnly = boolLock;
                memoAddress.Properties.ReadOnly = boolLock;
                txtCustomerContact.Properties.ReadOnly = boolLock;
                txtCustOrderNum.Properties.ReadOnly = boolLock;
                memoDescription.Properties.ReadOnly = boolLock;
                xcbBookedInBy.Properties.ReadOnly = boolLock;
                xcbRequestedBy.Properties.ReadOnly = boolLock;
                xcbAllocated.Properties.ReadOnly = boolLock;
                xcb2ndTech.Properties.ReadOnly = boolLock;
                xcbSupervisor.Properties.ReadOnly = boolLock;
                xcbResponse.Properties.ReadOnly = boolLock;
                xcbFailureMode.Properties.ReadOnly = boolLock;
                xcbCause.Properties.ReadOnly = boolLock;
                xcbChargeType.Properties.ReadOnly = boolLock;
                xcbSatisfaction.Properties.ReadOnly = boolLock;
                xcbFailureMode.Properties.ReadOnly = boolLock;
                xcbJobLocations.Properties.ReadOnly = boolLock;
                chkSLA.Properties.ReadOnly = boolLock;
                chkSM.Properties.ReadOnly = boolLock;
                chkParts.Properties.ReadOnly = boolLock;
                memoJobNotes.Properties.ReadOnly = boolLock;
                memoJobComments.Properties.ReadOnly = boolLock;
                memoSafetyNotes.Properties.ReadOnly = boolLock;
                xcbClients.Properties.ReadOnly = boolLock;
                txtClientOrder.Properties.ReadOnly = boolLock;
                txtDebtorCode.Properties.ReadOnly = boolLock;
                txtQuoteNum.Properties.ReadOnly = boolLock;
                xcbEquipment.Properties.ReadOnly = boolLock;
                txtEquipDescrip.Properties.ReadOnly = boolLock;
                xcbEquipType.Properties.ReadOnly = boolLock;
                txtLat.Properties.ReadOnly = boolLock;
                txtLong.Properties.ReadOnly = boolLock;
                spinCurrentHours.Properties.ReadOnly = boolLock;
                spinCurrentKlms.Properties.ReadOnly = boolLock;
                spinLastServicedHours.Properties.ReadOnly = boolLock;
                spinLastServicedKs.Properties.ReadOnly = boolLock;
                memoLocation.Properties.ReadOnly = boolLock;

                dteJobIn.Properties.ReadOnly = boolLock;
                timeJobIn.Properties.ReadOnly = boolLock;
                dteEquipIn.Properties.ReadOnly = boolLock;
                timeEquipIn.Properties.ReadOnly = boolLock;
                dteQuoted.Properties.ReadOnly = boolLock;
                timeQuoted.Properties.ReadOnly = boolLock;
                dteApproved.Properties.ReadOnly = boolLock;
                timeApproved.Properties.ReadOnly = boolLock;
                dteJobDue.Properties.ReadOnly = boolLock;
                timeJobDue.Properties.ReadOnly = boolLock;
                dteRepaired.Properties.ReadOnly = boolLock;
                timeRepaired.Properties.ReadOnly = boolLock;
                dtePickedUp.Properties.ReadOnly = boolLock;
                timePickedUp.Properties.ReadOnly = boolLock;
                dteInvoiced.Properties.ReadOnly = boolLock;
                timeInvoiced.Properties.ReadOnly = boolLock;
                dteJobCompleted.Properties.ReadOnly = boolLock;
                timeJobCompleted.Properties.ReadOnly = boolLock;

                memoActivity.Properties.ReadOnly = boolLock;
                dteActivity.Properties.ReadOnly = boolLock;
                timeActivity.Properties.ReadOnly = boolLock;

                // Buttons use Enabled, while editors use ReadOnly so their values stay readable
                // when locked.
                btnJobIn.Enabled = !boolLock;
                btnJobDue.Enabled = !boolLock;
                btnPickedUp.Enabled = !boolLock;
                btnQuoted.Enabled = !boolLock;
                btnRepaired.Enabled = !boolLock;
                btnInvoiced.Enabled = !boolLock;
                btnEquipIn.Enabled = !boolLock;
                btnCompleted.Enabled = !boolLock;
                btnApproved.Enabled = !boolLock;
                btnMap.Enabled = !boolLock;
                btnParts.Enabled = !boolLock;
                btnAI.Enabled = !boolLock;

                // Locked mode shows New, Edit and Delete and hides Save. Unlocked mode does the
                // reverse, so Save is available only while editing.
                if (boolLock)
                {
                    // This means we are locking the screen down
                    btnNew.Visibility = BarItemVisibility.Always;
                    btnEdit.Visibility = BarItemVisibility.Always;
                    btnDelete.Visibility = BarItemVisibility.Always;
                    btnSave.Visibility = BarItemVisibility.Never;
                }
                else
                {
                    // This means we are unlocking the screen down
                    btnNew.Visibility = BarItemVisibility.Never;
                    btnEdit.Visibility = BarItemVisibility.Never;
                    btnDelete.Visibility = BarItemVisibility.Never;
                    btnSave.Visibility = BarItemVisibility.Always;
                }
            }
            else
            {
                // Without edit permission, no control changes state and no new history record is
                // created.
                XtraMessageBox.Show("You do not have permission to edit. Please see your supervisor", "Small problem");
            }
        }

        private void BindDataToControls()
        {
            // this method binds the values from the Job object to the Screen Controls

            txtJobNum.Text = Job.JobNum;
            txtJobPrefix.Text = "";
            xcbParents.EditValue = Job.ParentJob;
            xcbJobStatus.EditValue = Job.JobStatus;
            xcbJobType.EditValue = Job.JobType;
            xcbCategory.EditValue = Job.JobCategory;
            xcbDepartments.EditValue = Job.Department;
            chkSLA.Checked = Job.SLAJob;
            chkSM.Checked = Job.SchedMaintJob;
            xcbCustomer.EditValue = Job.CustomerID;
            txtCustomerContact.Text = Job.SiteContact;
            txtCustOrderNum.Text = Job.CustJobNum;
            xcbClients.EditValue = Job.ClientID;
            txtClientOrder.Text = Job.ClientJobNum;

            // When intID is 0, address and contact keep whatever the job fields above put there.
            if (intID != 0 && Customer != null)
            {
                // This will fill the customer details from the customer (existing job) or template (new job)
                // otherwise it's just left empty
                if (boolNew)
                {
                    // Format item 1 is used twice, so Addr1 "1 Main St", Addr2 "Unit 2" and Suburb
                    // "Town" give three lines, with " Town" last and starting with a space.
                    memoAddress.Text = string.Format("{0}{1}{2}{1} {3}", Customer.Addr1, Environment.NewLine, Customer.Addr2, Customer.Suburb);
                    txtCustomerContact.Text = Customer.FirstNames.Trim();
                }
                else
                {
                    memoAddress.Text = Job.SiteAddress.Trim();
                    txtCustomerContact.Text = Job.SiteContact.Trim();
                }
            }

            if (intID != 0 && Client != null)
            {
                // This will fill the debtor code from the client and the quote number from the job
                txtDebtorCode.Text = Client.AccountCode;
                txtQuoteNum.Text = Job.QuoteNum;
            }

            // Equipment details load only for a job with an ID. A missing Equipment object shows
            // "Unknown", while an Equipment with ID 0 leaves the description as it was.
            if (intID != 0)
            {
                xcbEquipment.EditValue = Job.SerialNum;

                if (Equipment != null)
                {
                    if (Equipment.ID > 0)
                    {
                        GetEquipmentDetails(Job.SerialNum);
                    }
                }
                else
                {
                    txtEquipDescrip.Text = "Unknown";
                }
            }
            memoDescription.Text = Job.Descrip;
            xcbResponse.EditValue = Job.Response;
            xcbFailureMode.EditValue = Job.FailureMode;
            xcbCause.EditValue = Job.Cause;
            xcbChargeType.EditValue = Job.Charge;
            xcbSatisfaction.EditValue = Job.CustomerSatisfaction;

            if (boolNew)
            {
                // A new job is always shown as booked in by the current user. An existing job
                // keeps the user who took it.
                xcbBookedInBy.EditValue = BusinessLogicLayer.GlobalVars.gintUserID;
            }
            else
            {
                xcbBookedInBy.EditValue = Job.TakenBy;
            }

            xcbJobLocations.EditValue = Job.Location;
            xcbRequestedBy.EditValue = Job.RequestedBy;
            xcbAllocated.EditValue = Job.AllocatedTo;
            xcb2ndTech.EditValue = Job.Tech2;
            xcbSupervisor.EditValue = Job.Supervisor;
            memoJobNotes.Text = Job.JobNotes;
            memoJobComments.Text = Job.JobComments;
            memoSafetyNotes.Text = Job.SafetyNotes;

            dteJobIn.DateTime = Job.JobIn;
            timeJobIn.Time = Job.JobIn;

            dteEquipIn.DateTime = Job.EquipmentIn;
            timeEquipIn.Time = Job.EquipmentIn;

            dteQuoted.DateTime = Job.Quoted;
            timeQuoted.Time = Job.Quoted;

            dteApproved.DateTime = Job.CustApproved;
            timeApproved.Time = Job.CustApproved;

            dteJobDue.DateTime = Job.DueDate;
            timeJobDue.Time = Job.DueDate;

            dteRepaired.DateTime = Job.Repaired;
            timeRepaired.Time = Job.Repaired;

            dtePickedUp.DateTime = Job.PickedUp;
            timePickedUp.Time = Job.PickedUp;

            dteInvoiced.DateTime = Job.InvoiceRaised;
            timeInvoiced.Time = Job.InvoiceRaised;

            dteJobCompleted.DateTime = Job.JobCompleted;
            timeJobCompleted.Time = Job.JobCompleted;

            boolScheduled = Job.JobBookmark;
            // Only the date part of the last update is shown in the title.
            this.Text = "Job Details [Last Updated: " + Job.Updated.ToShortDateString() + "]";

            // The Parts checkbox is only ever switched on here, never cleared, so it stays ticked
            // if the form is rebound after parts are removed.
            if (parts.Count > 0)
            {
                // This means we need to turn on the Parts Used checkbox
                chkParts.Checked = true;
            }
        }


        private void GetDataFromControls()
        {
            // This procedure binds the control values to the job object

            Job.JobNum = txtJobNum.Text.Trim();
            // Int32.Parse needs EditValue to hold a number as text. It is not treated the same way
            // as the Convert calls below.
            Job.ParentJob = Int32.Parse(xcbParents.EditValue.ToString());
            // Convert.ToInt32 turns a null EditValue into 0, so an empty lookup is saved as 0
            // rather than failing.
            Job.JobStatus = Convert.ToInt32(xcbJobStatus.EditValue);
            Job.JobType = Convert.ToInt32(xcbJobType.EditValue);
            Job.JobCategory = Convert.ToInt32(xcbCategory.EditValue);
            Job.Department = Convert.ToInt32(xcbDepartments.EditValue);
            Job.SLAJob = chkSLA.Checked;
            Job.SchedMaintJob = chkSM.Checked;
            Job.CustomerID = Convert.ToInt32(xcbCustomer.EditValue);
            Job.CustJobNum = txtCustOrderNum.Text.Trim();
            Job.SiteAddress = memoAddress.Text.Trim();
            Job.QuoteNum = txtQuoteNum.Text;

            // The length is tested on trimmed text, but the stored value is taken from the
            // untrimmed text.
            if (txtCustomerContact.Text.Trim().Length > 50)
            {
                Job.SiteContact = txtCustomerContact.Text.Substring(0, 49);
            }
            else
            {
                Job.SiteContact = txtCustomerContact.Text;
            }
            // If no client is picked, the customer doubles as the client, so ClientID is never
            // left unset when a customer exists.
            if (xcbClients.Text.Trim() == string.Empty)
            {
                Job.ClientID = Convert.ToInt32(xcbCustomer.EditValue);
            }
            else
            {
                Job.ClientID = Convert.ToInt32(xcbClients.EditValue);
            }
            
            Job.ClientJobNum = txtClientOrder.Text.Trim();
            Job.SerialNum = Convert.ToInt32(xcbEquipment.EditValue);
            Job.Descrip = memoDescription.Text.Trim();
            Job.Response = Convert.ToInt32(xcbResponse.EditValue);
            Job.FailureMode = Convert.ToInt32(xcbFailureMode.EditValue);
            Job.Cause = Convert.ToInt32(xcbCause.EditValue);
            Job.Charge = Convert.ToInt32(xcbChargeType.EditValue);
            Job.CustomerSatisfaction = Convert.ToInt32(xcbSatisfaction.EditValue);
            Job.Location = Convert.ToInt32(xcbJobLocations.EditValue);
            Job.TakenBy = Convert.ToInt32(xcbBookedInBy.EditValue);
            Job.RequestedBy = Convert.ToInt32(xcbRequestedBy.EditValue);
            Job.AllocatedTo = Convert.ToInt32(xcbAllocated.EditValue);
            Job.Tech2 = Convert.ToInt32(xcb2ndTech.EditValue);
            Job.Supervisor = Convert.ToInt32(xcbSupervisor.EditValue);
            // The date and time pickers are joined by formatting each as text in the current
            // culture and parsing the result back. For example, a date of 3 March with a time of
            // 14:30:45 gives 3 March at 14:30. Seconds are dropped because the short time string
            // leaves them out, and any time part of the date picker is discarded by .Date.
            Job.JobIn = Convert.ToDateTime(string.Concat(dteJobIn.DateTime.Date.ToShortDateString(), " ", timeJobIn.Time.ToShortTimeString()));
            Job.EquipmentIn = Convert.ToDateTime(string.Concat(dteEquipIn.DateTime.Date.ToShortDateString(), " ", timeEquipIn.Time.ToShortTimeString()));
            Job.Quoted = Convert.ToDateTime(string.Concat(dteQuoted.DateTime.Date.ToShortDateString(), " ", timeQuoted.Time.ToShortTimeString()));
            Job.DueDate = Convert.ToDateTime(string.Concat(dteJobDue.DateTime.Date.ToShortDateString(), " ", timeJobDue.Time.ToShortTimeString()));
            Job.CustApproved = Convert.ToDateTime(string.Concat(dteApproved.DateTime.Date.ToShortDateString(), " ", timeApproved.Time.ToShortTimeString()));
            Job.Repaired = Convert.ToDateTime(string.Concat(dteRepaired.DateTime.Date.ToShortDateString(), " ", timeRepaired.Time.ToShortTimeString()));
            Job.PickedUp = Convert.ToDateTime(string.Concat(dtePickedUp.DateTime.Date.ToShortDateString(), " ", timePickedUp.Time.ToShortTimeString()));
            Job.InvoiceRaised = Convert.ToDateTime(string.Concat(dteInvoiced.DateTime.Date.ToShortDateString(), " ", timeInvoiced.Time.ToShortTimeString()));
            Job.JobCompleted = Convert.ToDateTime(string.Concat(dteJobCompleted.DateTime.Date.ToShortDateString(), " ", timeJobCompleted.Time.ToShortTimeString()));
            // FTF is set to false on every save, whatever it held before.
            Job.FTF = false;
            Job.JobBookmark = boolScheduled;
            Job.JobNotes = memoJobNotes.Text.Trim();
            Job.JobComments = memoJobComments.Text.Trim();
            Job.SafetyNotes = memoSafetyNotes.Text.Trim();
            Job.UpdateUser = BusinessLogicLayer.GlobalVars.gstrUser;
            // The update stamp is local machine time. BindDataToControls shows this value in the
            // title bar.
            Job.Updated = DateTime.Now;
        }

        private bool CheckMandatory()
        {
            // This method checks all mandatory fields on the form
            if (String.IsNullOrEmpty(xcbJobStatus.Text))
            {
                // We don't have enough to proceed
                XtraMessageBox.Show("You have not specified a Job Status. This Job cannot be saved without a Job Status", "Small Problem");
                xcbJobStatus.Focus();
                return false;
            }

            if (String.IsNullOrEmpty(xcbJobType.Text))
            {
                // We don't have enough to proceed
                XtraMessageBox.Show("You have not specified a Job Type. This Job cannot be saved without a Job Type", "Small Problem");
                xcbJobType.Focus();
                return false;
            }

            if (String.IsNullOrEmpty(xcbBookedInBy.Text))
            {
                // We don't have enough to proceed
                XtraMessageBox.Show("You have not specified who booked in this job. This job cannot be saved without this information", "Small Problem");
                xcbBookedInBy.Focus();
                return false;
            }

            if (String.IsNullOrEmpty(memoDescription.Text))
            {
                // We don't have enough to proceed
                XtraMessageBox.Show("You have not provided details of the job. This Job cannot be saved without some detail", "Small Problem");
                memoDescription.Focus();
                return false;
            }

            // When this preference is on, a blank customer is filled with the first customer found
            // instead of blocking the save.
            bool blSetDefaultCustomer = Convert.ToBoolean(BusinessLogicLayer.Equipment_Prefs.GetField(NorlaVio.BusinessEntities.Constants.Equipment_PrefFields.SingleCustomer));

            if (blSetDefaultCustomer)
            {
                if (String.IsNullOrEmpty(xcbCustomer.Text))
                {
                    // This means we need to pull the first customer record out and stuff it in the textbox.
                    List<BusinessEntities.Customer> listOfCustomers = BusinessLogicLayer.Customers.Find();
                    xcbCustomer.EditValue = listOfCustomers[0].ID;
                }
            }
            else
            {
                if (String.IsNullOrEmpty(xcbCustomer.Text))
                {
                    // We don't have enough to proceed
                    XtraMessageBox.Show("You have not provided Customer information for this job. This Job cannot be saved without a customer", "Small Problem");
                    xcbCustomer.Focus();
                    return false;
                }
            }

            // A SWMS is required only when the job type demands one. Focus goes to the job type,
            // since that is what sets the requirement.
            if (boolSWMSRequired == true && !boolhasSWMS)
            {
                XtraMessageBox.Show("You have not provided a SWMS for this job. You must create a SWMS before you can print or update this job.", "This job type requires a SWMS");
                xcbJobType.Focus();
                return false;
            }

            return true;
        }

        private void SaveJob()
        {
            // This method just updates the Job object with the details in the form.
            // It then asks the businesslogic layer to save it.
            if (CheckMandatory())
            {
                // A new job with automatic numbering takes the next number without asking.
                // Otherwise the user chooses, and answering No leaves the number to be typed by
                // hand.
                if (boolNew)
                {
                    // It's a new job so we need to generate a jobnumber
                    // unless the user has it set to generate this automagically
                    if (Convert.ToBoolean(jobPrefs.AutoJobNum))
                    {
                        // User has auto job number so just generate it and carry on
                        GetNextJobNum();
                    }
                    else
                    {
                        // This means we need to make sure they want it
                        DialogResult answer = XtraMessageBox.Show("Do you want NorlaVio to allocate a Job Number to this job?", "Job #", MessageBoxButtons.YesNo, MessageBoxIcon.Question);

                        if (answer == DialogResult.Yes)
                        {
                            GetNextJobNum();
                        }
                    }
                }

                // This check comes after job numbering on purpose. If the user declines an
                // automatic number and left the field blank, the save stops here even though
                // CheckMandatory passed, and nothing has been written yet.
                if (txtJobNum.Text.Trim() == string.Empty)
                {
                    // We don't have enough to proceed
                    XtraMessageBox.Show("You have not specified a Job Number. This Job cannot be saved without a Job Number", "Small Problem");
                    txtJobNum.Focus();
                    return;
                }

                // First bind the data on the form to the job object
                GetDataFromControls();

                // Now we save the job
                BusinessEntities.Job job = Job;
                BusinessLogicLayer.Jobs.Save(ref job);
                // Save takes the job by reference and returns it with its database ID, so a new
                // job gets its ID here. Later steps (phone call link, purchase orders, refresh)
                // rely on intID being set before they run.
                intID = job.ID;
                boolEditMode = false;
                BusinessLogicLayer.Utils.UpdateAudit("Save Job: " + Job.JobNum);

                // UpdateActivity must fill the record before it is saved, because the audit text
                // reads activity.NewStatus.
                if (activity != null)
                {
                    // This just updates the activity with the latest information and saves it to the database
                    UpdateActivity(false);
                    BusinessLogicLayer.JobHistorys.Save(ref activity);
                    BusinessLogicLayer.Utils.UpdateAudit(string.Format("Save Job Activity {0} - {1}", Job.JobNum, activity.NewStatus));
                }
                // Meters only ever move forward. An equal or lower value typed on the screen is
                // ignored, so a meter cannot be wound back from this form.
                if (Equipment != null)
                {
                    // This means that the Journals and Meters will be updated if the value entered in the 
                    // job screen for either Current or Last Serviced is greater than the existing value
                    if (spinCurrentHours.Value > Equipment.CurrentHours)
                    {
                        BusinessLogicLayer.Equipments.UpdateMeter(Equipment, "HOUR", spinCurrentHours.Value);
                    }

                    if (spinLastServicedHours.Value > Equipment.LastServicedHours)
                    {
                        BusinessLogicLayer.Equipments.UpdateLastServiced(Equipment, "HOUR", spinLastServicedHours.Value);
                    }

                    if (spinCurrentKlms.Value > Equipment.CurrentKilometres)
                    {
                        BusinessLogicLayer.Equipments.UpdateMeter(Equipment, "ODO", spinCurrentKlms.Value);
                    }

                    if (spinLastServicedKs.Value > Equipment.LastServicedKilometres)
                    {
                        BusinessLogicLayer.Equipments.UpdateLastServiced(Equipment, "ODO", spinLastServicedKs.Value);
                    }
                }
                if (oPhoneForm != null)
                {
                    // This means we need to assign the job to the phone call and save it
                    oPhoneForm.PhoneCall.JobID = job.ID;
                    oPhoneForm.xcbJobs.EditValue = job.ID;
                    oPhoneForm.SaveCall();
                }

                // Now send out the notifications for this job
                if (!string.IsNullOrEmpty(BusinessLogicLayer.GlobalVars.gstrSMTPServer))
                {
                    // With EveryChange on, notifications go out on every save. Otherwise they go
                    // out only when statusChanged is set.
                    if (jobPrefs.EveryChange)
                    {
                        // If this option is enabled then we do these things every time we update the job
                        if (jobPrefs.AutoEmail)
                        {
                            AutoEmail();
                        }
                        else
                        {
                            OpenAllNotifications("EMAIL");
                        }
                    }
                    else
                    {
                        // Otherwise we just do things if the status has changed
                        if (statusChanged)
                        {
                            if (jobPrefs.AutoEmail)
                            {
                                // If it is time to send out emails automatically then call that procedure
                                AutoEmail();        
                            }
                            else
                            {
                                // otherwise only open the notifications if there are SMS or Email Preferences set
                                if ((BusinessLogicLayer.GlobalVars.gboolSMS || BusinessLogicLayer.GlobalVars.gboolEmail))
                                {
                                    OpenAllNotifications("EMAIL");
                                }
                            }
                        }
                    }
                }
                else
                {
                    // No Email preferences set so let the user know about it
                    XtraMessageBox.Show("Your Communication Preferences are not configured. If you wish to notify people about this job, please configure your Communication Preferences (in the Control Files menu)", "Small Problem", MessageBoxButtons.OK, MessageBoxIcon.Exclamation);
                }

                // A job can be scheduled only when it has a primary technician.
                if (!string.IsNullOrEmpty(xcbAllocated.Text))
                {
                    // Because this job has a primary technician assigned, we can allow the user to Schedule it
                    btnScheduleJob.Enabled = true;
                }

                btnEmail.Enabled = true;

                // The BrideRa button needs a technician with an email address.
                if (Tech1 != null)
                {
                    // This means we can allow them to assign the job to an BrideRa
                    if (!string.IsNullOrWhiteSpace(Tech1.Email))
                    {
                        btnAI.Enabled = true;
                    }
                }

                // The buttons below are turned on whatever the tests above decided, so after a
                // save Schedule, Email and the BrideRa button are always enabled.
                RefreshData();

                // Reconfigure the screen for an existing job
                btnScheduleJob.Enabled = true;
                btnEmail.Enabled = true;
                btnAI.Enabled = true;

                btnRecurring.Visibility = BarItemVisibility.Always;
                boolNew = false;
                startingUp = false;
                // Locking runs the permission check again, so a user without edit permission sees
                // the permission message here even though the save itself has finished.
                LockControls(true);

                // Checking for out-of-stock parts happens only after the job is saved and locked,
                // so intID is the saved job's ID when purchase orders are raised.
                if (Convert.ToBoolean(BusinessLogicLayer.Job_Prefs.GetField(NorlaVio.BusinessEntities.Constants.Job_PrefFields.CheckPartStocks)))
                {
                    // First we have to determine whether any items are out of stock and actually in stock
                    List<BusinessEntities.StockItem> outofStock = new List<BusinessEntities.StockItem>();

                    // There is one stock lookup per part line. Two lines for the same stock item
                    // add that item to the list twice.
                    foreach (BusinessEntities.Part oPart in parts)
                    {
                        BusinessEntities.StockItem aStockItem = BusinessLogicLayer.StockItems.FindByID(oPart.StockItemID);

                        if (Convert.ToBoolean(BusinessLogicLayer.Job_Prefs.GetField(NorlaVio.BusinessEntities.Constants.Job_PrefFields.ShowThresholdOnly)))
                        {
                            // Only items with nothing on hand and nothing on order are listed. For
                            // example, on hand 0 and on order 2 is left out.
                            if (aStockItem.OnHandQty < 1 && aStockItem.OnOrderQty < 1)
                            {
                                outofStock.Add(aStockItem);
                            }
                        }
                        else
                        {
                            // With ShowThresholdOnly off, every part on the job is offered for
                            // ordering, whatever its stock level.
                            outofStock.Add(aStockItem);
                        }
                    }

                    if (outofStock.Count > 0)
                    {
                        // This means we need to create a purchase order for these items
                        if (XtraMessageBox.Show("Some parts for this job are out of stock (and not currently on order). Would you like to raise a purchase order for these items?", "Items out of stock", MessageBoxButtons.YesNo, MessageBoxIcon.Warning) == DialogResult.Yes)
                        {
                            ProcessJobParts oProcessJobParts = new ProcessJobParts(outofStock, intID);
                            oProcessJobParts.Show();
                            // The parts form is shown before it is asked to create orders, so the
                            // orders are built on a visible form.
                            oProcessJobParts.CreatePurchaseOrders();
                        }
                    }
                }
            }
        }
    }
}

/*
 * Event handlers for the project edit form. They open child forms and reports, rebuild the job
 * schedule for a project and its tasks, build status notifications, delete linked equipment,
 * employee and customer-order rows, and load or save grid layouts. Most handlers read shared form
 * state: the Project entity, intID and clientID, and the client, supervisor and status combo
 * boxes. That state must be set before the handlers run. Grid tabs fetch their data only when
 * selected, and after most edits the form reloads through RefreshData. Layout restore, layout save
 * and the filter-dialog option pick the grid by the selected tab's name, and only the timesheet,
 * people, equipment and documents tabs have one.
 */
using System;
using System.Collections.Generic;
using System.ComponentModel;
using System.Data;
using System.Linq;
using System.Net.Mail;
using System.Text;
using System.Threading.Tasks;
using System.Windows.Forms;
using DevExpress.Utils;
using DevExpress.XtraBars;
using DevExpress.XtraEditors;
using DevExpress.XtraEditors.Controls;
using DevExpress.XtraEditors.Repository;
using DevExpress.XtraGrid.Views.Grid;
using NorlaVio.BusinessLogicLayer;
using NorlaVio.BusinessEntities;
using DevExpress.XtraGrid.Columns;
using DevExpress.XtraPrinting;
using DevExpress.XtraRichEdit;
using DevExpress.XtraReports.UI;

namespace NorlaVio.UserInterface
{
    public partial class CRUDProject : DevExpress.XtraEditors.XtraForm
    {
        private void btnAddInvoices_Click(object sender, EventArgs e)
        {
            // Opens the invoice header editor modally for this form's client and project ids. The
            // using block disposes it once the dialog closes.
            using (CRUDInvoiceHeader frm = new CRUDInvoiceHeader(clientID,intID))
            {
                frm.ShowDialog();
            }
        }

        /// <summary>
        /// Rebuilds the whole schedule for the project from scratch. It creates one all-day project
        /// booking and, when a supervisor is chosen, a matching job booking for that supervisor. It
        /// can then add one pair of bookings for each recent task. Existing bookings for the job
        /// are removed first, so running it again replaces entries rather than adding duplicates.
        /// </summary>
        private void btnSchedule_ItemClick(object sender, ItemClickEventArgs e)
        {
            // The PO date must fall within the last twelve months and the target completion must
            // still lie ahead. A PO dated eleven months ago with completion due tomorrow passes. A
            // PO dated thirteen months ago, or a completion date of today, fails and goes to the
            // message at the end.
            if (Project.PODate > DateTime.Today.AddMonths(-12) && Project.TargetCompletion > DateTime.Today)
            {
                // Every existing project booking and job booking keyed to this project id is
                // deleted before the new ones are saved.
                List<ProjectBooking> pbs = ProjectBookings.FindBy(Constants.ProjectBookingFields.JobID, Project.ID);
                foreach (ProjectBooking pb in pbs)
                {
                    ProjectBookings.Delete(pb);
                }
                List<Booking> bookings = Bookings.FindBy(Constants.BookingFields.JobID, Project.ID);
                foreach (Booking b in bookings)
                {
                    Bookings.Delete(b);
                }
                ProjectBooking booking = new ProjectBooking();
                booking.AllDay = true;
                booking.CustomerID = Project.ClientID;
                booking.Description = Project.ProjectName;
                booking.Employee = xcbSupervisor.Text.Trim();
                // The end time is rebuilt from text: the completion date's short-date string plus
                // a fixed time, parsed back by Convert.ToDateTime. The round trip depends on the
                // current culture reading back its own short-date format.
                booking.EndTime = System.Convert.ToDateTime(Project.TargetCompletion.Date.ToShortDateString() + " 11:59:59.000");
                booking.JobID = Project.ID;
                // The project booking uses the project id both as its job and as its resource.
                booking.ResourceID = Project.ID;
                booking.AllDay = true;
                booking.Label = 1;
                booking.Status = 1;
                booking.EventType = 0;
                booking.Location = string.Empty;
                booking.RecurrenceInfo = string.Empty;
                booking.ReminderInfo = string.Empty;
                // The start time is built the same way from the PO date, one second after
                // midnight.
                booking.StartTime = System.Convert.ToDateTime(Project.PODate.Date.ToShortDateString() + " 00:00:01.000");
                booking.Subject = Project.ProjectNum;
                booking.Updated = DateTime.Now;
                // Save takes the booking by ref. The saved instance is what the supervisor booking
                // below copies its start and end times from.
                ProjectBookings.Save(ref booking);
                Utils.UpdateAudit("Schedule Project: " + Project.ProjectNum, GlobalVars.gintUserID);
                XtraMessageBox.Show("This project has been successfully scheduled!");
                // The supervisor's job booking is created only when the supervisor combo shows
                // text. Its resource id is the supervisor combo's EditValue converted to an int.
                if (!string.IsNullOrWhiteSpace(xcbSupervisor.Text))
                {
                    Booking jBooking = new Booking
                    {
                        StartTime = booking.StartTime,
                        EndTime = booking.EndTime,
                        CustomerID = System.Convert.ToInt32(xcbClient.EditValue),
                        JobID = Project.ID,
                        ResourceID = System.Convert.ToInt32(xcbSupervisor.EditValue),
                        Employee = xcbSupervisor.Text.Trim(),
                        Subject = String.Format("{0}({1}) {2}-{3}", "Project: ", Project.ID, Project.ProjectNum, Project.ProjectName),
                        Description = txtDescription.Text,
                        AllDay = true,
                        Label = 1,
                        Status = 1,

                    };
                    Bookings.Save(ref jBooking);
                    Utils.UpdateAudit("Save Booking for Project: " + Project.ProjectNum);
                } else {
                    XtraMessageBox.Show("This project and its tasks cannot be added to the job schedule because no supervisor has been allocated to the project","Small problem");
                }
                // Tasks are offered only when a supervisor is set. The question defaults to No, so
                // pressing Enter skips task scheduling.
                if (!string.IsNullOrWhiteSpace(xcbSupervisor.Text) && XtraMessageBox.Show("Do you want to schedule all project tasks?", "Schedule Tasks", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button2) == DialogResult.Yes)
                {
                    // Reloads the tasks field so the loop works on current data rather than
                    // whatever the Tasks tab last loaded.
                    GetTasksData();
                    if (tasks.Count > 0)
                    {
                        foreach (NorlaVio.BusinessEntities.Task t in tasks) {
                            // Only tasks starting within the last three months are scheduled; each
                            // older task gets its own message box. A task that started four months
                            // ago is skipped.
                            if (t.StartDateTime > DateTime.Today.AddMonths(-3))
                            {
                                // An end before the start is pulled up to equal the start. For
                                // example, a start at 9:00 and an end at 8:00 becomes a booking
                                // from 9:00 to 9:00.
                                if (t.EndDateTime < t.StartDateTime)
	                            {
		                            t.EndDateTime = t.StartDateTime;
	                            }
                                
                                // The booking variable is reused for each task's project booking.
                                // Its Label carries the task type, while the job booking's Label
                                // is fixed at 1.
                                booking = new ProjectBooking();
                                booking.CustomerID = Project.ClientID;
                                booking.Description = t.Details;
                                booking.JobID = Project.ID;
                                booking.ResourceID = Project.ID;
                                booking.Subject = String.Format("{0} ({1}-{2}) {3}: {4}", "Project: ", Project.ProjectNum, Project.ProjectName,t.TaskNum, t.Details);
                                booking.Label = t.TaskType;
                                booking.AllDay = true;
                                booking.Status = 1;
                                booking.EventType = 0;
                                // When the task has an employee id above zero, the booking is
                                // named after that employee's AKA. Otherwise it falls back to the
                                // supervisor's text.
                                if (t.EmpID > 0)
	                            {
		                            Employee emp = BusinessLogicLayer.Employees.FindByID(t.EmpID);
                                    booking.Employee = emp.AKA;
	                            }
                                else
	                            {
		                            booking.Employee = xcbSupervisor.Text.Trim();
	                            }

                                booking.StartTime = t.StartDateTime;
                                booking.EndTime = t.EndDateTime;
                                booking.Location = string.Empty;
                                booking.RecurrenceInfo = string.Empty;
                                booking.ReminderInfo = string.Empty;
                                booking.Updated = DateTime.Now;
                                ProjectBookings.Save(ref booking);

                                Booking jBooking = new Booking
                                {
                                    StartTime = booking.StartTime,
                                    EndTime = booking.EndTime,
                                    CustomerID = System.Convert.ToInt32(xcbClient.EditValue),
                                    JobID = Project.ID,
                                    Subject = String.Format("{0}({1}) {2}: {3} {4}: {5}", "Project: ", Project.ID, Project.ProjectNum,Project.ProjectName, t.TaskNum, t.Details),
                                    Description = String.Format("({0}-{1}) {2}: {3}", Project.ProjectNum, Project.ProjectName, t.TaskNum, t.Details),
                                    AllDay = true,
                                    Label = 1,
                                    Status = 1,
                                };

                                // The job booking's resource is the task's own employee when one
                                // is set, otherwise the project supervisor. This decides whose
                                // schedule the task appears on.
                                if (t.EmpID > 0)
                                {
                                    Employee taskEmployee = BusinessLogicLayer.Employees.FindByID(t.EmpID);
                                    jBooking.Employee = taskEmployee.AKA;
                                    jBooking.ResourceID = t.EmpID;
                                }
                                else
                                {
                                    jBooking.Employee = xcbSupervisor.Text.Trim();
                                    jBooking.ResourceID = System.Convert.ToInt32(xcbSupervisor.EditValue);
                                }
                                Bookings.Save(ref jBooking);
                                Utils.UpdateAudit("Schedule Project Task: " + t.TaskNum);
                            } else {
                                XtraMessageBox.Show("This task does not have a suitable start date to be scheduled" + Environment.NewLine + t.TaskNum + " - " + t.Details, "Small problem");
                            }
                        }
                    }
                    // This message appears after the loop however many tasks were scheduled,
                    // including none.
                    XtraMessageBox.Show("Tasks have been successfully scheduled!");
                }
            } else {
                XtraMessageBox.Show("This project does not have suitable start/end dates to be scheduled" ,"Small problem");
            }
        }
        private void btnPrint_ItemClick(object sender, ItemClickEventArgs e)
        {
            // The report is built for the current project id. The preview opens only when the
            // report's boolPrint flag is true; either way the report is disposed on exit.
            using (rptProjectProfile rptR = new rptProjectProfile(Project.ID))
            {
                if (rptR.boolPrint)
                {
                    rptR.ShowPreviewDialog();
                }
            }
        }

        private void btnCreateCMS_ItemClick(object sender, ItemClickEventArgs e)
        {
            // Opened modeless and not disposed here, so the CMS form outlives this handler and
            // runs alongside the project form.
            CMS frm = new CMS(Project);
            frm.Show();
        }

        private void btnChargeRates_ItemClick(object sender, ItemClickEventArgs e)
        {
            // Opens the charge-rate browser modeless. Nothing is passed in, so it is not limited
            // to this project.
            BrowseProjectChargeRates frm = new BrowseProjectChargeRates();
            frm.Show();
        }

        private void btnClient_Click(object sender, EventArgs e)
        {
                // The client editor opens modally for the project's client. RefreshData runs
                // afterwards so edits made there show on this form.
                using (CRUDCustomer frmCRUD = new CRUDCustomer(Project.ClientID))
                {
                    frmCRUD.ShowDialog();
                }
            RefreshData();
        }

        /// <summary>
        /// Builds the notification text and opens the notification dialog. The dialog opens only
        /// when both the client and the supervisor have an email address.
        /// </summary>
        private void OpenAllNotifications()
        {
            // Client and Supervisor default to empty entities so the email checks below never
            // dereference null, even when no combo has a value.
            if (Client == null)
            {
                Client = new Customer();
            }

            if (Supervisor == null)
            {
                Supervisor = new Employee();
            }

            // A non-empty combo text replaces the cached entity with a fresh lookup by the combo's
            // EditValue.
            if (!string.IsNullOrWhiteSpace(xcbClient.Text))
            {
                Client = Customers.FindByID(System.Convert.ToInt32(xcbClient.EditValue));
            }

            if (!string.IsNullOrWhiteSpace(xcbSupervisor.Text))
            {
                Supervisor = BusinessLogicLayer.Employees.FindByID(System.Convert.ToInt32(xcbSupervisor.EditValue));
            }

            if (!string.IsNullOrWhiteSpace(Client.Email) && !string.IsNullOrWhiteSpace(Supervisor.Email))
            {
                Notification email = new Notification();
                string subject = string.Empty;
                string smsMsg = GetSMSMsg();
                // BuildEmailContent runs with fixed address and name arguments. Only the message
                // body it writes into email.Message is passed on; the subject is not used here.
                // The recipients come from the preference flags and the Client and Supervisor
                // entities.
                BuildEmailContent("text@email.com", "text", ref email, ref subject);
                using (CRUDNotification notificaton = new CRUDNotification(0, this, email.Message, projPrefs.CustNotif, null, projPrefs.ClientNotif, Client, projPrefs.SuperNotif, Supervisor, false, null, false, null, smsMsg))
                {
                    notificaton.ShowDialog();
                }
            }
        }

        /// <summary>
        /// Sends the project status email to one address and closes the form on success. The wait
        /// cursor is reset in both the success and the catch paths.
        /// </summary>
        private void SendEmail(string emailAddress, string name)
        {
            try
            {
                this.Cursor = Cursors.WaitCursor;
                Notification email = new Notification();
                string subject = string.Empty;
                BuildEmailContent(emailAddress, name, ref email, ref subject);

                // If BuildEmailContent rejected the address, email and subject are still as
                // initialised above when they reach SendEmail.
                Notifications.SendEmail(email, subject, null);
                this.Cursor = Cursors.Default;

                XtraMessageBox.Show("Your message was sent successfully.", "Message Sent", MessageBoxButtons.OK, MessageBoxIcon.Information);
                // Closing the form happens only after a successful send. On an exception the error
                // text is shown and the form stays open.
                this.Close();
            }
            catch (Exception x)
            {
                this.Cursor = Cursors.Default;
                XtraMessageBox.Show(x.Message, "Email Error", MessageBoxButtons.OK, MessageBoxIcon.Information);

            }
        }

        /// <summary>
        /// Fills the notification and subject for one recipient from the project number and the
        /// current form fields. Taking them by ref lets callers pass in objects they created.
        /// </summary>
        public void BuildEmailContent(string emailAddress, string name, ref Notification email, ref string subject)
        {
            // The address needs an '@' at index 2 or later. "ab@x" passes; "a@x" (index 1) fails;
            // an address with no '@' returns -1 and fails. On failure the method returns with
            // email and subject unchanged.
            if (string.IsNullOrEmpty(emailAddress) || emailAddress.IndexOf("@") <= 1)
            {
                XtraMessageBox.Show("This is not a valid email address. " + Environment.NewLine + "A Project Status Email will not be sent to: " + emailAddress, "Small Problem", MessageBoxButtons.OK, MessageBoxIcon.Warning);
                return;
            }
           
            subject = String.Format("{0} - Notification of Details Change for Project: {1}", GlobalVars.gstrAppName, Project.ProjectNum);

            email.NotificationType = "EMAIL";
            email.NotificationAddress = emailAddress;
            email.NotificationDateTime = System.DateTime.Now;
            email.NotificationTo = name;
            // The body is fixed-width text between start and end markers. Status and site are
            // upper-cased, and the raised date is taken as the editor displays it.
            email.Message =  GlobalVars.gstrAppName + " - Notification of Details Change for Project: " + Project.ProjectNum + Environment.NewLine +
            "--- START OF MESSAGE ---" + Environment.NewLine + Environment.NewLine +
             "Description: " + txtDescription.Text.Trim() + Environment.NewLine +
             "Client:      " + xcbClient.Text.Trim() + Environment.NewLine +
             "Date Raised: " + dteDateRaised.Text + Environment.NewLine +
             "Supervisor:  " + xcbSupervisor.Text.Trim() + Environment.NewLine +
             "Current Status: " + xcbStatus.Text.Trim().ToUpper() + Environment.NewLine +
             "Site: " + xcbSites.Text.Trim().ToUpper() + Environment.NewLine +
             "Please contact us if you require more information about this project." + Environment.NewLine +
             Environment.NewLine + "--- END OF MESSAGE ---";
        }

        /// <summary>
        /// Builds the shorter SMS text for the notification dialog from the same fields as the
        /// email body, minus the raised date and the framing lines. Every line, including the last,
        /// ends with a newline.
        /// </summary>
        private string GetSMSMsg()
        {
            string result = string.Empty;
            result = "Project: " + Project.ProjectNum + Environment.NewLine +
            "Description: " + txtDescription.Text.Trim() + Environment.NewLine +
            "Client: " + xcbClient.Text.Trim() + Environment.NewLine +
            "Supervisor: " + xcbSupervisor.Text.Trim() + Environment.NewLine +
            "Current Status: " + xcbStatus.Text.Trim().ToUpper() + Environment.NewLine +
            "Site: " + xcbSites.Text.Trim().ToUpper() + Environment.NewLine;
            return result;
        }

        private void xcbClient_Leave(object sender, EventArgs e)
        {
            // Leaving the client combo reloads that client's contacts into the contact binding
            // source, so the contact list follows the selected client.
            contacts = Contacts.FindBy(Constants.ContactFields.CustomerID, xcbClient.EditValue);
            bsContacts.DataSource = contacts;
        }

        private void xcbLabourRate_EditValueChanged(object sender, EventArgs e)
        {
            // Shows the ChargingRate column of the chosen labour-rate row, prefixed with a dollar
            // sign. With no row chosen the label shows only the sign.
            lblEmpRate.Text = "$" + xcbLabourRate.GetColumnValue("ChargingRate");
        }

        private void xcbEquipRate_EditValueChanged(object sender, EventArgs e)
        {
            // Same as the labour rate, using the equipment-rate lookup's ChargingRate column.
            lblEquipRate.Text = "$" + xcbEquipRate.GetColumnValue("ChargingRate");
        }

        private void xcbSupervisor_Closed(object sender, ClosedEventArgs e)
        {
            // IsAIConditions runs only when the dropdown closes with a supervisor shown.
            if (!string.IsNullOrEmpty(xcbSupervisor.Text))
            {
                IsAIConditions();
            }
        }

        private void xcbClient_ProcessNewValue(object sender, DevExpress.XtraEditors.Controls.ProcessNewValueEventArgs e)
        {
            // Runs when text typed into the client lookup matches no row. The customer editor
            // opens prefilled with that text, then the form reloads.
            RepositoryItemLookUpEdit edit = (sender as LookUpEdit).Properties as RepositoryItemLookUpEdit;
            // Check whether the NullText of a RepositoryItemLookUpEdit object is equal to a specified editor's text.
            if (e.DisplayValue == null || edit.NullText.Equals(e.DisplayValue) || string.Empty.Equals(e.DisplayValue)) return;

            using (CRUDCustomer frmCRUD = new CRUDCustomer(0, e.DisplayValue.ToString()))
            {
                frmCRUD.ShowDialog();
            }
            RefreshData();
            // Marking the event handled stops the lookup from treating the typed text as a value
            // of its own after the dialog.
            e.Handled = true;
        }

        private void xcbContactName_ProcessNewValue(object sender, DevExpress.XtraEditors.Controls.ProcessNewValueEventArgs e)
        {
            RepositoryItemLookUpEdit edit = (sender as LookUpEdit).Properties as RepositoryItemLookUpEdit;
            // Check whether the NullText of a RepositoryItemLookUpEdit object is equal to a specified editor's text.
            if (e.DisplayValue == null || edit.NullText.Equals(e.DisplayValue) || string.Empty.Equals(e.DisplayValue)) return;

            // The new contact is created against the currently selected client, with the typed
            // text passed to the contact editor.
            using (CRUDContact frmCRUD = new CRUDContact(0, System.Convert.ToInt32(xcbClient.EditValue), e.DisplayValue.ToString()))
            {
                frmCRUD.ShowDialog();
            }
            // Contacts are reloaded for the selected client before RefreshData so the new contact
            // can be found in the list.
            contacts = Contacts.FindBy(Constants.ContactFields.CustomerID, xcbClient.EditValue);
            bsContacts.DataSource = contacts;
            RefreshData();
            e.Handled = true;
        }

        private void xcbStatus_EditValueChanged(object sender, EventArgs e)
        {
            // Only raises the statusChanged flag; nothing else happens when the status changes.
            statusChanged = true;
        }

        /// <summary>
        /// Intercepts the grid navigator's Remove button. Only the project-equipment link row is
        /// deleted after confirmation.
        /// </summary>
        private void xdgEquipment_EmbeddedNavigator_ButtonClick(object sender, DevExpress.XtraEditors.NavigatorButtonClickEventArgs e)
        {
            if (e.Button.ButtonType == DevExpress.XtraEditors.NavigatorButtonType.Remove)
            {
                if (DevExpress.XtraEditors.XtraMessageBox.Show("Are you sure you wish to Delete the selected Item?", "Delete item", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button2) == DialogResult.Yes)
                {
                    // The focused row's ID is treated as the equipment id. The link is found by
                    // that id together with this project's id.
                    int intEquipID = System.Convert.ToInt32(gvwEquipment.GetFocusedRowCellValue("ID"));
                    List<ProjectEquipment> pes = ProjectEquipments.FindBy(Constants.ProjectEquipmentFields.EquipID, "=", intEquipID, Constants.ProjectEquipmentFields.ProjectID, "=", intID);
                    if (pes.Count > 0)
                    {
                        // Only the first matching link is deleted; nothing happens when there is
                        // none.
                        ProjectEquipments.Delete(pes[0]);
                        Utils.UpdateAudit("Delete Project Equipment: " + pes[0].EquipID, GlobalVars.gintUserID);
                        RefreshData();
                    }
                }
                // The event is marked handled whether or not the user confirmed, so the
                // navigator's own row removal never runs.
                e.Handled = true;
            }
        }

        /// <summary>
        /// Works the same way as the equipment handler, for project-employee links keyed by the
        /// focused row's employee id.
        /// </summary>
        private void xdgEmployees_EmbeddedNavigator_ButtonClick(object sender, DevExpress.XtraEditors.NavigatorButtonClickEventArgs e)
        {
            if (e.Button.ButtonType == DevExpress.XtraEditors.NavigatorButtonType.Remove)
            {
                if (DevExpress.XtraEditors.XtraMessageBox.Show("Are you sure you wish to Delete the selected Item?", "Delete item", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button2) == DialogResult.Yes)
                {
                    int intEmpID = System.Convert.ToInt32(gvwEmployees.GetFocusedRowCellValue("ID"));
                    List<ProjectEmployee> pes = ProjectEmployees.FindBy(Constants.ProjectEmployeeFields.EmpID, "=", intEmpID, Constants.ProjectEmployeeFields.ProjectID, "=", intID);
                    if (pes.Count > 0)
                    {
                        ProjectEmployees.Delete(pes[0]);
                        Utils.UpdateAudit("Delete Project Employee: " + pes[0].EmpID, GlobalVars.gintUserID);
                        RefreshData();
                    }
                }
                e.Handled = true;
            }
        }

        private void xdgOrders_EmbeddedNavigator_ButtonClick(object sender, DevExpress.XtraEditors.NavigatorButtonClickEventArgs e)
        {
            // Append opens a new customer order for this project and client modally instead of
            // adding a grid row.
            if (e.Button.ButtonType == DevExpress.XtraEditors.NavigatorButtonType.Append)
            {
                CRUDCustomerOrder frmCRUD = new CRUDCustomerOrder(0, intID, Project.ClientID);
                frmCRUD.ShowDialog();
                e.Handled = true;
            }

            // Remove deletes the focused customer order after confirmation. If orders still remain
            // for the project, it then updates the project's purchase-order fields.
            if (e.Button.ButtonType == DevExpress.XtraEditors.NavigatorButtonType.Remove)
            {
                if (DevExpress.XtraEditors.XtraMessageBox.Show("Are you sure you wish to Delete the selected Purchase Order?", "Delete item", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button2) == DialogResult.Yes)
                {
                    int intOrderID = System.Convert.ToInt32(gvwOrders.GetFocusedRowCellValue("ID"));
                    List<CustomerOrder> pos = CustomerOrders.FindBy(Constants.CustomerOrderFields.ID, "=", intOrderID);
                    if (pos.Count > 0)
                    {
                        CustomerOrders.Delete(pos[0]);
                        Utils.UpdateAudit("Delete Customer Order: " + pos[0].OrderNum, GlobalVars.gintUserID);
                        // The remaining orders are fetched with OrderDate as the sort field. The
                        // last entry supplies the project's new PO date and PO number.
                        List<CustomerOrder> pons = CustomerOrders.FindBy(Constants.CustomerOrderFields.ProjectID, intID, Constants.CustomerOrderFields.OrderDate);
                        if (pons.Count > 0)
                        {
                            Project prjct = Projects.FindByID(pos[0].ProjectID);
                            if (prjct != null)
                            {
                                // The deleted order's amount is taken off the project total. For
                                // example, a POValue of 1500 less a deleted 500 order leaves 1000.
                                // If no orders remain, the project is not touched at all.
                                prjct.POValue -= pos[0].Amount;
                                prjct.PODate = pons[pons.Count - 1].OrderDate;
                                prjct.PurchaseOrder = pons[pons.Count - 1].OrderNum;
                                Projects.Save(ref prjct);
                            }
                        }
                            RefreshData();
                    }
                }
                e.Handled = true;
            }
        }

        private void xtabProjects_SelectedPageChanged(object sender, DevExpress.XtraTab.TabPageChangedEventArgs e)
        {
            // Each tab loads its own data only when selected, so the form does not fetch every
            // grid up front.
            if (xtabProjects.SelectedTabPage == xtabEquipment)
            {
                GetEquipmentData();
            }

            if (xtabProjects.SelectedTabPage == xtabPeople)
            {
                GetPeopleData();
            }


            if (xtabProjects.SelectedTabPage == xtabPrestarts)
            {
                GetInspectionsData();
            }

            if (xtabProjects.SelectedTabPage == xtabPurchaseOrders)
            {
                GetPOData();
            }

            if (xtabProjects.SelectedTabPage == xtabPhoneCalls)
            {
                GetCallData();
            }

            if (xtabProjects.SelectedTabPage == xtabOrders)
            {
                GetCOData();
            }

            if (xtabProjects.SelectedTabPage == xtabChargeRates)
            {
                GetPCRData();
            }


            if (xtabProjects.SelectedTabPage == xtabInvoices)
            {
                GetInvoiceData();
            }

            if (xtabProjects.SelectedTabPage == xtabTimesheets)
            {
                GetTimesheetData();
            }

            if (xtabProjects.SelectedTabPage == xtabInventory)
            {
                GetStockData();
            }
            if (xtabProjects.SelectedTabPage == xtabTasks)
            {
                GetTasksData();
            }

            if (xtabProjects.SelectedTabPage == xtabDocs)
            {
                // Documents load only while boolDocs is false, so returning to the tab does not
                // refetch them if that flag has been set.
                if (!boolDocs)
                {
                    GetDocsData();
                }
                // The add-document button is shown only on the Documents tab and hidden on every
                // other tab.
                btnAddDoc.Visible = true;
            } else {
                btnAddDoc.Visible = false;
            }

        }

        private void barLayout_EditValueChanged(object sender, EventArgs e)
        {
            GetLayout();
        }

        /// <summary>
        /// Restores the saved grid layout chosen in barLayout onto the grid of the current tab. If
        /// no layout matches the id, nothing happens.
        /// </summary>
        private void GetLayout()
        {
            int result = System.Convert.ToInt32(barLayout.EditValue);
            Layout lyt = Layouts.FindByID(result);
            if (lyt != null)
            {
                // The saved layout XML is turned into bytes as UTF-8, the encoding it was read
                // with when saved. Only the four grid tabs below can restore a layout.
                byte[] byteArray = Encoding.UTF8.GetBytes(lyt.XMLFile);
                System.IO.MemoryStream stream = new System.IO.MemoryStream(byteArray);

                // The tab page's Name picks the grid. On any other tab the stream is built but not
                // used.
                switch (xtabProjects.SelectedTabPage.Name)
                {
                    case "xtabTimesheets":
                        xdgTimesheets.MainView.RestoreLayoutFromStream(stream, DevExpress.Utils.OptionsLayoutBase.FullLayout);
                        break;
                    case "xtabPeople":
                        xdgEmployees.MainView.RestoreLayoutFromStream(stream, DevExpress.Utils.OptionsLayoutBase.FullLayout);
                        break;
                    case "xtabEquipment":
                        xdgEquipment.MainView.RestoreLayoutFromStream(stream, DevExpress.Utils.OptionsLayoutBase.FullLayout);
                        break;
                    case "xtabDocs":
                        xdgDocs.MainView.RestoreLayoutFromStream(stream, DevExpress.Utils.OptionsLayoutBase.FullLayout);
                        break;
                    default:
                        break;
                }
            }
        }

        /// <summary>
        /// The glyph button saves the current tab's grid layout under the name typed in the lookup.
        /// If the save succeeds, the layout list is reloaded.
        /// </summary>
        private void barFilterMgr_ButtonClick(object sender, DevExpress.XtraEditors.Controls.ButtonPressedEventArgs e)
        {
            if (e.Button.Kind == ButtonPredefines.Glyph)
            {
                string strFilterName = (sender as LookUpEdit).Text;
                // A fresh GridControl is the fallback; on tabs with no matching case, this empty
                // grid is what reaches SaveLayout.
                DevExpress.XtraGrid.GridControl gdcGrid = new DevExpress.XtraGrid.GridControl();
                System.IO.MemoryStream stream = new System.IO.MemoryStream();

                switch (xtabProjects.SelectedTabPage.Name)
                {
                    case "xtabTimesheets":
                        gdcGrid = xdgTimesheets;
                        break;
                    case "xtabPeople":
                        gdcGrid = xdgEmployees;
                        break;
                    case "xtabEquipment":
                        gdcGrid = xdgEquipment;
                        break;
                    case "xtabDocs":
                        gdcGrid = xdgDocs;
                        break;
                    default:
                        break;
                }

                if (FormUtils.SaveLayout(strFilterName, gdcGrid, this.Name, this.Width, this.Height, this.Location.X, this.Location.Y, true, true))
                {
                    // When the UserLayouts preference is on, the list holds only this user's
                    // layouts for this form. Otherwise it holds every layout for the form.
                    if (System.Convert.ToBoolean(NorlaVio_Prefs.GetField(Constants.NorlaVio_PrefFields.UserLayouts)))
                    {
                        layouts = Layouts.FindBy(Constants.LayoutFields.LayoutType, "=", this.Name.ToUpper(), Constants.LayoutFields.EmpID, "=", GlobalVars.gintUserID);
                    }
                    else
                    {
                        layouts = Layouts.FindBy(Constants.LayoutFields.LayoutType, "=", this.Name.ToUpper());
                    }
                }

            }
        }

        /// <summary>
        /// Turns on the newer custom filter dialog for the current tab's view, leaving the event
        /// arguments unchanged.
        /// </summary>
        private void gvw_CustomFilterDialog(object sender, CustomFilterDialogEventArgs e)
        {
            switch (xtabProjects.SelectedTabPage.Name)
            {
                case "xtabTimesheets":
                    gvwTimesheets.OptionsFilter.UseNewCustomFilterDialog = true;
                    break;
                case "xtabPeople":
                    gvwEmployees.OptionsFilter.UseNewCustomFilterDialog = true;
                    break;
                case "xtabEquipment":
                    gvwEquipment.OptionsFilter.UseNewCustomFilterDialog = true;
                    break;
                case "xtabDocs":
                    gvwDocs.OptionsFilter.UseNewCustomFilterDialog = true;
                    break;
                default:
                    break;
            }
        }

        /// <summary>
        /// Same as the Print button: a profile preview for the current project, shown only when
        /// boolPrint is true.
        /// </summary>
        private void mnuProjectSummary_ItemClick(object sender, ItemClickEventArgs e)
        {
            using (rptProjectProfile rptR = new rptProjectProfile(Project.ID))
            {
                if (rptR.boolPrint)
                {
                    rptR.ShowPreviewDialog();
                }
            }
        }


        private void mnuProjectProfileDetailed_ItemClick(object sender, ItemClickEventArgs e)
        {
            // Opens the detailed project profile, with the same boolPrint check and disposal as
            // the summary.
            using (rptProjectProfileDetailed rptR = new rptProjectProfileDetailed(Project.ID))
            {
                if (rptR.boolPrint)
                {
                    rptR.ShowPreviewDialog();
                }
            }
        }
    }
}

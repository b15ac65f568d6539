/*
 * Shows rosters as scheduler appointments grouped by employee and keeps the business layer in step
 * with what the user does in the scheduler. RefreshData loads rosters, crews, crew types,
 * employees and shifts into the binding sources that the designer wires to the scheduler storage,
 * resource tree and toolbar lookups. The crew and crew-type lookups narrow the employee resources
 * through FindEmployees, and the shift lookup narrows the rosters. Drag-and-drop, edits and
 * deletes each write straight to the business layer, while the shared flags fromApptDrop and
 * bBulkDelete stop the storage change events from saving or deleting a second time.
 */
using System;
using System.Collections.Generic;
using System.Drawing;
using DevExpress.XtraEditors;
using System.Windows.Forms;
using DevExpress.XtraScheduler;
using NorlaVio.BusinessEntities;
using NorlaVio.BusinessLogicLayer;
using NorlaVio.UserInterface.Properties;

namespace NorlaVio.UserInterface
{
    public partial class ManageRosters : DevExpress.XtraEditors.XtraForm
    {
        private int intID;
        public string layoutFile;
        /// <summary>
        /// Set only while btnDelete_ItemClick removes appointments itself, so
        /// schedulerStorage_AppointmentsDeleted does not delete the same rosters again.
        /// </summary>
        private bool bBulkDelete;
        /// <summary>
        /// Each flag stops one lookup's change handler from running while the other handler resets
        /// that lookup to 0.
        /// </summary>
        bool bCrews = true, bCrewTypes = true;
        List<Roster> Rosters;
        List<Crew> crews;
        List<Shift> shifts;
        List<CrewType> crewTypes;
        /// <summary>
        /// Created up front because FindEmployees clears this list before it reassigns or fills it.
        /// </summary>
        List<Employee> employees = new List<Employee>();

        /// <summary>
        /// Set when the user declines to overwrite an existing shift on drop, so the next
        /// AppointmentsChanged event skips its save once and clears the flag.
        /// </summary>
        bool fromApptDrop;

        public ManageRosters()
        {
            InitializeComponent();
        }

        #region Initialise Form
        private void ManageRosters_Load(object sender, EventArgs e)
        {
            RefreshData();

            // The New button is shown only to users whose effective permissions include adding
            // rosters.
            if (Employees.Authorise(GlobalVars.gcEffectivePermissions, Constants.Permissions.AddRoster))
            {
                btnNew.Visibility = DevExpress.XtraBars.BarItemVisibility.Always;
            }
            else
            {
                btnNew.Visibility = DevExpress.XtraBars.BarItemVisibility.Never;
            }

            // Show the Timeline View at runtime.
            schedulerControl.Start = System.DateTime.Today;
            schedulerControl.ActiveViewType = SchedulerViewType.Timeline;

            // Every view shows 12 employee rows or columns per page, so switching views keeps the
            // same paging.
            schedulerControl.DayView.ResourcesPerPage = 12;
            schedulerControl.MonthView.ResourcesPerPage = 12;
            schedulerControl.WeekView.ResourcesPerPage = 12;
            schedulerControl.WorkWeekView.ResourcesPerPage = 12;
            schedulerControl.TimelineView.ResourcesPerPage = 12;

            schedulerControl.TimelineView.AppointmentDisplayOptions.AppointmentHeight = 45;
            schedulerControl.TimelineView.AppointmentDisplayOptions.EndTimeVisibility = AppointmentTimeVisibility.Never;
            schedulerControl.TimelineView.AppointmentDisplayOptions.StartTimeVisibility = AppointmentTimeVisibility.Never;
            // The timeline's base time scale cells are drawn 60 pixels wide.
            schedulerControl.TimelineView.GetBaseTimeScale().Width = 60;



        }

        /// <summary>
        /// Reloads every list from the business layer and rebinds it, so scheduler edits made
        /// outside this form show up after a refresh.
        /// </summary>
        private void RefreshData()
        {
            // Query for Rosters to bind to the scheduler
            Rosters = NorlaVio.BusinessLogicLayer.Rosters.Find();
            crews = Crews.Find();
            crewTypes = CrewTypes.Find();

            bsRosters.DataSource = Rosters;
            bsCrews.DataSource = crews;
            bsCrewTypes.DataSource = crewTypes;

            // Resets the resources to all active employees, whatever crew or crew type is picked
            // in the toolbar.
            FindEmployees("All");

            shifts = Shifts.Find();
            bsShifts.DataSource = shifts;

            // The designer's labels are replaced by one default label plus one label per shift,
            // coloured by the colour name stored in the shift's BackColor1.
            schedulerStorage.Appointments.Labels.Clear();
            schedulerStorage.Appointments.Labels.Add(Color.AliceBlue, "Label 1");

            foreach (Shift s in shifts)
            {
                schedulerStorage.Appointments.Labels.Add(new AppointmentLabel(Color.FromName(s.BackColor1), s.ShiftName, s.ShiftName));
            }
        }
        #endregion
        #region Toolbar Functions
        private void btnRefresh_ItemClick(object sender, DevExpress.XtraBars.ItemClickEventArgs e)
        {
            RefreshData();
        }

        private void btnClose_ItemClick(object sender, DevExpress.XtraBars.ItemClickEventArgs e)
        {
            // Disposes the form before closing it.
            this.Dispose(true);
            this.Close();
        }

        private void btnNew_ItemClick(object sender, DevExpress.XtraBars.ItemClickEventArgs e)
        {
            CRRoster c_rRosterForm = new CRRoster(0);
            c_rRosterForm.ShowDialog();
        }
        #endregion
        #region Scheduler Functions

        private void beeCrew_EditValueChanged(object sender, EventArgs e)
        {
            // When a crew is picked, the crew-type lookup is set to 0 with its handler muted, so
            // the resources follow the crew alone.
            if (bCrews)
            {
                this.bCrewTypes = false;
                if (barCrewTypes.EditValue != null)
                {
                    barCrewTypes.EditValue = 0;
                }
                FindEmployees("Crew");
                this.bCrewTypes = true;
            }
        }

        private void barCrewTypes_EditValueChanged(object sender, EventArgs e)
        {
            // Mirror of beeCrew_EditValueChanged: the crew lookup is set to 0 with its handler
            // muted before filtering by crew type.
            if (bCrewTypes)
            {
                this.bCrews = false;
                if (beeCrew.EditValue != null)
                {
                    beeCrew.EditValue = 0;
                }
                FindEmployees("CrewType");
                this.bCrews = true;
            }
        }

        /// <summary>
        /// type is "Crew" or "CrewType" and picks which toolbar lookup drives the filter; any other
        /// value, or a lookup that is null or 0, falls back to all active employees.
        /// </summary>
        private void FindEmployees(string type)
        {
            employees.Clear();

            if (type == "Crew" && beeCrew.EditValue != null && beeCrew.EditValue.ToString() != "0")
            {
                // A crew whose display text begins with "All" stands for every active employee
                // rather than one crew.
                string cname = beeCrew.Edit.GetDisplayText(beeCrew.EditValue);
                if (cname.StartsWith("All"))
                {
                    employees = Employees.FindBy(Constants.EmployeeFields.Active, true);
                    bsEmployees.DataSource = employees;
                }
                else
                {
                    employees = Employees.FindBy(Constants.EmployeeFields.Crew, beeCrew.EditValue);
                    bsEmployees.DataSource = employees;
                }
            }
            else if (type == "CrewType" && barCrewTypes.EditValue != null && barCrewTypes.EditValue.ToString() != "0")
            {
                int temp = Convert.ToInt32(barCrewTypes.EditValue);
                List<Crew> c = Crews.FindBy(Constants.CrewFields.CrewType, temp);
                // The active employees of each crew of that type are appended to the cleared list;
                // a type with no crews shows all active employees instead.
                if (c.Count > 0)
                {
                    foreach (Crew cr in c)
                    {
                        employees.AddRange(Employees.FindBy(Constants.EmployeeFields.Active, "=", true, Constants.EmployeeFields.Crew, "=", cr.ID));
                    }
                }
                else
                {
                    employees = Employees.FindBy(Constants.EmployeeFields.Active, true);
                }
                bsEmployees.DataSource = employees;

            }
            else
            {
                employees = Employees.FindBy(Constants.EmployeeFields.Active, true);
                bsEmployees.DataSource = employees;
            }

            // Makes the scheduler reread its resources from bsEmployees, which was rebound above.
            this.schedulerStorage.RefreshData();
        }

        /// <summary>
        /// Moves a dropped roster to its new slot and, through SavePreviousAppointment, can leave a
        /// new roster in the old slot; recurring appointments are left to the scheduler's own
        /// handling.
        /// </summary>
        private void schedulerControl_AppointmentDrop(object sender, AppointmentDragEventArgs e)
        {
            fromApptDrop = false;
            if (!e.EditedAppointment.IsRecurring)
            {
                // The source appointment's employee, times and location are kept before any save,
                // since they describe the slot being vacated.
                int EmpID = Convert.ToInt32(e.SourceAppointment.ResourceId);
                DateTime Start = e.SourceAppointment.Start;
                DateTime End = e.SourceAppointment.End;
                string Location = e.SourceAppointment.Location;

                // The date is built without zero padding, so month 4 and day 5 give a value ending
                // "-4-5 00:00:00.00"; the dropped appointment's resource id is passed as the
                // second criterion.
                List<Roster> r = NorlaVio.BusinessLogicLayer.Rosters.FindDynamic("*", Constants.RosterFields.RosterDate, "=", e.EditedAppointment.Start.Year + "-" + e.EditedAppointment.Start.Month + "-" + e.EditedAppointment.Start.Day + " 00:00:00.00", Constants.RosterFields.Status, "=", e.EditedAppointment.ResourceId);
                if (r.Count > 0)
                {
                    if (XtraMessageBox.Show("A shift already exists on this day for this employee. Do you want to overwrite this shift?", "Existing shift", MessageBoxButtons.YesNoCancel, MessageBoxIcon.Exclamation) == System.Windows.Forms.DialogResult.Yes)
                    {
                        foreach (Roster ro in r)
                        {
                            // The dropped roster itself can appear in the results and is skipped,
                            // so only the other rosters are deleted.
                            if (ro.ID != Convert.ToInt32(e.EditedAppointment.Id))
                                NorlaVio.BusinessLogicLayer.Rosters.Delete(ro);
                        }
                        DropNormalAppointment(e.EditedAppointment, e.EditedAppointment.Start, Convert.ToInt32(e.EditedAppointment.ResourceId), e.EditedAppointment.End);
                        // SavePreviousAppointment always returns true, so the drop is allowed
                        // whenever this branch runs.
                        e.Allow = SavePreviousAppointment(EmpID, Start, End, Location);
                    }
                    else
                    {
                        // Stop the appointment being added when when a roster already exists the new day
                        fromApptDrop = true;
                    }
                }
                else
                {
                    DropNormalAppointment(e.EditedAppointment, e.EditedAppointment.Start, Convert.ToInt32(e.EditedAppointment.ResourceId), e.EditedAppointment.End);
                    e.Allow = SavePreviousAppointment(EmpID, Start, End, Location);
                }
            }

            // Marks the drop as handled by this form, whichever branch ran.
            e.Handled = true;
        }

        /// <summary>
        /// Reloads the roster by the appointment's id and moves it to newStart, resourceId and
        /// endTime; RosterDate takes newStart with its time part, and recurrence and reminder are
        /// cleared.
        /// </summary>
        private void DropNormalAppointment(Appointment appointment, DateTime newStart, int resourceId, DateTime endTime)
        {
            Roster r = NorlaVio.BusinessLogicLayer.Rosters.FindByID(Convert.ToInt32(appointment.Id));

            r.RosterDate = newStart;
            r.StartTime = newStart;
            r.EmployeeID = resourceId;
            r.EndTime = endTime;
            r.RecurrenceInfo = string.Empty;
            r.ReminderInfo = string.Empty;
            NorlaVio.BusinessLogicLayer.Rosters.Save(ref r);
        }

        /// <summary>
        /// Asks for a reason in RosterPopup and, if one is given, creates a roster for empID
        /// covering the vacated slot with the reason as its subject, description and name.
        /// </summary>
        private bool SavePreviousAppointment(int empID, DateTime start, DateTime end, string location)
        {
            string reason = "";
            using (RosterPopup f = new RosterPopup(this))
            {
                f.ShowDialog();
                reason = f.reason;
            }

            if (reason != string.Empty)
            {
                Roster r = new Roster();
                // The employee is reloaded so the new roster can take the employee's crew.
                Employee emp = Employees.FindByID(empID);
                r.EmployeeID = emp.ID;
                r.CrewID = emp.Crew;
                r.Subject = reason;
                r.Description = reason;
                r.RosterName = reason;
                r.RosterDate = start;
                r.StartTime = start;
                r.EndTime = end;
                r.Description = reason;
                r.AllDay = false;
                r.EventType = 0;
                r.Status = 1;
                r.Location = location;
                r.RecurrenceInfo = string.Empty;
                r.ReminderInfo = string.Empty;
                // The label becomes the ID of the first active shift; with no active shifts it
                // keeps the Roster default.
                List<Shift> s = Shifts.FindBy(Constants.ShiftFields.Active, true);
                if (s.Count > 0)
                {
                    r.Label = s[0].ID;
                }
                NorlaVio.BusinessLogicLayer.Rosters.Save(ref r);
            }

            return true;
        }
 
        /// <summary>
        /// Saves the first selected appointment back to its roster after any scheduler edit, except
        /// once after a declined drop.
        /// </summary>
        private void schedulerStorage_AppointmentsChanged(object sender, PersistentObjectsEventArgs e)
        {
            if (!fromApptDrop)
            {
                // Save Appointment
                Appointment a = schedulerControl.SelectedAppointments[0];
                Roster r = NorlaVio.BusinessLogicLayer.Rosters.FindByID(Convert.ToInt32(a.Id));
                r.EmployeeID = Convert.ToInt32(a.ResourceId);
                r.RosterDate = a.Start;
                r.StartTime = a.Start;
                r.EndTime = a.End;
                r.Description = a.Description;
                r.Subject = a.Subject;
                r.AllDay = false;
                // Edits saved here get EventType 1, while rosters created for a vacated slot get
                // 0.
                r.EventType = 1;
                r.Status = 1;
                r.Location = a.Location;
                r.Label = a.LabelId;
                r.RecurrenceInfo = string.Empty;
                r.ReminderInfo = string.Empty;
                NorlaVio.BusinessLogicLayer.Rosters.Save(ref r);
            }
            else
            {
                fromApptDrop = false;
            }
        }

        private void schedulerStorage_AppointmentsDeleted(object sender, PersistentObjectsEventArgs e)
        {
            // Each appointment removed in the scheduler deletes its roster by id, unless
            // btnDelete_ItemClick is already deleting them.
            if (!bBulkDelete)
            {
                // Delete Roster
                foreach (Appointment a in e.Objects)
                {
                    Roster r = NorlaVio.BusinessLogicLayer.Rosters.FindByID(Convert.ToInt32(a.Id));
                    NorlaVio.BusinessLogicLayer.Rosters.Delete(r);
                }
            }
        }


        private void rdgViews_Click(object sender, EventArgs e)
        {
            // Radio index 0 to 4 picks Day, Work Week, Week, Month or Timeline; any other index
            // leaves the view unchanged.
            switch ((sender as DevExpress.XtraEditors.RadioGroup).SelectedIndex)
            {
                case 0:
                    schedulerControl.ActiveViewType = SchedulerViewType.Day;
                    break;
                case 1:
                    schedulerControl.ActiveViewType = SchedulerViewType.WorkWeek;
                    break;
                case 2:
                    schedulerControl.ActiveViewType = SchedulerViewType.Week;
                    break;
                case 3:
                    schedulerControl.ActiveViewType = SchedulerViewType.Month;
                    break;
                case 4:
                    schedulerControl.ActiveViewType = SchedulerViewType.Timeline;
                    break;
                default:
                    break;
            }
        }

        private void schedulerControl_EditAppointmentFormShowing(object sender, AppointmentFormEventArgs e)
        {
            // Only appointments with an id open UDRoster in place of the scheduler's own edit
            // form; those without an id get the built-in form.
            if (e.Appointment.Id != null)
            {
                int intID = Convert.ToInt32(schedulerControl.SelectedAppointments[0].Id);
                UDRoster r_frmUDRoster = new UDRoster(intID);
                e.DialogResult = r_frmUDRoster.ShowDialog();

                // Reloads everything after the dialog so changes made in UDRoster appear in the
                // scheduler.
                RefreshData();
            e.Handled = true;
            }

        }

        private void barShifts_EditValueChanged(object sender, EventArgs e)
        {
            // A chosen shift limits the scheduler to rosters of that shift; null or 0 restores all
            // rosters.
            if (barShifts.EditValue != null && barShifts.EditValue.ToString() != "0")
            {
                int tempShift = Convert.ToInt32(barShifts.EditValue);
                Rosters = NorlaVio.BusinessLogicLayer.Rosters.FindBy(Constants.RosterFields.ShiftID, tempShift);
                bsRosters.DataSource = Rosters;
            }
            else
            {
                Rosters = NorlaVio.BusinessLogicLayer.Rosters.Find();
                bsRosters.DataSource = Rosters;
            }
        }

        private void barShiftsMgr_KeyDown(object sender, KeyEventArgs e)
        {
            // Delete or Backspace clears the shift lookup, which raises barShifts_EditValueChanged
            // and shows all rosters again.
            if (e.KeyCode == Keys.Delete || e.KeyCode == Keys.Back)
            {
                barShifts.EditValue = null;
            }
        }

        private void btnDelete_ItemClick(object sender, DevExpress.XtraBars.ItemClickEventArgs e)
        {
            // Deletes every roster sharing the selected roster's name together with the roster's
            // EmployeeID criterion, not just the selected appointment.
            if (XtraMessageBox.Show("Proceeding with this bulk delete will delete this whole roster period for this employee, not just the single appointment. Do you want to continue?", "Delete", MessageBoxButtons.OKCancel, MessageBoxIcon.Exclamation) == System.Windows.Forms.DialogResult.OK)
            {
                if (schedulerControl.SelectedAppointments.Count > 0)
                {
                    // Delete Roster
                    Appointment a = schedulerControl.SelectedAppointments[0];
                    Roster r = NorlaVio.BusinessLogicLayer.Rosters.FindByID(Convert.ToInt32(a.Id));
                    List<Roster> r2 = NorlaVio.BusinessLogicLayer.Rosters.FindDynamic("*", Constants.RosterFields.RosterName, "=", r.RosterName, Constants.RosterFields.Status, "=", r.EmployeeID);

                    foreach (Roster ros in r2)
                    {
                        // Set before each removal so the AppointmentsDeleted handler skips it and
                        // each roster is deleted here only once.
                        bBulkDelete = true;
                        a = schedulerStorage.Appointments.GetAppointmentById(ros.ID);
                        schedulerStorage.Appointments.Remove(a);
                        NorlaVio.BusinessLogicLayer.Rosters.Delete(ros);
                    }
                }
                // Cleared even when no appointment was selected, so later single deletes are saved
                // again.
                bBulkDelete = false;
            }
        }
        #endregion
    }
}

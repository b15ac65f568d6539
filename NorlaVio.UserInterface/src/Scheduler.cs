/*
 * A Windows Forms window that shows bookings as calendar appointments, laid out per active
 * employee, and writes calendar edits back through the Bookings business layer.
 * InitializeComponent binds schedulerStorage's appointments to bsBooking and its resources to
 * bsEmployee, mapping Booking and Employee properties onto appointment and resource fields.
 * Scheduler_Load fills both binding sources through RefreshData and then sets the view defaults.
 * Storage events save or remove Booking records on insert, change and delete, and the drop handler
 * saves moved appointments. Opening an existing appointment parses an ID from its subject or
 * description to show a project or job form in place of the built-in editor.
 */
using System;
using System.Collections.Generic;
using System.Drawing;
using System.Windows.Forms;
using DevExpress.XtraTreeList.Columns;
using DevExpress.XtraTreeList.Nodes;
using NorlaVio.BusinessEntities;
using NorlaVio.BusinessLogicLayer;
using DevExpress.XtraScheduler;
using DevExpress.XtraScheduler.UI;
using DevExpress.XtraNavBar;
using DevExpress.XtraEditors;
using DevExpress.XtraEditors.Controls;

namespace NorlaVio.UserInterface
{
    public class Scheduler : DevExpress.XtraEditors.XtraForm
    {
        /// <summary>
        /// The list is bsBooking's data source and is replaced by each RefreshData call, so the
        /// storage shows whatever that call loaded.
        /// </summary>
        List<Booking> bookings;
        /// <summary>
        /// The list is bsEmployee's data source, from which the storage builds its resources: ID
        /// becomes the resource Id, AKA the caption and Photo the image.
        /// </summary>
        List<Employee> employees;

        private System.ComponentModel.IContainer components;
        /// <summary>
        /// The date navigator is linked to this control, while every handler here reads and
        /// configures schedulerControl instead.
        /// </summary>
        private SchedulerControl schedulerBookings;
        private NavBarControl navBarScheduler;
        private NavBarGroup navBarSchedulerViews;
        private NavBarItem navBarItemSingleDay;
        private NavBarItem navBarItemWorkWeek;
        private NavBarItem navBarItemWeek;
        private NavBarItem navBarItemMonth;
        private NavBarItem navBarItemTimeLine;
        private SchedulerStorage schedulerStorage;
        private BindingSource bsBooking;
        private BindingSource bsEmployee;
        private SchedulerControl schedulerControl;
        private DateNavigator dateNavigator;
        private WeekDaysCheckEdit weekDaysCheckEdit;
        private ResourcesComboBoxControl cbResources;
        private ResourcesCheckedListBoxControl lbResources;
        private RadioGroup rgView;

        public Scheduler()
        {
            // This call must come first because it creates schedulerControl; setting GroupType
            // before it would dereference a null field.
            InitializeComponent();
            // Grouping by resource gives each employee their own lane.
            schedulerControl.GroupType = SchedulerGroupType.Resource;
            schedulerControl.ResourceNavigator.Visibility = ResourceNavigatorVisibility.Auto;
        }

        private void Scheduler_Load(object sender, EventArgs e)
        {

            // Data is loaded before the view settings so the resources exist when the timeline
            // first draws.
            RefreshData();
            // The navigator and schedulerControl.Start are set separately because the navigator is
            // linked to schedulerBookings, not schedulerControl.
            dateNavigator.DateTime = DateTime.Today;
            schedulerControl.Start = DateTime.Today;
            // The timeline replaces WorkWeek, the view set in InitializeComponent, as the opening
            // view.
            schedulerControl.ActiveViewType = SchedulerViewType.Timeline;
            // Each view shows at most six employees at a time, and the resource navigator pages
            // through the rest.
            schedulerControl.DayView.ResourcesPerPage = 6;
            schedulerControl.MonthView.ResourcesPerPage = 6;
            schedulerControl.WeekView.ResourcesPerPage = 6;
            schedulerControl.WorkWeekView.ResourcesPerPage = 6;
            schedulerControl.TimelineView.ResourcesPerPage = 6;

            // The audit call runs once on each load of the form, after the data and views are
            // ready.
            Utils.UpdateAudit("Open Work Scheduler");
        }

        private void RefreshData()
        {
            // Bookings.Find is called with no filter, so the storage receives every booking it
            // returns.
            bookings = Bookings.Find();
            // Only active employees become resources.
            employees = Employees.FindBy(Constants.EmployeeFields.Active, true);
            bsBooking.DataSource = bookings;
            bsEmployee.DataSource = employees;
        }

        private void schedulerStorage_AppointmentsChanged(object sender, DevExpress.XtraScheduler.PersistentObjectsEventArgs e)
        {
            // Multi-select is turned off in the designer, so the selected appointment is the one
            // that changed. The stored booking is reloaded, updated from its fields and saved.
            DevExpress.XtraScheduler.Appointment apt = schedulerControl.SelectedAppointments[0];
            // Pending edits on bsBooking's current item are committed before the booking is read
            // back.
            bsBooking.EndEdit();
            // When FindByID returns null, a new Booking is filled in, so the save still happens
            // with the appointment's values.
            Booking b = Bookings.FindByID(Convert.ToInt32(apt.Id)) ?? new Booking();
            // ScheduleID is set from the appointment so that a booking created on the fallback
            // path carries the same ID.
            b.ScheduleID = Convert.ToInt32(apt.Id);
            b.AllDay = apt.AllDay;
            b.Description = apt.Description;
            // Employee holds the resource ID as text; for example, resource 3 is stored as "3".
            b.Employee = apt.ResourceId.ToString();
            b.EndTime = apt.End;
            b.Label = apt.LabelId;
            b.Location = apt.Location;
            b.ResourceID = Convert.ToInt32(apt.ResourceId);
            b.StartTime = apt.Start;
            b.Status = apt.StatusId;
            b.Subject = apt.Subject;
            // Recurrence and reminder data are always stored empty, so series and reminders set in
            // the calendar are never persisted.
            b.RecurrenceInfo = string.Empty;
            b.ReminderInfo = string.Empty;
            Bookings.Save(ref b);
        }

        private void schedulerStorage_AppointmentsDeleted(object sender, DevExpress.XtraScheduler.PersistentObjectsEventArgs e)
        {
            DevExpress.XtraEditors.XtraMessageBox.Show("Deleting this appointment from the work schedule will NOT delete any associated Job/Project", "Please Note", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button2);
        }

        private void schedulerStorage_AppointmentDeleting(object sender, DevExpress.XtraScheduler.PersistentObjectCancelEventArgs e)
        {
            DialogResult result = DevExpress.XtraEditors.XtraMessageBox.Show("Are you sure you want to delete this appointment?", "Deleting",
            MessageBoxButtons.YesNo, MessageBoxIcon.Question);
            // Answering No cancels the deletion, so the storage keeps the appointment.
            if (result == DialogResult.No)
            {
                e.Cancel = true;
                return;
            }
            // Cancel is set explicitly to false so the storage goes on to remove the appointment.
            e.Cancel = false;
            // The database row is removed before the storage drops the appointment.
            Booking bk = Bookings.FindByID(Convert.ToInt32(schedulerControl.SelectedAppointments[0].Id));
            Bookings.Delete(bk);
            bsBooking.EndEdit();
        }

        /// <summary>
        /// Each nav bar link switches schedulerControl to one view. The captions differ from the
        /// view names: "Week Detail" opens WorkWeek and "Week Summary" opens Week.
        /// </summary>
        private void navBarItemSingleDay_LinkClicked(object sender, DevExpress.XtraNavBar.NavBarLinkEventArgs e)
        {
            schedulerControl.ActiveViewType = SchedulerViewType.Day;
        }

        private void navBarItemWorkWeek_LinkClicked(object sender, DevExpress.XtraNavBar.NavBarLinkEventArgs e)
        {
            schedulerControl.ActiveViewType = SchedulerViewType.WorkWeek;
        }

        private void navBarItemWeek_LinkClicked(object sender, DevExpress.XtraNavBar.NavBarLinkEventArgs e)
        {
            schedulerControl.ActiveViewType = SchedulerViewType.Week;
        }

        private void navBarItemMonth_LinkClicked(object sender, DevExpress.XtraNavBar.NavBarLinkEventArgs e)
        {
            schedulerControl.ActiveViewType = SchedulerViewType.Month;
        }

        private void navBarItemTimeLine_LinkClicked(object sender, DevExpress.XtraNavBar.NavBarLinkEventArgs e)
        {
            schedulerControl.ActiveViewType = SchedulerViewType.Timeline;
        }

        private void weekDaysCheckEdit_WeekDaysChanged(object sender, EventArgs e)
        {
            // The collection is changed in place, so the edits apply directly to
            // schedulerControl's work days.
            WorkDaysCollection workDays = schedulerControl.WorkDays;
            // Batching the changes makes the scheduler redraw once. The finally block ends the
            // batch even if adding fails.
            workDays.BeginUpdate();
            try
            {
                workDays.Clear();
                // Choosing no weekdays leaves the work-day list empty rather than adding an empty
                // work-day entry.
                if(weekDaysCheckEdit.WeekDays != WeekDays.None) 
                    workDays.Add(
                      new DevExpress.XtraScheduler.WeekDaysWorkDay(weekDaysCheckEdit.WeekDays)
                    );
            }
            finally
            {
                workDays.EndUpdate();
            }
        }
        /// <summary>
        /// This handler is what carries the date chosen in the navigator over to schedulerControl's
        /// visible range.
        /// </summary>
        private void dateNavigator_Click(object sender, EventArgs e)
        {
            schedulerControl.Start = dateNavigator.DateTime;
        }
        /// <summary>
        /// Setting e.Handled to true stops the scheduler's own appointment form, because a project
        /// or job form has already been shown.
        /// </summary>
        private void schedulerControl_EditAppointmentFormShowing(object sender, AppointmentFormEventArgs e)
        {
            // A null Id means a new appointment, and the default editor handles it.
            if (e.Appointment.Id != null) // Existing appointment
            {
                // Subject / Description will have hints as to what kind of Job

                if (schedulerControl.SelectedAppointments[0].Subject.StartsWith("Project:"))
                {
                    // IndexOf returns -1 when the character is missing, which the first > 0 test
                    // rejects.
                    int first = schedulerControl.SelectedAppointments[0].Subject.IndexOf("(");
                    int last = schedulerControl.SelectedAppointments[0].Subject.IndexOf(")");
                    // With no "(" in the subject, Handled stays false and the scheduler's own
                    // editor opens instead.
                    if (first > 0)
                    {
                        // The project ID is the text between the first "(" and the first ")". In
                        // "Project: Smith (42)", first = 15 and last = 18, so Substring(16, 2)
                        // gives "42".
                        string appointmentID = schedulerControl.SelectedAppointments[0].Subject.Substring(first + 1, last - first - 1);
                        // If the text between the brackets is not numeric, Int32.Parse throws and
                        // the exception propagates out of this handler.
                        int projectID = Int32.Parse(appointmentID);
                        CRUDProject crudProj = new CRUDProject(projectID);
                        // ShowDialog blocks until the project form closes. The redraw after it
                        // then reflects whatever state the storage holds at that point.
                        crudProj.ShowDialog();
                        schedulerControl.Refresh();
                        e.Handled = true;
                    }
                }
                else // Job
                {
                    // After Trim, the offset of 7 is counted from the first non-blank character.
                    string strDesc = schedulerControl.SelectedAppointments[0].Description.Trim();
                    // pos is -1 when there is no line break. That value, like any pos of 7 or
                    // less, fails the test below.
                    int pos = strDesc.IndexOf("\r\n");
                    if (pos > 7)
                    {
                        // The job ID is the text from character 7 of the trimmed description up to
                        // its first line break. For example, with pos = 10, Substring(7, 3) takes
                        // characters 7 to 9. The description must therefore start with a
                        // 7-character prefix followed directly by digits.
                        string appointmentID = strDesc.Substring(7, pos - 7);
                        int jobID = Int32.Parse(appointmentID);
                        // The BaseJob created first is the form shown when no case below matches.
                        BaseJob crudJob = new BaseJob();

                        // The DefaultJob preference chooses which job form to open. Any value
                        // other than 1 to 5 shows the plain BaseJob instance.
                        switch (Convert.ToInt32(Job_Prefs.GetField(Constants.Job_PrefFields.JobForm)))
                        {
                            case (Int32)Constants.JobForms.Job1: crudJob = new CRUD1Job(jobID);
                                break;
                            case (Int32)Constants.JobForms.Job2: crudJob = new CRUD2Job(jobID);
                                break;
                            case (Int32)Constants.JobForms.Job3: crudJob = new CRUD3Job(jobID);
                                break;
                            case (Int32)Constants.JobForms.Job4: crudJob = new CRUD4Job(jobID);
                                break;
                            case (Int32)Constants.JobForms.Job5: crudJob = new CRUD5Job(jobID);
                                break;
                        }
                        // As with projects, the job form is modal, and the calendar is redrawn
                        // after it closes.
                        crudJob.ShowDialog();
                        schedulerControl.Refresh();
                        e.Handled = true;
                    }
                    // When the description holds no job ID, the scheduler's own editor opens.
                }
            }
        }


        private void rgView_SelectedIndexChanged(object sender, EventArgs e)
        {
            // These indexes follow the order of the rgView items: Day, Work Week, Week, Month,
            // Timeline.
            switch (rgView.SelectedIndex)
            {
                case 0: schedulerControl.ActiveViewType = SchedulerViewType.Day;
                    break;
                case 1: schedulerControl.ActiveViewType = SchedulerViewType.WorkWeek;
                    break;
                case 2: schedulerControl.ActiveViewType = SchedulerViewType.Week;
                    break;
                case 3: schedulerControl.ActiveViewType = SchedulerViewType.Month;
                    break;
                case 4: schedulerControl.ActiveViewType = SchedulerViewType.Timeline;
                    break;
            }
            // Focus returns to the calendar so the keyboard acts on it after a view change.
            schedulerControl.Focus();
        }

        /// <summary>
        /// This handler is subscribed in InitializeComponent, but its body leaves the event
        /// arguments unchanged.
        /// </summary>
        private void schedulerControl_DeleteRecurrentAppointmentFormShowing(object sender, DeleteRecurrentAppointmentFormEventArgs e)
        {
        }

        private void schedulerStorage_AppointmentsInserted(object sender, PersistentObjectsEventArgs e)
        {
            bsBooking.EndEdit();
            // The binding source's current item is taken to be the booking just inserted. Its
            // Employee text is copied from ResourceID only here.
            Booking b = (Booking)bsBooking.Current;
            // only done at new scheduled entries
            b.Employee = b.ResourceID.ToString();
            // As in the other save paths, recurrence and reminder data are cleared before saving.
            b.RecurrenceInfo = string.Empty;
            b.ReminderInfo = string.Empty;
            Bookings.Save(ref b);
        }

        private bool DropNormalAppointment(Appointment appointment, DateTime newStart, DateTime srcStart, int resourceId, DateTime endTime)
        {
            // The booking is reloaded by ID so that only start, end and employee change and every
            // other stored field is kept. A missing booking returns false, which rejects the drop.
            Booking b = Bookings.FindByID(Convert.ToInt32(appointment.Id));
            if (b != null)
            {
                // For example, dragging a booking from 9:00 to 11:00 onto resource 4 stores
                // StartTime 11:00, the new EndTime and ResourceID 4.
                b.StartTime = newStart;
                b.ResourceID = resourceId;
                b.EndTime = endTime;
                b.RecurrenceInfo = string.Empty;
                b.ReminderInfo = string.Empty;
                Bookings.Save(ref b);
                return true;
            }
            else return false;
        }

        private void schedulerControl_AppointmentDrop(object sender, DevExpress.XtraScheduler.AppointmentDragEventArgs e)
        {
            if (!e.EditedAppointment.IsRecurring)
            {
                // The edited appointment supplies the new start, end and resource. The booking's
                // save result becomes Allow, so a booking missing from the database rejects the
                // drop.
                e.Allow = DropNormalAppointment(e.EditedAppointment, e.EditedAppointment.Start, e.SourceAppointment.Start, Convert.ToInt32(e.EditedAppointment.ResourceId), e.EditedAppointment.End);
            }

            // The control's own drop processing is always bypassed. For recurring appointments,
            // Allow is left as the control set it.
            e.Handled = true;
        }

        /// <summary>
        /// The storage and both binding sources were created with this.components, so disposing the
        /// container also disposes them.
        /// </summary>
        protected override void Dispose(bool disposing)
        {
            if (disposing && (components != null))
            {
                components.Dispose();
            }
            base.Dispose(disposing);
        }

        /// <summary>
        /// Builds and lays out the controls inside BeginInit/EndInit and SuspendLayout/ResumeLayout
        /// brackets. It maps Booking properties to appointment fields (ScheduleID as the Id,
        /// StartTime and EndTime, ResourceID, and EventType as the type) and Employee fields to
        /// resources. The time rulers use a fixed Windows time zone ID rather than the client's
        /// zone, and the day and work-week views use a 15-minute scale. It also wires every
        /// storage, control and navigation event handler defined in this class.
        /// </summary>
        private void InitializeComponent()
        {
            this.components = new System.ComponentModel.Container();
            TimeRuler bookingsDayRuler = new TimeRuler();
            TimeRuler bookingsWorkWeekRuler = new TimeRuler();
            TimeRuler controlDayRuler = new TimeRuler();
            TimeRuler controlWorkWeekRuler = new TimeRuler();
            this.schedulerBookings = new SchedulerControl();
            this.schedulerStorage = new SchedulerStorage(this.components);
            this.bsBooking = new BindingSource(this.components);
            this.bsEmployee = new BindingSource(this.components);
            this.navBarScheduler = new NavBarControl();
            this.navBarSchedulerViews = new NavBarGroup();
            this.navBarItemSingleDay = new NavBarItem();
            this.navBarItemWorkWeek = new NavBarItem();
            this.navBarItemWeek = new NavBarItem();
            this.navBarItemMonth = new NavBarItem();
            this.navBarItemTimeLine = new NavBarItem();
            this.schedulerControl = new SchedulerControl();
            this.dateNavigator = new DateNavigator();
            this.weekDaysCheckEdit = new WeekDaysCheckEdit();
            this.cbResources = new ResourcesComboBoxControl();
            this.lbResources = new ResourcesCheckedListBoxControl();
            this.rgView = new RadioGroup();
            ((System.ComponentModel.ISupportInitialize)(this.schedulerBookings)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.schedulerStorage)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.bsBooking)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.bsEmployee)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.navBarScheduler)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.schedulerControl)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.dateNavigator)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.weekDaysCheckEdit)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.cbResources.Properties)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.lbResources)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.rgView.Properties)).BeginInit();
            this.SuspendLayout();
            // 
            // schedulerBookings
            // 
            this.schedulerBookings.Anchor = AnchorStyles.Top | AnchorStyles.Bottom | AnchorStyles.Left | AnchorStyles.Right;
            this.schedulerBookings.Location = new Point(0, -1);
            this.schedulerBookings.Name = "schedulerBookings";
            this.schedulerBookings.Size = new Size(811, 729);
            this.schedulerBookings.Start = new DateTime(2007, 5, 27, 0, 0, 0, 0);
            this.schedulerBookings.Storage = this.schedulerStorage;
            this.schedulerBookings.TabIndex = 0;
            this.schedulerBookings.Text = "schedulerControl1";
            bookingsDayRuler.TimeZone.Id = "E. Australia Standard Time";
            bookingsDayRuler.UseClientTimeZone = false;
            this.schedulerBookings.Views.DayView.TimeRulers.Add(bookingsDayRuler);
            bookingsWorkWeekRuler.TimeZone.Id = "E. Australia Standard Time";
            bookingsWorkWeekRuler.UseClientTimeZone = false;
            this.schedulerBookings.Views.WorkWeekView.TimeRulers.Add(bookingsWorkWeekRuler);
            // 
            // schedulerStorage
            // 
            this.schedulerStorage.Appointments.CustomFieldMappings.Add(new AppointmentCustomFieldMapping("CustomerID", "CustomerID"));
            this.schedulerStorage.Appointments.CustomFieldMappings.Add(new AppointmentCustomFieldMapping("JobID", "JobID"));
            this.schedulerStorage.Appointments.DataSource = this.bsBooking;
            this.schedulerStorage.Appointments.Mappings.AllDay = "AllDay";
            this.schedulerStorage.Appointments.Mappings.AppointmentId = "ScheduleID";
            this.schedulerStorage.Appointments.Mappings.Description = "Description";
            this.schedulerStorage.Appointments.Mappings.End = "EndTime";
            this.schedulerStorage.Appointments.Mappings.Label = "Label";
            this.schedulerStorage.Appointments.Mappings.Location = "Location";
            this.schedulerStorage.Appointments.Mappings.RecurrenceInfo = "RecurrenceInfo";
            this.schedulerStorage.Appointments.Mappings.ReminderInfo = "ReminderInfo";
            this.schedulerStorage.Appointments.Mappings.ResourceId = "ResourceID";
            this.schedulerStorage.Appointments.Mappings.Start = "StartTime";
            this.schedulerStorage.Appointments.Mappings.Status = "Status";
            this.schedulerStorage.Appointments.Mappings.Subject = "Subject";
            this.schedulerStorage.Appointments.Mappings.Type = "EventType";
            this.schedulerStorage.Resources.ColorSaving = ColorSavingType.ArgbColor;
            this.schedulerStorage.Resources.CustomFieldMappings.Add(new ResourceCustomFieldMapping("Name", "AKA"));
            this.schedulerStorage.Resources.DataSource = this.bsEmployee;
            this.schedulerStorage.Resources.Mappings.Caption = "AKA";
            this.schedulerStorage.Resources.Mappings.Id = "ID";
            this.schedulerStorage.Resources.Mappings.Image = "Photo";
            this.schedulerStorage.AppointmentsInserted += new PersistentObjectsEventHandler(this.schedulerStorage_AppointmentsInserted);
            this.schedulerStorage.AppointmentsChanged += new PersistentObjectsEventHandler(this.schedulerStorage_AppointmentsChanged);
            this.schedulerStorage.AppointmentDeleting += new PersistentObjectCancelEventHandler(this.schedulerStorage_AppointmentDeleting);
            this.schedulerStorage.AppointmentsDeleted += new PersistentObjectsEventHandler(this.schedulerStorage_AppointmentsDeleted);
            // 
            // bsBooking
            // 
            this.bsBooking.DataSource = typeof(NorlaVio.BusinessEntities.Booking);
            // 
            // bsEmployee
            // 
            this.bsEmployee.DataSource = typeof(NorlaVio.BusinessEntities.Employee);
            // 
            // navBarScheduler
            // 
            this.navBarScheduler.ActiveGroup = this.navBarSchedulerViews;
            this.navBarScheduler.Anchor = AnchorStyles.Top | AnchorStyles.Right;
            this.navBarScheduler.ContentButtonHint = null;
            this.navBarScheduler.Groups.AddRange(new NavBarGroup[] {
            this.navBarSchedulerViews});
            this.navBarScheduler.Items.AddRange(new NavBarItem[] {
            this.navBarItemSingleDay,
            this.navBarItemWorkWeek,
            this.navBarItemMonth,
            this.navBarItemWeek,
            this.navBarItemTimeLine});
            this.navBarScheduler.Location = new Point(811, 167);
            this.navBarScheduler.Name = "navBarScheduler";
            this.navBarScheduler.OptionsNavPane.ExpandedWidth = 181;
            this.navBarScheduler.Size = new Size(181, 261);
            this.navBarScheduler.TabIndex = 6;
            this.navBarScheduler.View = new DevExpress.XtraNavBar.ViewInfo.AdvExplorerBarViewInfoRegistrator();
            // 
            // navBarSchedulerViews
            // 
            this.navBarSchedulerViews.Caption = "Views";
            this.navBarSchedulerViews.Expanded = true;
            this.navBarSchedulerViews.ItemLinks.AddRange(new NavBarItemLink[] {
            new NavBarItemLink(this.navBarItemSingleDay),
            new NavBarItemLink(this.navBarItemWorkWeek),
            new NavBarItemLink(this.navBarItemWeek),
            new NavBarItemLink(this.navBarItemMonth),
            new NavBarItemLink(this.navBarItemTimeLine)});
            this.navBarSchedulerViews.Name = "navBarSchedulerViews";
            // 
            // navBarItemSingleDay
            // 
            this.navBarItemSingleDay.Caption = "Single Day";
            this.navBarItemSingleDay.Name = "navBarItemSingleDay";
            this.navBarItemSingleDay.LinkClicked += new NavBarLinkEventHandler(this.navBarItemSingleDay_LinkClicked);
            // 
            // navBarItemWorkWeek
            // 
            this.navBarItemWorkWeek.Caption = "Week Detail";
            this.navBarItemWorkWeek.Name = "navBarItemWorkWeek";
            this.navBarItemWorkWeek.LinkClicked += new NavBarLinkEventHandler(this.navBarItemWorkWeek_LinkClicked);
            // 
            // navBarItemWeek
            // 
            this.navBarItemWeek.Caption = "Week Summary";
            this.navBarItemWeek.Name = "navBarItemWeek";
            this.navBarItemWeek.LinkClicked += new NavBarLinkEventHandler(this.navBarItemWeek_LinkClicked);
            // 
            // navBarItemMonth
            // 
            this.navBarItemMonth.Caption = "Month";
            this.navBarItemMonth.Name = "navBarItemMonth";
            this.navBarItemMonth.LinkClicked += new NavBarLinkEventHandler(this.navBarItemMonth_LinkClicked);
            // 
            // navBarItemTimeLine
            // 
            this.navBarItemTimeLine.Caption = "Time Line";
            this.navBarItemTimeLine.Name = "navBarItemTimeLine";
            this.navBarItemTimeLine.LinkClicked += new NavBarLinkEventHandler(this.navBarItemTimeLine_LinkClicked);
            // 
            // schedulerControl
            // 
            this.schedulerControl.ActiveViewType = SchedulerViewType.WorkWeek;
            this.schedulerControl.Anchor = AnchorStyles.Top | AnchorStyles.Bottom | AnchorStyles.Left | AnchorStyles.Right;
            this.schedulerControl.Location = new Point(0, 33);
            this.schedulerControl.Name = "schedulerControl";
            this.schedulerControl.OptionsBehavior.RecurrentAppointmentEditAction = RecurrentAppointmentAction.Series;
            this.schedulerControl.OptionsBehavior.ShowRemindersForm = false;
            this.schedulerControl.OptionsCustomization.AllowAppointmentMultiSelect = false;
            this.schedulerControl.ResourceNavigator.Visibility = ResourceNavigatorVisibility.Auto;
            this.schedulerControl.Size = new Size(828, 703);
            this.schedulerControl.Start = new DateTime(2011, 8, 29, 0, 0, 0, 0);
            this.schedulerControl.Storage = this.schedulerStorage;
            this.schedulerControl.TabIndex = 0;
            controlDayRuler.TimeZone.Id = "E. Australia Standard Time";
            controlDayRuler.UseClientTimeZone = false;
            this.schedulerControl.Views.DayView.TimeRulers.Add(controlDayRuler);
            this.schedulerControl.Views.DayView.TimeScale = TimeSpan.Parse("00:15:00");
            this.schedulerControl.Views.DayView.VisibleTime.End = TimeSpan.Parse("7.00:00:00");
            this.schedulerControl.Views.DayView.VisibleTime.Start = TimeSpan.Parse("06:00:00");
            this.schedulerControl.Views.DayView.WorkTime.End = TimeSpan.Parse("18:00:00");
            this.schedulerControl.Views.DayView.WorkTime.Start = TimeSpan.Parse("07:00:00");
            controlWorkWeekRuler.TimeZone.Id = "E. Australia Standard Time";
            controlWorkWeekRuler.UseClientTimeZone = false;
            this.schedulerControl.Views.WorkWeekView.TimeRulers.Add(controlWorkWeekRuler);
            this.schedulerControl.Views.WorkWeekView.TimeScale = TimeSpan.Parse("00:15:00");
            this.schedulerControl.Views.WorkWeekView.VisibleTime.End = TimeSpan.Parse("19.00:00:00");
            this.schedulerControl.Views.WorkWeekView.VisibleTime.Start = TimeSpan.Parse("06:00:00");
            this.schedulerControl.Views.WorkWeekView.WorkTime.End = TimeSpan.Parse("18:00:00");
            this.schedulerControl.Views.WorkWeekView.WorkTime.Start = TimeSpan.Parse("07:00:00");
            this.schedulerControl.AppointmentDrop += new AppointmentDragEventHandler(this.schedulerControl_AppointmentDrop);
            this.schedulerControl.EditAppointmentFormShowing += new AppointmentFormEventHandler(this.schedulerControl_EditAppointmentFormShowing);
            this.schedulerControl.DeleteRecurrentAppointmentFormShowing += new DeleteRecurrentAppointmentFormEventHandler(this.schedulerControl_DeleteRecurrentAppointmentFormShowing);
            // 
            // dateNavigator
            // 
            this.dateNavigator.Anchor = AnchorStyles.Top | AnchorStyles.Right;
            this.dateNavigator.HotDate = null;
            this.dateNavigator.Location = new Point(830, 0);
            this.dateNavigator.Name = "dateNavigator";
            this.dateNavigator.SchedulerControl = this.schedulerBookings;
            this.dateNavigator.Size = new Size(182, 311);
            this.dateNavigator.TabIndex = 1;
            this.dateNavigator.Click += new EventHandler(this.dateNavigator_Click);
            // 
            // weekDaysCheckEdit
            // 
            this.weekDaysCheckEdit.Anchor = AnchorStyles.Bottom | AnchorStyles.Right;
            this.weekDaysCheckEdit.Appearance.BackColor = Color.Transparent;
            this.weekDaysCheckEdit.Appearance.Options.UseBackColor = true;
            this.weekDaysCheckEdit.Location = new Point(830, 630);
            this.weekDaysCheckEdit.Name = "weekDaysCheckEdit";
            this.weekDaysCheckEdit.Size = new Size(182, 105);
            this.weekDaysCheckEdit.TabIndex = 2;
            this.weekDaysCheckEdit.WeekDaysChanged += new EventHandler(this.weekDaysCheckEdit_WeekDaysChanged);
            // 
            // cbResources
            // 
            this.cbResources.Anchor = AnchorStyles.Top | AnchorStyles.Right;
            this.cbResources.Location = new Point(830, 317);
            this.cbResources.Name = "cbResources";
            this.cbResources.Properties.Buttons.AddRange(new EditorButton[] {
            new EditorButton(ButtonPredefines.Combo)});
            this.cbResources.SchedulerControl = this.schedulerControl;
            this.cbResources.Size = new Size(182, 20);
            this.cbResources.TabIndex = 3;
            // 
            // lbResources
            // 
            this.lbResources.Anchor = AnchorStyles.Top | AnchorStyles.Right;
            this.lbResources.Location = new Point(830, 343);
            this.lbResources.Name = "lbResources";
            this.lbResources.SchedulerControl = this.schedulerControl;
            this.lbResources.Size = new Size(182, 238);
            this.lbResources.TabIndex = 4;
            // 
            // rgView
            // 
            this.rgView.Anchor = AnchorStyles.Top | AnchorStyles.Left | AnchorStyles.Right;
            this.rgView.Location = new Point(0, 0);
            this.rgView.Name = "rgView";
            this.rgView.Properties.Appearance.BackColor = Color.Transparent;
            this.rgView.Properties.Appearance.Options.UseBackColor = true;
            this.rgView.Properties.Items.AddRange(new RadioGroupItem[] {
            new RadioGroupItem(null, "Day View"),
            new RadioGroupItem(null, "Work Week View"),
            new RadioGroupItem(null, "Week View"),
            new RadioGroupItem(null, "Month View"),
            new RadioGroupItem(null, "Timeline View")});
            this.rgView.Size = new Size(828, 31);
            this.rgView.TabIndex = 5;
            this.rgView.SelectedIndexChanged += new EventHandler(this.rgView_SelectedIndexChanged);
            // 
            // Scheduler
            // 
            this.ClientSize = new Size(1014, 736);
            this.Controls.Add(this.schedulerControl);
            this.Controls.Add(this.rgView);
            this.Controls.Add(this.lbResources);
            this.Controls.Add(this.cbResources);
            this.Controls.Add(this.weekDaysCheckEdit);
            this.Controls.Add(this.dateNavigator);
            this.MinimizeBox = false;
            this.Name = "Scheduler";
            this.StartPosition = FormStartPosition.CenterScreen;
            this.Text = "Work Schedule";
            this.Load += new EventHandler(this.Scheduler_Load);
            ((System.ComponentModel.ISupportInitialize)(this.schedulerBookings)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.schedulerStorage)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.bsBooking)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.bsEmployee)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.navBarScheduler)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.schedulerControl)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.dateNavigator)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.weekDaysCheckEdit)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.cbResources.Properties)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.lbResources)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.rgView.Properties)).EndInit();
            this.ResumeLayout(false);
        }
    }
}

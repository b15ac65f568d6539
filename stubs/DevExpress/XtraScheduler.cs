// Stand-in for DevExpress (DevExpress.XtraScheduler): the storage reads appointments and resources from their
// DataSources through the field mappings; the scheduler control lists the appointments (start, end, resource, subject)
// in a ListView, keeps the selected ones, and raises EditAppointmentFormShowing on a double click. View settings
// are plain properties.
using System;
using System.Collections;
using System.Collections.Generic;
using System.ComponentModel;
using System.Drawing;
using System.Linq;
using System.Windows.Forms;
using DevExpress.LookAndFeel;
using DevExpress.Utils.Menu;
using DevExpress.XtraEditors;

namespace DevExpress.XtraScheduler
{
    public enum SchedulerViewType { Day, Week, Month, Timeline, WorkWeek, Gantt }
    public enum SchedulerGroupType { None, Date, Resource }
    public enum ResourceNavigatorVisibility { Auto, Always, Never }
    public enum RecurrentAppointmentAction { Ask, Series, Occurrence, Cancel }
    public enum AppointmentTimeVisibility { Auto, Always, Never }
    public enum ColorSavingType { OleColor, ArgbColor, Color }
    [Flags] public enum WeekDays { None = 0, Sunday = 1, Monday = 2, Tuesday = 4, Wednesday = 8, Thursday = 16, Friday = 32, Saturday = 64, WorkDays = 62, WeekendDays = 65, EveryDay = 127 }

    public static class TimeZoneId
    {
        public const string EasternAustralia = "E. Australia Standard Time";
    }

    public class TimeZoneInfoHolder { public string Id { get; set; } }

    public class TimeRuler
    {
        public TimeZoneInfoHolder TimeZone { get; } = new TimeZoneInfoHolder();
        public bool UseClientTimeZone { get; set; } = true;
    }

    public class TimeOfDayInterval
    {
        public TimeSpan Start { get; set; }
        public TimeSpan End { get; set; }
    }

    public class AppointmentDisplayOptions
    {
        public int AppointmentHeight { get; set; }
        public AppointmentTimeVisibility StartTimeVisibility { get; set; }
        public AppointmentTimeVisibility EndTimeVisibility { get; set; }
    }

    public class TimeScale { public int Width { get; set; } }

    public class SchedulerViewBase
    {
        public int ResourcesPerPage { get; set; }
        public List<TimeRuler> TimeRulers { get; } = new List<TimeRuler>();
        public TimeSpan TimeScale { get; set; }
        public TimeOfDayInterval VisibleTime { get; } = new TimeOfDayInterval();
        public TimeOfDayInterval WorkTime { get; } = new TimeOfDayInterval();
        public AppointmentDisplayOptions AppointmentDisplayOptions { get; } = new AppointmentDisplayOptions();
        readonly TimeScale baseScale = new TimeScale();
        public TimeScale GetBaseTimeScale() => baseScale;
    }

    public class SchedulerViewRepository
    {
        public SchedulerViewBase DayView { get; } = new SchedulerViewBase();
        public SchedulerViewBase WorkWeekView { get; } = new SchedulerViewBase();
        internal SchedulerViewBase WeekView { get; } = new SchedulerViewBase();
        internal SchedulerViewBase MonthView { get; } = new SchedulerViewBase();
        internal SchedulerViewBase TimelineView { get; } = new SchedulerViewBase();
    }

    public class ResourceNavigator { public ResourceNavigatorVisibility Visibility { get; set; } }

    public class SchedulerOptionsBehavior
    {
        public RecurrentAppointmentAction RecurrentAppointmentEditAction { get; set; }
        public bool ShowRemindersForm { get; set; } = true;
    }

    public class SchedulerOptionsCustomization { public bool AllowAppointmentMultiSelect { get; set; } = true; }

    public class WeekDaysWorkDay
    {
        public WeekDaysWorkDay(WeekDays weekDays) { }
    }

    public class WorkDaysCollection : List<WeekDaysWorkDay>
    {
        public void BeginUpdate() { }
        public void EndUpdate() { }
    }

    public class AppointmentLabel
    {
        public AppointmentLabel(Color color, string displayName, string menuCaption) { }
    }

    public class AppointmentLabelCollection : List<AppointmentLabel>
    {
        public void Add(Color color, string displayName) => Add(new AppointmentLabel(color, displayName, displayName));
    }

    public class AppointmentMappingInfo
    {
        public string AllDay { get; set; }
        public string AppointmentId { get; set; }
        public string Description { get; set; }
        public string End { get; set; }
        public string Label { get; set; }
        public string Location { get; set; }
        public string RecurrenceInfo { get; set; }
        public string ReminderInfo { get; set; }
        public string ResourceId { get; set; }
        public string Start { get; set; }
        public string Status { get; set; }
        public string Subject { get; set; }
        public string Type { get; set; }
    }

    public class ResourceMappingInfo
    {
        public string Caption { get; set; }
        public string Id { get; set; }
        public string Image { get; set; }
    }

    public class AppointmentCustomFieldMapping { public AppointmentCustomFieldMapping(string name, string member) { } }
    public class ResourceCustomFieldMapping { public ResourceCustomFieldMapping(string name, string member) { } }

    /// An appointment read from one DataSource row through the mappings; changes are written back to the row.
    public class Appointment
    {
        readonly AppointmentStorage storage;
        internal readonly object Row;
        internal Appointment(AppointmentStorage storage, object row) { this.storage = storage; Row = row; }

        object Get(string member) => XtraReports.UI.XtraReport.PathValue(Row, member);
        void Put(string member, object value)
        {
            var pd = string.IsNullOrEmpty(member) ? null : TypeDescriptor.GetProperties(Row).Find(member, true);
            if (pd != null && !pd.IsReadOnly) pd.SetValue(Row, value);
        }
        static DateTime Date(object v) => v is DateTime d ? d : v == null || v == DBNull.Value ? DateTime.MinValue : Convert.ToDateTime(v);

        public object Id => Get(storage.Mappings.AppointmentId);
        public string Subject { get => Convert.ToString(Get(storage.Mappings.Subject)) ?? ""; set => Put(storage.Mappings.Subject, value); }
        public string Description { get => Convert.ToString(Get(storage.Mappings.Description)) ?? ""; set => Put(storage.Mappings.Description, value); }
        public string Location { get => Convert.ToString(Get(storage.Mappings.Location)) ?? ""; set => Put(storage.Mappings.Location, value); }
        public DateTime Start { get => Date(Get(storage.Mappings.Start)); set => Put(storage.Mappings.Start, value); }
        public DateTime End { get => Date(Get(storage.Mappings.End)); set => Put(storage.Mappings.End, value); }
        public object ResourceId { get => Get(storage.Mappings.ResourceId); set => Put(storage.Mappings.ResourceId, value); }
        public bool IsRecurring => Int(Get(storage.Mappings.Type)) != 0;
        public bool AllDay { get => Get(storage.Mappings.AllDay) is bool b && b; set => Put(storage.Mappings.AllDay, value); }
        public int LabelId { get => Int(Get(storage.Mappings.Label)); set => Put(storage.Mappings.Label, value); }
        public int StatusId { get => Int(Get(storage.Mappings.Status)); set => Put(storage.Mappings.Status, value); }
        static int Int(object v) => v == null || v == DBNull.Value ? 0 : Convert.ToInt32(v);
    }

    public class AppointmentStorage
    {
        internal SchedulerStorage Owner;
        public object DataSource { get; set; }
        public AppointmentMappingInfo Mappings { get; } = new AppointmentMappingInfo();
        public List<AppointmentCustomFieldMapping> CustomFieldMappings { get; } = new List<AppointmentCustomFieldMapping>();
        public AppointmentLabelCollection Labels { get; } = new AppointmentLabelCollection();

        /// The appointments of the DataSource's rows.
        internal List<Appointment> Items => ListData.Rows(DataSource).Cast<object>().Select(r => new Appointment(this, r)).ToList();

        public Appointment GetAppointmentById(object id) => Items.FirstOrDefault(a => Equals(Convert.ToString(a.Id), Convert.ToString(id)));

        /// Removes the appointment's row from the DataSource, asking AppointmentDeleting first.
        public void Remove(Appointment apt)
        {
            if (apt == null || Owner != null && !Owner.Deleting(apt)) return;
            var rows = ListData.Rows(DataSource);
            if (apt.Row is System.Data.DataRowView drv) drv.Delete();
            else if (!rows.IsReadOnly && !rows.IsFixedSize) rows.Remove(apt.Row);
            Owner?.Deleted(apt);
        }
    }

    public class ResourceStorage
    {
        public object DataSource { get; set; }
        public ResourceMappingInfo Mappings { get; } = new ResourceMappingInfo();
        public List<ResourceCustomFieldMapping> CustomFieldMappings { get; } = new List<ResourceCustomFieldMapping>();
        public ColorSavingType ColorSaving { get; set; }

        /// The caption of the resource with this id.
        internal string Caption(object id)
        {
            foreach (var r in ListData.Rows(DataSource))
                if (ListData.Same(XtraReports.UI.XtraReport.PathValue(r, Mappings.Id), id)) return Convert.ToString(XtraReports.UI.XtraReport.PathValue(r, Mappings.Caption));
            return Convert.ToString(id);
        }
    }

    public class PersistentObjectsEventArgs : EventArgs
    {
        internal PersistentObjectsEventArgs() { }
    }
    public delegate void PersistentObjectsEventHandler(object sender, PersistentObjectsEventArgs e);

    public class PersistentObjectCancelEventArgs : CancelEventArgs
    {
        internal PersistentObjectCancelEventArgs() { }
    }
    public delegate void PersistentObjectCancelEventHandler(object sender, PersistentObjectCancelEventArgs e);

    public class SchedulerStorage : Component, ISupportInitialize
    {
        public SchedulerStorage() { Appointments.Owner = this; }
        public SchedulerStorage(IContainer container) : this() { container?.Add(this); }

        public AppointmentStorage Appointments { get; } = new AppointmentStorage();
        public ResourceStorage Resources { get; } = new ResourceStorage();

        public event PersistentObjectsEventHandler AppointmentsInserted;
        public event PersistentObjectsEventHandler AppointmentsChanged;
        public event PersistentObjectsEventHandler AppointmentsDeleted;
        public event PersistentObjectCancelEventHandler AppointmentDeleting;
        internal event EventHandler DataChanged;

        internal bool Deleting(Appointment a) { var e = new PersistentObjectCancelEventArgs(); AppointmentDeleting?.Invoke(this, e); return !e.Cancel; }
        internal void Deleted(Appointment a) { AppointmentsDeleted?.Invoke(this, new PersistentObjectsEventArgs()); RefreshData(); }
        internal void Changed(Appointment a) { AppointmentsChanged?.Invoke(this, new PersistentObjectsEventArgs()); RefreshData(); }

        public void RefreshData() { DataChanged?.Invoke(this, EventArgs.Empty); }
        void ISupportInitialize.BeginInit() { }
        void ISupportInitialize.EndInit() { RefreshData(); }
    }

    public class AppointmentFormEventArgs : EventArgs
    {
        internal AppointmentFormEventArgs(Appointment apt) { Appointment = apt; }
        public Appointment Appointment { get; }
        public bool Handled { get; set; }
        public DialogResult DialogResult { get; set; }
    }
    public delegate void AppointmentFormEventHandler(object sender, AppointmentFormEventArgs e);

    public class DeleteRecurrentAppointmentFormEventArgs : AppointmentFormEventArgs { internal DeleteRecurrentAppointmentFormEventArgs(Appointment apt) : base(apt) { } }
    public delegate void DeleteRecurrentAppointmentFormEventHandler(object sender, DeleteRecurrentAppointmentFormEventArgs e);

    public class AppointmentDragEventArgs : EventArgs
    {
        internal AppointmentDragEventArgs(Appointment source, Appointment edited) { SourceAppointment = source; EditedAppointment = edited; }
        public Appointment SourceAppointment { get; }
        public Appointment EditedAppointment { get; }
        public bool Allow { get; set; } = true;
        public bool Handled { get; set; }
    }
    public delegate void AppointmentDragEventHandler(object sender, AppointmentDragEventArgs e);

    /// Lists the storage's appointments that end on or after Start, one line each.
    public class SchedulerControl : UserControl, ISupportInitialize
    {
        readonly ListView list = new ListView { Dock = DockStyle.Fill, View = View.Details, FullRowSelect = true, HideSelection = false };
        SchedulerStorage storage;
        DateTime start = DateTime.Today;
        List<Appointment> shown = new List<Appointment>();

        public SchedulerControl()
        {
            list.Columns.Add("Start", 120); list.Columns.Add("End", 120); list.Columns.Add("Resource", 120); list.Columns.Add("Subject", 300);
            Controls.Add(list);
            list.DoubleClick += (s, e) => { var a = SelectedAppointments.FirstOrDefault(); if (a != null) EditAppointmentFormShowing?.Invoke(this, new AppointmentFormEventArgs(a)); };
            list.KeyDown += (s, e) => { if (e.KeyCode == Keys.Delete) foreach (var a in SelectedAppointments.ToList()) storage?.Appointments.Remove(a); };
        }

        public SchedulerStorage Storage
        {
            get => storage;
            set { storage = value; if (value != null) value.DataChanged += (s, e) => RefreshList(); RefreshList(); }
        }

        public DateTime Start { get => start; set { start = value; RefreshList(); } }
        public SchedulerViewType ActiveViewType { get; set; }
        public SchedulerGroupType GroupType { get; set; }
        public SchedulerViewRepository Views { get; } = new SchedulerViewRepository();
        public SchedulerViewBase DayView => Views.DayView;
        public SchedulerViewBase WorkWeekView => Views.WorkWeekView;
        public SchedulerViewBase WeekView => Views.WeekView;
        public SchedulerViewBase MonthView => Views.MonthView;
        public SchedulerViewBase TimelineView => Views.TimelineView;
        public ResourceNavigator ResourceNavigator { get; } = new ResourceNavigator();
        public SchedulerOptionsBehavior OptionsBehavior { get; } = new SchedulerOptionsBehavior();
        public SchedulerOptionsCustomization OptionsCustomization { get; } = new SchedulerOptionsCustomization();
        public WorkDaysCollection WorkDays { get; } = new WorkDaysCollection();
        public IDXMenuManager MenuManager { get; set; }
        public UserLookAndFeel LookAndFeel { get; } = new UserLookAndFeel();

        public List<Appointment> SelectedAppointments => list.SelectedIndices.Cast<int>().Select(i => shown[i]).ToList();

        public event AppointmentFormEventHandler EditAppointmentFormShowing;
        public event DeleteRecurrentAppointmentFormEventHandler DeleteRecurrentAppointmentFormShowing;
        public event AppointmentDragEventHandler AppointmentDrop;

        public override void Refresh() { RefreshList(); base.Refresh(); }

        void RefreshList()
        {
            list.BeginUpdate();
            list.Items.Clear();
            shown = storage == null ? new List<Appointment>() : storage.Appointments.Items.Where(a => a.End >= start.Date || a.End == DateTime.MinValue).OrderBy(a => a.Start).ToList();
            foreach (var a in shown)
                list.Items.Add(new ListViewItem(new[] { a.Start.ToString("g"), a.End.ToString("g"), storage.Resources.Caption(a.ResourceId), a.Subject }));
            list.EndUpdate();
        }

        void ISupportInitialize.BeginInit() { }
        void ISupportInitialize.EndInit() { RefreshList(); }
    }

    /// A month calendar; DateTime is the date picked.
    public class DateNavigator : MonthCalendar, ISupportInitialize
    {
        public DateTime DateTime { get => SelectionStart; set => SetDate(value); }
        public DateTime? HotDate { get; set; }
        public SchedulerControl SchedulerControl { get; set; }
        void ISupportInitialize.BeginInit() { }
        void ISupportInitialize.EndInit() { }
    }

    /// Seven check boxes, one per week day; WeekDays is the set checked.
    public class WeekDaysCheckEdit : FlowLayoutPanel, ISupportInitialize
    {
        void ISupportInitialize.BeginInit() { }
        void ISupportInitialize.EndInit() { }
        public Utils.AppearanceObject Appearance { get; } = new Utils.AppearanceObject();
        readonly List<CheckBox> boxes = new List<CheckBox>();
        public WeekDaysCheckEdit()
        {
            foreach (var d in new[] { WeekDays.Sunday, WeekDays.Monday, WeekDays.Tuesday, WeekDays.Wednesday, WeekDays.Thursday, WeekDays.Friday, WeekDays.Saturday })
            {
                var cb = new CheckBox { Text = d.ToString().Substring(0, 3), Tag = d, AutoSize = true };
                boxes.Add(cb);
                Controls.Add(cb);
            }
        }
        public WeekDays WeekDays
        {
            get => boxes.Where(b => b.Checked).Aggregate(WeekDays.None, (a, b) => a | (WeekDays)b.Tag);
            set { foreach (var b in boxes) b.Checked = (value & (WeekDays)b.Tag) != 0; }
        }
    }
}

namespace DevExpress.XtraScheduler.UI
{
    /// A combo of the scheduler's resources.
    public class ResourcesComboBoxControl : ComboBoxEdit
    {
        public SchedulerControl SchedulerControl { get; set; }
    }

    /// A checked list of the scheduler's resources.
    public class ResourcesCheckedListBoxControl : CheckedListBox, ISupportInitialize
    {
        public SchedulerControl SchedulerControl { get; set; }
        void ISupportInitialize.BeginInit() { }
        void ISupportInitialize.EndInit() { }
    }

    public class ResourcesTree : XtraTreeList.TreeList
    {
        public SchedulerControl SchedulerControl { get; set; }
    }
}

namespace DevExpress.XtraScheduler.Native
{
    public class ResourceTreeColumn : XtraTreeList.Columns.TreeListColumn { }
}

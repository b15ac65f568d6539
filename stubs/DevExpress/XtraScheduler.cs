// Stand-in for DevExpress (DevExpress.XtraScheduler): the storage reads appointments and resources from their
// DataSources through the field mappings and inserts new appointments as new rows; the scheduler control shows the
// appointments on a grid of resources and time slots, keeps the selected ones, and on a double click raises
// EditAppointmentFormShowing (with a new appointment on an empty slot), then opens its appointment form unless a
// handler took the edit, as far as OptionsCustomization allows; a scroll bar moves its dates. The resource list
// controls show the scheduler's resources. View settings are plain properties.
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
    public enum UsedAppointmentType { None, Recurring, NonRecurring, All, Custom }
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

    /// What a user may do with appointments; the stand-in offers no dragging or resizing, so those two are plain settings.
    public class SchedulerOptionsCustomization
    {
        public bool AllowAppointmentMultiSelect { get; set; } = true;
        public UsedAppointmentType AllowAppointmentCreate { get; set; } = UsedAppointmentType.All;
        public UsedAppointmentType AllowAppointmentEdit { get; set; } = UsedAppointmentType.All;
        public UsedAppointmentType AllowAppointmentDelete { get; set; } = UsedAppointmentType.All;
        public UsedAppointmentType AllowAppointmentDrag { get; set; } = UsedAppointmentType.All;
        public UsedAppointmentType AllowAppointmentResize { get; set; } = UsedAppointmentType.All;
        internal static bool Allows(UsedAppointmentType allow, Appointment a) => allow == UsedAppointmentType.All || allow == (a.IsRecurring ? UsedAppointmentType.Recurring : UsedAppointmentType.NonRecurring);
    }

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

    /// An appointment read from one DataSource row through the mappings; changes are written back to the row. A new
    /// appointment (row null) keeps its values by mapped member until the storage inserts it, and has no Id.
    public class Appointment
    {
        readonly AppointmentStorage storage;
        internal object Row;
        readonly Dictionary<string, object> values = new Dictionary<string, object>();
        internal Appointment(AppointmentStorage storage, object row) { this.storage = storage; Row = row; }

        object Get(string member) => string.IsNullOrEmpty(member) ? null : Row != null ? XtraReports.UI.XtraReport.PathValue(Row, member) : values.TryGetValue(member, out var v) ? v : null;
        void Put(string member, object value)
        {
            if (Row == null) { if (!string.IsNullOrEmpty(member)) values[member] = value; return; }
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

        /// Makes the row this new appointment's and writes its values into it.
        internal void WriteTo(object row)
        {
            Row = row;
            foreach (var kv in values) Put(kv.Key, kv.Value);
        }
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

        /// Adds a new appointment as a new row of the DataSource (its AddNew), then raises AppointmentsInserted.
        internal void Insert(Appointment apt)
        {
            if (!(ListData.Rows(DataSource) is IBindingList rows) || !rows.AllowNew) return;
            apt.WriteTo(rows.AddNew());
            // The new row is the current one, as AddNew leaves it under .NET (Mono's leaves the position where it was).
            if (rows is BindingSource bs) bs.Position = bs.IndexOf(apt.Row);
            Owner?.Inserted(apt);
        }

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

    /// The resources; a change of its DataSource's list refreshes the storage's schedulers.
    public class ResourceStorage
    {
        internal SchedulerStorage Owner;
        object dataSource; Action unwatch;
        public object DataSource { get => dataSource; set { unwatch?.Invoke(); dataSource = value; unwatch = ListData.Watch(value, () => Owner?.RefreshData()); Owner?.RefreshData(); } }
        public ResourceMappingInfo Mappings { get; } = new ResourceMappingInfo();
        public List<ResourceCustomFieldMapping> CustomFieldMappings { get; } = new List<ResourceCustomFieldMapping>();
        public ColorSavingType ColorSaving { get; set; }

        /// The id and caption of each resource of the DataSource.
        internal List<(object Id, string Caption)> Items => ListData.Rows(DataSource).Cast<object>()
            .Select(r => (XtraReports.UI.XtraReport.PathValue(r, Mappings.Id), Convert.ToString(XtraReports.UI.XtraReport.PathValue(r, Mappings.Caption)))).ToList();
    }

    public class PersistentObjectsEventArgs : EventArgs
    {
        internal PersistentObjectsEventArgs(params Appointment[] objects) { Objects = objects; }
        public IList Objects { get; }
    }
    public delegate void PersistentObjectsEventHandler(object sender, PersistentObjectsEventArgs e);

    public class PersistentObjectCancelEventArgs : CancelEventArgs
    {
        internal PersistentObjectCancelEventArgs() { }
    }
    public delegate void PersistentObjectCancelEventHandler(object sender, PersistentObjectCancelEventArgs e);

    public class SchedulerStorage : Component, ISupportInitialize
    {
        public SchedulerStorage() { Appointments.Owner = this; Resources.Owner = this; }
        public SchedulerStorage(IContainer container) : this() { container?.Add(this); }

        public AppointmentStorage Appointments { get; } = new AppointmentStorage();
        public ResourceStorage Resources { get; } = new ResourceStorage();

        public event PersistentObjectsEventHandler AppointmentsInserted;
        public event PersistentObjectsEventHandler AppointmentsChanged;
        public event PersistentObjectsEventHandler AppointmentsDeleted;
        public event PersistentObjectCancelEventHandler AppointmentDeleting;
        internal event EventHandler DataChanged;

        internal bool Deleting(Appointment a) { var e = new PersistentObjectCancelEventArgs(); AppointmentDeleting?.Invoke(this, e); return !e.Cancel; }
        internal void Deleted(Appointment a) { AppointmentsDeleted?.Invoke(this, new PersistentObjectsEventArgs(a)); RefreshData(); }
        internal void Changed(Appointment a) { AppointmentsChanged?.Invoke(this, new PersistentObjectsEventArgs(a)); RefreshData(); }
        internal void Inserted(Appointment a) { AppointmentsInserted?.Invoke(this, new PersistentObjectsEventArgs(a)); RefreshData(); }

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

    /// The storage's appointments on a grid: a row per resource (one row in all when not grouped by resource or without
    /// resources), a column per time slot of the active view from Start (an hour in the Day view, a day in the others);
    /// a cell shows the subjects of its resource's appointments in its slot, and the current cell's appointments are the
    /// selected ones. A double click on a cell edits its first appointment or, on an empty slot, a new appointment of
    /// that slot and resource: EditAppointmentFormShowing first, then, unless a handler took it, the appointment form,
    /// whose OK inserts the new appointment into the storage or tells the storage the old one changed. Delete removes
    /// the selected appointments. Each only as far as OptionsCustomization allows. The scroll bar under the grid moves
    /// Start a day a step, a week a page, as a user scrolls the control's timeline.
    public class SchedulerControl : UserControl, ISupportInitialize
    {
        readonly DataGridView grid = new DataGridView
        {
            Dock = DockStyle.Fill, ReadOnly = true, AllowUserToAddRows = false, AllowUserToDeleteRows = false, RowHeadersVisible = false,
            MultiSelect = false, SelectionMode = DataGridViewSelectionMode.CellSelect, AutoSizeRowsMode = DataGridViewAutoSizeRowsMode.AllCells,
        };
        readonly HScrollBar dates = new HScrollBar { Dock = DockStyle.Bottom, Minimum = -3650, Maximum = 3656, LargeChange = 7 };
        int shown;
        SchedulerStorage storage;
        DateTime start = DateTime.Today;
        SchedulerViewType viewType;
        SchedulerGroupType groupType;
        List<(object Id, string Caption)> lanes = new List<(object Id, string Caption)>();
        List<Appointment> items = new List<Appointment>(), selected = new List<Appointment>();
        TimeSpan step;
        bool building;

        public SchedulerControl()
        {
            grid.DefaultCellStyle.WrapMode = DataGridViewTriState.True;
            Controls.Add(grid);
            Controls.Add(dates);
            dates.ValueChanged += (s, e) => { Start = start.AddDays(dates.Value - shown); shown = dates.Value; };
            grid.CurrentCellChanged += (s, e) => { if (!building) selected = CellAppointments(grid.CurrentCellAddress); };
            grid.CellDoubleClick += (s, e) => { if (e.RowIndex >= 0 && e.ColumnIndex > 0) Edit(e.RowIndex, e.ColumnIndex - 1); };
            grid.KeyDown += (s, e) => { if (e.KeyCode == Keys.Delete) foreach (var a in SelectedAppointments) if (SchedulerOptionsCustomization.Allows(OptionsCustomization.AllowAppointmentDelete, a)) storage?.Appointments.Remove(a); };
        }

        public SchedulerStorage Storage
        {
            get => storage;
            set { storage = value; if (value != null) value.DataChanged += (s, e) => RefreshList(); RefreshList(); }
        }

        public DateTime Start { get => start; set { start = value; RefreshList(); } }
        public SchedulerViewType ActiveViewType { get => viewType; set { viewType = value; RefreshList(); } }
        public SchedulerGroupType GroupType { get => groupType; set { groupType = value; RefreshList(); } }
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

        public List<Appointment> SelectedAppointments => selected.ToList();

        public event AppointmentFormEventHandler EditAppointmentFormShowing;
        public event DeleteRecurrentAppointmentFormEventHandler DeleteRecurrentAppointmentFormShowing;
        public event AppointmentDragEventHandler AppointmentDrop;

        /// Raised when the grid is rebuilt, for the resource list controls.
        internal event Action ResourcesChanged;
        internal List<(object Id, string Caption)> Resources => storage?.Resources.Items ?? new List<(object Id, string Caption)>();

        public override void Refresh() { RefreshList(); base.Refresh(); }

        DateTime SlotStart(int slot) => start.Date + TimeSpan.FromTicks(step.Ticks * slot);

        List<Appointment> CellAppointments(Point cell)
        {
            if (cell.Y < 0 || cell.Y >= lanes.Count || cell.X < 1) return new List<Appointment>();
            DateTime from = SlotStart(cell.X - 1), to = from + step;
            return items.Where(a => a.Start < to && (a.End > from || a.Start >= from) && (lanes[cell.Y].Id == null || ListData.Same(a.ResourceId, lanes[cell.Y].Id))).OrderBy(a => a.Start).ToList();
        }

        void RefreshList()
        {
            var resources = Resources;
            lanes = groupType == SchedulerGroupType.Resource && resources.Count > 0 ? resources : new List<(object Id, string Caption)> { (null, "") };
            items = storage == null ? new List<Appointment>() : storage.Appointments.Items;
            step = viewType == SchedulerViewType.Day ? TimeSpan.FromHours(1) : TimeSpan.FromDays(1);
            int slots = viewType == SchedulerViewType.Day ? 24 : viewType == SchedulerViewType.Month ? 35 : 7;
            var at = grid.CurrentCellAddress;
            building = true;
            grid.Rows.Clear();
            grid.Columns.Clear();
            grid.Columns.Add("Resource", start.ToString("d"));
            grid.Columns[0].Frozen = true;
            for (int i = 0; i < slots; i++)
                grid.Columns[grid.Columns.Add("Slot" + i, SlotStart(i).ToString(step.Days == 1 ? "ddd d MMM" : "HH:mm"))].Width = step.Days == 1 ? 110 : 60;
            for (int r = 0; r < lanes.Count; r++)
            {
                grid.Rows.Add();
                grid[0, r].Value = lanes[r].Caption;
                for (int i = 1; i <= slots; i++) grid[i, r].Value = string.Join("\n", CellAppointments(new Point(i, r)).Select(a => a.Subject));
                // As tall as its cells' lines: Mono's grid does not grow its rows to them.
                grid.Rows[r].Height = Math.Max(grid.RowTemplate.Height, Enumerable.Range(1, slots).Max(i => TextRenderer.MeasureText((string)grid[i, r].Value, grid.Font).Height) + 4);
            }
            if (at.X >= 0 && at.X < grid.ColumnCount && at.Y >= 0 && at.Y < grid.RowCount) grid.CurrentCell = grid[at.X, at.Y];
            building = false;
            selected = CellAppointments(grid.CurrentCellAddress);
            ResourcesChanged?.Invoke();
        }

        /// Edits the first appointment of the slot or, on an empty slot, a new one of that slot and resource.
        void Edit(int lane, int slot)
        {
            if (storage == null) return;
            selected = CellAppointments(new Point(slot + 1, lane));
            var apt = selected.FirstOrDefault() ?? new Appointment(storage.Appointments, null)
                { Start = SlotStart(slot), End = SlotStart(slot + 1), AllDay = step.Days == 1, ResourceId = lanes[lane].Id };
            if (!SchedulerOptionsCustomization.Allows(apt.Row == null ? OptionsCustomization.AllowAppointmentCreate : OptionsCustomization.AllowAppointmentEdit, apt)) return;
            var e = new AppointmentFormEventArgs(apt);
            EditAppointmentFormShowing?.Invoke(this, e);
            if (e.Handled) return;
            using (var form = new AppointmentForm(apt, Resources))
                if (form.ShowDialog(FindForm()) != DialogResult.OK) return;
            if (apt.Row == null) storage.Appointments.Insert(apt);
            else storage.Changed(apt);
        }

        void ISupportInitialize.BeginInit() { }
        void ISupportInitialize.EndInit() { RefreshList(); }
    }

    /// The control's own appointment form: subject, location, start, end, all day, resource and description; OK writes
    /// them to the appointment.
    internal class AppointmentForm : Form
    {
        public AppointmentForm(Appointment apt, List<(object Id, string Caption)> resources)
        {
            Text = "Appointment";
            StartPosition = FormStartPosition.CenterParent;
            MinimizeBox = MaximizeBox = false;
            ClientSize = new Size(440, 330);
            string format = System.Globalization.CultureInfo.CurrentCulture.DateTimeFormat.ShortDatePattern + " HH:mm";
            var subject = new TextBox { Name = "Subject", Text = apt.Subject };
            var location = new TextBox { Name = "Location", Text = apt.Location };
            var from = new DateTimePicker { Name = "Start", Format = DateTimePickerFormat.Custom, CustomFormat = format, Value = apt.Start < DateTimePicker.MinimumDateTime ? DateTime.Today : apt.Start };
            var to = new DateTimePicker { Name = "End", Format = DateTimePickerFormat.Custom, CustomFormat = format, Value = apt.End < DateTimePicker.MinimumDateTime ? DateTime.Today : apt.End };
            var allDay = new CheckBox { Name = "AllDay", Text = "All day event", Checked = apt.AllDay };
            var resource = new ComboBox { Name = "Resource", DropDownStyle = ComboBoxStyle.DropDownList };
            foreach (var r in resources) resource.Items.Add(r.Caption);
            resource.SelectedIndex = resources.FindIndex(r => ListData.Same(r.Id, apt.ResourceId));
            var description = new TextBox { Name = "Description", Multiline = true, Height = 100, ScrollBars = ScrollBars.Vertical, Text = apt.Description };
            var table = new TableLayoutPanel { Dock = DockStyle.Fill, ColumnCount = 2, Padding = new Padding(8) };
            foreach (var (caption, c) in new (string, Control)[] { ("Subject:", subject), ("Location:", location), ("Start time:", from), ("End time:", to), ("", allDay), ("Resource:", resource), ("Description:", description) })
            {
                c.Dock = DockStyle.Fill;
                table.Controls.Add(new Label { Text = caption, AutoSize = true, Anchor = AnchorStyles.Left });
                table.Controls.Add(c);
            }
            var ok = new Button { Text = "OK", DialogResult = DialogResult.OK };
            var cancel = new Button { Text = "Cancel", DialogResult = DialogResult.Cancel };
            ok.Click += (s, e) =>
            {
                apt.Subject = subject.Text;
                apt.Location = location.Text;
                apt.Start = from.Value;
                apt.End = to.Value;
                apt.AllDay = allDay.Checked;
                if (resource.SelectedIndex >= 0) apt.ResourceId = resources[resource.SelectedIndex].Id;
                apt.Description = description.Text;
            };
            var buttons = new FlowLayoutPanel { Dock = DockStyle.Bottom, FlowDirection = FlowDirection.RightToLeft, Height = 36 };
            buttons.Controls.Add(cancel);
            buttons.Controls.Add(ok);
            Controls.Add(table);
            Controls.Add(buttons);
            AcceptButton = ok;
            CancelButton = cancel;
        }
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

    /// Seven check boxes, one per week day; WeekDays is the set checked, and a box's change raises WeekDaysChanged.
    public class WeekDaysCheckEdit : FlowLayoutPanel, ISupportInitialize
    {
        public event EventHandler WeekDaysChanged;
        void ISupportInitialize.BeginInit() { }
        void ISupportInitialize.EndInit() { }
        public Utils.AppearanceObject Appearance { get; } = new Utils.AppearanceObject();
        readonly List<CheckBox> boxes = new List<CheckBox>();
        public WeekDaysCheckEdit()
        {
            foreach (var d in new[] { WeekDays.Sunday, WeekDays.Monday, WeekDays.Tuesday, WeekDays.Wednesday, WeekDays.Thursday, WeekDays.Friday, WeekDays.Saturday })
            {
                var cb = new CheckBox { Text = d.ToString().Substring(0, 3), Tag = d, AutoSize = true };
                cb.CheckedChanged += (s, e) => WeekDaysChanged?.Invoke(this, EventArgs.Empty);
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
        SchedulerControl scheduler;
        public SchedulerControl SchedulerControl { get => scheduler; set { scheduler = value; value.ResourcesChanged += Fill; Fill(); } }

        void Fill()
        {
            Properties.Items.Clear();
            Properties.Items.AddRange(scheduler.Resources.Select(r => r.Caption).ToList());
        }
    }

    /// A checked list of the scheduler's resources.
    public class ResourcesCheckedListBoxControl : CheckedListBox, ISupportInitialize
    {
        SchedulerControl scheduler;
        public SchedulerControl SchedulerControl { get => scheduler; set { scheduler = value; value.ResourcesChanged += Fill; Fill(); } }
        void ISupportInitialize.BeginInit() { }
        void ISupportInitialize.EndInit() { }

        void Fill()
        {
            Items.Clear();
            foreach (var r in scheduler.Resources) SetItemChecked(Items.Add(r.Caption), true);
        }
    }

    /// A tree of the scheduler's resources, a node per resource showing its columns' fields.
    public class ResourcesTree : XtraTreeList.TreeList
    {
        SchedulerControl scheduler;
        public SchedulerControl SchedulerControl { get => scheduler; set { scheduler = value; value.ResourcesChanged += Fill; Fill(); } }

        void Fill() { DataSource = scheduler.Storage?.Resources.DataSource; }
    }
}

namespace DevExpress.XtraScheduler.Native
{
    public class ResourceTreeColumn : XtraTreeList.Columns.TreeListColumn { }
}

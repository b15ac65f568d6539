// Stand-in for DevExpress (DevExpress.XtraEditors and .Controls, .Mask): forms, labels, buttons, panels and editors
// the code calls, built on Windows Forms controls. Each editor keeps its value in EditValue and shows it in an inner
// WinForms control; appearance settings are plain properties.
using System;
using System.Collections;
using System.Collections.Generic;
using System.ComponentModel;
using System.Drawing;
using System.Linq;
using System.Windows.Forms;
using DevExpress.LookAndFeel;
using DevExpress.Utils;
using DevExpress.Utils.Menu;
using DevExpress.XtraEditors.Controls;
using DevExpress.XtraEditors.Repository;

namespace DevExpress.XtraEditors
{
    public class XtraForm : Form
    {
        public AppearanceObject Appearance { get; } = new AppearanceObject();
        public UserLookAndFeel LookAndFeel { get; } = new UserLookAndFeel();

        /// A modal form that is disposed ends its dialog first, as on .NET (Mono's dialog loop otherwise leaves the
        /// other windows disabled when the form is disposed before it is closed).
        protected override void Dispose(bool disposing)
        {
            if (disposing && Modal) Close();
            base.Dispose(disposing);
        }
    }

    public static class XtraMessageBox
    {
        /// <summary>
        /// Each overload passes its arguments unchanged to the WinForms MessageBox, so the system
        /// message box appears, not the skinned dialog that DevExpress draws for XtraMessageBox.
        /// </summary>
        public static DialogResult Show(string text) => MessageBox.Show(text);
        public static DialogResult Show(string text, string caption) => MessageBox.Show(text, caption);
        public static DialogResult Show(IWin32Window owner, string text) => MessageBox.Show(owner, text);
        public static DialogResult Show(IWin32Window owner, string text, string caption) => MessageBox.Show(owner, text, caption);
        public static DialogResult Show(string text, string caption, MessageBoxButtons buttons) => MessageBox.Show(text, caption, buttons);
        public static DialogResult Show(IWin32Window owner, string text, string caption, MessageBoxButtons buttons) => MessageBox.Show(owner, text, caption, buttons);
        public static DialogResult Show(string text, string caption, MessageBoxButtons buttons, MessageBoxIcon icon) => MessageBox.Show(text, caption, buttons, icon);
        public static DialogResult Show(IWin32Window owner, string text, string caption, MessageBoxButtons buttons, MessageBoxIcon icon) => MessageBox.Show(owner, text, caption, buttons, icon);
        public static DialogResult Show(string text, string caption, MessageBoxButtons buttons, MessageBoxIcon icon, MessageBoxDefaultButton defaultButton) => MessageBox.Show(text, caption, buttons, icon, defaultButton);
        public static DialogResult Show(IWin32Window owner, string text, string caption, MessageBoxButtons buttons, MessageBoxIcon icon, MessageBoxDefaultButton defaultButton) => MessageBox.Show(owner, text, caption, buttons, icon, defaultButton);
    }

    public enum LabelAutoSizeMode { Default, None, Horizontal, Vertical }
    public enum ImageLocation { Default, TopLeft, TopCenter, TopRight, MiddleLeft, MiddleCenter, MiddleRight, BottomLeft, BottomCenter, BottomRight }

    public class LabelControl : Label
    {
        /// The default auto-size mode sizes the label to its text, as Horizontal does.
        public LabelControl() { AutoSize = true; }
        public SuperToolTip SuperTip { get; set; }
        public Color LineColor { get; set; }
        public bool LineVisible { get; set; }
        public AppearanceObject Appearance { get; } = new AppearanceObject();
        public new LabelAutoSizeMode AutoSizeMode
        {
            get => AutoSize ? LabelAutoSizeMode.Horizontal : LabelAutoSizeMode.None;
            set => AutoSize = value == LabelAutoSizeMode.Default || value == LabelAutoSizeMode.Horizontal;
        }
    }

    public class SimpleButton : Button
    {
        public AppearanceObject Appearance { get; } = new AppearanceObject();
        public UserLookAndFeel LookAndFeel { get; } = new UserLookAndFeel();
        public ImageLocation ImageLocation { get; set; }
        public SuperToolTip SuperTip { get; set; }
        public string ToolTip { get; set; }
    }

    public class GroupControl : GroupBox, ISupportInitialize
    {
        void ISupportInitialize.BeginInit() { }
        void ISupportInitialize.EndInit() { }
        public AppearanceObject Appearance { get; } = new AppearanceObject();
        public AppearanceObject AppearanceCaption { get; } = new AppearanceObject();
        public bool ShowCaption { get; set; } = true;
        public UserLookAndFeel LookAndFeel { get; } = new UserLookAndFeel();
    }

    public class PanelControl : Panel, ISupportInitialize
    {
        void ISupportInitialize.BeginInit() { }
        void ISupportInitialize.EndInit() { }
        public AppearanceObject Appearance { get; } = new AppearanceObject();
        public UserLookAndFeel LookAndFeel { get; } = new UserLookAndFeel();
    }

    public class PopupContainerControl : PanelControl
    {
        public PopupContainerEdit OwnerEdit { get; internal set; }
    }

    public class SplitContainerControl : SplitContainer
    {
        public int SplitterPosition { get => SplitterDistance; set => SplitterDistance = value; }
        public bool ShowCaption { get; set; }
    }

    /// Base of the editors: holds EditValue and its Properties, shows them in an inner WinForms control.
    public class BaseEdit : Control, ISupportInitialize
    {
        void ISupportInitialize.BeginInit() { }
        void ISupportInitialize.EndInit() { }
        object editValue;
        internal bool updating;

        public BaseEdit() { Size = new Size(100, 20); }

        protected RepositoryItem properties;
        public RepositoryItem Properties => properties;
        internal void SetProperties(RepositoryItem p) { properties = p; p.OwnerEdit = this; }

        public IDXMenuManager MenuManager { get; set; }
        public SuperToolTip SuperTip { get; set; }
        public string ToolTip { get; set; }

        public event EventHandler EditValueChanged;

        [Bindable(true)]
        public virtual object EditValue
        {
            get => editValue;
            set
            {
                if (Equals(editValue, value)) { ShowValue(); return; }
                editValue = value;
                ShowValue();
                OnEditValueChanged();
            }
        }

        protected virtual void OnEditValueChanged()
        {
            EditValueChanged?.Invoke(this, EventArgs.Empty);
            properties?.RaiseEditValueChanged(this);
        }

        /// Shows EditValue in the inner control.
        protected virtual void ShowValue() { }

        /// Applies Properties (read-only, lists ...) to the inner control.
        internal protected virtual void OnPropertiesChanged() { }

        /// Called by the inner control when the user changes the value.
        protected void SetValueFromUser(object value)
        {
            if (updating) return;
            updating = true;
            try { EditValue = value; } finally { updating = false; }
        }

        protected void Host(Control inner)
        {
            inner.Dock = DockStyle.Fill;
            Controls.Add(inner);
            inner.Enter += (s, e) => OnEnter(e);
            inner.Leave += (s, e) => OnLeave(e);
            inner.KeyDown += (s, e) => { OnKeyDown(e); properties?.RaiseKeyDown(this, e); };
            inner.KeyPress += (s, e) => OnKeyPress(e);
            inner.Click += (s, e) => { OnClick(e); properties?.RaiseClick(this, e); };
            inner.DoubleClick += (s, e) => OnDoubleClick(e);
            inner.Validating += (s, e) => OnValidating(e);
        }
    }

    /// A text box editor: EditValue is the text typed, shown with DisplayFormat.
    public class TextEdit : BaseEdit
    {
        internal readonly TextBox box = new TextBox();

        public TextEdit()
        {
            SetProperties(CreateProperties());
            Host(box);
            box.TextChanged += (s, e) => { if (!updating && box.Text != Properties.DisplayFormat.GetDisplayText(EditValue)) SetValueFromUser(ParseText(box.Text)); };
        }

        internal virtual RepositoryItem CreateProperties() => new RepositoryItemTextEdit();
        public new RepositoryItemTextEdit Properties => (RepositoryItemTextEdit)properties;

        internal virtual object ParseText(string text) => text;

        public override string Text
        {
            get => box.Text;
            set => SetValueFromUser(value);
        }

        protected override void ShowValue()
        {
            bool was = updating; updating = true;
            try { box.Text = Properties.DisplayFormat.GetDisplayText(EditValue); } finally { updating = was; }
        }

        internal protected override void OnPropertiesChanged()
        {
            box.ReadOnly = Properties.ReadOnly;
            // A MaxLength of zero or less becomes the TextBox default of 32767 characters in this
            // stub, while DevExpress takes zero as no limit on the text's length.
            box.MaxLength = Properties.MaxLength > 0 ? Properties.MaxLength : 32767;
            box.CharacterCasing = Properties.CharacterCasing;
            box.PasswordChar = Properties.PasswordChar;
        }
    }

    public class MemoEdit : TextEdit
    {
        public MemoEdit() { box.Multiline = true; box.ScrollBars = ScrollBars.Vertical; box.AcceptsReturn = true; }
        internal override RepositoryItem CreateProperties() => new RepositoryItemMemoEdit();
        public new RepositoryItemMemoEdit Properties => (RepositoryItemMemoEdit)properties;
        public bool UseOptimizedRendering { get; set; }
    }

    /// A text editor with buttons on its right; a click raises ButtonClick with the button.
    public class ButtonEdit : TextEdit
    {
        readonly FlowLayoutPanel buttonPanel = new FlowLayoutPanel { Dock = DockStyle.Right, AutoSize = true, WrapContents = false, Margin = Padding.Empty };

        public ButtonEdit()
        {
            Controls.Add(buttonPanel);
            buttonPanel.BringToFront();
            box.BringToFront();
        }

        internal override RepositoryItem CreateProperties() => new RepositoryItemButtonEdit();
        public new RepositoryItemButtonEdit Properties => (RepositoryItemButtonEdit)properties;

        public event ButtonPressedEventHandler ButtonClick { add => Properties.ButtonClick += value; remove => Properties.ButtonClick -= value; }

        internal protected override void OnPropertiesChanged()
        {
            base.OnPropertiesChanged();
            BuildButtons();
            box.ReadOnly = Properties.ReadOnly || Properties.TextEditStyle != TextEditStyles.Standard;
        }

        /// One button per visible EditorButton; a drop-down's own arrow stands for its Combo button.
        internal void BuildButtons()
        {
            buttonPanel.Controls.Clear();
            foreach (EditorButton b in Properties.Buttons)
            {
                if (!b.Visible || b.Kind == ButtonPredefines.Combo && !Controls.Contains(box)) continue;
                var btn = new Button { Text = b.Kind == ButtonPredefines.Glyph ? b.Caption : ButtonText(b.Kind), Image = b.Image, Width = 22, Height = 20, Margin = Padding.Empty, Enabled = b.Enabled, FlatStyle = FlatStyle.Flat };
                var eb = b;
                btn.Click += (s, e) => PerformClick(eb);
                buttonPanel.Controls.Add(btn);
            }
        }

        static string ButtonText(ButtonPredefines k) =>
            k == ButtonPredefines.Combo ? "v" : k == ButtonPredefines.Close ? "x" : k == ButtonPredefines.Delete ? "-" : k == ButtonPredefines.Plus ? "+" : "...";

        /// Presses one of the buttons, as a click on it does.
        internal void PerformClick(EditorButton button)
        {
            var e = new ButtonPressedEventArgs(button);
            Properties.RaiseButtonClick(this, e);
            if (button.Kind == ButtonPredefines.Combo && this is PopupBaseEdit p) p.ShowPopup();
        }
    }

    /// An editor with a drop-down; ShowPopup/ClosePopup raise Closed as the drop-down closes.
    public class PopupBaseEdit : ButtonEdit
    {
        internal override RepositoryItem CreateProperties() => new RepositoryItemPopupBase();
        internal new RepositoryItemPopupBase Properties => (RepositoryItemPopupBase)properties;

        public event ClosedEventHandler Closed { add => Properties.Closed += value; remove => Properties.Closed -= value; }

        internal virtual void ShowPopup() { }
        public virtual void ClosePopup() { Properties.RaiseClosed(this, new ClosedEventArgs()); }
    }

    /// Reads the rows and fields of a lookup's DataSource (lists, DataTables, BindingSources).
    internal static class ListData
    {
        public static IList Rows(object dataSource, string dataMember = "")
        {
            if (dataSource == null) return new object[0];
            try { return ListBindingHelper.GetList(dataSource, dataMember) as IList ?? new object[0]; }
            catch { return new object[0]; }
        }

        /// The fields of the source's rows: none for a source that is not a list; for a list of plain values (strings,
        /// numbers) one field, "Column", the value itself, as the grid shows such a list.
        public static PropertyDescriptorCollection Fields(object dataSource, IList rows)
        {
            if (!(ListBindingHelper.GetList(dataSource) is IList)) return PropertyDescriptorCollection.Empty;
            var type = ListBindingHelper.GetListItemType(dataSource);
            if (Type.GetTypeCode(type) != TypeCode.Object) return new PropertyDescriptorCollection(new PropertyDescriptor[] { new ValueField(type) });
            var p = ListBindingHelper.GetListItemProperties(dataSource);
            if ((p == null || p.Count == 0) && rows.Count > 0 && rows[0] != null) p = TypeDescriptor.GetProperties(rows[0]);
            return p ?? PropertyDescriptorCollection.Empty;
        }

        public static object Value(object row, string field, PropertyDescriptorCollection fields)
        {
            if (row == null || string.IsNullOrEmpty(field)) return row;
            var pd = fields?.Find(field, true) ?? TypeDescriptor.GetProperties(row).Find(field, true);
            return pd?.GetValue(row);
        }

        /// Calls changed whenever the source's list changes (binding sources, binding lists, tables); returns the way to stop.
        public static Action Watch(object dataSource, Action changed)
        {
            IBindingList list = null;
            try { list = ListBindingHelper.GetList(dataSource) as IBindingList; } catch (Exception) { }
            if (list == null) return () => { };
            ListChangedEventHandler h = (s, e) => changed();
            list.ListChanged += h;
            return () => list.ListChanged -= h;
        }

        public static bool Same(object a, object b)
        {
            if (a == null || a == DBNull.Value) return b == null || b == DBNull.Value;
            if (b == null || b == DBNull.Value) return false;
            if (Equals(a, b)) return true;
            try { return Convert.ToString(a) == Convert.ToString(b) && (IsNumber(a) == IsNumber(b)); } catch { return false; }
        }

        static bool IsNumber(object o) => o is int || o is long || o is short || o is decimal || o is double || o is float || o is byte;

        /// The one field of a plain value: the value itself.
        sealed class ValueField : PropertyDescriptor
        {
            readonly Type type;
            public ValueField(Type type) : base("Column", null) { this.type = type; }
            public override Type ComponentType => type;
            public override Type PropertyType => type;
            public override bool IsReadOnly => true;
            public override object GetValue(object component) => component;
            public override void SetValue(object component, object value) { }
            public override bool CanResetValue(object component) => false;
            public override void ResetValue(object component) { }
            public override bool ShouldSerializeValue(object component) => false;
        }
    }

    /// The base of LookUpEdit and GridLookUpEdit: a drop-down list of DataSource rows shown by DisplayMember;
    /// EditValue is the ValueMember of the chosen row.
    public class LookUpEditBase : PopupBaseEdit
    {
        internal readonly ComboBox combo = new ComboBox { DropDownStyle = ComboBoxStyle.DropDownList };
        IList rows = new object[0];
        PropertyDescriptorCollection fields;

        public LookUpEditBase()
        {
            Controls.Remove(box);
            Host(combo);
            combo.SelectedIndexChanged += (s, e) =>
            {
                if (updating || combo.SelectedIndex < 0) return;
                SetValueFromUser(ListData.Value(rows[combo.SelectedIndex], Properties.ValueMember, fields));
            };
            combo.DropDownClosed += (s, e) => Properties.RaiseClosed(this, new ClosedEventArgs());
        }

        internal override RepositoryItem CreateProperties() => new RepositoryItemLookUpEditBase();
        internal new RepositoryItemLookUpEditBase Properties => (RepositoryItemLookUpEditBase)properties;

        public event ProcessNewValueEventHandler ProcessNewValue { add => Properties.ProcessNewValue += value; remove => Properties.ProcessNewValue -= value; }

        public override string Text { get => combo.Text; set { } }

        internal protected override void OnPropertiesChanged()
        {
            BuildButtons();
            combo.Enabled = !Properties.ReadOnly;
            rows = ListData.Rows(Properties.DataSource);
            fields = ListData.Fields(Properties.DataSource, rows);
            bool was = updating; updating = true;
            try
            {
                combo.Items.Clear();
                combo.Items.AddRange(rows.Cast<object>().Select(r => (object)(Convert.ToString(ListData.Value(r, Properties.DisplayMember, fields)) ?? "")).ToArray());
            }
            finally { updating = was; }
            ShowValue();
        }

        /// Index of the row whose ValueMember equals EditValue, or -1.
        protected int IndexOfValue(object value)
        {
            for (int i = 0; i < rows.Count; i++)
                if (ListData.Same(ListData.Value(rows[i], Properties.ValueMember, fields), value)) return i;
            return -1;
        }

        protected override void ShowValue()
        {
            bool was = updating; updating = true;
            try { combo.SelectedIndex = IndexOfValue(EditValue); } finally { updating = was; }
        }

        internal object GetSelectedDataRow()
        {
            int i = IndexOfValue(EditValue);
            return i < 0 ? null : rows[i];
        }

        public object GetColumnValue(string fieldName) => ListData.Value(GetSelectedDataRow(), fieldName, fields);

        internal override void ShowPopup() { combo.DroppedDown = true; }
        public override void ClosePopup() { combo.DroppedDown = false; base.ClosePopup(); }
    }

    public class LookUpEdit : LookUpEditBase
    {
        internal override RepositoryItem CreateProperties() => new RepositoryItemLookUpEdit();
        public new RepositoryItemLookUpEdit Properties => (RepositoryItemLookUpEdit)properties;
    }

    public class GridLookUpEdit : LookUpEditBase
    {
        internal override RepositoryItem CreateProperties() => new RepositoryItemGridLookUpEdit();
        public new RepositoryItemGridLookUpEdit Properties => (RepositoryItemGridLookUpEdit)properties;
    }

    /// A combo box of Properties.Items; EditValue is the chosen item or the text typed.
    public class ComboBoxEdit : PopupBaseEdit
    {
        internal readonly ComboBox combo = new ComboBox { DropDownStyle = ComboBoxStyle.DropDown };

        public ComboBoxEdit()
        {
            Controls.Remove(box);
            Host(combo);
            combo.SelectedIndexChanged += (s, e) => { if (!updating) { SetValueFromUser(combo.SelectedItem); SelectedIndexChanged?.Invoke(this, e); } };
            combo.TextChanged += (s, e) => { if (!updating && combo.SelectedIndex < 0 && combo.Text != Convert.ToString(EditValue)) SetValueFromUser(combo.Text); };
        }

        internal override RepositoryItem CreateProperties() => new RepositoryItemComboBox();
        public new RepositoryItemComboBox Properties => (RepositoryItemComboBox)properties;

        public event EventHandler SelectedIndexChanged;

        public override string Text { get => combo.Text; set => SetValueFromUser(value); }

        public int SelectedIndex { get => combo.SelectedIndex; set => EditValue = value >= 0 && value < Properties.Items.Count ? Properties.Items[value] : null; }
        public object SelectedItem { get => combo.SelectedItem; set => EditValue = value; }

        internal protected override void OnPropertiesChanged()
        {
            bool was = updating; updating = true;
            try
            {
                BuildButtons();
                combo.Items.Clear();
                foreach (var i in Properties.Items) combo.Items.Add(i);
                combo.Enabled = !Properties.ReadOnly;
                combo.DropDownStyle = Properties.TextEditStyle == TextEditStyles.Standard ? ComboBoxStyle.DropDown : ComboBoxStyle.DropDownList;
            }
            finally { updating = was; }
            ShowValue();
        }

        protected override void ShowValue()
        {
            bool was = updating; updating = true;
            try
            {
                int i = EditValue == null ? -1 : combo.Items.IndexOf(EditValue);
                if (i < 0 && EditValue != null) for (int k = 0; k < combo.Items.Count; k++) if (Convert.ToString(combo.Items[k]) == Convert.ToString(EditValue)) i = k;
                combo.SelectedIndex = i;
                if (i < 0 && combo.DropDownStyle == ComboBoxStyle.DropDown) combo.Text = Convert.ToString(EditValue);
            }
            finally { updating = was; }
        }
    }

    public class FontEdit : ComboBoxEdit
    {
        public FontEdit() { foreach (var f in FontFamily.Families) combo.Items.Add(f.Name); }
        internal override RepositoryItem CreateProperties() => new RepositoryItemFontEdit();
        public new RepositoryItemFontEdit Properties => (RepositoryItemFontEdit)properties;
        internal protected override void OnPropertiesChanged() { combo.Enabled = !Properties.ReadOnly; }
    }

    /// A date picker; EditValue is a DateTime, or null when cleared.
    public class DateEdit : PopupBaseEdit
    {
        internal readonly DateTimePicker picker = new DateTimePicker { Format = DateTimePickerFormat.Short, ShowCheckBox = true };

        public DateEdit()
        {
            Controls.Remove(box);
            Host(picker);
            EventHandler changed = (s, e) => { if (!updating) SetValueFromUser(picker.Checked ? (object)picker.Value : null); };
            picker.ValueChanged += changed;
            // Mono's picker raises no ValueChanged when a click or the space key ticks or unticks its box (WinForms does).
            picker.MouseDown += (s, e) => { if (picker.Checked != (DateTime != DateTime.MinValue)) changed(s, e); };
            picker.KeyPress += (s, e) => { if (picker.Checked != (DateTime != DateTime.MinValue)) changed(s, e); };
            picker.CloseUp += (s, e) => Properties.RaiseClosed(this, new ClosedEventArgs());
        }

        internal override RepositoryItem CreateProperties() => new RepositoryItemDateEdit();
        public new RepositoryItemDateEdit Properties => (RepositoryItemDateEdit)properties;

        public DateTime DateTime
        {
            get => EditValue is DateTime d ? d : EditValue != null && EditValue != DBNull.Value && DateTime.TryParse(EditValue.ToString(), out d) ? d : DateTime.MinValue;
            set => EditValue = value;
        }

        public override string Text { get => EditValue == null || EditValue == DBNull.Value ? "" : Properties.DisplayFormat.GetDisplayText(DateTime) is string s && s != "" ? s : DateTime.ToShortDateString(); set => EditValue = string.IsNullOrEmpty(value) ? null : (object)System.DateTime.Parse(value); }

        internal protected override void OnPropertiesChanged() { BuildButtons(); picker.Enabled = !Properties.ReadOnly; }

        protected override void ShowValue()
        {
            bool was = updating; updating = true;
            try
            {
                var d = DateTime;
                picker.Checked = d != DateTime.MinValue;
                if (d >= picker.MinDate && d <= picker.MaxDate) picker.Value = d;
            }
            finally { updating = was; }
        }
    }

    /// A spin box of numbers; EditValue is a decimal (Value).
    public class BaseSpinEdit : ButtonEdit
    {
        internal readonly NumericUpDown spin = new SpinBox { Minimum = decimal.MinValue, Maximum = decimal.MaxValue, DecimalPlaces = 0 };

        public BaseSpinEdit()
        {
            Controls.Remove(box);
            Host(spin);
            spin.ValueChanged += (s, e) => { if (!updating) SetValueFromUser(spin.Value); };
        }

        /// Mono's NumericUpDown leaves ChangingText set when it writes the text already shown (a whole
        /// number, say), and then takes the next typed text for its own and never parses it; WinForms
        /// clears the flag once the text is written, as this does.
        sealed class SpinBox : NumericUpDown
        {
            protected override void UpdateEditText() { base.UpdateEditText(); ChangingText = false; }
        }
    }

    public class SpinEdit : BaseSpinEdit
    {
        public SpinEdit() { EditValue = 0m; }
        internal override RepositoryItem CreateProperties() => new RepositoryItemSpinEdit();

        /// Text typed and not yet left counts once it is read, as NumericUpDown.Value parses it.
        public override object EditValue { get { if (!updating) _ = spin.Value; return base.EditValue; } set => base.EditValue = value; }
        public new RepositoryItemSpinEdit Properties => (RepositoryItemSpinEdit)properties;

        public decimal Value
        {
            get { try { return EditValue == null || EditValue == DBNull.Value ? 0m : Convert.ToDecimal(EditValue); } catch { return 0m; } }
            set => EditValue = value;
        }

        public override string Text { get => Value.ToString(); set => EditValue = decimal.TryParse(value, out var d) ? d : 0m; }

        internal protected override void OnPropertiesChanged()
        {
            spin.ReadOnly = Properties.ReadOnly;
            spin.Increment = Properties.Increment;
            spin.DecimalPlaces = Properties.IsFloatValue ? 2 : 0;
            spin.Minimum = Properties.MinValue == 0 && Properties.MaxValue == 0 ? decimal.MinValue : Properties.MinValue;
            spin.Maximum = Properties.MinValue == 0 && Properties.MaxValue == 0 ? decimal.MaxValue : Properties.MaxValue;
        }

        protected override void ShowValue()
        {
            bool was = updating; updating = true;
            try { spin.Value = Math.Max(spin.Minimum, Math.Min(spin.Maximum, Value)); } finally { updating = was; }
        }
    }

    /// A time picker; EditValue is a DateTime (Time).
    public class TimeEdit : BaseSpinEdit
    {
        internal readonly DateTimePicker picker = new DateTimePicker { Format = DateTimePickerFormat.Time, ShowUpDown = true };

        public TimeEdit()
        {
            Controls.Remove(spin);
            Host(picker);
            picker.ValueChanged += (s, e) => { if (!updating) SetValueFromUser(picker.Value); };
        }

        internal override RepositoryItem CreateProperties() => new RepositoryItemTimeEdit();
        public new RepositoryItemTimeEdit Properties => (RepositoryItemTimeEdit)properties;

        public DateTime Time { get => EditValue is DateTime d ? d : DateTime.MinValue; set => EditValue = value; }

        internal protected override void OnPropertiesChanged() { picker.Enabled = !Properties.ReadOnly; }

        protected override void ShowValue()
        {
            bool was = updating; updating = true;
            try { if (EditValue is DateTime d && d >= picker.MinDate && d <= picker.MaxDate) picker.Value = d; } finally { updating = was; }
        }
    }

    /// A check box; EditValue is a bool (Checked).
    public class CheckEdit : BaseEdit
    {
        readonly CheckBox check = new CheckBox();

        public CheckEdit()
        {
            SetProperties(new RepositoryItemCheckEdit());
            Host(check);
            check.CheckedChanged += (s, e) => { if (!updating) SetValueFromUser(check.Checked); };
            EditValue = false;
        }

        public new RepositoryItemCheckEdit Properties => (RepositoryItemCheckEdit)properties;

        public event EventHandler CheckedChanged;
        public event EventHandler CheckStateChanged;

        public bool Checked
        {
            get => EditValue is bool b ? b : EditValue != null && EditValue != DBNull.Value && Convert.ToBoolean(EditValue);
            set => EditValue = value;
        }

        public CheckState CheckState
        {
            get => EditValue == null || EditValue == DBNull.Value ? CheckState.Indeterminate : Checked ? CheckState.Checked : CheckState.Unchecked;
            set => EditValue = value == CheckState.Indeterminate ? null : (object)(value == CheckState.Checked);
        }

        protected override void OnEditValueChanged()
        {
            base.OnEditValueChanged();
            CheckedChanged?.Invoke(this, EventArgs.Empty);
            Properties.RaiseCheckedChanged(this);
            CheckStateChanged?.Invoke(this, EventArgs.Empty);
        }

        internal protected override void OnPropertiesChanged()
        {
            check.Text = Properties.Caption;
            check.AutoCheck = !Properties.ReadOnly;
        }

        protected override void ShowValue()
        {
            bool was = updating; updating = true;
            try { check.Checked = Checked; } finally { updating = was; }
        }
    }

    /// A group of radio buttons, one per Properties.Items entry; EditValue is the chosen item's Value.
    public class RadioGroup : BaseEdit
    {
        readonly Panel panel = new Panel();
        readonly List<RadioButton> buttons = new List<RadioButton>();

        public RadioGroup()
        {
            SetProperties(new RepositoryItemRadioGroup());
            Host(panel);
        }

        public new RepositoryItemRadioGroup Properties => (RepositoryItemRadioGroup)properties;
        public event EventHandler SelectedIndexChanged;

        public int SelectedIndex
        {
            get { for (int i = 0; i < Properties.Items.Count; i++) if (Equals(Properties.Items[i].Value, EditValue)) return i; return -1; }
            set => EditValue = value >= 0 && value < Properties.Items.Count ? Properties.Items[value].Value : null;
        }

        protected override void OnEditValueChanged()
        {
            base.OnEditValueChanged();
            SelectedIndexChanged?.Invoke(this, EventArgs.Empty);
        }

        internal protected override void OnPropertiesChanged()
        {
            panel.Controls.Clear();
            buttons.Clear();
            foreach (RadioGroupItem item in Properties.Items)
            {
                var rb = new RadioButton { Text = item.Description, Enabled = !Properties.ReadOnly && item.Enabled };
                var it = item;
                rb.CheckedChanged += (s, e) => { if (rb.Checked && !updating) SetValueFromUser(it.Value); };
                rb.Click += (s, e) => { OnClick(e); Properties.RaiseClick(this, e); };
                buttons.Add(rb);
                panel.Controls.Add(rb);
            }
            ShowValue();
            PerformLayout();
        }

        /// As Columns 0 does: as many rows as the height holds, the items in cells of one size, down then across.
        protected override void OnLayout(LayoutEventArgs e)
        {
            base.OnLayout(e);
            int rows = Math.Max(1, Math.Min(buttons.Count, panel.Height / (Font.Height + 4))), cols = Math.Max(1, (buttons.Count + rows - 1) / rows);
            for (int i = 0; i < buttons.Count; i++) buttons[i].SetBounds(i / rows * panel.Width / cols, i % rows * panel.Height / rows, panel.Width / cols, panel.Height / rows);
        }

        protected override void ShowValue()
        {
            bool was = updating; updating = true;
            try { int k = SelectedIndex; for (int i = 0; i < buttons.Count; i++) buttons[i].Checked = i == k; } finally { updating = was; }
        }
    }

    /// A picture box; EditValue is an Image (or the bytes of one, as stored).
    public class PictureEdit : BaseEdit
    {
        readonly PictureBox pic = new PictureBox { SizeMode = PictureBoxSizeMode.Zoom };

        public PictureEdit()
        {
            SetProperties(new RepositoryItemPictureEdit());
            Host(pic);
        }

        public new RepositoryItemPictureEdit Properties => (RepositoryItemPictureEdit)properties;

        public Image Image { get => pic.Image; set => EditValue = value; }

        protected override void ShowValue()
        {
            if (EditValue is Image img) pic.Image = img;
            else if (EditValue is byte[] b && b.Length > 0) { try { pic.Image = Image.FromStream(new System.IO.MemoryStream(b)); } catch { pic.Image = null; } }
            else pic.Image = null;
        }

        internal protected override void OnPropertiesChanged()
        {
            pic.SizeMode = Properties.SizeMode == PictureSizeMode.Stretch ? PictureBoxSizeMode.StretchImage : Properties.SizeMode == PictureSizeMode.Clip ? PictureBoxSizeMode.Normal : PictureBoxSizeMode.Zoom;
        }
    }

    /// A colour chooser; EditValue is a Color, picked with a ColorDialog.
    public class ColorEdit : PopupBaseEdit
    {
        public ColorEdit() { box.ReadOnly = true; EditValue = Color.Empty; }
        internal override RepositoryItem CreateProperties() => new RepositoryItemColorEdit();
        public new RepositoryItemColorEdit Properties => (RepositoryItemColorEdit)properties;

        internal Color Color => EditValue is Color c ? c : Color.Empty;

        public override string Text { get => Color.IsEmpty ? "" : Color.IsNamedColor ? Color.Name : Color.ToArgb().ToString(); set { } }

        protected override void ShowValue()
        {
            bool was = updating; updating = true;
            try { box.Text = Text; box.BackColor = Color.IsEmpty ? SystemColors.Window : Color; } finally { updating = was; }
        }

        internal override void ShowPopup()
        {
            if (Properties.ReadOnly) return;
            using (var d = new ColorDialog { Color = Color })
                if (d.ShowDialog(FindForm()) == DialogResult.OK) SetValueFromUser(d.Color);
            ClosePopup();
        }
    }

    /// A text editor whose drop-down shows Properties.PopupControl.
    public class PopupContainerEdit : PopupBaseEdit
    {
        internal override RepositoryItem CreateProperties() => new RepositoryItemPopupContainerEdit();
        public new RepositoryItemPopupContainerEdit Properties => (RepositoryItemPopupContainerEdit)properties;

        internal override void ShowPopup()
        {
            var c = Properties.PopupControl;
            if (c == null) return;
            c.OwnerEdit = this;
            var host = new ToolStripDropDown();
            host.Items.Add(new ToolStripControlHost(c));
            host.Closed += (s, e) => ClosePopup();
            host.Show(this, new Point(0, Height));
        }
    }

    /// A progress bar; Position moves with PerformStep by Properties.Step.
    public class ProgressBarControl : BaseEdit
    {
        readonly ProgressBar bar = new ProgressBar();

        public ProgressBarControl()
        {
            SetProperties(new RepositoryItemProgressBar());
            Host(bar);
            EditValue = 0;
        }

        public new RepositoryItemProgressBar Properties => (RepositoryItemProgressBar)properties;

        public int Position { get => EditValue == null ? 0 : Convert.ToInt32(EditValue); set => EditValue = Math.Max(Properties.Minimum, Math.Min(Properties.Maximum, value)); }

        public void PerformStep() { Position += Properties.Step; }
        public void Increment(int val) { Position += val; }

        internal protected override void OnPropertiesChanged() { bar.Minimum = Properties.Minimum; bar.Maximum = Math.Max(Properties.Minimum, Properties.Maximum); }

        protected override void ShowValue() { bar.Value = Math.Max(bar.Minimum, Math.Min(bar.Maximum, Position)); }
    }

    public enum NavigatorButtonType { Custom, First, PrevPage, Prev, Next, NextPage, Last, Append, Remove, Edit, EndEdit, CancelEdit }

    public class NavigatorButtonBase
    {
        internal NavigatorButtonBase(NavigatorButtonType type) { ButtonType = type; }
        public NavigatorButtonType ButtonType { get; }
    }

    public class NavigatorButtonClickEventArgs : EventArgs
    {
        internal NavigatorButtonClickEventArgs(NavigatorButtonBase button) { Button = button; }
        public NavigatorButtonBase Button { get; }
        public bool Handled { get; set; }
    }

    public delegate void NavigatorButtonClickEventHandler(object sender, NavigatorButtonClickEventArgs e);
}

namespace DevExpress.XtraEditors.Controls
{
    public enum ButtonPredefines { Ellipsis, Delete, OK, Plus, Minus, Redo, Undo, Down, Up, Left, Right, SpinUp, SpinDown, SpinLeft, SpinRight, Combo, Close, Glyph, DropDown, Search, Clear, Separator }
    public enum TextEditStyles { Standard, DisableTextEditor, HideTextEditor }
    public enum EditValueChangedFiringMode { Default, Buffered }
    public enum SearchMode { OnlyInPopup, AutoComplete, AutoFilter, AutoSearch }
    public enum PopupBorderStyles { Default, Simple, Flat, Style3D, NoBorder }
    public enum PictureSizeMode { Clip, Stretch, Zoom, StretchHorizontal, StretchVertical, Squeeze }
    public enum PictureStoreMode { Default, Image, ByteArray }
    public enum BorderStyles { Default, NoBorder, Simple, Flat, HotFlat, UltraFlat, Style3D, Office2003 }
    public enum StyleIndeterminate { Unchecked, Checked, Inactive, Grayed }

    public class EditorButton
    {
        public EditorButton() : this(ButtonPredefines.Ellipsis) { }
        public EditorButton(ButtonPredefines kind) { Kind = kind; }
        public EditorButton(ButtonPredefines kind, string caption, int width, bool enabled, bool visible, bool isLeft, ImageLocation imageLocation,
            Image image, KeyShortcut shortcut, AppearanceObject appearance, string toolTip, object tag, SuperToolTip superTip, bool enableImageTransparency)
            : this(kind)
        {
            // Only kind, caption, enabled, visible and image are kept. Width, isLeft,
            // imageLocation, shortcut, appearance, toolTip, tag, superTip and the transparency
            // flag are dropped in this stub, while DevExpress stores each of them on the button.
            Caption = caption; Enabled = enabled; Visible = visible; Image = image;
        }
        public ButtonPredefines Kind { get; set; }
        internal string Caption { get; set; } = "";
        internal bool Enabled { get; set; } = true;
        internal bool Visible { get; set; } = true;
        internal Image Image { get; set; }
    }

    public class EditorButtonCollection : CollectionBase
    {
        internal Action Changed;
        internal int Add(EditorButton b) { int i = List.Add(b); Changed?.Invoke(); return i; }
        public void AddRange(EditorButton[] buttons) { foreach (var b in buttons) Add(b); }
    }

    public class LookUpColumnInfo
    {
        /// <summary>
        /// All four constructors ignore their arguments, so a column here holds no field name,
        /// caption or width. In DevExpress, LookUpColumnInfo keeps these values and the drop-down
        /// builds its columns from them.
        /// </summary>
        public LookUpColumnInfo(string fieldName, string caption) { }
        public LookUpColumnInfo(string fieldName, string caption, int width, FormatType formatType, string formatString, bool visible, HorzAlignment alignment) { }
        public LookUpColumnInfo(string fieldName, string caption, int width, FormatType formatType, string formatString, bool visible, HorzAlignment alignment, Data.ColumnSortOrder sortOrder) { }
        public LookUpColumnInfo(string fieldName, int width, string caption) { }
    }

    public class LookUpColumnInfoCollection : CollectionBase
    {
        public void AddRange(LookUpColumnInfo[] columns) { foreach (var c in columns) List.Add(c); }
    }

    public class RadioGroupItem
    {
        public RadioGroupItem() { }
        public RadioGroupItem(object value, string description) { Value = value; Description = description; }
        public object Value { get; set; }
        public string Description { get; set; }
        public bool Enabled { get; set; } = true;
    }

    public class RadioGroupItemCollection : CollectionBase
    {
        internal Action Changed;
        public RadioGroupItem this[int index] => (RadioGroupItem)List[index];
        public int Add(RadioGroupItem item) { int i = List.Add(item); Changed?.Invoke(); return i; }
        public void AddRange(RadioGroupItem[] items) { foreach (var i in items) Add(i); }
    }

    public class ComboBoxItemCollection : CollectionBase
    {
        internal Action Changed;
        internal object this[int index] => List[index];
        public int Add(object item) { int i = List.Add(item); Changed?.Invoke(); return i; }
        public void AddRange(ICollection items) { foreach (var i in items) Add(i); }
        protected override void OnClearComplete() { Changed?.Invoke(); }
    }

    public class ButtonPressedEventArgs : EventArgs
    {
        internal ButtonPressedEventArgs(EditorButton button) { Button = button; }
        public EditorButton Button { get; }
    }
    public delegate void ButtonPressedEventHandler(object sender, ButtonPressedEventArgs e);

    public class ClosedEventArgs : EventArgs
    {
        internal ClosedEventArgs() { }
    }
    public delegate void ClosedEventHandler(object sender, ClosedEventArgs e);

    public class ProcessNewValueEventArgs : EventArgs
    {
        internal ProcessNewValueEventArgs(object displayValue) { DisplayValue = displayValue; }
        public object DisplayValue { get; set; }
        public bool Handled { get; set; }
    }
    public delegate void ProcessNewValueEventHandler(object sender, ProcessNewValueEventArgs e);
}

namespace DevExpress.XtraEditors.Mask
{
    public enum MaskType { None, DateTime, DateTimeAdvancingCaret, Numeric, RegEx, Regular, Simple, Custom }

    public class MaskProperties
    {
        public string EditMask { get; set; } = "";
        public MaskType MaskType { get; set; }
        public bool UseMaskAsDisplayFormat { get; set; }
        public bool ShowPlaceHolders { get; set; } = true;
    }
}

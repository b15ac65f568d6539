// Stand-in for DevExpress (DevExpress.XtraEditors.Repository): the editors' Properties and the grids' in-place editors.
// Settings that change what an editor shows tell the editor that owns them; the rest are plain properties.
using System;
using System.Collections;
using System.Collections.Generic;
using System.ComponentModel;
using System.Drawing;
using System.Windows.Forms;
using DevExpress.Utils;
using DevExpress.XtraEditors.Controls;
using DevExpress.XtraEditors.Mask;

namespace DevExpress.XtraEditors.Repository
{
    public class RepositoryItem : Component, ISupportInitialize
    {
        internal BaseEdit OwnerEdit;
        int init;

        protected void Changed() { if (init == 0) OwnerEdit?.OnPropertiesChanged(); }
        protected T Set<T>(ref T field, T value) { field = value; Changed(); return value; }

        public void BeginInit() { init++; }
        public void EndInit() { if (init > 0) init--; Changed(); }

        bool readOnly;
        public bool ReadOnly { get => readOnly; set => Set(ref readOnly, value); }
        public bool AutoHeight { get; set; } = true;
        public string Name { get; set; }
        public AppearanceObject Appearance { get; } = new AppearanceObject();
        public AppearanceObject AppearanceFocused { get; } = new AppearanceObject();
        public AppearanceObject AppearanceReadOnly { get; } = new AppearanceObject();
        public string AccessibleDescription { get; set; }
        public event KeyEventHandler KeyDown;
        public event EventHandler Click;
        internal void RaiseKeyDown(object sender, KeyEventArgs e) => KeyDown?.Invoke(sender, e);
        internal void RaiseClick(object sender, EventArgs e) => Click?.Invoke(sender, e);
        public EditValueChangedFiringMode EditValueChangedFiringMode { get; set; }
        public BorderStyles BorderStyle { get; set; }

        public event EventHandler EditValueChanged;
        internal void RaiseEditValueChanged(object sender) => EditValueChanged?.Invoke(sender, EventArgs.Empty);

        /// The text a grid cell shows for a value of this editor.
        public virtual string GetDisplayText(object value) => value == null || value == DBNull.Value ? "" : value.ToString();
    }

    public class RepositoryItemTextEdit : RepositoryItem
    {
        int maxLength; CharacterCasing casing; char passwordChar;
        public MaskProperties Mask { get; } = new MaskProperties();
        public FormatInfo DisplayFormat { get; } = new FormatInfo();
        public FormatInfo EditFormat { get; } = new FormatInfo();
        public int MaxLength { get => maxLength; set => Set(ref maxLength, value); }
        public CharacterCasing CharacterCasing { get => casing; set => Set(ref casing, value); }
        public char PasswordChar { get => passwordChar; set => Set(ref passwordChar, value); }
        public string NullText { get; set; } = "";

        public override string GetDisplayText(object value) => DisplayFormat.GetDisplayText(value);
    }

    public class RepositoryItemMemoEdit : RepositoryItemTextEdit
    {
        public ScrollBars ScrollBars { get; set; } = ScrollBars.Vertical;
    }

    public class RepositoryItemButtonEdit : RepositoryItemTextEdit
    {
        TextEditStyles textEditStyle;
        public RepositoryItemButtonEdit() { Buttons.Changed = Changed; }
        public EditorButtonCollection Buttons { get; } = new EditorButtonCollection();
        public TextEditStyles TextEditStyle { get => textEditStyle; set => Set(ref textEditStyle, value); }

        public event ButtonPressedEventHandler ButtonClick;
        internal void RaiseButtonClick(object sender, ButtonPressedEventArgs e) => ButtonClick?.Invoke(sender, e);
    }

    public class RepositoryItemPopupBase : RepositoryItemButtonEdit
    {
        public bool PopupSizeable { get; set; }
        public Size PopupFormSize { get; set; }

        internal event ClosedEventHandler Closed;
        internal void RaiseClosed(object sender, ClosedEventArgs e) => Closed?.Invoke(sender, e);
    }

    public class RepositoryItemLookUpEditBase : RepositoryItemPopupBase
    {
        object dataSource; string displayMember = "", valueMember = "";
        Action unwatch;
        Dictionary<string, string> texts;
        internal event Action SourceChanged;

        /// The rows offered; the editor (and any grid showing this editor's column) follows changes of the list.
        public object DataSource
        {
            get => dataSource;
            set
            {
                unwatch?.Invoke();
                unwatch = ListData.Watch(value, () => { texts = null; Changed(); SourceChanged?.Invoke(); });
                texts = null;
                Set(ref dataSource, value);
                SourceChanged?.Invoke();
            }
        }
        public string DisplayMember { get => displayMember; set { texts = null; Set(ref displayMember, value ?? ""); } }
        public string ValueMember { get => valueMember; set { texts = null; Set(ref valueMember, value ?? ""); } }
        public int PopupWidth { get; set; }

        internal event ProcessNewValueEventHandler ProcessNewValue;

        /// The DisplayMember of the DataSource row whose ValueMember equals the value (grid cells show this).
        /// The display texts of the rows offered, in their order.
        internal IEnumerable<string> DisplayTexts()
        {
            var rows = ListData.Rows(DataSource);
            var fields = ListData.Fields(DataSource, rows);
            foreach (var r in rows) yield return Convert.ToString(ListData.Value(r, DisplayMember, fields)) ?? "";
        }

        /// The value of the first row showing this text (null for none).
        internal object ValueOfDisplayText(string text)
        {
            var rows = ListData.Rows(DataSource);
            var fields = ListData.Fields(DataSource, rows);
            foreach (var r in rows)
                if (Convert.ToString(ListData.Value(r, DisplayMember, fields)) == text) return ListData.Value(r, ValueMember, fields);
            return null;
        }

        public override string GetDisplayText(object value)
        {
            if (value == null || value == DBNull.Value) return NullText;
            if (texts == null)
            {
                texts = new Dictionary<string, string>();
                var rows = ListData.Rows(DataSource);
                var fields = ListData.Fields(DataSource, rows);
                foreach (var r in rows)
                {
                    var key = Convert.ToString(ListData.Value(r, ValueMember, fields));
                    if (key != null && !texts.ContainsKey(key)) texts[key] = Convert.ToString(ListData.Value(r, DisplayMember, fields));
                }
            }
            return texts.TryGetValue(Convert.ToString(value), out var t) ? t : "";
        }
    }

    public class RepositoryItemLookUpEdit : RepositoryItemLookUpEditBase
    {
        public LookUpColumnInfoCollection Columns { get; } = new LookUpColumnInfoCollection();
        public int DropDownRows { get; set; } = 7;
        public SearchMode SearchMode { get; set; }
        public int SortColumnIndex { get; set; }
        public bool CaseSensitiveSearch { get; set; }
    }

    public class RepositoryItemGridLookUpEdit : RepositoryItemLookUpEditBase
    {
        public XtraGrid.Views.Grid.GridView View { get; set; } = new XtraGrid.Views.Grid.GridView();
        public RepositoryItemCollection RepositoryItems { get; } = new RepositoryItemCollection();
    }

    public class RepositoryItemSearchLookUpEdit : RepositoryItemGridLookUpEdit { }

    public class RepositoryItemPopupContainerEdit : RepositoryItemPopupBase
    {
        public PopupContainerControl PopupControl { get; set; }
    }

    public class RepositoryItemComboBox : RepositoryItemPopupBase
    {
        public int DropDownRows { get; set; } = 7;
        public RepositoryItemComboBox() { Items.Changed = Changed; }
        public ComboBoxItemCollection Items { get; } = new ComboBoxItemCollection();
    }

    public class RepositoryItemFontEdit : RepositoryItemComboBox { }

    public class RepositoryItemColorEdit : RepositoryItemPopupBase
    {
        public bool ShowSystemColors { get; set; } = true;
        public bool ShowCustomColors { get; set; } = true;
    }

    public class RepositoryItemDateEdit : RepositoryItemPopupBase
    {
        public RepositoryItemTimeEdit CalendarTimeProperties { get; } = new RepositoryItemTimeEdit();
        public RepositoryItemTimeEdit VistaTimeProperties { get; } = new RepositoryItemTimeEdit();
    }

    public class RepositoryItemSpinEdit : RepositoryItemButtonEdit
    {
        bool isFloatValue = true; decimal minValue, maxValue, increment = 1;
        public bool IsFloatValue { get => isFloatValue; set => Set(ref isFloatValue, value); }
        public decimal MinValue { get => minValue; set => Set(ref minValue, value); }
        public decimal MaxValue { get => maxValue; set => Set(ref maxValue, value); }
        public decimal Increment { get => increment; set => Set(ref increment, value); }
    }

    public class RepositoryItemTimeEdit : RepositoryItemButtonEdit
    {
        public PopupBorderStyles PopupBorderStyle { get; set; }
        public KeyShortcut CloseUpKey { get; set; }
    }

    public class RepositoryItemCheckEdit : RepositoryItem
    {
        string caption = "";
        public string Caption { get => caption; set => Set(ref caption, value); }
        public HorzAlignment GlyphAlignment { get; set; }
        public bool FullFocusRect { get; set; }
        public StyleIndeterminate NullStyle { get; set; }
        public event EventHandler CheckedChanged;
        internal void RaiseCheckedChanged(object sender) => CheckedChanged?.Invoke(sender, EventArgs.Empty);

        /// <summary>
        /// A bool shows as the fixed text "Yes" or "No" in this stub, unlike DevExpress, which
        /// takes the text from the DisplayValueChecked and DisplayValueUnchecked properties that
        /// this stub lacks.
        /// </summary>
        public override string GetDisplayText(object value) => value is bool b ? (b ? "Yes" : "No") : base.GetDisplayText(value);
    }

    public class RepositoryItemRadioGroup : RepositoryItem
    {
        public RepositoryItemRadioGroup() { Items.Changed = Changed; }
        public RadioGroupItemCollection Items { get; } = new RadioGroupItemCollection();

        public override string GetDisplayText(object value)
        {
            foreach (RadioGroupItem i in Items) if (Equals(i.Value, value)) return i.Description;
            return base.GetDisplayText(value);
        }
    }

    public class RepositoryItemPictureEdit : RepositoryItem
    {
        PictureSizeMode sizeMode;
        public PictureSizeMode SizeMode { get => sizeMode; set => Set(ref sizeMode, value); }
        public PictureStoreMode PictureStoreMode { get; set; }
        public Image InitialImage { get; set; }
        public string NullText { get; set; }
        public ContentAlignment PictureAlignment { get; set; }
    }

    public class RepositoryItemProgressBar : RepositoryItem
    {
        int minimum, maximum = 100;
        public int Minimum { get => minimum; set => Set(ref minimum, value); }
        public int Maximum { get => maximum; set => Set(ref maximum, value); }
        public int Step { get; set; } = 10;
        public bool PercentView { get; set; } = true;
    }

    public class RepositoryItemCollection : CollectionBase
    {
        public int Add(RepositoryItem item) => List.Add(item);
        public void AddRange(RepositoryItem[] items) { foreach (var i in items) Add(i); }
    }
}

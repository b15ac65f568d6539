// Stand-in for DevExpress (DevExpress.XtraGrid and its Views, Columns): a GridControl is a DataGridView that shows the
// bound DataSource (lists, DataTables, BindingSources) through its MainView's visible columns and captions, sorted by
// SortInfo, and keeps the focused row of the view. Appearance and option settings are plain properties.
using System;
using System.Collections;
using System.Collections.Generic;
using System.ComponentModel;
using System.Data;
using System.Drawing;
using System.IO;
using System.Linq;
using System.Text;
using System.Windows.Forms;
using DevExpress.Data;
using DevExpress.LookAndFeel;
using DevExpress.Utils;
using DevExpress.Utils.Menu;
using DevExpress.XtraEditors;
using DevExpress.XtraEditors.Repository;
using DevExpress.XtraGrid.Columns;
using DevExpress.XtraGrid.Views.Base;
using DevExpress.XtraGrid.Views.Grid;

namespace DevExpress.XtraGrid
{
    public class GridControl : UserControl, ISupportInitialize
    {
        internal readonly DataGridView grid = new DataGridView
        {
            Dock = DockStyle.Fill, ReadOnly = true, AllowUserToAddRows = false, AllowUserToDeleteRows = false,
            SelectionMode = DataGridViewSelectionMode.FullRowSelect, MultiSelect = true, RowHeadersWidth = 24,
            AutoGenerateColumns = false, VirtualMode = true
        };
        object dataSource;
        BaseView mainView;
        int init;

        public const int InvalidRowHandle = -2147483648;

        public GridControl()
        {
            Controls.Add(grid);
            grid.DoubleClick += (s, e) => { OnDoubleClick(e); (mainView as GridView)?.RaiseDoubleClick(e); };
            grid.Click += (s, e) => { OnClick(e); (mainView as GridView)?.RaiseClick(e); };
            grid.KeyDown += (s, e) => { OnKeyDown(e); (mainView as GridView)?.RaiseKeyDown(e); };
            grid.CurrentCellChanged += (s, e) => (mainView as ColumnView)?.OnGridCurrentRowChanged();
            // The rows are virtual: cells ask the view for their text and give edits back to it.
            grid.CellValueNeeded += (s, e) => { if (mainView is ColumnView v) e.Value = v.CellShown(e.RowIndex, e.ColumnIndex); };
            grid.CellValuePushed += (s, e) => (mainView as ColumnView)?.OnGridCellEdited(e.RowIndex, e.ColumnIndex, e.Value);
            grid.CellFormatting += (s, e) => (mainView as ColumnView)?.FormatCell(e);
            grid.DataError += (s, e) => e.ThrowException = false;
        }

        Action unwatch;
        public object DataSource
        {
            get => dataSource;
            set
            {
                unwatch?.Invoke();
                dataSource = value;
                unwatch = ListData.Watch(value, () => (mainView as ColumnView)?.Invalidate());
                if (value is BindingSource bs)
                {
                    EventHandler moved = (s, e) => (mainView as ColumnView)?.OnSourcePositionChanged(bs);
                    bs.PositionChanged += moved;
                    var u = unwatch; unwatch = () => { u(); bs.PositionChanged -= moved; };
                }
                RefreshDataSource();
            }
        }

        protected override void OnHandleCreated(EventArgs e)
        {
            base.OnHandleCreated(e);
            if (useNavigator) UseEmbeddedNavigator = true;
            (mainView as ColumnView)?.Invalidate();
        }

        public BaseView MainView
        {
            get => mainView;
            set
            {
                mainView = value;
                if (value != null) { value.GridControl = this; if (!ViewCollection.Contains(value)) ViewCollection.Add(value); }
                RefreshDataSource();
            }
        }

        public BaseView DefaultView => MainView;
        public List<BaseView> ViewCollection { get; } = new List<BaseView>();
        public RepositoryItemCollection RepositoryItems { get; } = new RepositoryItemCollection();
        public IDXMenuManager MenuManager { get; set; }
        public UserLookAndFeel LookAndFeel { get; } = new UserLookAndFeel();
        ToolStrip navigator;
        bool useNavigator;
        /// Shows the navigator's buttons under the grid.
        public bool UseEmbeddedNavigator
        {
            get => useNavigator;
            set
            {
                useNavigator = value;
                if (navigator != null) { Controls.Remove(navigator); navigator.Dispose(); navigator = null; }
                if (value && IsHandleCreated) { navigator = EmbeddedNavigator.Build(this); Controls.Add(navigator); }
            }
        }
        public ControlNavigator EmbeddedNavigator { get; } = new ControlNavigator();

        /// Re-reads DataSource and shows it through MainView.
        public void RefreshDataSource()
        {
            if (init > 0) return;
            if (mainView == null && dataSource != null) MainView = new GridView();
            (mainView as ColumnView)?.Populate();
        }

        internal IList SourceRows() => ListData.Rows(dataSource);
        internal object Source => dataSource;

        void ISupportInitialize.BeginInit() { init++; }
        void ISupportInitialize.EndInit() { if (init > 0) init--; if (init == 0) RefreshDataSource(); }
    }

    public class NavigatorButtons
    {
        public NavigatorButton First { get; } = new NavigatorButton(NavigatorButtonType.First);
        public NavigatorButton PrevPage { get; } = new NavigatorButton(NavigatorButtonType.PrevPage);
        public NavigatorButton Prev { get; } = new NavigatorButton(NavigatorButtonType.Prev);
        public NavigatorButton Next { get; } = new NavigatorButton(NavigatorButtonType.Next);
        public NavigatorButton NextPage { get; } = new NavigatorButton(NavigatorButtonType.NextPage);
        public NavigatorButton Last { get; } = new NavigatorButton(NavigatorButtonType.Last);
        public NavigatorButton Append { get; } = new NavigatorButton(NavigatorButtonType.Append);
        /// <summary>
        /// Remove is internal in this stub, so outside code cannot reach it through Buttons, unlike
        /// DevExpress, where NavigatorButtons.Remove is public. The strip still shows it, and
        /// PerformClick deletes the selected rows for it.
        /// </summary>
        internal NavigatorButton Remove { get; } = new NavigatorButton(NavigatorButtonType.Remove);
        public NavigatorButton Edit { get; } = new NavigatorButton(NavigatorButtonType.Edit);
        public NavigatorButton EndEdit { get; } = new NavigatorButton(NavigatorButtonType.EndEdit);
        public NavigatorButton CancelEdit { get; } = new NavigatorButton(NavigatorButtonType.CancelEdit);
    }

    public class NavigatorButton : NavigatorButtonBase
    {
        internal NavigatorButton(NavigatorButtonType type) : base(type) { }
        public bool Visible { get; set; } = true;
    }

    public class ControlNavigator
    {
        public NavigatorButtons Buttons { get; } = new NavigatorButtons();
        public string TextStringFormat { get; set; }
        public XtraEditors.Controls.BorderStyles ButtonStyle { get; set; }
        public event NavigatorButtonClickEventHandler ButtonClick;

        /// Presses a navigator button as a click does; the grid view acts on it unless a handler sets Handled.
        internal void PerformClick(NavigatorButtonBase button, ColumnView view)
        {
            var e = new NavigatorButtonClickEventArgs(button);
            ButtonClick?.Invoke(this, e);
            if (e.Handled || view == null) return;
            // Only Remove, Append, First, Prev, Next and Last act here: Edit, EndEdit and
            // CancelEdit do nothing once ButtonClick has run. Build never puts PrevPage or
            // NextPage on the strip. In DevExpress the navigator starts, posts and cancels row
            // edits and can move a page at a time. Prev from row 0 stays on 0, and Next past the
            // end is held to the last row by the FocusedRowHandle setter.
            switch (button.ButtonType)
            {
                case NavigatorButtonType.Remove: view.DeleteSelectedRows(); break;
                case NavigatorButtonType.Append: view.AddNewRow(); break;
                case NavigatorButtonType.First: view.FocusedRowHandle = 0; break;
                case NavigatorButtonType.Prev: view.FocusedRowHandle = Math.Max(0, view.FocusedRowHandle - 1); break;
                case NavigatorButtonType.Next: view.FocusedRowHandle = view.FocusedRowHandle + 1; break;
                case NavigatorButtonType.Last: view.FocusedRowHandle = view.RowCount - 1; break;
            }
        }

        /// A strip of the visible buttons under the grid.
        internal ToolStrip Build(GridControl grid)
        {
            var strip = new ToolStrip { Dock = DockStyle.Bottom, GripStyle = ToolStripGripStyle.Hidden };
            var b = Buttons;
            foreach (var (button, text) in new[] { (b.First, "First"), (b.Prev, "Previous"), (b.Next, "Next"), (b.Last, "Last"), (b.Append, "Add"), (b.Remove, "Remove"), (b.Edit, "Edit"), (b.EndEdit, "OK"), (b.CancelEdit, "Cancel") })
            {
                if (!button.Visible) continue;
                var nb = button;
                strip.Items.Add(text, null, (s, e) => PerformClick(nb, grid.MainView as ColumnView));
            }
            return strip;
        }
    }

    public enum FormatConditionEnum { None, Equal, NotEqual, Between, NotBetween, Less, Greater, GreaterOrEqual, LessOrEqual, Expression }

    public class StyleFormatCondition
    {
        public AppearanceObject Appearance { get; } = new AppearanceObject();
        public FormatConditionEnum Condition { get; set; }
        public GridColumn Column { get; set; }
        public object Value1 { get; set; }
        public object Value2 { get; set; }
        public bool ApplyToRow { get; set; }
        public string Expression { get; set; }

        /// Whether a cell value (or, for an Expression condition, the row's fields) meets the condition.
        internal bool Matches(object v, Func<string, object> field)
        {
            if (Condition == FormatConditionEnum.Expression) return Criteria.Test(Expression, field);
            if (v == null || v == DBNull.Value) return Condition == FormatConditionEnum.Equal && Value1 == null;
            int C(object o) { try { return o is IComparable c ? c.CompareTo(Convert.ChangeType(v, o.GetType())) : 0; } catch { return 0; } }
            int c1 = -C(Value1), c2 = Value2 == null ? 0 : -C(Value2);
            switch (Condition)
            {
                case FormatConditionEnum.Equal: return c1 == 0;
                case FormatConditionEnum.NotEqual: return c1 != 0;
                case FormatConditionEnum.Between: return c1 >= 0 && c2 <= 0;
                case FormatConditionEnum.NotBetween: return c1 < 0 || c2 > 0;
                case FormatConditionEnum.Less: return c1 < 0;
                case FormatConditionEnum.Greater: return c1 > 0;
                case FormatConditionEnum.GreaterOrEqual: return c1 >= 0;
                case FormatConditionEnum.LessOrEqual: return c1 <= 0;
                default: return false;
            }
        }
    }

    public class GridSummaryItem
    {
        internal GridSummaryItem() { }
    }

    public class GridColumnSummaryItem : GridSummaryItem
    {
        /// <summary>
        /// The constructor drops all three arguments and the item keeps nothing, unlike DevExpress,
        /// which stores them as SummaryType, FieldName and DisplayFormat. No footer or summary
        /// value is ever computed from these items.
        /// </summary>
        public GridColumnSummaryItem(SummaryItemType summaryType, string fieldName, string displayFormat) { }
    }

    public class GridSummaryItemCollection : List<GridSummaryItem>
    {
        public void Add(SummaryItemType summaryType, string fieldName) => Add(new GridColumnSummaryItem(summaryType, fieldName, null));
    }

    public class GridGroupSummaryItem : GridSummaryItem
    {
        /// <summary>
        /// All four arguments are ignored here, unlike DevExpress, where they set the group
        /// summary's type, field, display column and format. GroupSummary only collects these
        /// objects, and no grouping is done.
        /// </summary>
        public GridGroupSummaryItem(SummaryItemType summaryType, string fieldName, GridColumn showInColumn, string displayFormat) { }
    }

}

namespace DevExpress.XtraGrid
{
    /// Evaluates the criteria and expressions the grids are given: [Field] names, numbers, 'text', #dates#, True/False,
    /// + - * /, comparisons, AND/OR/NOT, and the functions Iif, IsNull, Now, Today, DateDiffDay/Hour/Minute.
    internal class Criteria
    {
        readonly string s; readonly Func<string, object> field; int p;
        Criteria(string s, Func<string, object> field) { this.s = s; this.field = field; }

        public static object Eval(string expr, Func<string, object> field) => new Criteria(expr, field).Or();
        public static bool Test(string expr, Func<string, object> field) { try { return Eval(expr, field) is bool b && b; } catch (Exception) { return false; } }

        void Ws() { while (p < s.Length && char.IsWhiteSpace(s[p])) p++; }
        bool Eat(string t)
        {
            Ws();
            if (string.Compare(s, p, t, 0, t.Length, StringComparison.OrdinalIgnoreCase) != 0) return false;
            if (char.IsLetter(t[0]) && p + t.Length < s.Length && char.IsLetterOrDigit(s[p + t.Length])) return false;
            p += t.Length; return true;
        }
        static bool Bool(object o) => o is bool b && b;
        static decimal? Num(object o) { try { return o == null || o == DBNull.Value ? (decimal?)null : Convert.ToDecimal(o); } catch (Exception) { return null; } }
        static DateTime Date(object o) => o is DateTime d ? d : Convert.ToDateTime(o);

        object Or() { var a = And(); while (Eat("OR") || Eat("||")) { var b = And(); a = Bool(a) || Bool(b); } return a; }
        object And() { var a = Not(); while (Eat("AND") || Eat("&&")) { var b = Not(); a = Bool(a) && Bool(b); } return a; }
        object Not() => Eat("NOT") ? !Bool(Not()) : Cmp();

        object Cmp()
        {
            var a = Sum();
            foreach (var op in new[] { "==", "!=", "<>", "<=", ">=", "=", "<", ">" })
            {
                if (!Eat(op)) continue;
                var b = Sum();
                if (a == null || a == DBNull.Value || b == null || b == DBNull.Value) return op == "==" || op == "=" ? (a == null || a == DBNull.Value) && (b == null || b == DBNull.Value) : false;
                int c = Num(a) is decimal x && Num(b) is decimal y && !(a is DateTime) ? x.CompareTo(y) : a is DateTime ? Date(a).CompareTo(Date(b)) : string.Compare(a.ToString(), b.ToString(), StringComparison.OrdinalIgnoreCase);
                switch (op) { case "<": return c < 0; case ">": return c > 0; case "<=": return c <= 0; case ">=": return c >= 0; case "!=": case "<>": return c != 0; default: return c == 0; }
            }
            return a;
        }

        object Sum() { var a = Product(); for (;;) { if (Eat("+")) a = Arith(a, Product(), '+'); else if (Eat("-")) a = Arith(a, Product(), '-'); else return a; } }
        object Product() { var a = Unary(); for (;;) { if (Eat("*")) a = Arith(a, Unary(), '*'); else if (Eat("/")) a = Arith(a, Unary(), '/'); else return a; } }
        object Unary() => Eat("-") ? Arith(0m, Unary(), '-') : Primary();

        static object Arith(object a, object b, char op)
        {
            if (op == '+' && (a is string || b is string)) return Convert.ToString(a) + Convert.ToString(b);
            var x = Num(a); var y = Num(b);
            if (x == null || y == null) return null;
            switch (op) { case '+': return x + y; case '-': return x - y; case '*': return x * y; default: return y == 0 ? (decimal?)null : x / y; }
        }

        object Primary()
        {
            Ws();
            if (Eat("(")) { var v = Or(); Eat(")"); return v; }
            char ch = s[p];
            if (ch == '[') { int e = s.IndexOf(']', p); var n = s.Substring(p + 1, e - p - 1); p = e + 1; return field(n); }
            if (ch == '#') { int e = s.IndexOf('#', p + 1); var d = DateTime.Parse(s.Substring(p + 1, e - p - 1), System.Globalization.CultureInfo.InvariantCulture); p = e + 1; return d; }
            // The text runs to the next quote mark, so a doubled quote is not read as one quote
            // character. The DevExpress criteria language does read '' inside a string as a single
            // quote.
            if (ch == '\'') { int e = s.IndexOf('\'', p + 1); var t = s.Substring(p + 1, e - p - 1); p = e + 1; return t; }
            if (char.IsDigit(ch) || ch == '.')
            {
                int st = p; while (p < s.Length && (char.IsDigit(s[p]) || s[p] == '.')) p++;
                return decimal.Parse(s.Substring(st, p - st), System.Globalization.CultureInfo.InvariantCulture);
            }
            int b = p; while (p < s.Length && char.IsLetterOrDigit(s[p])) p++;
            var name = s.Substring(b, p - b).ToLowerInvariant();
            if (name == "true") return true;
            if (name == "false") return false;
            if (name == "null") return null;
            var args = new List<object>();
            if (Eat("(") && !Eat(")")) { do args.Add(Or()); while (Eat(",")); Eat(")"); }
            switch (name)
            {
                case "now": return DateTime.Now;
                case "today": return DateTime.Today;
                case "iif": return Bool(args[0]) ? args[1] : args[2];
                case "isnull": return args.Count == 1 ? (object)(args[0] == null || args[0] == DBNull.Value) : args[0] ?? args[1];
                case "datediffday": return (decimal)(Date(args[1]).Date - Date(args[0]).Date).Days;
                case "datediffhour": return (decimal)Math.Round((Trunc(Date(args[1]), TimeSpan.TicksPerHour) - Trunc(Date(args[0]), TimeSpan.TicksPerHour)).TotalHours);
                case "datediffminute": return (decimal)Math.Round((Trunc(Date(args[1]), TimeSpan.TicksPerMinute) - Trunc(Date(args[0]), TimeSpan.TicksPerMinute)).TotalMinutes);
            }
            throw new FormatException("Unknown function " + name);
        }

        static DateTime Trunc(DateTime d, long ticks) => new DateTime(d.Ticks - d.Ticks % ticks);
    }
}

namespace DevExpress.XtraGrid.Columns
{
    public enum FilterPopupMode { Default, List, CheckedList, DateSmart, Date }

    public class OptionsColumn
    {
        public bool ReadOnly { get; set; }
    }

    public class OptionsColumnFilter
    {
        public FilterPopupMode FilterPopupMode { get; set; }
        public bool ShowEmptyDateFilter { get; set; }
    }

    public class GridColumn
    {
        bool visible; int visibleIndex = -1;
        internal ColumnView View;

        public string Name { get; set; }
        public string FieldName { get; set; } = "";
        public string Caption { get; set; }
        public int Width { get; set; } = 75;
        public int MinWidth { get; set; }
        public int MaxWidth { get; set; }
        public bool Visible { get => visible; set { visible = value; if (value && visibleIndex < 0) visibleIndex = View?.Columns.Count ?? 0; if (!value) visibleIndex = -1; } }
        public int VisibleIndex { get => visibleIndex; set { visibleIndex = value; visible = value >= 0; } }
        public RepositoryItem ColumnEdit { get; set; }
        public FormatInfo DisplayFormat { get; } = new FormatInfo();
        public AppearanceObject AppearanceCell { get; } = new AppearanceObject();
        public AppearanceObject AppearanceHeader { get; } = new AppearanceObject();
        public OptionsColumn OptionsColumn { get; } = new OptionsColumn();
        public OptionsColumnFilter OptionsFilter { get; } = new OptionsColumnFilter();
        public GridSummaryItemCollection Summary { get; } = new GridSummaryItemCollection();
        public UnboundColumnType UnboundType { get; set; }
        public string UnboundExpression { get; set; }
        public bool ShowUnboundExpressionMenu { get; set; }
        public ColumnGroupInterval GroupInterval { get; set; }
        public string FieldNameSortGroup { get; set; }
        public Type ColumnType { get; internal set; } = typeof(object);

        public string GetCaption() => string.IsNullOrEmpty(Caption) ? FieldName : Caption;
    }

    public class GridColumnCollection : CollectionBase
    {
        readonly ColumnView view;
        internal GridColumnCollection(ColumnView view) { this.view = view; }
        public GridColumn this[int index] => (GridColumn)List[index];
        public GridColumn ColumnByFieldName(string fieldName) => List.Cast<GridColumn>().FirstOrDefault(c => string.Equals(c.FieldName, fieldName, StringComparison.OrdinalIgnoreCase));
        public int Add(GridColumn c) { c.View = view; return List.Add(c); }
        internal GridColumn AddField(string fieldName) { var c = new GridColumn { FieldName = fieldName, Caption = fieldName }; Add(c); return c; }
        public void AddRange(GridColumn[] columns) { foreach (var c in columns) Add(c); }
    }

    public class GridColumnSortInfo
    {
        public GridColumnSortInfo(GridColumn column, ColumnSortOrder sortOrder) { Column = column; SortOrder = sortOrder; }
        internal GridColumn Column { get; }
        internal ColumnSortOrder SortOrder { get; }
    }

    public class GridColumnSortInfoCollection : List<GridColumnSortInfo> { }
}

namespace DevExpress.XtraGrid
{
    public enum ColumnGroupInterval { Default, Value, Date, DateMonth, DateYear, DateRange, Alphabetical }
}

namespace DevExpress.XtraGrid.Views.Base
{
    public enum ShowFilterPanelMode { Default, ShowAlways, Never }

    public class OptionsLayoutGrid : OptionsLayoutBase
    {
        public bool StoreAppearance { get; set; }
        public bool StoreAllOptions { get; set; }
        public OptionsColumnLayout Columns { get; } = new OptionsColumnLayout();
    }

    public class OptionsColumnLayout
    {
        public bool StoreAppearance { get; set; }
        public bool StoreAllOptions { get; set; }
    }

    public class BaseView : Component, ISupportInitialize
    {
        public GridControl GridControl { get; set; }
        public string Name { get; set; }
        public string PaintStyleName { get; set; }
        public OptionsLayoutGrid OptionsLayout { get; } = new OptionsLayoutGrid();

        void ISupportInitialize.BeginInit() { }
        void ISupportInitialize.EndInit() { EndInit(); }
        internal virtual void EndInit() { }

        /// Saves the view's column layout (field, visible index, width) as text lines.
        public virtual void SaveLayoutToStream(Stream stream, OptionsLayoutBase options) { }
        public virtual void RestoreLayoutFromStream(Stream stream, OptionsLayoutBase options) { }
    }

    public class ColumnViewOptionsBehavior
    {
        public bool Editable { get; set; } = true;
        public bool ReadOnly { get; set; }
        public bool AllowIncrementalSearch { get; set; }
        public DefaultBoolean AllowAddRows { get; set; }
        public DefaultBoolean AllowDeleteRows { get; set; }
    }

    public class ColumnViewOptionsFilter
    {
        public bool UseNewCustomFilterDialog { get; set; }
    }

    public class ColumnViewOptionsSelection
    {
        public bool EnableAppearanceFocusedCell { get; set; } = true;
        public bool MultiSelect { get; set; }
    }

    public class DragObjectDropEventArgs : EventArgs
    {
        internal DragObjectDropEventArgs(object dragObject) { DragObject = dragObject; }
        public object DragObject { get; }
    }
    public delegate void DragObjectDropEventHandler(object sender, DragObjectDropEventArgs e);

    /// A view of rows and columns: the rows of the grid's DataSource, sorted by SortInfo; row handles are the
    /// positions in that order.
    public class ColumnView : BaseView
    {
        internal IList rows = new object[0];
        PropertyDescriptorCollection fields;
        int focused = GridControl.InvalidRowHandle;
        bool populating;

        public ColumnView() { Columns = new GridColumnCollection(this); }

        public GridColumnCollection Columns { get; }
        public GridColumnSortInfoCollection SortInfo { get; } = new GridColumnSortInfoCollection();
        public List<StyleFormatCondition> FormatConditions { get; } = new List<StyleFormatCondition>();
        public ColumnViewOptionsBehavior OptionsBehavior { get; } = new ColumnViewOptionsBehavior();
        public ColumnViewOptionsFilter OptionsFilter { get; } = new ColumnViewOptionsFilter();
        public ColumnViewOptionsSelection OptionsSelection { get; } = new ColumnViewOptionsSelection();
        string filter = "";
        /// A criteria the shown rows must meet, e.g. "[LastContact] <= #2020-1-31#".
        public string ActiveFilterString { get => filter; set { filter = value ?? ""; Populate(); } }
        public GridColumn FocusedColumn { get; set; }

        public int RowCount => Data.Count;
        public int DataRowCount => Data.Count;

        bool dirty, pending;
        readonly HashSet<RepositoryItemLookUpEditBase> watched = new HashSet<RepositoryItemLookUpEditBase>();

        /// The shown rows, read again first when the data changed since.
        IList Data { get { if (dirty) Populate(); return rows; } }

        /// The data changed: read it again when next asked, or soon when the grid is on screen.
        internal void Invalidate()
        {
            dirty = true;
            var gc = GridControl;
            if (gc == null || !gc.IsHandleCreated || pending) return;
            pending = true;
            gc.BeginInvoke((Action)(() => { pending = false; if (dirty) Populate(); }));
        }

        public int FocusedRowHandle
        {
            get { if (dirty) Populate(); return focused; }
            set
            {
                var rows = Data;
                int v = value >= 0 && value < rows.Count ? value : rows.Count == 0 ? GridControl.InvalidRowHandle : value < 0 ? GridControl.InvalidRowHandle : rows.Count - 1;
                if (v == focused) return;
                focused = v;
                var g = GridControl?.grid;
                if (g != null && !populating && v >= 0 && v < g.Rows.Count && g.Columns.Count > 0 && (g.CurrentCell == null || g.CurrentCell.RowIndex != v))
                {
                    populating = true;
                    try { g.CurrentCell = g.Rows[v].Cells[g.CurrentCell?.ColumnIndex ?? FirstVisibleCell(g)]; } catch (InvalidOperationException) { } finally { populating = false; }
                }
                if (GridControl?.Source is BindingSource bs && v >= 0)
                {
                    int i = bs.IndexOf(rows[v]);
                    if (i >= 0 && bs.Position != i) bs.Position = i;
                }
            }
        }

        /// The binding source moved: focus its current row.
        internal void OnSourcePositionChanged(BindingSource bs)
        {
            int p = bs.Position;
            if (p < 0 || p >= bs.Count) return;
            int i = Data.IndexOf(bs[p]);
            if (i >= 0 && i != focused) FocusedRowHandle = i;
        }

        static int FirstVisibleCell(DataGridView g) { foreach (DataGridViewColumn c in g.Columns) if (c.Visible) return c.Index; return 0; }

        internal void OnGridCurrentRowChanged()
        {
            var g = GridControl.grid;
            var c = g.CurrentCell;
            if (populating || dirty || c == null || c.ColumnIndex >= g.Columns.Count || c.RowIndex >= rows.Count) return;
            var column = g.Columns[c.ColumnIndex].Tag as GridColumn;
            FocusedRowHandle = c.RowIndex;
            FocusedColumn = column;
        }

        /// What a grid cell shows: a check box's bool, else the cell's display text.
        internal object CellShown(int row, int col)
        {
            var g = GridControl.grid;
            // A cell painted after the data changed shows nothing until the pending refresh: reading the data again here
            // would clear the columns being painted (Mono then throws from DataGridViewCell.GetInheritedState).
            if (dirty || row < 0 || row >= rows.Count || col < 0 || col >= g.Columns.Count || !(g.Columns[col].Tag is GridColumn column)) return null;
            if (g.Columns[col] is DataGridViewCheckBoxColumn) return GetRowCellValue(row, column) is bool b && b;
            var text = GetRowCellDisplayText(row, column);
            if (g.Columns[col] is DataGridViewComboBoxColumn cc && !cc.Items.Contains(text)) cc.Items.Add(text);
            return text;
        }

        internal void OnGridCellEdited(int row, int col, object shown)
        {
            if (populating || row < 0 || col < 0) return;
            var column = GridControl.grid.Columns[col].Tag as GridColumn;
            if (column == null) return;
            SetRowCellValue(row, column, column.ColumnEdit is RepositoryItemLookUpEditBase lookup ? lookup.ValueOfDisplayText(Convert.ToString(shown)) : shown);
        }

        internal object GetRow(int rowHandle) { var rows = Data; return rowHandle >= 0 && rowHandle < rows.Count ? rows[rowHandle] : null; }
        public DataRow GetDataRow(int rowHandle) => (GetRow(rowHandle) as DataRowView)?.Row ?? GetRow(rowHandle) as DataRow;
        public object GetFocusedRow() => GetRow(FocusedRowHandle);

        public object GetRowCellValue(int rowHandle, string fieldName) => CellValue(GetRow(rowHandle), fieldName);

        /// A field of a row; an unbound column's value is its UnboundExpression over the row's fields.
        object CellValue(object row, string fieldName)
        {
            if (row == null || fieldName == null) return null;
            var pd = fields?.Find(fieldName, true) ?? TypeDescriptor.GetProperties(row).Find(fieldName, true);
            if (pd != null) return pd.GetValue(row);
            var unbound = Columns.ColumnByFieldName(fieldName)?.UnboundExpression;
            return string.IsNullOrEmpty(unbound) ? null : Criteria.Eval(unbound, n => CellValue(row, n));
        }
        public object GetRowCellValue(int rowHandle, GridColumn column) => column == null ? null : GetRowCellValue(rowHandle, column.FieldName);
        public object GetFocusedRowCellValue(string fieldName) => GetRowCellValue(FocusedRowHandle, fieldName);
        public object GetFocusedRowCellValue(GridColumn column) => GetRowCellValue(FocusedRowHandle, column);

        /// The text the cell shows: through the column's editor (lookups show their DisplayMember) or DisplayFormat.
        internal string GetRowCellDisplayText(int rowHandle, GridColumn column)
        {
            var v = GetRowCellValue(rowHandle, column);
            if (column.ColumnEdit != null) return column.ColumnEdit.GetDisplayText(v);
            return column.DisplayFormat.GetDisplayText(v);
        }

        internal void SetRowCellValue(int rowHandle, GridColumn column, object value)
        {
            var row = GetRow(rowHandle);
            var pd = row == null ? null : (fields?.Find(column.FieldName, true) ?? TypeDescriptor.GetProperties(row).Find(column.FieldName, true));
            if (pd == null || pd.IsReadOnly) return;
            try
            {
                var t = Nullable.GetUnderlyingType(pd.PropertyType) ?? pd.PropertyType;
                pd.SetValue(row, value == null || value == DBNull.Value || t.IsInstanceOfType(value) ? value : Convert.ChangeType(value, t));
            }
            catch (Exception) { }
        }

        /// <summary>
        /// OptionsSelection.MultiSelect is never read. The inner DataGridView always has
        /// MultiSelect on and full-row selection, so the user can select several rows and this
        /// returns all of them. In DevExpress, with MultiSelect off, only one row can be selected.
        /// The rows come back sorted in ascending order, and the focused row is used when nothing
        /// is selected.
        /// </summary>
        public int[] GetSelectedRows()
        {
            var g = GridControl?.grid;
            if (g == null) return FocusedRowHandle >= 0 ? new[] { FocusedRowHandle } : new int[0];
            var sel = g.SelectedRows.Cast<DataGridViewRow>().Select(r => r.Index).OrderBy(i => i).ToArray();
            return sel.Length > 0 ? sel : FocusedRowHandle >= 0 ? new[] { FocusedRowHandle } : new int[0];
        }

        public int GetNextVisibleRow(int rowHandle) => rowHandle + 1 < Data.Count ? rowHandle + 1 : GridControl.InvalidRowHandle;

        /// Removes the selected rows from the DataSource (lists and tables that allow it).
        internal void DeleteSelectedRows()
        {
            foreach (var h in GetSelectedRows().OrderByDescending(i => i))
            {
                var r = GetRow(h);
                if (r is DataRowView drv) drv.Delete();
                else { var src = GridControl?.SourceRows(); if (src != null && !src.IsReadOnly && !src.IsFixedSize) src.Remove(r); }
            }
            RefreshData();
        }

        /// Adds a new row to the DataSource (IBindingList.AddNew or a new DataRow) and focuses it.
        internal void AddNewRow()
        {
            var src = GridControl?.SourceRows();
            if (src is IBindingList bl && bl.AllowNew) { var n = bl.AddNew(); (n as IEditableObject)?.EndEdit(); }
            else if (src != null && !src.IsFixedSize && !src.IsReadOnly)
            {
                var t = ListBindingHelper.GetListItemType(src);
                if (t != null && t.GetConstructor(Type.EmptyTypes) != null) src.Add(Activator.CreateInstance(t));
            }
            RefreshData();
            FocusedRowHandle = Data.Count - 1;
        }

        public void ClearColumnsFilter() { ActiveFilterString = ""; }

        internal void RefreshData() { Populate(); }

        internal override void EndInit() { if (GridControl?.MainView == this) Populate(); }

        internal IEnumerable<GridColumn> VisibleColumns() => Columns.Cast<GridColumn>().Where(c => c.Visible).OrderBy(c => c.VisibleIndex);

        /// Reads the grid's DataSource into rows (sorted by SortInfo) and shows the visible columns.
        internal void Populate()
        {
            var gc = GridControl;
            if (gc == null || gc.MainView != this) return;
            dirty = false;
            int prevFocus = focused;
            var src = gc.SourceRows();
            fields = ListData.Fields(gc.Source, src);
            if (Columns.Count == 0) foreach (PropertyDescriptor p in fields) { var c = Columns.AddField(p.Name); c.VisibleIndex = Columns.Count - 1; }
            foreach (GridColumn c in Columns)
            {
                var pd = fields.Find(c.FieldName, true);
                if (pd != null) c.ColumnType = pd.PropertyType;
                if (c.ColumnEdit is RepositoryItemLookUpEditBase lk && watched.Add(lk)) lk.SourceChanged += Invalidate;
            }
            IEnumerable<object> ordered = src.Cast<object>();
            if (filter != "") ordered = ordered.Where(r => Criteria.Test(filter, n => CellValue(r, n))).ToList();
            var sorts = SortInfo.Where(s => s.Column != null && s.SortOrder != ColumnSortOrder.None).ToList();
            if (sorts.Count > 0)
            {
                IOrderedEnumerable<object> o = null;
                foreach (var s in sorts)
                {
                    Func<object, object> key = r => CellValue(r, s.Column.FieldName) is IComparable k ? k : null;
                    var cmp = Comparer<object>.Create(CompareValues);
                    o = o == null ? (s.SortOrder == ColumnSortOrder.Ascending ? ordered.OrderBy(key, cmp) : ordered.OrderByDescending(key, cmp))
                                  : (s.SortOrder == ColumnSortOrder.Ascending ? o.ThenBy(key, cmp) : o.ThenByDescending(key, cmp));
                }
                ordered = o;
            }
            rows = ordered.ToList();

            var g = gc.grid;
            populating = true;
            try
            {
                g.ReadOnly = !OptionsBehavior.Editable || OptionsBehavior.ReadOnly;
                g.RowCount = 0;
                g.Columns.Clear();
                foreach (var c in VisibleColumns())
                {
                    DataGridViewColumn dc;
                    if (c.ColumnEdit is RepositoryItemCheckEdit || (c.ColumnEdit == null && (c.ColumnType == typeof(bool) || c.ColumnType == typeof(bool?))))
                        dc = new DataGridViewCheckBoxColumn();
                    else if (c.ColumnEdit is RepositoryItemLookUpEditBase lookup)
                    {
                        // A lookup column offers the display texts of its rows; a choice stores that row's value.
                        var combo = new DataGridViewComboBoxColumn { DisplayStyle = DataGridViewComboBoxDisplayStyle.Nothing, FlatStyle = FlatStyle.Flat };
                        combo.Items.Add("");
                        foreach (var t in lookup.DisplayTexts()) if (!combo.Items.Contains(t)) combo.Items.Add(t);
                        dc = combo;
                    }
                    else dc = new DataGridViewTextBoxColumn();
                    dc.HeaderText = c.GetCaption();
                    dc.Name = c.Name ?? c.FieldName;
                    dc.Width = Math.Max(20, c.Width);
                    dc.Tag = c;
                    dc.ReadOnly = c.OptionsColumn.ReadOnly || c.ColumnEdit?.ReadOnly == true;
                    // Clicking a header never sorts in this stub: order comes only from SortInfo,
                    // applied in Populate. In a DevExpress GridView, a header click sorts by that
                    // column by default.
                    dc.SortMode = DataGridViewColumnSortMode.NotSortable;
                    g.Columns.Add(dc);
                }
                if (g.Columns.Count > 0) g.RowCount = rows.Count;
            }
            finally { populating = false; }
            focused = GridControl.InvalidRowHandle;
            FocusedRowHandle = rows.Count == 0 ? GridControl.InvalidRowHandle : prevFocus >= 0 && prevFocus < rows.Count ? prevFocus : 0;
        }

        static int CompareValues(object a, object b)
        {
            if (a == null) return b == null ? 0 : -1;
            if (b == null) return 1;
            try { return ((IComparable)a).CompareTo(b); } catch { return string.Compare(a.ToString(), b.ToString(), StringComparison.CurrentCulture); }
        }

        /// Colours a cell as the format conditions that its row meets ask.
        internal void FormatCell(DataGridViewCellFormattingEventArgs e)
        {
            var g = GridControl.grid;
            if (e.RowIndex < 0 || e.RowIndex >= rows.Count || e.ColumnIndex < 0 || e.ColumnIndex >= g.Columns.Count) return;
            var column = g.Columns[e.ColumnIndex].Tag as GridColumn;
            var data = rows[e.RowIndex];
            foreach (var f in FormatConditions)
            {
                if (!(f.ApplyToRow || f.Column == null || f.Column == column)) continue;
                if (f.Column == null && f.Condition != FormatConditionEnum.Expression || !f.Matches(CellValue(data, f.Column?.FieldName), n => CellValue(data, n))) continue;
                // Only BackColor and ForeColor are taken from a matching condition. Font and the
                // other appearance settings are dropped, unlike DevExpress, which applies the
                // whole appearance. A colour is used when its Use flag is set or when the colour
                // is not empty. When several conditions match, the last one in FormatConditions
                // wins.
                if (f.Appearance.Options.UseBackColor || !f.Appearance.BackColor.IsEmpty) e.CellStyle.BackColor = f.Appearance.BackColor;
                if (f.Appearance.Options.UseForeColor || !f.Appearance.ForeColor.IsEmpty) e.CellStyle.ForeColor = f.Appearance.ForeColor;
            }
        }

        /// Writes the shown rows as text, the cells parted by separator (captions first).
        public void ExportToText(string filePath, string separator)
        {
            var cols = VisibleColumns().ToList();
            var sb = new StringBuilder();
            sb.AppendLine(string.Join(separator, cols.Select(c => c.GetCaption())));
            for (int i = 0; i < Data.Count; i++) sb.AppendLine(string.Join(separator, cols.Select(c => GetRowCellDisplayText(i, c))));
            File.WriteAllText(filePath, sb.ToString());
        }

        /// <summary>
        /// This writes one tab-separated line per column (FieldName, VisibleIndex, Width) and
        /// ignores the options argument. DevExpress writes its own XML layout, which also stores
        /// sorting, filters and, depending on options, appearance. The base BaseView methods do
        /// nothing here, so only ColumnView and its subclasses save or restore anything. The writer
        /// is flushed but not disposed, so the caller's stream stays open.
        /// </summary>
        public override void SaveLayoutToStream(Stream stream, OptionsLayoutBase options)
        {
            var w = new StreamWriter(stream);
            foreach (GridColumn c in Columns) w.WriteLine(string.Join("\t", c.FieldName, c.VisibleIndex, c.Width));
            w.Flush();
        }

        /// <summary>
        /// Only lines that split into exactly three parts and name an existing column are applied.
        /// A layout in any other format, including DevExpress's XML, restores nothing, but Populate
        /// still runs. VisibleIndex -1 hides a column. options is ignored here too.
        /// </summary>
        public override void RestoreLayoutFromStream(Stream stream, OptionsLayoutBase options)
        {
            var r = new StreamReader(stream);
            string line;
            while ((line = r.ReadLine()) != null)
            {
                var p = line.Split('\t');
                var c = p.Length == 3 ? Columns.ColumnByFieldName(p[0]) : null;
                if (c == null) continue;
                if (int.TryParse(p[1], out var vi)) c.VisibleIndex = vi;
                if (int.TryParse(p[2], out var w)) c.Width = w;
            }
            Populate();
        }
    }
}

namespace DevExpress.XtraGrid.Views.Grid
{
    public enum DrawFocusRectStyle { None, CellFocus, RowFocus, RowFullFocus }

    public class GridViewAppearances
    {
        public AppearanceObject ColumnFilterButton { get; } = new AppearanceObject();
        public AppearanceObject ColumnFilterButtonActive { get; } = new AppearanceObject();
        public AppearanceObject DetailTip { get; } = new AppearanceObject();
        public AppearanceObject Empty { get; } = new AppearanceObject();
        public AppearanceObject EvenRow { get; } = new AppearanceObject();
        public AppearanceObject FilterCloseButton { get; } = new AppearanceObject();
        public AppearanceObject FilterPanel { get; } = new AppearanceObject();
        public AppearanceObject FixedLine { get; } = new AppearanceObject();
        public AppearanceObject FocusedCell { get; } = new AppearanceObject();
        public AppearanceObject FocusedRow { get; } = new AppearanceObject();
        public AppearanceObject FooterPanel { get; } = new AppearanceObject();
        public AppearanceObject GroupButton { get; } = new AppearanceObject();
        public AppearanceObject GroupFooter { get; } = new AppearanceObject();
        public AppearanceObject GroupPanel { get; } = new AppearanceObject();
        public AppearanceObject GroupRow { get; } = new AppearanceObject();
        public AppearanceObject HeaderPanel { get; } = new AppearanceObject();
        public AppearanceObject HideSelectionRow { get; } = new AppearanceObject();
        public AppearanceObject HorzLine { get; } = new AppearanceObject();
        public AppearanceObject OddRow { get; } = new AppearanceObject();
        public AppearanceObject Preview { get; } = new AppearanceObject();
        public AppearanceObject Row { get; } = new AppearanceObject();
        public AppearanceObject RowSeparator { get; } = new AppearanceObject();
        public AppearanceObject SelectedRow { get; } = new AppearanceObject();
        public AppearanceObject TopNewRow { get; } = new AppearanceObject();
        public AppearanceObject VertLine { get; } = new AppearanceObject();
    }

    public class GridViewPrintAppearances
    {
        public AppearanceObject EvenRow { get; } = new AppearanceObject();
        public AppearanceObject OddRow { get; } = new AppearanceObject();
        public AppearanceObject Row { get; } = new AppearanceObject();
    }

    public class GridOptionsView
    {
        public bool ColumnAutoWidth { get; set; } = true;
        public bool EnableAppearanceEvenRow { get; set; }
        public bool EnableAppearanceOddRow { get; set; }
        public bool RowAutoHeight { get; set; }
        public bool ShowAutoFilterRow { get; set; }
        public bool ShowDetailButtons { get; set; } = true;
        public ShowFilterPanelMode ShowFilterPanelMode { get; set; }
        public bool ShowFooter { get; set; }
        public bool ShowGroupExpandCollapseButtons { get; set; } = true;
        public bool ShowGroupPanel { get; set; } = true;
    }

    public class GridOptionsPrint
    {
        public bool AllowCancelPrintExport { get; set; } = true;
        public bool AutoResetPrintDocument { get; set; } = true;
        public bool AutoWidth { get; set; } = true;
        public bool EnableAppearanceEvenRow { get; set; }
        public bool EnableAppearanceOddRow { get; set; }
        public bool PrintDetails { get; set; }
        public bool PrintFilterInfo { get; set; }
        public bool PrintFooter { get; set; } = true;
        public bool PrintGroupFooter { get; set; } = true;
        public bool PrintHeader { get; set; } = true;
        public bool PrintHorzLines { get; set; } = true;
        public bool ShowPrintExportProgress { get; set; } = true;
        public bool SplitCellPreviewAcrossPages { get; set; }
        public bool UsePrintStyles { get; set; } = true;
    }

    public class GridOptionsNavigation
    {
        public bool AutoFocusNewRow { get; set; }
    }

    public class RowCellStyleEventArgs : EventArgs
    {
        internal RowCellStyleEventArgs(int rowHandle, GridColumn column, AppearanceObject appearance) { RowHandle = rowHandle; Column = column; Appearance = appearance; }
        public int RowHandle { get; }
        public GridColumn Column { get; }
        public AppearanceObject Appearance { get; }
    }

    public class RowHeightEventArgs : EventArgs
    {
        internal RowHeightEventArgs(int rowHeight) { RowHeight = rowHeight; }
        public int RowHeight { get; set; }
    }
    public delegate void RowHeightEventHandler(object sender, RowHeightEventArgs e);

    public class CustomFilterDialogEventArgs : EventArgs
    {
        internal CustomFilterDialogEventArgs() { }
    }
    public delegate void CustomFilterDialogEventHandler(object sender, CustomFilterDialogEventArgs e);

    public class GridView : ColumnView
    {
        public GridViewAppearances Appearance { get; } = new GridViewAppearances();
        public GridViewPrintAppearances AppearancePrint { get; } = new GridViewPrintAppearances();
        public GridOptionsView OptionsView { get; } = new GridOptionsView();
        public GridOptionsPrint OptionsPrint { get; } = new GridOptionsPrint();
        public GridOptionsNavigation OptionsNavigation { get; } = new GridOptionsNavigation();
        public GridSummaryItemCollection GroupSummary { get; } = new GridSummaryItemCollection();
        public DrawFocusRectStyle FocusRectStyle { get; set; }
        public int ColumnPanelRowHeight { get; set; }
        public string GroupFormat { get; set; }
        public string GroupPanelText { get; set; }
        public int GroupCount { get; set; }
        public Rectangle CustomizationFormBounds { get; set; }
        public int DetailHeight { get; set; }

        public event EventHandler DoubleClick;
        public event EventHandler Click;
        public event KeyEventHandler KeyDown;
        public event RowHeightEventHandler CalcRowHeight;
        public event CustomFilterDialogEventHandler CustomFilterDialog;
        public event DragObjectDropEventHandler DragObjectDrop;
        public event EventHandler StartGrouping;
        public event EventHandler EndGrouping;

        internal void RaiseDoubleClick(EventArgs e) => DoubleClick?.Invoke(this, e);
        internal void RaiseClick(EventArgs e) => Click?.Invoke(this, e);
        internal void RaiseKeyDown(KeyEventArgs e) => KeyDown?.Invoke(this, e);

        public void BeginSort() { }
        public void EndSort() { RefreshData(); }

        /// Shows the rows in a print preview (the grid's listing through WinForms printing).
        public void ShowRibbonPrintPreview() { XtraPrinting.GridPrinter.Preview(this); }

        /// Writes the shown rows as an Excel workbook: the captions, then a line per row (lookups as their texts).
        public void ExportToXlsx(string filePath)
        {
            var cols = VisibleColumns().ToList();
            using (var book = new ClosedXML.Excel.XLWorkbook())
            {
                var sheet = book.Worksheets.Add("Sheet1");
                for (int k = 0; k < cols.Count; k++) sheet.Cell(1, k + 1).Value = cols[k].GetCaption();
                for (int i = 0; i < RowCount; i++)
                    for (int k = 0; k < cols.Count; k++)
                    {
                        object v = cols[k].ColumnEdit is RepositoryItemLookUpEditBase ? GetRowCellDisplayText(i, cols[k]) : GetRowCellValue(i, cols[k]);
                        sheet.Cell(i + 2, k + 1).Value = ClosedXML.Excel.XLCellValue.FromObject(v == DBNull.Value ? null : v);
                    }
                book.SaveAs(filePath);
            }
        }
    }
}

namespace DevExpress.XtraGrid.Views.BandedGrid
{
    public class GridBand
    {
        public string Caption { get; set; }
    }

    public class AdvBandedGridView : GridView
    {
        /// <summary>
        /// Bands only collect captions: columns are not placed under them, and no band header row
        /// is drawn. This view therefore shows the same flat grid as GridView, unlike DevExpress,
        /// where bands draw headers above the columns they hold.
        /// </summary>
        public List<GridBand> Bands { get; } = new List<GridBand>();
    }
}

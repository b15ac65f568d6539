// Stand-in for Microsoft.Office.Interop.Excel (Excel automation, which needs Excel installed).
// Only the types and members NorlaVio calls. Cells, values and formulas are kept in memory;
// SaveAs/Save write them to an .xlsx file through ClosedXML, so the workbook can be read back.
// Open reads an .xlsx through ClosedXML. Appearance settings (colours, borders, widths) are kept as plain values.
using System;
using System.Collections.Generic;
using System.Linq;
using ClosedXML.Excel;

namespace Microsoft.Office.Interop.Excel
{
    public enum XlCellType { xlCellTypeLastCell = 11 }
    public enum XlSaveAsAccessMode { xlNoChange = 1, xlShared = 2, xlExclusive = 3 }
    public enum XlAutoFilterOperator { xlAnd = 1, xlOr = 2 }
    public enum XlHAlign { xlHAlignGeneral = 1, xlHAlignLeft = -4131, xlHAlignCenter = -4108, xlHAlignRight = -4152 }
    public enum XlBorderWeight { xlHairline = 1, xlThin = 2, xlMedium = -4138, xlThick = 4 }
    public enum XlColorIndex { xlColorIndexAutomatic = -4105, xlColorIndexNone = -4142 }

    public class Application
    {
        public Application() { Workbooks = new Workbooks(this); ActiveWindow = new Window(); }
        /// <summary>
        /// Before, After and Count are ignored in this stub: one sheet always goes before the
        /// active one, unlike Excel, which honours them.
        /// </summary>
        public bool Visible { get; set; }
        public Workbooks Workbooks { get; private set; }
        public Window ActiveWindow { get; private set; }
        internal Workbook ActiveWorkbook { get; set; }
        public Sheets Worksheets { get { return ActiveWorkbook.Worksheets; } }
        public void Quit() { }
    }

    [System.Runtime.InteropServices.ProgId("Excel.Application")]
    public class ApplicationClass : Application { }

    public class Window
    {
        public int SplitColumn { get; set; }
        public int SplitRow { get; set; }
        public bool FreezePanes { get; set; }
    }

    public class Workbooks : IEnumerable<Workbook>
    {
        private readonly Application app;
        private readonly List<Workbook> books = new List<Workbook>();
        internal Workbooks(Application app) { this.app = app; }

        /// <summary>A new workbook with one sheet, made the active workbook.</summary>
        public Workbook Add(object template)
        {
            Workbook book = new Workbook(app);
            // The template argument is ignored in this stub, unlike Excel, which can base the
            // workbook on a template.
            book.Worksheets.Add(Type.Missing, Type.Missing, Type.Missing, Type.Missing);
            books.Add(book);
            app.ActiveWorkbook = book;
            return book;
        }

        /// <summary>Reads an .xlsx workbook's cell values and formulas.</summary>
        public Workbook Open(string filename, params object[] options)
        {
            Workbook book = new Workbook(app) { FullName = filename };
            using (XLWorkbook xl = new XLWorkbook(filename))
            {
                foreach (IXLWorksheet ws in xl.Worksheets)
                {
                    Worksheet sheet = (Worksheet)book.Worksheets.Add(Type.Missing, Type.Missing, Type.Missing, Type.Missing);
                    sheet.Name = ws.Name;
                    foreach (IXLCell c in ws.CellsUsed())
                    {
                        Cell cell = sheet.CellAt(c.Address.RowNumber, c.Address.ColumnNumber);
                        if (c.HasFormula) cell.Formula = "=" + c.FormulaA1;
                        else cell.Value = c.Value.ToString();
                    }
                }
            }
            books.Add(book);
            app.ActiveWorkbook = book;
            return book;
        }

        public Workbook this[object index] { get { return books[Convert.ToInt32(index) - 1]; } }
        public void Close() { books.Clear(); app.ActiveWorkbook = null; }
        public IEnumerator<Workbook> GetEnumerator() { return books.GetEnumerator(); }
        System.Collections.IEnumerator System.Collections.IEnumerable.GetEnumerator() { return books.GetEnumerator(); }
    }

    public class Workbook
    {
        internal Workbook(Application app) { Application = app; Worksheets = new Sheets(this); }
        public Application Application { get; private set; }
        public Sheets Worksheets { get; private set; }
        internal string FullName { get; set; }
        internal Worksheet Active;
        public dynamic ActiveSheet { get { return Active; } }

        public void SaveAs(object Filename, object FileFormat, object Password, object WriteResPassword, object ReadOnlyRecommended,
            object CreateBackup, XlSaveAsAccessMode AccessMode, object ConflictResolution, object AddToMru, object TextCodepage,
            object TextVisualLayout, object Local)
        {
            // Only Filename is used and ClosedXML always writes .xlsx, unlike Excel, which honours
            // FileFormat, Password and the other arguments.
            FullName = Convert.ToString(Filename);
            Save();
        }

        /// <summary>Writes every sheet's values and formulas to FullName (nothing to do before SaveAs names a file).</summary>
        public void Save()
        {
            if (string.IsNullOrEmpty(FullName)) return;
            using (XLWorkbook xl = new XLWorkbook())
            {
                foreach (Worksheet sheet in Worksheets)
                {
                    IXLWorksheet ws = xl.Worksheets.Add(sheet.Name);
                    foreach (KeyValuePair<Tuple<int, int>, Cell> kv in sheet.CellMap)
                    {
                        IXLCell c = ws.Cell(kv.Key.Item1, kv.Key.Item2);
                        if (!string.IsNullOrEmpty(kv.Value.Formula)) c.FormulaA1 = kv.Value.Formula.TrimStart('=');
                        else if (kv.Value.Value != null) c.Value = ToCellValue(kv.Value.Value);
                        if (kv.Value.Bold) c.Style.Font.Bold = true;
                    }
                }
                xl.SaveAs(FullName);
            }
        }

        private static XLCellValue ToCellValue(object value)
        {
            if (value is DateTime) return (DateTime)value;
            if (value is bool) return (bool)value;
            if (value is int || value is long || value is short || value is decimal || value is double || value is float)
                return Convert.ToDouble(value);
            return Convert.ToString(value);
        }

        /// <summary>
        /// Close neither saves nor closes anything in this stub, unlike Excel, which closes the
        /// workbook and saves it when SaveChanges is true.
        /// </summary>
        public void Close(object SaveChanges, object Filename, object RouteWorkbook) { }
    }

    /// <summary>The sheets of a workbook, in tab order.</summary>
    public class Sheets : IEnumerable<Worksheet>
    {
        private readonly Workbook book;
        private readonly List<Worksheet> sheets = new List<Worksheet>();
        internal Sheets(Workbook book) { this.book = book; }

        /// <summary>Inserts a new sheet before the active one and makes it active, as Excel does.</summary>
        public dynamic Add(object Before, object After, object Count, object Type)
        {
            Worksheet sheet = new Worksheet(book) { Name = "Sheet" + (sheets.Count + 1) };
            int at = book.Active == null ? sheets.Count : sheets.IndexOf(book.Active);
            sheets.Insert(at, sheet);
            book.Active = sheet;
            return sheet;
        }

        public IEnumerator<Worksheet> GetEnumerator() { return sheets.GetEnumerator(); }
        System.Collections.IEnumerator System.Collections.IEnumerable.GetEnumerator() { return sheets.GetEnumerator(); }
    }

    public interface _Worksheet
    {
        void Activate();
    }

    public class Worksheet : _Worksheet
    {
        internal const int MaxRow = 1048576, MaxCol = 16384;
        internal readonly Dictionary<Tuple<int, int>, Cell> CellMap = new Dictionary<Tuple<int, int>, Cell>();
        private readonly Workbook book;

        public Worksheet() { }
        internal Worksheet(Workbook book) { this.book = book; }

        public string Name { get; set; }
        public Application Application { get { return book.Application; } }
        public Range Cells { get { return new Range(this, 1, 1, MaxRow, MaxCol, RangeKind.Cells); } }
        public Range Rows { get { return new Range(this, 1, 1, MaxRow, MaxCol, RangeKind.Rows); } }
        public Range Columns { get { return new Range(this, 1, 1, MaxRow, MaxCol, RangeKind.Columns); } }
        public RangeAccessor Range { get { return new RangeAccessor(this); } }

        public Range get_Range(object Cell1, object Cell2)
        {
            return new RangeAccessor(this)[Cell1, Cell2];
        }

        public void Activate() { if (book != null) book.Active = this; }

        public void PrintOutEx(object From, object To, object Copies, object Preview, object ActivePrinter, object PrintToFile,
            object Collate, object PrToFileName, object IgnorePrintAreas) { }

        internal Cell CellAt(int row, int col)
        {
            Tuple<int, int> key = Tuple.Create(row, col);
            Cell cell;
            if (!CellMap.TryGetValue(key, out cell)) { cell = new Cell(); CellMap[key] = cell; }
            return cell;
        }
    }

    public class RangeAccessor
    {
        private readonly Worksheet sheet;
        internal RangeAccessor(Worksheet sheet) { this.sheet = sheet; }

        /// <summary>The range from Cell1 to Cell2: each an A1 address or a Range.</summary>
        public Range this[object Cell1, object Cell2]
        {
            get
            {
                int r1, c1, r2, c2;
                Corner(Cell1, out r1, out c1, true);
                if (Cell2 == null || Cell2 is System.Reflection.Missing) { r2 = r1; c2 = c1; }
                else Corner(Cell2, out r2, out c2, false);
                return new Range(sheet, Math.Min(r1, r2), Math.Min(c1, c2), Math.Max(r1, r2), Math.Max(c1, c2), RangeKind.Cells);
            }
        }

        private static void Corner(object cell, out int row, out int col, bool first)
        {
            Range r = cell as Range;
            if (r != null) { row = first ? r.Row : r.LastRow; col = first ? r.Column : r.LastColumn; return; }
            // Only one cell's address is read: letters give the column ("AB" = 1*26+2 = 28),
            // digits the row; "A1:C4" or a name throws, unlike Excel, which accepts them.
            string a1 = Convert.ToString(cell).ToUpperInvariant().Replace("$", "");
            col = 0;
            int i = 0;
            for (; i < a1.Length && char.IsLetter(a1[i]); i++) col = col * 26 + (a1[i] - 'A' + 1);
            row = int.Parse(a1.Substring(i));
        }
    }

    internal enum RangeKind { Cells, Rows, Columns }

    internal class Cell
    {
        public object Value;
        public string Formula;
        public bool Bold;
    }

    public class Interior { public object Color { get; set; } }
    public class Borders { public object Color { get; set; } }

    public class Font
    {
        private readonly Range range;
        internal Font(Range range) { this.range = range; }
        public object Color { get; set; }
        public object Italic { get; set; }
        public object Size { get; set; }
        /// <summary>Bold is kept on the used cells of the range, so it is written to the file.</summary>
        public object Bold
        {
            get { return range.UsedCells().Any() && range.UsedCells().All(c => c.Bold); }
            // Only cells that already hold something become bold; a cell written into the range
            // afterwards stays plain, unlike Excel, which formats every cell of the range.
            set { range.BoldWanted = Convert.ToBoolean(value); foreach (Cell c in range.UsedCells()) c.Bold = Convert.ToBoolean(value); }
        }
    }

    public class Range
    {
        private readonly Worksheet sheet;
        private readonly RangeKind kind;
        internal bool BoldWanted;

        internal Range(Worksheet sheet, int row, int col, int lastRow, int lastCol, RangeKind kind)
        {
            this.sheet = sheet; Row = row; Column = col; LastRow = lastRow; LastColumn = lastCol; this.kind = kind;
            Interior = new Interior(); Borders = new Borders(); Font = new Font(this);
        }

        public int Row { get; private set; }
        public int Column { get; private set; }
        internal int LastRow { get; private set; }
        internal int LastColumn { get; private set; }
        public Interior Interior { get; private set; }
        public Borders Borders { get; private set; }
        public Font Font { get; private set; }
        public object ColumnWidth { get; set; }
        public object RowHeight { get; set; }
        public object NumberFormat { get; set; }
        public object HorizontalAlignment { get; set; }
        public object VerticalAlignment { get; set; }
        public object WrapText { get; set; }

        public Range EntireRow { get { return new Range(sheet, Row, 1, LastRow, Worksheet.MaxCol, RangeKind.Cells); } }
        public Range EntireColumn { get { return new Range(sheet, 1, Column, Worksheet.MaxRow, LastColumn, RangeKind.Cells); } }
        public Range Cells { get { return new Range(sheet, Row, Column, LastRow, LastColumn, RangeKind.Cells); } }

        /// <summary>
        /// Cells[row, col] is the cell at that offset; Rows[n] and Columns[n] are the whole row or
        /// column. Assigning to it sets the cell's value.
        /// </summary>
        public dynamic this[object RowIndex, object ColumnIndex]
        {
            get
            {
                int r = Convert.ToInt32(RowIndex);
                if (kind == RangeKind.Rows) return new Range(sheet, Row + r - 1, Column, Row + r - 1, LastColumn, RangeKind.Cells);
                if (kind == RangeKind.Columns) return new Range(sheet, Row, Column + r - 1, LastRow, Column + r - 1, RangeKind.Cells);
                int c = Convert.ToInt32(ColumnIndex);
                return new Range(sheet, Row + r - 1, Column + c - 1, Row + r - 1, Column + c - 1, RangeKind.Cells);
            }
            set
            {
                Range target = (Range)this[RowIndex, ColumnIndex];
                target.Value2 = value is Range ? ((Range)value).Value2 : (object)value;
            }
        }

        /// <summary>The value of the top-left cell.</summary>
        public object Value2
        {
            // For a multi-cell range only the top-left value is given, unlike Excel, which gives a
            // two-dimensional array.
            get { Cell c; return sheet.CellMap.TryGetValue(Tuple.Create(Row, Column), out c) ? c.Value : null; }
            // Assigning to a multi-cell range fills only its top-left cell in this stub, unlike
            // Excel, which fills every cell.
            set { Cell c = sheet.CellAt(Row, Column); c.Value = value; c.Formula = null; }
        }

        public object Value { get { return Value2; } set { Value2 = value; } }

        public object Formula
        {
            get { Cell c; return sheet.CellMap.TryGetValue(Tuple.Create(Row, Column), out c) ? (object)(c.Formula ?? Convert.ToString(c.Value)) : ""; }
            // The formula is only stored, not calculated, so Value2 of that cell then gives null,
            // unlike Excel, which gives the result.
            set { Cell c = sheet.CellAt(Row, Column); c.Formula = Convert.ToString(value); c.Value = null; }
        }

        internal IEnumerable<Cell> UsedCells()
        {
            return sheet.CellMap.Where(kv => kv.Key.Item1 >= Row && kv.Key.Item1 <= LastRow && kv.Key.Item2 >= Column && kv.Key.Item2 <= LastColumn)
                .Select(kv => kv.Value).ToList();
        }

        /// <summary>Only xlCellTypeLastCell is used: the cell at the last used row and column.</summary>
        public Range SpecialCells(XlCellType Type, object Value)
        {
            // Type and Value are ignored and every call gives the last used cell, unlike Excel,
            // which selects cells by type.
            int r = sheet.CellMap.Count == 0 ? 1 : sheet.CellMap.Keys.Max(k => k.Item1);
            int c = sheet.CellMap.Count == 0 ? 1 : sheet.CellMap.Keys.Max(k => k.Item2);
            return new Range(sheet, r, c, r, c, RangeKind.Cells);
        }

        public object Select() { return true; }

        public object Activate() { return true; }

        /// <summary>
        /// AutoFilter and BorderAround2 do nothing in this stub, unlike Excel, which filters the
        /// rows or draws the border.
        /// </summary>
        public object AutoFilter(object Field, object Criteria1, XlAutoFilterOperator Operator, object Criteria2, object VisibleDropDown) { return true; }

        public object BorderAround2(object LineStyle, XlBorderWeight Weight, XlColorIndex ColorIndex, object Color, object ThemeColor) { return true; }
    }
}

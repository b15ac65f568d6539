/*
 * Builds single-record edit forms at run time by reflection over the entity type, holding only the
 * data-layer delegates passed to the constructor. A subclass lays out the form through AddField,
 * AddLookup, AddButton and AddDetail, which stack controls down the window using a shared vertical
 * cursor and record each property's editor in order. RefreshData fetches the record, or makes a
 * blank one with Defaults applied, and BindDataToControls copies its properties into the editors
 * and reloads every detail grid. SaveRecord reads the editors back through ValueOf, calls the save
 * delegate by reference, and keeps the returned record and its key. CRUDLookup builds its fields
 * from "Property|Caption" strings.
 */
using System;
using System.Collections;
using System.Collections.Generic;
using System.Drawing;
using System.Globalization;
using System.Reflection;
using System.Text.RegularExpressions;
using System.Windows.Forms;

using DevExpress.XtraBars;
using DevExpress.XtraEditors;
using DevExpress.XtraGrid;
using DevExpress.XtraGrid.Views.Grid;

using NorlaVio.BusinessLogicLayer;

namespace NorlaVio.UserInterface
{
    /// <summary>The form of the business layer's Save methods, which hand the saved record back.</summary>
    public delegate bool SaveHandler<T>(ref T record);

    /// <summary>
    /// Single-record editor in the BaseCRUD pattern for one entity: each field named by a
    /// subclass gets a label and an editor (text, number, date, tick box, or a lookup over
    /// another list), loaded through the entity's FindByID and written back through its Save.
    /// Delete asks first and goes through the entity's Delete. A subclass may add detail grids
    /// (the lines of an order or quote) below the fields.
    /// </summary>
    public class CRUDRecord<T> : BaseCRUD where T : class, new()
    {
        private readonly string recordName;
        private readonly Func<int, T> findByID;
        private readonly SaveHandler<T> save;
        private readonly Func<T, bool> delete;
        /// <summary>
        /// Pairs each property with its editor in the order the fields were added; binding, reading
        /// back and locking all walk this list.
        /// </summary>
        private readonly List<KeyValuePair<PropertyInfo, BaseEdit>> fields = new List<KeyValuePair<PropertyInfo, BaseEdit>>();
        /// <summary>
        /// One loader per detail grid, each refilling its grid for the current master; ReloadItems
        /// runs them all.
        /// </summary>
        private readonly List<Action> detailLoaders = new List<Action>();
        /// <summary>
        /// Vertical position in pixels for the next row; each field, button or detail group placed
        /// advances it.
        /// </summary>
        private int nextTop = 45;

        /// <summary>
        /// Stays null until the Record getter or RefreshData fills it.
        /// </summary>
        private T record;

        /// <summary>The entity's key property.</summary>
        protected string keyProperty = "ID";

        /// <summary>Applied to a new record before it is shown, e.g. the owner the caller passed.</summary>
        protected Action<T> Defaults;

        public CRUDRecord()
        {
        }

        protected CRUDRecord(string recordName, int id, Func<int, T> findByID, SaveHandler<T> save, Func<T, bool> delete)
        {
            this.recordName = recordName;
            // recordId is the inherited key of the record to open; zero opens a blank record.
            this.recordId = id;
            this.findByID = findByID;
            this.save = save;
            this.delete = delete;
            this.Text = recordName + " Details";
            // Starting size only; each added row grows the height, and a detail grid widens the
            // form.
            this.ClientSize = new Size(440, 90);
        }

        /// <summary>The record being edited; a blank one until RefreshData loads it.</summary>
        public T Record
        {
            get
            {
                // Created on demand, so RecordID and binding never read a null record.
                if (record == null)
                {
                    record = new T();
                }
                return record;
            }
            set { record = value; }
        }

        protected int RecordID
        {
            // Reads the key by reflection. A blank record's key is 0, and the code treats any
            // value of 0 or less as not yet saved. keyProperty must name a property T really has.
            get { return Convert.ToInt32(typeof(T).GetProperty(keyProperty).GetValue(Record, null)); }
        }

        #region Building the form

        /// <summary>Adds an editor for a property of the record.</summary>
        protected BaseEdit AddField(string property, string caption = null)
        {
            PropertyInfo pi = typeof(T).GetProperty(property);
            // Unwraps Nullable so that, for example, a bool? property still gets a tick box.
            Type t = Nullable.GetUnderlyingType(pi.PropertyType) ?? pi.PropertyType;
            BaseEdit edit;
            if (t == typeof(bool))
            {
                CheckEdit chk = new CheckEdit();
                chk.Properties.Caption = "";
                edit = chk;
            }
            else if (t == typeof(DateTime))
            {
                edit = new DateEdit();
            }
            else if (t == typeof(string) && Regex.IsMatch(property, "Notes|Comments|Details|Message|Descrip"))
            {
                edit = new MemoEdit();
                edit.Height = 60;
            }
            else
            {
                // Numbers fall through to a plain text box as well; ValueOf converts their text
                // back to the property's type.
                edit = new TextEdit();
            }
            return Place(pi, edit, caption);
        }

        /// <summary>Adds a drop-down for a property holding the ID of a row of dataSource.</summary>
        protected LookUpEdit AddLookup(string property, string caption, IList dataSource, string displayMember)
        {
            LookUpEdit lup = new LookUpEdit();
            lup.Properties.DataSource = dataSource;
            lup.Properties.DisplayMember = displayMember;
            // The property receives the ID column of the chosen row, so each row of dataSource
            // needs an ID member.
            lup.Properties.ValueMember = "ID";
            lup.Properties.NullText = "";
            Place(typeof(T).GetProperty(property), lup, caption);
            return lup;
        }

        private BaseEdit Place(PropertyInfo pi, BaseEdit edit, string caption)
        {
            LabelControl lbl = new LabelControl();
            // Without a caption, a space goes before each capital that follows a lowercase letter,
            // e.g. "CustomerName" becomes "Customer Name:" and "OrderID" becomes "Order ID:".
            lbl.Text = (caption ?? Regex.Replace(pi.Name, "(?<=[a-z])(?=[A-Z])", " ")) + ":";
            lbl.Location = new Point(10, nextTop + 3);
            edit.Name = "edt" + pi.Name;
            edit.Location = new Point(150, nextTop);
            edit.Width = 270;
            // Each row takes its editor's height, but at least 20, plus a 6-pixel gap; a 60-pixel
            // memo moves the cursor down 66.
            nextTop += Math.Max(edit.Height, 20) + 6;
            this.Controls.Add(lbl);
            this.Controls.Add(edit);
            // Keeps 10 pixels below the last row; the width is left as is.
            this.ClientSize = new Size(this.ClientSize.Width, nextTop + 10);
            fields.Add(new KeyValuePair<PropertyInfo, BaseEdit>(pi, edit));
            return edit;
        }

        /// <summary>Adds a button on its own row under the fields.</summary>
        protected SimpleButton AddButton(string text, EventHandler click)
        {
            SimpleButton btn = new SimpleButton();
            btn.Text = text;
            // Lines up with the editor column, not the labels.
            btn.Location = new Point(150, nextTop);
            btn.Width = 150;
            btn.Click += click;
            this.Controls.Add(btn);
            nextTop += btn.Height + 6;
            this.ClientSize = new Size(this.ClientSize.Width, nextTop + 10);
            return btn;
        }

        /// <summary>
        /// Adds a grid of detail rows under the fields, with buttons to add and remove a row; a
        /// double-click opens the row's editor. find is called with the master record's ID.
        /// </summary>
        protected GridView AddDetail(string caption, Func<int, IList> find, Func<int, Form> editor, Func<int, bool> deleteRow, params string[] columns)
        {
            GroupControl grp = new GroupControl();
            grp.Text = caption;
            grp.Location = new Point(10, nextTop + 5);
            grp.Size = new Size(700, 220);
            GridControl grid = new GridControl();
            GridView view = new GridView();
            grid.MainView = view;
            grid.ViewCollection.Add(view);
            view.GridControl = grid;
            // The grid is read-only; rows change only through the editor form or the Remove
            // button.
            view.OptionsBehavior.Editable = false;
            grid.Location = new Point(5, 25);
            grid.Size = new Size(690, 160);
            BindingSource bsDetail = new BindingSource();
            foreach (string column in columns)
            {
                DevExpress.XtraGrid.Columns.GridColumn col = new DevExpress.XtraGrid.Columns.GridColumn();
                col.FieldName = column;
                col.Caption = Regex.Replace(column, "(?<=[a-z])(?=[A-Z])", " ");
                col.Visible = true;
                col.VisibleIndex = view.Columns.Count;
                view.Columns.Add(col);
            }
            grid.DataSource = bsDetail;
            // Before the master is saved (RecordID 0) the grid is emptied instead of calling find
            // with no master.
            Action load = delegate { bsDetail.DataSource = RecordID > 0 ? find(RecordID) : new ArrayList(); };
            // A rowID of 0 asks the editor for a new row.
            Action<int> open = delegate(int rowID)
            {
                // A detail row needs its master, so a new master is saved first.
                if (RecordID <= 0 && !SaveRecord())
                {
                    // If the master could not be saved, no editor opens; SaveRecord has already
                    // shown why.
                    return;
                }
                using (Form f = editor(rowID))
                {
                    // The editor is disposed when its dialog closes, and the grids reload whatever
                    // the dialog result was.
                    f.ShowDialog();
                }
                // This reloads every detail grid on the form, not only this one.
                ReloadItems();
            };
            SimpleButton btnAddRow = new SimpleButton();
            btnAddRow.Text = "Add";
            btnAddRow.Location = new Point(5, 190);
            btnAddRow.Click += delegate { open(0); };
            SimpleButton btnDeleteRow = new SimpleButton();
            btnDeleteRow.Text = "Remove";
            btnDeleteRow.Location = new Point(90, 190);
            btnDeleteRow.Click += delegate
            {
                // Nothing happens without a focused row; the question defaults to No.
                if (view.GetFocusedRow() != null
                    && XtraMessageBox.Show("Are you sure you want to remove this line?", "Are you sure", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button2) == DialogResult.Yes)
                {
                    // Assumes the grid's rows carry an ID value.
                    int rowID = Convert.ToInt32(view.GetFocusedRowCellValue("ID"));
                    if (deleteRow(rowID))
                    {
                        // Only a successful removal is audited, but the grid reloads either way.
                        Utils.UpdateAudit("DELETE " + caption + " line: " + rowID.ToString());
                    }
                    ReloadItems();
                }
            };
            view.DoubleClick += delegate
            {
                if (view.GetFocusedRow() != null)
                {
                    open(Convert.ToInt32(view.GetFocusedRowCellValue("ID")));
                }
            };
            grp.Controls.Add(grid);
            grp.Controls.Add(btnAddRow);
            grp.Controls.Add(btnDeleteRow);
            this.Controls.Add(grp);
            nextTop += grp.Height + 10;
            // At least 720 wide so the 700-pixel group fits with its 10-pixel margin.
            this.ClientSize = new Size(Math.Max(this.ClientSize.Width, 720), nextTop + 10);
            detailLoaders.Add(load);
            return view;
        }

        #endregion

        #region BaseCRUD

        public override void RefreshData()
        {
            // A zero ID, or an ID findByID returns null for, both end in a new record with
            // Defaults applied.
            T found = recordId > 0 ? findByID(recordId) : null;
            if (found == null)
            {
                found = new T();
                if (Defaults != null)
                {
                    Defaults(found);
                }
            }
            this.Record = found;
            // The form's binding source now points at the loaded or blank record.
            this.bsCRUD.DataSource = this.Record;
        }

        /// <summary>Reloads the detail grids from the data layer.</summary>
        public void ReloadItems()
        {
            foreach (Action load in detailLoaders)
            {
                load();
            }
        }

        protected override void BindDataToControls()
        {
            foreach (KeyValuePair<PropertyInfo, BaseEdit> field in fields)
            {
                object value = field.Key.GetValue(Record, null);
                if (field.Value is CheckEdit)
                {
                    ((CheckEdit)field.Value).Checked = value != null && (bool)value;
                }
                else if (field.Value is DateEdit)
                {
                    // An unset date shows blank rather than 1/01/0001.
                    field.Value.EditValue = value != null && (DateTime)value != DateTime.MinValue ? value : null;
                }
                else
                {
                    // Lookups get the stored ID and text boxes get the raw value.
                    field.Value.EditValue = value;
                }
            }
            // Detail grids follow the master on each bind, so a blank record shows empty grids.
            ReloadItems();
            base.BindDataToControls();
        }

        protected override void GetDataFromControls()
        {
            foreach (KeyValuePair<PropertyInfo, BaseEdit> field in fields)
            {
                // Fields are written one by one, so if a later field fails to convert, earlier
                // ones are already changed on Record.
                field.Key.SetValue(Record, ValueOf(field.Key, field.Value), null);
            }
            base.GetDataFromControls();
        }

        private static object ValueOf(PropertyInfo pi, BaseEdit edit)
        {
            Type t = Nullable.GetUnderlyingType(pi.PropertyType) ?? pi.PropertyType;
            if (edit is CheckEdit)
            {
                // A tick box gives its bool directly, skipping conversion.
                return ((CheckEdit)edit).Checked;
            }
            object value = edit.EditValue;
            // Null, DBNull and whitespace-only text all count as empty.
            if (value == null || value is DBNull || (value is string && ((string)value).Trim().Length == 0))
            {
                // Empty maps to "" for strings, DateTime.MinValue for dates (which binding shows
                // as blank), and otherwise to the underlying type's default, e.g. 0 for an int or
                // int? property.
                return t == typeof(string) ? (object)"" : (t == typeof(DateTime) ? DateTime.MinValue : Activator.CreateInstance(t));
            }
            // Text is parsed in the user's culture, e.g. "12.5" into a decimal; text that is not a
            // number throws the FormatException SaveRecord catches.
            return Convert.ChangeType(value, t, CultureInfo.CurrentCulture);
        }

        protected override void LockControls(bool boolLock)
        {
            foreach (KeyValuePair<PropertyInfo, BaseEdit> field in fields)
            {
                // Only the field editors are locked here; anything else is left to the base.
                field.Value.Properties.ReadOnly = boolLock;
            }
            base.LockControls(boolLock);
        }

        protected override void btnAdd_ItemClick(object sender, ItemClickEventArgs e)
        {
            // Starts a blank record in this window.
            this.recordId = 0;
            // With recordId 0 this makes a fresh record with Defaults, and binding then clears the
            // editors and empties the detail grids.
            RefreshData();
            BindDataToControls();
            base.AddRecord();
        }

        protected override void btnEdit_ItemClick(object sender, ItemClickEventArgs e)
        {
            base.EditRecord();
            // Logged with the key of the record being edited.
            Utils.UpdateAudit("Edit " + recordName + ": " + RecordID.ToString());
        }

        protected override void btnDelete_ItemClick(object sender, ItemClickEventArgs e)
        {
            base.DeleteRecord();

            // The question defaults to No; answering No leaves the form open.
            if (XtraMessageBox.Show("Are you sure you want to delete this " + recordName + "?", "Are you sure", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button2) == DialogResult.Yes)
            {
                // The form closes after Yes whether or not the delete succeeded; only success is
                // audited.
                if (delete(this.Record))
                {
                    Utils.UpdateAudit("DELETE " + recordName + ": " + RecordID.ToString());
                }
                base.CloseForm();
            }
        }

        protected override void btnSave_ItemClick(object sender, ItemClickEventArgs e)
        {
            if (SaveRecord())
            {
                base.Save();
            }
        }

        protected override void btnSaveAdd_ItemClick(object sender, ItemClickEventArgs e)
        {
            if (SaveRecord())
            {
                // Only after a successful save does the window move on to a blank record.
                btnAdd_ItemClick(sender, e);
            }
        }

        /// <summary>
        /// Reads the controls into the record and saves it; false (with a message) when a value
        /// does not fit its field or the data layer reports failure.
        /// </summary>
        public bool SaveRecord()
        {
            try
            {
                GetDataFromControls();
            }
            catch (FormatException ex)
            {
                XtraMessageBox.Show("Please check the values entered: " + ex.Message, "Small problem");
                // Nothing reaches the data layer when any field fails to convert.
                return false;
            }

            T rec = this.Record;
            // Passed by reference because the data layer hands back the saved record, which for a
            // new record carries its assigned key.
            if (!save(ref rec))
            {
                XtraMessageBox.Show("The " + recordName + " could not be saved.", "Small problem");
                return false;
            }
            this.Record = rec;
            // Keeps the inherited key in step, so later reloads and detail editors use the saved
            // ID; a new master saved from a detail Add goes this way.
            this.recordId = RecordID;
            Utils.UpdateAudit("Save " + recordName + ": " + RecordID.ToString());
            // Called only after the key is set and the audit written.
            AfterSave();
            return true;
        }

        /// <summary>Runs after each successful save, with the saved record's ID set.</summary>
        protected virtual void AfterSave()
        {
        }

        #endregion
    }

    /// <summary>Editor for a plain lookup entity: one editor per field named, in order.</summary>
    public class CRUDLookup<T> : CRUDRecord<T> where T : class, new()
    {
        public CRUDLookup()
        {
        }

        public CRUDLookup(string recordName, int id, Func<int, T> findByID, SaveHandler<T> save, Func<T, bool> delete, params string[] fields)
            : base(recordName, id, findByID, save, delete)
        {
            foreach (string field in fields)
            {
                // Each entry is "Property" or "Property|Caption", e.g. "Name|Full name" gives
                // property Name labelled "Full name:"; any further parts are ignored.
                string[] parts = field.Split('|');
                AddField(parts[0], parts.Length > 1 ? parts[1] : null);
            }
        }

        /// <summary>Adds a drop-down for a field holding the ID of another table's row.</summary>
        public CRUDLookup<T> WithLookup(string property, string caption, IList dataSource, string displayMember)
        {
            AddLookup(property, caption, dataSource, displayMember);
            // Returns the same form so lookups can be chained after the constructor.
            return this;
        }
    }
}

/*
 * Base window for the small dialogs, laying out controls with a running cursor instead of a
 * designer. AddEditor and AddGrid place each new row at nextTop, move the cursor down, and grow
 * the client height so that a 50-pixel strip stays free below the last row. AddButton puts buttons
 * left to right in that strip, using the client height at the moment it is called, so subclasses
 * add their editors and grids first and their buttons last. AddLookup and AddGrid are shortcuts
 * that build a configured control and then go through the same layout path.
 */
using System;
using System.Collections;
using System.Drawing;
using System.Windows.Forms;

using DevExpress.XtraEditors;
using DevExpress.XtraGrid;
using DevExpress.XtraGrid.Views.Grid;

namespace NorlaVio.UserInterface
{
    /// <summary>
    /// Plain dialog window shared by the small dialogs: labelled editors stacked down the left,
    /// optional grid, and a row of buttons at the bottom.
    /// </summary>
    public class DialogForm : DevExpress.XtraEditors.XtraForm
    {
        /// <summary>
        /// Top of the next editor or grid row, in pixels. Each AddEditor or AddGrid call moves it
        /// down.
        /// </summary>
        private int nextTop = 12;
        /// <summary>
        /// Left edge of the next button. It starts in line with the editor column at 150 and steps
        /// by 110, which is the 100-pixel button width plus a 10-pixel gap.
        /// </summary>
        private int nextButtonLeft = 150;

        public DialogForm()
        {
            this.StartPosition = FormStartPosition.CenterParent;
            this.FormBorderStyle = FormBorderStyle.FixedDialog;
            this.MaximizeBox = false;
            this.MinimizeBox = false;
            // The starting height of 60 only fits a button row; every editor or grid added later
            // makes the window taller.
            this.ClientSize = new Size(440, 60);
        }

        protected T AddEditor<T>(string caption, T edit) where T : Control
        {
            LabelControl lbl = new LabelControl();
            lbl.Text = caption + ":";
            // The label sits 3 pixels lower than its editor so the two texts line up.
            lbl.Location = new Point(10, nextTop + 3);
            edit.Location = new Point(150, nextTop);
            edit.Width = 270;
            // How far the cursor moves for a row. A TextEdit 20 high moves it 26, and a memo 150
            // high moves it 156. Anything shorter than 20 still takes 26.
            nextTop += Math.Max(edit.Height, 20) + 6;
            this.Controls.Add(lbl);
            this.Controls.Add(edit);
            // Keeps 50 pixels under the last row, and AddButton puts each button 35 pixels above
            // the bottom of that space.
            this.ClientSize = new Size(this.ClientSize.Width, nextTop + 50);
            return edit;
        }

        /// <summary>
        /// The value member is always "ID", so every list passed in needs an ID property, and
        /// EditValue then holds the chosen item's ID.
        /// </summary>
        protected LookUpEdit AddLookup(string caption, IList dataSource, string displayMember)
        {
            LookUpEdit lup = new LookUpEdit();
            lup.Properties.DataSource = dataSource;
            lup.Properties.DisplayMember = displayMember;
            lup.Properties.ValueMember = "ID";
            lup.Properties.NullText = "";
            return AddEditor(caption, lup);
        }

        protected GridView AddGrid(object dataSource, int height, params string[] columns)
        {
            GridControl grid = new GridControl();
            GridView view = new GridView();
            grid.MainView = view;
            grid.ViewCollection.Add(view);
            view.GridControl = grid;
            // Grids here are read-only lists; rows can still be selected.
            view.OptionsBehavior.Editable = false;
            grid.Location = new Point(10, nextTop);
            // The grid takes the client width less a 10-pixel margin on each side, with the width
            // counted as at least 640. A form still at its default 440 gets a 620-wide grid and is
            // widened to 640 below.
            grid.Size = new Size(Math.Max(this.ClientSize.Width, 640) - 20, height);
            foreach (string column in columns)
            {
                DevExpress.XtraGrid.Columns.GridColumn col = new DevExpress.XtraGrid.Columns.GridColumn();
                col.FieldName = column;
                // Adds a space wherever a lowercase letter is followed by an uppercase one.
                // "DueDate" becomes "Due Date" and "PlantID" becomes "Plant ID", but a run of
                // capitals such as "ID" is not split.
                col.Caption = System.Text.RegularExpressions.Regex.Replace(column, "(?<=[a-z])(?=[A-Z])", " ");
                col.Visible = true;
                // Columns appear in the order the names were passed.
                col.VisibleIndex = view.Columns.Count;
                view.Columns.Add(col);
            }
            grid.DataSource = dataSource;
            this.Controls.Add(grid);
            nextTop += height + 6;
            this.ClientSize = new Size(Math.Max(this.ClientSize.Width, 640), nextTop + 50);
            return view;
        }

        /// <summary>Adds a button to the bottom row; dialogResult other than None closes the dialog with it.</summary>
        protected SimpleButton AddButton(string text, DialogResult dialogResult, EventHandler click)
        {
            SimpleButton btn = new SimpleButton();
            btn.Text = text;
            btn.Width = 100;
            btn.Anchor = AnchorStyles.Bottom | AnchorStyles.Left;
            // The button's top is 35 pixels above the bottom at the time of the call. Because it
            // is anchored bottom-left, it stays on the bottom edge when a sizable dialog such as
            // the dashboard is resized.
            btn.Location = new Point(nextButtonLeft, this.ClientSize.Height - 35);
            // In Windows Forms, a button whose DialogResult is not None sets that result on its
            // modal form, which closes the form after the click is handled. With None, the click
            // handler alone decides whether the form closes.
            btn.DialogResult = dialogResult;
            nextButtonLeft += 110;
            // Close and Cancel buttons pass null, because their DialogResult is enough.
            if (click != null)
            {
                btn.Click += click;
            }
            this.Controls.Add(btn);
            return btn;
        }
    }
}

using System;
using System.Collections.Generic;
using System.Drawing;
using System.Windows.Forms;

namespace NorlaVio.UserInterface
{
    /// <summary>
    /// Asks the reports that need them for a date range and, where a report lists one supplier,
    /// crew, project or shift, for that choice. The defaults are the last month up to today.
    /// </summary>
    internal class ReportParameters : Form
    {
        private readonly DateTimePicker dteFrom = new DateTimePicker();
        private readonly DateTimePicker dteTo = new DateTimePicker();
        private readonly ComboBox cboChoice = new ComboBox();

        public DateTime DateFrom { get { return dteFrom.Value.Date; } }
        public DateTime DateTo { get { return dteTo.Value.Date; } }

        /// <summary>
        /// The ID of the chosen item, or 0 when nothing is chosen.
        /// </summary>
        public int ChoiceID
        {
            get { return cboChoice.SelectedItem == null ? 0 : ((KeyValuePair<int, string>)cboChoice.SelectedItem).Key; }
        }

        /// <param name="choiceCaption">Caption of the choice list; null asks for the dates only.</param>
        public ReportParameters(string title, string choiceCaption, IEnumerable<KeyValuePair<int, string>> choices)
        {
            Text = title;
            FormBorderStyle = FormBorderStyle.FixedDialog;
            StartPosition = FormStartPosition.CenterParent;
            MinimizeBox = MaximizeBox = false;
            ClientSize = new Size(320, 150);

            dteFrom.Value = DateTime.Today.AddMonths(-1);
            dteTo.Value = DateTime.Today;
            AddRow("From", dteFrom, 12);
            AddRow("To", dteTo, 42);

            if (choiceCaption != null)
            {
                cboChoice.DropDownStyle = ComboBoxStyle.DropDownList;
                cboChoice.DisplayMember = "Value";
                foreach (KeyValuePair<int, string> choice in choices)
                {
                    cboChoice.Items.Add(choice);
                }
                if (cboChoice.Items.Count > 0)
                {
                    cboChoice.SelectedIndex = 0;
                }
                AddRow(choiceCaption, cboChoice, 72);
            }

            Button btnOK = new Button { Text = "OK", DialogResult = DialogResult.OK, Location = new Point(152, 112) };
            Button btnCancel = new Button { Text = "Cancel", DialogResult = DialogResult.Cancel, Location = new Point(234, 112) };
            Controls.Add(btnOK);
            Controls.Add(btnCancel);
            AcceptButton = btnOK;
            CancelButton = btnCancel;
        }

        private void AddRow(string caption, Control editor, int y)
        {
            Controls.Add(new Label { Text = caption, Location = new Point(12, y + 3), AutoSize = true });
            editor.Location = new Point(100, y);
            editor.Width = 208;
            Controls.Add(editor);
        }

        /// <summary>
        /// Shows the dialog; true when the user pressed OK (and, where there is a choice list,
        /// chose an item).
        /// </summary>
        public bool Ask()
        {
            return ShowDialog() == DialogResult.OK && (cboChoice.Parent == null || ChoiceID > 0);
        }
    }
}

/*
 * Drives a three-page wizard that defines a roster and writes it out as dated roster entries. On
 * load the form fetches the template for the constructor's ID, plus all crews, shifts and
 * employees. Leaving the first page builds one shift editor per day inside grpDays and keeps them
 * in aShifts, so index i is day i. Leaving the second page checks those editors, can save a new
 * template with its days, and then SaveRoster writes one entry per employee per day, recursing to
 * repeat the block. Picking a shift for a day copies it to every later day, and the crew and
 * employee boxes reset each other on leave.
 */
using System;
using System.Collections;
using System.Collections.Generic;
using System.ComponentModel;
using System.Drawing;
using System.Windows.Forms;
using DevExpress.XtraEditors;
using DevExpress.Utils;

using NorlaVio.BusinessEntities;

namespace NorlaVio.UserInterface
{
    public partial class CRRoster : XtraForm
    {
        #region Member Variables

        /// <summary>
        /// ID of the roster template being edited, passed to the constructor. A non-zero ID hides
        /// the save-as-template option, and a positive one also makes CreateDaysArrayControls
        /// preload the saved days.
        /// </summary>
        private int intID;

        /// <summary>
        /// Number of extra roster blocks SaveRoster has written by recursing. It starts at 0 and is
        /// only ever incremented, never reset.
        /// </summary>
        private int count = 0;
        /// <summary>
        /// x and y are the layout cursor for the next day editor inside grpDays.
        /// CreateDaysArrayControls resets them to 75,25 and moves them as it adds rows and columns.
        /// </summary>
        int x;
        int y;
        int z;
        int RosterDays;
        DateTime RosterStart;
        Crew Crew;
        RosterTemplate _RosterTemplate;

        /// <summary>
        /// Filled by RefreshData. The shifts list also decides which kind of day editor is built
        /// and supplies the start and end times in SaveRoster.
        /// </summary>
        List<Crew> crews;
        List<Shift> shifts;
        List<Employee> emps;
        #endregion
        /// <summary>
        /// Holds one entry per roster day. Index 0 is an empty-string placeholder, so aShifts[i] is
        /// the RadioGroup or LookUpEdit for day i, matching RosterDay.DayNum and the number parsed
        /// from the editor's name.
        /// </summary>
        private System.Collections.ArrayList aShifts = new System.Collections.ArrayList();

        #region Public Properties
        /// <summary>
        /// Never returns null, because a null backing field is replaced with a new empty template
        /// on first read. If FindByID in RefreshData yields null, BindDataToControls still has a
        /// template to read.
        /// </summary>
        public RosterTemplate RosterTemplate
        {
            get
            {
                // if the RosterTemplate object is blank. create it
                if (_RosterTemplate == null)
                {
                    _RosterTemplate = new RosterTemplate();
                }
                return _RosterTemplate;
            }
            set { _RosterTemplate = value; }
        }
        #endregion

        #region Constructor
        /// <summary>
        /// Only stores the template ID; data loading waits for the Load event.
        /// </summary>
        public CRRoster(int id)
        {
            InitializeComponent();
            intID = id;
        }
        #endregion

        #region Form Events
        private void CRRoster_Load(object sender, EventArgs e)
        {
            // Data must be loaded before binding, because BindDataToControls reads the template
            // fetched here.
            RefreshData();
            BindDataToControls();
            // A non-zero ID means an existing template is open, so the option to save it again as
            // a new template is hidden.
            if (intID != 0)
            {
                this.chkSaveTemplate.Visible = false;
            }
        }
        #endregion

        #region Private methods
        private void RefreshData()
        {
            // Each call replaces the template, crew, shift and employee lists and rebinds the four
            // binding sources, which the designer first pointed at bare types.
            RosterTemplate = BusinessLogicLayer.RosterTemplates.FindByID(intID);
            crews = BusinessLogicLayer.Crews.Find();
            shifts = BusinessLogicLayer.Shifts.Find();
            emps = BusinessLogicLayer.Employees.Find();

            bsRoster.DataSource = RosterTemplate;
            bsCrews.DataSource = crews;
            bsShifts.DataSource = shifts;
            bsEmployees.DataSource = emps;
        }

        private void BindDataToControls()
        {
            // The duration and name seed the first wizard page; the day count shown here drives
            // every later step.
            spinNumDays.Text = RosterTemplate.Duration.ToString();
            txtRosterName.Text = RosterTemplate.RosterName;
        }

        private void wizCreateRoster_NextClick(object sender, DevExpress.XtraWizard.WizardCommandButtonClickEventArgs e)
        {
            // Page indexes follow the order of the Pages collection: 0 is the setup page, 1 the
            // per-day shift page and 2 the finish page.
            switch (wizCreateRoster.SelectedPageIndex)
            {
                case 0:
                    // The editors are rebuilt on every pass, so going Back, changing the day count
                    // and pressing Next again yields a fresh set.
                    this.CreateDaysArrayControls();
                    break;
                case 1:
                    #region Save the Roster
                    if (!AllDaysHaveShift())
                    {
                        XtraMessageBox.Show("Please choose a shift for every day.");
                        // Setting Handled keeps the wizard on the shift page, so nothing is saved
                        // until every radio-group day has a choice.
                        e.Handled = true;
                        break;
                    }
                    // This runs only when the box is ticked, which Load allows only for a new
                    // roster.
                    if (chkSaveTemplate.Checked)
                    {
                       SaveRosterTemplate();
                    }
                    // The date editor's value is the first day. count must still be 0 here for the
                    // rollover recursion to write the full number of blocks.
                    SaveRoster(this.dteStartDate.DateTime);
                    #endregion
                    break;
                case 2:
                    ManageRosters ui = new ManageRosters();
                    this.Close();
                    ui.Show();
                    break;
            }
        }

        /// <summary>
        /// Returns false when any day's radio group has no shift selected.
        /// </summary>
        private bool AllDaysHaveShift()
        {
            // Starts at 1 to skip the placeholder. With no days the loop does not run and the
            // result is true.
            for (int i = 1; i < aShifts.Count; i++)
            {
                // The as cast yields null for LookUpEdit days, so only radio-group days are
                // tested; a SelectedIndex of -1 means nothing is chosen.
                var rgpShift = aShifts[i] as DevExpress.XtraEditors.RadioGroup;
                if (rgpShift != null && rgpShift.SelectedIndex < 0)
                {
                    return false;
                }
            }
            return true;
        }

        /// <summary>
        /// This method create the number of radiogroup choices programitally_
        /// depending on the number of shifts loaded in the database or_
        /// the value entered in the spinNumDays spincontrol.
        /// </summary>
        private void CreateDaysArrayControls()
        {
            // The spin editor's text is parsed each time, so the number of editors matches what
            // the first page currently shows.
            int numberOfDays = Convert.ToInt32(spinNumDays.Text);

            aShifts.Clear();
            // Walks backwards so that RemoveAt does not shift controls not yet visited. Only
            // generated day controls match the name prefixes; other controls are kept.
            for (int c = this.grpDays.Controls.Count - 1; c >= 0; c--)
            {
                Control old = this.grpDays.Controls[c];
                if (old.Name.StartsWith("lblDay") || old.Name.StartsWith("rgpDay") || old.Name.StartsWith("xcbDay"))
                {
                    this.grpDays.Controls.RemoveAt(c);
                    old.Dispose();
                }
            }
             
            if (numberOfDays > 0)
            {
                this.x = 75;
                this.y = 25;
                this.z = 0;

                // The placeholder makes aShifts[i] line up with day i.
                aShifts.Add("");
                for (int i = 1; i <= numberOfDays; i++)
                {
                    string tabIndex = Convert.ToString(i);
                    DevExpress.XtraEditors.LabelControl lblDay = new DevExpress.XtraEditors.LabelControl();

                    lblDay.Name = string.Format("lblDay{0}", tabIndex);
                    lblDay.Text = "Day " + i + ": ";
                    lblDay.Appearance.Font = new Font("Tahoma", 8.25F, FontStyle.Bold);
                    // Up to three shifts are shown as radio buttons; with more shifts every day
                    // gets a drop-down lookup instead. The label is offset 6 or 4 pixels down to
                    // line up with the editor beside it.
                    if (shifts.Count <= 3)
                    {
                        lblDay.Location = new Point((this.x - 50), (this.y + 6));
                    }
                    else
                    {
                        lblDay.Location = new Point((this.x - 50), (this.y + 4));
                    }
                    this.grpDays.Controls.Add(lblDay);
                    if (shifts.Count <= 3)
                    {
                        DevExpress.XtraEditors.RadioGroup rgpOptions = new DevExpress.XtraEditors.RadioGroup();

                        rgpOptions.Properties.BeginInit();
                        // The name's numeric suffix is the day number that
                        // rgpShiftOptions_SelectedIndexChanged reads back with Substring(6).
                        rgpOptions.Name = string.Format("rgpDay{0}", tabIndex);
                        rgpOptions.Properties.Appearance.BackColor = System.Drawing.Color.FromArgb(235, 236, 239);
                        rgpOptions.Properties.Appearance.Options.UseBackColor = true;
                        rgpOptions.Properties.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder;
                        foreach (Shift shift in shifts)
                        {
                            DevExpress.XtraEditors.Controls.RadioGroupItem rgpItem = new DevExpress.XtraEditors.Controls.RadioGroupItem();
                            rgpItem.Description = shift.ShiftName;
                            // Each item's Value is the shift ID. FillControls matches it through
                            // EditValue, and the save methods read it through SelectedIndex.
                            rgpItem.Value = shift.ID;
                            rgpItem.Enabled = true;

                            rgpOptions.Properties.Items.Add(rgpItem);
                        }
                        rgpOptions.Size = new Size(235, 29);
                        rgpOptions.TabIndex = i;
                        rgpOptions.Location = new Point(x, y);
                        rgpOptions.SelectedIndexChanged += new EventHandler(this.rgpShiftOptions_SelectedIndexChanged);
                        this.aShifts.Add(rgpOptions);

                        this.grpDays.Controls.Add(rgpOptions);
                        rgpOptions.Properties.EndInit();
                        // Rows are 32 pixels apart, so y runs 25, 57 … 313. After the tenth day y
                        // reaches 345, which is over 335, so a new column starts 290 pixels to the
                        // right and each column holds ten days.
                        y = y + 32;
                        if (y > 335)
                        {
                            x = x + 290;
                            y = 25;
                        }
                    }
                    else
                    {
                        DevExpress.XtraEditors.LookUpEdit xcbShifts = new DevExpress.XtraEditors.LookUpEdit();

                        xcbShifts.Properties.BeginInit();
                        // Uses the same naming rule as the radio groups: "xcbDay" is also six
                        // characters, which xcbShifts_EditValueChanged depends on.
                        xcbShifts.Name = string.Format("xcbDay{0}", tabIndex);
                        xcbShifts.Properties.Buttons.AddRange(new DevExpress.XtraEditors.Controls.EditorButton[] { new DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)});

                        xcbShifts.Properties.Columns.AddRange(new DevExpress.XtraEditors.Controls.LookUpColumnInfo[] {
                        new DevExpress.XtraEditors.Controls.LookUpColumnInfo("ID", "ID", 34, DevExpress.Utils.FormatType.Numeric, "", false, DevExpress.Utils.HorzAlignment.Far),
                        new DevExpress.XtraEditors.Controls.LookUpColumnInfo("ShiftName", "Shift Name", 80, DevExpress.Utils.FormatType.None, "", true, DevExpress.Utils.HorzAlignment.Near)});
                        // Every day's lookup shares bsShifts and stores the shift ID as its
                        // EditValue.
                        xcbShifts.Properties.DataSource = this.bsShifts;
                        xcbShifts.Properties.DisplayMember = "ShiftName";
                        xcbShifts.Properties.NullText = "";
                        xcbShifts.Properties.PopupWidth = 100;
                        xcbShifts.Properties.ValueMember = "ID";
                        xcbShifts.Size = new System.Drawing.Size(100, 20);
                        xcbShifts.TabIndex = i;
                        xcbShifts.Location = new Point(x, y);
                        xcbShifts.EditValueChanged += new EventHandler(this.xcbShifts_EditValueChanged);
                        this.aShifts.Add(xcbShifts);

                        this.grpDays.Controls.Add(xcbShifts);
                        xcbShifts.Properties.EndInit();
                        y = y + 32;
                        if (y > 335)
                        {
                            // Lookups are narrower, so their columns are 230 pixels apart instead
                            // of 290; each column still holds ten days.
                            x = x + 230;
                            y = 25;
                        }
                    }

                }
            }
            // Preloading waits until all editors exist, because each value set fires the change
            // handlers, which index later days in aShifts.
            if (intID > 0)
            {
                FillControls();
            }
        }
        
        /// <summary>
        /// This method will fill in the controls with the actual_
        /// values from the database table.
        /// </summary>
        private void FillControls()
        {
            List<RosterDay> rds = new List<RosterDay>();
            rds = BusinessLogicLayer.RosterDays.FindBy(Constants.RosterDayFields.RosterTemplateID, intID);

            if (rds.Count > 0)
            {
                DevExpress.XtraEditors.LookUpEdit xcbShifts;
                DevExpress.XtraEditors.RadioGroup rgpShift;
                foreach (RosterDay rD in rds)
                {
                    // Days beyond the editors now shown are skipped, for example days 8 to 14 of a
                    // 14-day template when the spin says 7. A DayNum of 0 reaches the string
                    // placeholder, which matches neither type check and is ignored.
                    if (rD.DayNum >= aShifts.Count)
                    {
                        continue;
                    }
                    if (aShifts[rD.DayNum].GetType() == typeof(DevExpress.XtraEditors.LookUpEdit))
                    {
                        xcbShifts = (DevExpress.XtraEditors.LookUpEdit)aShifts[rD.DayNum];
                        // Setting a day's value also fires the copy-forward handler, which pushes
                        // it to every later day. A later day keeps that copied value unless its
                        // own RosterDay is applied afterwards.
                        xcbShifts.EditValue = rD.ShiftID;
                    }
                    else if (aShifts[rD.DayNum].GetType() == typeof(DevExpress.XtraEditors.RadioGroup))
                    {
                        rgpShift = (DevExpress.XtraEditors.RadioGroup)aShifts[rD.DayNum];
                        // Setting EditValue selects the radio item whose Value equals the shift
                        // ID.
                        rgpShift.EditValue = rD.ShiftID;
                    }
                }
            }
        }
        /// <summary>
        /// Saves the roster as a template, together with the_
        /// shift chosen for each of its days.
        /// </summary>
        private void SaveRosterTemplate()
        {
            // A new template is always created; the loaded one is never updated. template.ID is
            // read only after Save, which receives it by ref, and that ID links each RosterDay.
            var template = new RosterTemplate();
            RosterDay day;

            var numberOfDays = Convert.ToInt32(spinNumDays.Text);

            template.Duration = Convert.ToInt32(this.spinNumDays.Text);
            template.RosterName = this.txtRosterName.Text;
            BusinessLogicLayer.RosterTemplates.Save(ref template);
            BusinessLogicLayer.Utils.UpdateAudit("Save RosterTemplate: " + template.RosterName + ", " + template.Duration + " days",
                BusinessLogicLayer.GlobalVars.gintUserID);

            for (int i = 1; i <= numberOfDays; i++)
            {
                if (aShifts[i].GetType() == typeof(DevExpress.XtraEditors.LookUpEdit))
                {
                    var xcbShifts = (DevExpress.XtraEditors.LookUpEdit)aShifts[i];
                    day = new RosterDay();
                    day.RosterTemplateID = template.ID;
                    // Convert.ToInt32 turns an empty lookup (null EditValue) into ShiftID 0;
                    // AllDaysHaveShift does not check lookups.
                    day.ShiftID = Convert.ToInt32(xcbShifts.EditValue);
                    day.DayNum = i;
                    
                    BusinessLogicLayer.RosterDays.Save(ref day);
                }
                else if ((aShifts[i].GetType() == typeof(DevExpress.XtraEditors.RadioGroup)))
                {
                    var rgpShift = (DevExpress.XtraEditors.RadioGroup)aShifts[i];
                    day = new RosterDay();
                    day.RosterTemplateID = template.ID;

                    // SelectedIndex is at least 0 here only because AllDaysHaveShift ran first; an
                    // index of -1 would throw when indexing Items.
                    day.ShiftID = Convert.ToInt32(rgpShift.Properties.Items[rgpShift.SelectedIndex].Value);
                    day.DayNum = i;

                    BusinessLogicLayer.RosterDays.Save(ref day);
                }
            }
        }
        #region Save Roster
        /// <summary>
        /// start is the first date of this block. The method writes numberOfDays consecutive days
        /// for each employee, then calls itself from the day after the block while count is below
        /// the rollover value minus one.
        /// </summary>
        private void SaveRoster(DateTime start)
        {
            var numberOfDays = Convert.ToInt32(spinNumDays.Text);

            var rosterName = txtRosterName.Text;
            var crewNo = Convert.ToInt32(xcbCrew.EditValue);

            var startDate = dteStartDate.DateTime;
            var employeeNo = Convert.ToInt32(xcbEmployees.EditValue);
            var startDateTime = DateTime.Now;
            
            // This local list shadows the emps field that feeds the employee lookup.
            List<Employee> emps;

            // A non-zero crew ID wins, and every employee of that crew gets entries; otherwise
            // only the employee picked in xcbEmployees does. A null EditValue converts to 0.
            emps = (crewNo != 0 ? BusinessLogicLayer.Employees.FindBy(Constants.EmployeeFields.Crew, crewNo) : BusinessLogicLayer.Employees.FindBy(Constants.EmployeeFields.ID, employeeNo));

            for(var e = 0; e < emps.Count; e++)
            {
                // Each employee's days restart at the block's first date, so all employees share
                // the same dates.
                startDateTime = start;
                for (var i = 1; i <= numberOfDays; i++)
                {
                    var roster = new Roster();
                    if (aShifts[i].GetType() == typeof(DevExpress.XtraEditors.LookUpEdit))
                    {
                        var xcbShifts = (DevExpress.XtraEditors.LookUpEdit)aShifts[i];
                        roster.ShiftID = Convert.ToInt32(xcbShifts.EditValue);
                        // Subject and Description hold the crew name, the upper-cased shift name
                        // and the roster name on separate lines, for example "Crew A \nNIGHT
                        // \nMain".
                        var details = xcbCrew.Text + " \n" + xcbShifts.Text.ToUpper() + " \n" + rosterName;
                        roster.Description = details;
                        roster.Subject = details;
                    }    
                        
                    else if ((aShifts[i].GetType() == typeof(DevExpress.XtraEditors.RadioGroup)))
                    {
                        var rgpShift = (DevExpress.XtraEditors.RadioGroup)aShifts[i];

                        roster.ShiftID = Convert.ToInt32(rgpShift.Properties.Items[rgpShift.SelectedIndex].Value);
                        var details = xcbCrew.Text + " \n" + rgpShift.Properties.Items[rgpShift.SelectedIndex].Description.ToUpper() + " \n" + rosterName;
                        roster.Description = details;
                        roster.Subject = details;
                    }

                    roster.CrewID = crewNo;
                    roster.EmployeeID = emps[e].ID;
                    roster.RosterDate = startDateTime;
                    // The date suffix comes from this call's start, so each rollover block gets
                    // its own name.
                    roster.RosterName = rosterName + " " + start.Date.ToShortDateString();
                    
                    roster.AllDay = false;
                    roster.EventType = 1;
                    roster.Status = 1;
                    roster.Location = "";
                    roster.RecurrenceInfo = "";
                    roster.ReminderInfo = "";

                    // Only a matching shift supplies the times and the label; if no shift matches,
                    // StartTime, EndTime and Label are not set here.
                    foreach (Shift s in shifts)
                    {
                        if(s.ID == roster.ShiftID)
                        {
                            // The date and the shift's time of day are joined as text in the
                            // current culture's short date format and then parsed back by
                            // Convert.ToDateTime.
                            string startTime = startDateTime.Date.ToShortDateString() + " " + s.ShiftStart.TimeOfDay.ToString();
                            roster.StartTime = Convert.ToDateTime(startTime);

                            // The end time is placed on the same date as the start. A shift that
                            // ends after midnight has its end time moved to the next day.
                            string endTime = startDateTime.Date.ToShortDateString() + " " + s.ShiftEnd.TimeOfDay.ToString();
                            roster.EndTime = Convert.ToDateTime(endTime);
                            // Example: a 22:00–06:00 shift on the 5th first gets an end of 06:00
                            // on the 5th, which is before the 22:00 start. One day is added, so it
                            // ends at 06:00 on the 6th.
                            if (roster.EndTime < roster.StartTime)
                            {
                                roster.EndTime = roster.EndTime.AddDays(1);
                            }
                            roster.Label = s.ID;
                        }
                    }

                    BusinessLogicLayer.Rosters.Save(ref roster);
                    // Advances one day per roster day, so after the inner loop startDateTime
                    // equals start plus numberOfDays.
                    startDateTime = startDateTime.AddDays(1);
                }
            }
            // Example: with 3 in spinRosterRollover and 7 days starting on the 1st, the calls with
            // count 0 and 1 recurse, writing days 1–7, 8–14 and 15–21. A rollover of 0 or 1 writes
            // a single block. Nothing recurses when no employee was found, since startDateTime
            // would then still hold DateTime.Now.
            if (emps.Count > 0)
            {
                if (count < (Convert.ToInt32(this.spinRosterRollover.Text) - 1))
                {
                    count++;
                    SaveRoster(startDateTime);
                }
            }
        }
        #endregion
        /// <summary>
        /// Closes the form and puts the user back on the_
        /// Manage Roster screen.
        /// </summary>
        /// <param name="sender"></param>
        /// <param name="e"></param>
        private void wizCreateRoster_CancelClick(object sender, System.ComponentModel.CancelEventArgs e)
        {
            // Cancel is offered only before the finish page, which disables it, and saving happens
            // only when leaving the shift page. Closing here therefore writes nothing.
            this.Close();
        }
        private void wizCreateRoster_FinishClick(object sender, CancelEventArgs e)
        {
            // Finish only closes the form; the entries were already saved when Next left the shift
            // page.
            this.Close();
        }
        /// <summary>
        /// When radio group is changed all other days of the_
        /// roster radiogroup options are changed.
        /// </summary>
        /// <param name="sender"></param>
        /// <param name="e"></param>
        private void rgpShiftOptions_SelectedIndexChanged(object sender, EventArgs e)
        {
            int numberOfDays = Convert.ToInt32(this.spinNumDays.Text);
            // Substring(6) drops the six-letter "rgpDay" prefix, so "rgpDay3" gives day 3.
            int Day = Convert.ToInt32(((DevExpress.XtraEditors.RadioGroup)sender).Name.Substring(6));

            // Choosing a shift on day 3 of 7 sets days 3 to 7, while days 1 and 2 keep theirs.
            // Setting a later group can raise this handler again for that day.
            for (int i = Day; i <= numberOfDays; i++)
            {
                var xcbShift = (DevExpress.XtraEditors.RadioGroup)aShifts[i];
                xcbShift.SelectedIndex = ((DevExpress.XtraEditors.RadioGroup)sender).SelectedIndex;
            }
        }
        /// <summary>
        /// When combobox is changed all other days of the_
        /// roster combobox options are changed.
        /// </summary>
        /// <param name="sender"></param>
        /// <param name="e"></param>
        private void xcbShifts_EditValueChanged(object sender,EventArgs e)
        {
            int numberOfDays = Convert.ToInt32(this.spinNumDays.Text);
            // Works like the radio version but uses the "xcbDay" prefix; every later lookup
            // receives the sender's EditValue, which is the shift ID.
            int Day = Convert.ToInt32(((DevExpress.XtraEditors.LookUpEdit)sender).Name.Substring(6));

            for (int i = Day; i <= numberOfDays; i++)
            {
                DevExpress.XtraEditors.LookUpEdit xcbShift = (DevExpress.XtraEditors.LookUpEdit)aShifts[i];
                ((DevExpress.XtraEditors.LookUpEdit)aShifts[i]).EditValue = ((DevExpress.XtraEditors.LookUpEdit)sender).EditValue;
            }
        }
        #endregion

        /// <summary>
        /// Leaving the crew box resets a non-empty employee choice to 0. SaveRoster uses the crew
        /// whenever its ID is non-zero, so the employee box should not also hold a value.
        /// </summary>
        private void xcbCrew_Leave(object sender, EventArgs e)
        {
            if (this.xcbEmployees.Text != string.Empty)
            {
                this.xcbEmployees.EditValue = 0;
            }
        }

        /// <summary>
        /// Leaving the employee box does the reverse, resetting a non-empty crew choice to 0 so
        /// that SaveRoster uses the single employee.
        /// </summary>
        private void xcbEmployees_Leave(object sender, EventArgs e)
        {
            if (this.xcbCrew.Text != string.Empty)
            {
                this.xcbCrew.EditValue = 0;
            }
        }
    }
}

/*
 * Shows one shift record in a form of DevExpress editors and lets the user view, add, edit, save
 * or delete it. The id passed to the constructor is kept in u, and RefreshData uses it to fetch
 * the record into Shift and point bsShift at it. BindDataToControls copies Shift into the editors,
 * and GetDataFromControls copies them back. Saving first copies the editors into Shift, then calls
 * the business layer and writes an audit line. LockControls switches every editor between
 * read-only and editable together.
 */
using System;
using System.Drawing;
using System.ComponentModel;
using System.Windows.Forms;
using DevExpress.XtraEditors;
using NorlaVio.BusinessEntities;

namespace NorlaVio.UserInterface
{
    public class CRUDShift : BaseCRUD
    {
        #region Variables and Objects
        /// <summary>
        /// Created lazily, so Shift never returns null, even before RefreshData has loaded a
        /// record.
        /// </summary>
        private Shift _Shift = null;
        /// <summary>
        /// RefreshData assigns whatever FindByID returns. If that is null, the next read of Shift
        /// creates a blank Shift in its place rather than failing.
        /// </summary>
        public Shift Shift
        {
            get
            {
                if (_Shift == null)
                {
                    _Shift = new Shift();
                }
                return _Shift;
            }

            set
            {
                _Shift = value;
            }
        }
        /// <summary>
        /// Owns bsShift, which is created with this container, so disposing it in Dispose also
        /// releases the binding source.
        /// </summary>
        private System.ComponentModel.IContainer components;
        private BindingSource bsShift;
        private TextEdit txtShiftName;
        private CheckEdit chkActive;
        private CheckEdit chkDisplay;
        private CheckEdit chkOnRoster;
        private LabelControl lblShiftName;
        private LabelControl lblShiftStart;
        private LabelControl lblShiftEnd;
        private LabelControl lblBackColor1;
        private LabelControl lblBackColor2;
        private LabelControl lblForeColor;
        private LabelControl lblFont;
        private LabelControl lblFontStyle;
        private TimeEdit timeShiftStart;
        /// <summary>
        /// Holds the end time. Like timeShiftStart, it is a TimeEdit using the short-time "t"
        /// display, edit format and mask.
        /// </summary>
        private TimeEdit dateShiftEnd;
        private ColorEdit txtBackColor1;
        private ColorEdit txtBackColor2;
        private ColorEdit txtForeColor;
        private FontEdit txtFont;
        /// <summary>
        /// Its text editor is hidden, so the value can only be one of the five styles listed in
        /// InitializeComponent: Bold, Italic, Regular, Underline or Strikeout.
        /// </summary>
        private ComboBoxEdit txtFontStyle;        
        private LabelControl labelControl1;
        /// <summary>
        /// Shows the record id and is read back by GetDataFromControls, so an id typed here while
        /// unlocked is written into Shift.ID on save.
        /// </summary>
        private SpinEdit spinID;
        #endregion

        #region General Code
        /// <summary>
        /// The id is held in u, which RefreshData passes to Shifts.FindByID. The Add handler opens
        /// a new instance with 0.
        /// </summary>
        public CRUDShift(int id)
        {
            InitializeComponent();
            u = id;
        }

        /// <summary>
        /// Wired to Load in InitializeComponent, so LoadForm runs when the form is first shown.
        /// </summary>
        private void CRUDShift_Load(object sender, EventArgs e)
        {
            LoadForm();
        }
        #endregion

        #region CRUD Code
        public override void RefreshData()
        {
            // Replaces the current entity with the record for the id given to the constructor,
            // then rebinds the binding source to it.
            Shift = NorlaVio.BusinessLogicLayer.Shifts.FindByID(u);
            bsShift.DataSource = Shift;
        }

        protected override void btnAdd_ItemClick(object sender, DevExpress.XtraBars.ItemClickEventArgs e)
        {
            AddRecord();

            // The new record is edited in a separate modal dialog opened with id 0. It is disposed
            // when that dialog closes.
            using (CRUDShift f = new CRUDShift(0))
            {
                f.ShowDialog();
            }  
        }

        protected override void btnEdit_ItemClick(object sender, DevExpress.XtraBars.ItemClickEventArgs e)
        {
            EditRecord();
            // The audit line uses the name as currently held in Shift, before the user has made
            // any change in the editors.
            BusinessLogicLayer.Utils.UpdateAudit("Edit Shift: " + Shift.ShiftName);
        }

        protected override void btnDelete_ItemClick(object sender, DevExpress.XtraBars.ItemClickEventArgs e)
        {
            // DeleteRecord runs before the confirmation prompt, so it is called whatever the user
            // then answers.
            DeleteRecord();
            // The default button is No, so pressing Enter does not confirm the delete.
            if (XtraMessageBox.Show("Are you sure you want to delete this Shift?", "Are you sure", System.Windows.Forms.MessageBoxButtons.YesNo, System.Windows.Forms.MessageBoxIcon.Question, System.Windows.Forms.MessageBoxDefaultButton.Button2) == System.Windows.Forms.DialogResult.Yes)
            { 
                // The audit entry is written only when Delete reports success. The form closes
                // either way once the user has confirmed.
                if (NorlaVio.BusinessLogicLayer.Shifts.Delete(Shift))
                {
                    BusinessLogicLayer.Utils.UpdateAudit("Delete Shift: " + Shift.ShiftName);
                }
                CloseForm();
            }
        }

        protected override void btnSave_ItemClick(object sender, DevExpress.XtraBars.ItemClickEventArgs e)
        {
            // Must run before Save so that Shift holds the edited values rather than those loaded
            // by RefreshData.
            GetDataFromControls();
            // Save takes the shift by ref, so it is passed through a local. Any instance it hands
            // back lands in check, not in the Shift property, and the audit line still reads the
            // name from Shift.
            Shift check = Shift;
            if (NorlaVio.BusinessLogicLayer.Shifts.Save(ref check))
            {
                // The audit entry is written only when the business layer reports that the save
                // succeeded.
                BusinessLogicLayer.Utils.UpdateAudit("Save Shift: " + Shift.ShiftName);
            }
            // Runs whether or not Shifts.Save returned true.
            Save();
        }
        #endregion

        #region General Control Code
        //
        // Makes the controls read-only or editable
        //
        protected override void LockControls(bool boolLock)
        {
            // Every editor must be listed here. An editor left out stays at its designer setting,
            // which is read-only.
            spinID.Properties.ReadOnly = boolLock;
            txtShiftName.Properties.ReadOnly = boolLock;
            timeShiftStart.Properties.ReadOnly = boolLock;
            dateShiftEnd.Properties.ReadOnly = boolLock;
            chkActive.Properties.ReadOnly = boolLock;
            chkDisplay.Properties.ReadOnly = boolLock;
            chkOnRoster.Properties.ReadOnly = boolLock;
            txtBackColor1.Properties.ReadOnly = boolLock;
            txtBackColor2.Properties.ReadOnly = boolLock;
            txtForeColor.Properties.ReadOnly = boolLock;
            txtFont.Properties.ReadOnly = boolLock;
            txtFontStyle.Properties.ReadOnly = boolLock;
            // The base call comes after the editors here, so it works on controls that are already
            // locked or unlocked.
            base.LockControls(boolLock);
        }

        protected override void BindDataToControls()
        {
            // The colour and font editors are set through Text, so each stored value must be a
            // string those editors can read.
            spinID.EditValue = Shift.ID;
            txtShiftName.Text = Shift.ShiftName;
            // The whole DateTime is given to the editor, but its "t" format shows only hours and
            // minutes.
            timeShiftStart.EditValue = Shift.ShiftStart;
            dateShiftEnd.EditValue = Shift.ShiftEnd;
            chkActive.Checked = Shift.Active;
            chkDisplay.Checked = Shift.Display;
            chkOnRoster.Checked = Shift.OnRoster;
            txtBackColor1.Text = Shift.BackColor1;
            txtBackColor2.Text = Shift.BackColor2;
            txtForeColor.Text = Shift.ForeColor;
            txtFont.Text = Shift.Font;
            txtFontStyle.Text = Shift.FontStyle;
            base.BindDataToControls();
        }

        protected override void GetDataFromControls()
        {
            // Convert.ToInt32 parses the spin editor's text, so an empty or non-numeric value
            // throws here before anything is saved.
            Shift.ID = Convert.ToInt32(spinID.Text);
            Shift.ShiftName = txtShiftName.Text;
            // Only the time of day is kept from the editor; it is joined to today's date as text
            // and parsed back. So a shift saved at 22:00 to 06:00 stores an end earlier than its
            // start on the same day, and the date part changes on each save.
            string sShiftStart = DateTime.Now.ToShortDateString() + " " + Convert.ToDateTime(timeShiftStart.EditValue).TimeOfDay;
            Shift.ShiftStart = Convert.ToDateTime(sShiftStart);
            string sShiftEnd = DateTime.Now.ToShortDateString() + " " + Convert.ToDateTime(dateShiftEnd.EditValue).TimeOfDay;
            Shift.ShiftEnd = Convert.ToDateTime(sShiftEnd);
            // Checked is already a bool, so Convert.ToBoolean hands it back unchanged.
            Shift.Active = Convert.ToBoolean(chkActive.Checked);
            Shift.Display = Convert.ToBoolean(chkDisplay.Checked);
            Shift.OnRoster = Convert.ToBoolean(chkOnRoster.Checked);
            Shift.BackColor1 = txtBackColor1.Text;
            Shift.BackColor2 = txtBackColor2.Text;
            Shift.ForeColor = txtForeColor.Text;
            Shift.Font = txtFont.Text;
            Shift.FontStyle = txtFontStyle.Text;
            base.GetDataFromControls();
        }
        
        /// <summary>
        /// Releases the components container, and with it bsShift, before the base form disposes
        /// its controls.
        /// </summary>
        protected override void Dispose(bool disposing)
        {
            // When disposing is false, the container is left alone and only the base class runs.
            if (disposing && (components != null))
            {
                components.Dispose();
            }
            base.Dispose(disposing);
        }
        #endregion

        #region Windows Form Designer generated code

        /// <summary>
        /// Required method for Designer support - do not modify
        /// the contents of this method with the code editor.
        /// </summary>
        private void InitializeComponent()
        {
            this.components = new System.ComponentModel.Container();
            this.bsShift = new System.Windows.Forms.BindingSource(this.components);
            this.txtShiftName = new DevExpress.XtraEditors.TextEdit();
            this.chkActive = new DevExpress.XtraEditors.CheckEdit();
            this.chkDisplay = new DevExpress.XtraEditors.CheckEdit();
            this.chkOnRoster = new DevExpress.XtraEditors.CheckEdit();
            this.lblShiftName = new DevExpress.XtraEditors.LabelControl();
            this.lblShiftStart = new DevExpress.XtraEditors.LabelControl();
            this.lblShiftEnd = new DevExpress.XtraEditors.LabelControl();
            this.lblBackColor1 = new DevExpress.XtraEditors.LabelControl();
            this.lblBackColor2 = new DevExpress.XtraEditors.LabelControl();
            this.lblForeColor = new DevExpress.XtraEditors.LabelControl();
            this.lblFont = new DevExpress.XtraEditors.LabelControl();
            this.lblFontStyle = new DevExpress.XtraEditors.LabelControl();
            this.timeShiftStart = new DevExpress.XtraEditors.TimeEdit();
            this.dateShiftEnd = new DevExpress.XtraEditors.TimeEdit();
            this.txtBackColor1 = new DevExpress.XtraEditors.ColorEdit();
            this.txtBackColor2 = new DevExpress.XtraEditors.ColorEdit();
            this.txtForeColor = new DevExpress.XtraEditors.ColorEdit();
            this.txtFont = new DevExpress.XtraEditors.FontEdit();
            this.txtFontStyle = new DevExpress.XtraEditors.ComboBoxEdit();
            this.spinID = new DevExpress.XtraEditors.SpinEdit();
            this.labelControl1 = new DevExpress.XtraEditors.LabelControl();
            ((System.ComponentModel.ISupportInitialize) (this.bsShift)).BeginInit();
            ((System.ComponentModel.ISupportInitialize) (this.defaultLookAndFeel1)).BeginInit();
            ((System.ComponentModel.ISupportInitialize) (this.txtShiftName.Properties)).BeginInit();
            ((System.ComponentModel.ISupportInitialize) (this.chkActive.Properties)).BeginInit();
            ((System.ComponentModel.ISupportInitialize) (this.chkDisplay.Properties)).BeginInit();
            ((System.ComponentModel.ISupportInitialize) (this.chkOnRoster.Properties)).BeginInit();
            ((System.ComponentModel.ISupportInitialize) (this.timeShiftStart.Properties)).BeginInit();
            ((System.ComponentModel.ISupportInitialize) (this.dateShiftEnd.Properties)).BeginInit();
            ((System.ComponentModel.ISupportInitialize) (this.txtBackColor1.Properties)).BeginInit();
            ((System.ComponentModel.ISupportInitialize) (this.txtBackColor2.Properties)).BeginInit();
            ((System.ComponentModel.ISupportInitialize) (this.txtForeColor.Properties)).BeginInit();
            ((System.ComponentModel.ISupportInitialize) (this.txtFont.Properties)).BeginInit();
            ((System.ComponentModel.ISupportInitialize) (this.txtFontStyle.Properties)).BeginInit();
            ((System.ComponentModel.ISupportInitialize) (this.spinID.Properties)).BeginInit();
            this.SuspendLayout();
            // 
            // bsShift
            // 
            this.bsShift.DataSource = typeof(NorlaVio.BusinessEntities.Shift);
            // 
            // txtShiftName
            // 
            this.txtShiftName.EditValue = "ShiftName";
            this.txtShiftName.Location = new System.Drawing.Point(119, 72);
            this.txtShiftName.MenuManager = this.defaultLookAndFeel1;
            this.txtShiftName.Name = "txtShiftName";
            this.txtShiftName.Properties.ReadOnly = true;
            this.txtShiftName.Size = new System.Drawing.Size(205, 20);
            this.txtShiftName.TabIndex = 1;
            // 
            // chkActive
            // 
            this.chkActive.Location = new System.Drawing.Point(317, 99);
            this.chkActive.MenuManager = this.defaultLookAndFeel1;
            this.chkActive.Name = "chkActive";
            this.chkActive.Properties.Caption = "Active";
            this.chkActive.Properties.ReadOnly = true;
            this.chkActive.Size = new System.Drawing.Size(100, 19);
            this.chkActive.TabIndex = 4;
            // 
            // chkDisplay
            // 
            this.chkDisplay.Location = new System.Drawing.Point(317, 125);
            this.chkDisplay.MenuManager = this.defaultLookAndFeel1;
            this.chkDisplay.Name = "chkDisplay";
            this.chkDisplay.Properties.Caption = "Display";
            this.chkDisplay.Properties.ReadOnly = true;
            this.chkDisplay.Size = new System.Drawing.Size(100, 19);
            this.chkDisplay.TabIndex = 5;
            // 
            // chkOnRoster
            // 
            this.chkOnRoster.Location = new System.Drawing.Point(317, 151);
            this.chkOnRoster.MenuManager = this.defaultLookAndFeel1;
            this.chkOnRoster.Name = "chkOnRoster";
            this.chkOnRoster.Properties.Caption = "On Roster";
            this.chkOnRoster.Properties.ReadOnly = true;
            this.chkOnRoster.Size = new System.Drawing.Size(100, 19);
            this.chkOnRoster.TabIndex = 6;
            // 
            // lblShiftName
            // 
            this.lblShiftName.Location = new System.Drawing.Point(34, 76);
            this.lblShiftName.Name = "lblShiftName";
            this.lblShiftName.Size = new System.Drawing.Size(59, 13);
            this.lblShiftName.TabIndex = 2;
            this.lblShiftName.Text = "Shift Name: ";
            // 
            // lblShiftStart
            // 
            this.lblShiftStart.Location = new System.Drawing.Point(34, 102);
            this.lblShiftStart.Name = "lblShiftStart";
            this.lblShiftStart.Size = new System.Drawing.Size(56, 13);
            this.lblShiftStart.TabIndex = 3;
            this.lblShiftStart.Text = "Shift Start: ";
            // 
            // lblShiftEnd
            // 
            this.lblShiftEnd.Location = new System.Drawing.Point(34, 128);
            this.lblShiftEnd.Name = "lblShiftEnd";
            this.lblShiftEnd.Size = new System.Drawing.Size(50, 13);
            this.lblShiftEnd.TabIndex = 4;
            this.lblShiftEnd.Text = "Shift End: ";
            // 
            // lblBackColor1
            // 
            this.lblBackColor1.Location = new System.Drawing.Point(34, 154);
            this.lblBackColor1.Name = "lblBackColor1";
            this.lblBackColor1.Size = new System.Drawing.Size(66, 13);
            this.lblBackColor1.TabIndex = 8;
            this.lblBackColor1.Text = "Back Color 1: ";
            // 
            // lblBackColor2
            // 
            this.lblBackColor2.Location = new System.Drawing.Point(34, 186);
            this.lblBackColor2.Name = "lblBackColor2";
            this.lblBackColor2.Size = new System.Drawing.Size(66, 13);
            this.lblBackColor2.TabIndex = 9;
            this.lblBackColor2.Text = "Back Color 2: ";
            // 
            // lblForeColor
            // 
            this.lblForeColor.Location = new System.Drawing.Point(34, 216);
            this.lblForeColor.Name = "lblForeColor";
            this.lblForeColor.Size = new System.Drawing.Size(57, 13);
            this.lblForeColor.TabIndex = 10;
            this.lblForeColor.Text = "Fore Color: ";
            // 
            // lblFont
            // 
            this.lblFont.Location = new System.Drawing.Point(250, 186);
            this.lblFont.Name = "lblFont";
            this.lblFont.Size = new System.Drawing.Size(29, 13);
            this.lblFont.TabIndex = 11;
            this.lblFont.Text = "Font: ";
            // 
            // lblFontStyle
            // 
            this.lblFontStyle.Location = new System.Drawing.Point(250, 216);
            this.lblFontStyle.Name = "lblFontStyle";
            this.lblFontStyle.Size = new System.Drawing.Size(56, 13);
            this.lblFontStyle.TabIndex = 12;
            this.lblFontStyle.Text = "Font Style: ";
            // 
            // timeShiftStart
            // 
            this.timeShiftStart.EditValue = null;
            this.timeShiftStart.Location = new System.Drawing.Point(119, 98);
            this.timeShiftStart.MenuManager = this.defaultLookAndFeel1;
            this.timeShiftStart.Name = "timeShiftStart";
            this.timeShiftStart.Properties.Buttons.AddRange(new DevExpress.XtraEditors.Controls.EditorButton[] {
                                                                new DevExpress.XtraEditors.Controls.EditorButton()});
            this.timeShiftStart.Properties.DisplayFormat.FormatString = "t";
            this.timeShiftStart.Properties.DisplayFormat.FormatType = DevExpress.Utils.FormatType.DateTime;
            this.timeShiftStart.Properties.EditFormat.FormatString = "t";
            this.timeShiftStart.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.DateTime;
            this.timeShiftStart.Properties.EditValueChangedFiringMode = DevExpress.XtraEditors.Controls.EditValueChangedFiringMode.Default;
            this.timeShiftStart.Properties.Mask.EditMask = "t";
            this.timeShiftStart.Properties.ReadOnly = true;
            this.timeShiftStart.Size = new System.Drawing.Size(100, 20);
            this.timeShiftStart.TabIndex = 2;
            // 
            // dateShiftEnd
            // 
            this.dateShiftEnd.EditValue = null;
            this.dateShiftEnd.Location = new System.Drawing.Point(119, 124);
            this.dateShiftEnd.MenuManager = this.defaultLookAndFeel1;
            this.dateShiftEnd.Name = "dateShiftEnd";
            this.dateShiftEnd.Properties.Buttons.AddRange(new DevExpress.XtraEditors.Controls.EditorButton[] {
                                                                  new DevExpress.XtraEditors.Controls.EditorButton()});
            this.dateShiftEnd.Properties.DisplayFormat.FormatString = "t";
            this.dateShiftEnd.Properties.DisplayFormat.FormatType = DevExpress.Utils.FormatType.DateTime;
            this.dateShiftEnd.Properties.EditFormat.FormatString = "t";
            this.dateShiftEnd.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.DateTime;
            this.dateShiftEnd.Properties.EditValueChangedFiringMode = DevExpress.XtraEditors.Controls.EditValueChangedFiringMode.Default;
            this.dateShiftEnd.Properties.Mask.EditMask = "t";
            this.dateShiftEnd.Properties.ReadOnly = true;
            this.dateShiftEnd.Size = new System.Drawing.Size(100, 20);
            this.dateShiftEnd.TabIndex = 3;
            // 
            // txtBackColor1
            // 
            this.txtBackColor1.EditValue = System.Drawing.Color.Empty;
            this.txtBackColor1.Location = new System.Drawing.Point(119, 150);
            this.txtBackColor1.MenuManager = this.defaultLookAndFeel1;
            this.txtBackColor1.Name = "txtBackColor1";
            this.txtBackColor1.Properties.Buttons.AddRange(new DevExpress.XtraEditors.Controls.EditorButton[] {
                                                               new DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)});
            this.txtBackColor1.Properties.ReadOnly = true;
            this.txtBackColor1.Properties.ShowCustomColors = false;
            this.txtBackColor1.Properties.ShowSystemColors = false;
            this.txtBackColor1.Size = new System.Drawing.Size(100, 20);
            this.txtBackColor1.TabIndex = 7;
            // 
            // txtBackColor2
            // 
            this.txtBackColor2.EditValue = System.Drawing.Color.Empty;
            this.txtBackColor2.Location = new System.Drawing.Point(119, 180);
            this.txtBackColor2.MenuManager = this.defaultLookAndFeel1;
            this.txtBackColor2.Name = "txtBackColor2";
            this.txtBackColor2.Properties.Buttons.AddRange(new DevExpress.XtraEditors.Controls.EditorButton[] {
                                                               new DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)});
            this.txtBackColor2.Properties.ReadOnly = true;
            this.txtBackColor2.Properties.ShowCustomColors = false;
            this.txtBackColor2.Properties.ShowSystemColors = false;
            this.txtBackColor2.Size = new System.Drawing.Size(100, 20);
            this.txtBackColor2.TabIndex = 8;
            // 
            // txtForeColor
            // 
            this.txtForeColor.EditValue = System.Drawing.Color.Empty;
            this.txtForeColor.Location = new System.Drawing.Point(119, 210);
            this.txtForeColor.MenuManager = this.defaultLookAndFeel1;
            this.txtForeColor.Name = "txtForeColor";
            this.txtForeColor.Properties.Buttons.AddRange(new DevExpress.XtraEditors.Controls.EditorButton[] {
                                                              new DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)});
            this.txtForeColor.Properties.ReadOnly = true;
            this.txtForeColor.Properties.ShowCustomColors = false;
            this.txtForeColor.Properties.ShowSystemColors = false;
            this.txtForeColor.Size = new System.Drawing.Size(100, 20);
            this.txtForeColor.TabIndex = 9;
            // 
            // txtFont
            // 
            this.txtFont.EditValue = "Font";
            this.txtFont.Location = new System.Drawing.Point(319, 180);
            this.txtFont.MenuManager = this.defaultLookAndFeel1;
            this.txtFont.Name = "txtFont";
            this.txtFont.Properties.Buttons.AddRange(new DevExpress.XtraEditors.Controls.EditorButton[] {
                                                          new DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)});
            this.txtFont.Properties.ReadOnly = true;
            this.txtFont.Size = new System.Drawing.Size(100, 20);
            this.txtFont.TabIndex = 10;
            // 
            // txtFontStyle
            // 
            this.txtFontStyle.EditValue = "FontStyle";
            this.txtFontStyle.Location = new System.Drawing.Point(319, 210);
            this.txtFontStyle.MenuManager = this.defaultLookAndFeel1;
            this.txtFontStyle.Name = "txtFontStyle";
            this.txtFontStyle.Properties.Buttons.AddRange(new DevExpress.XtraEditors.Controls.EditorButton[] {
                                                               new DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)});
            this.txtFontStyle.Properties.DropDownRows = 10;
            this.txtFontStyle.Properties.Items.AddRange(new object[] {
                                                            "Bold",
                                                            "Italic",
                                                            "Regular",
                                                            "Underline",
                                                            "Strikeout"});
            this.txtFontStyle.Properties.ReadOnly = true;
            this.txtFontStyle.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.HideTextEditor;
            this.txtFontStyle.Size = new System.Drawing.Size(100, 20);
            this.txtFontStyle.TabIndex = 11;
            // 
            // spinID
            // 
            this.spinID.EditValue = new decimal(new int[] {
                                           0,
                                           0,
                                           0,
                                           0});
            this.spinID.Location = new System.Drawing.Point(119, 46);
            this.spinID.MenuManager = this.defaultLookAndFeel1;
            this.spinID.Name = "spinID";
            this.spinID.Properties.Buttons.AddRange(new DevExpress.XtraEditors.Controls.EditorButton[] {
                                                        new DevExpress.XtraEditors.Controls.EditorButton()});
            this.spinID.Properties.ReadOnly = true;
            this.spinID.Size = new System.Drawing.Size(100, 20);
            this.spinID.TabIndex = 17;
            // 
            // labelControl1
            // 
            this.labelControl1.Location = new System.Drawing.Point(34, 50);
            this.labelControl1.Name = "labelControl1";
            this.labelControl1.Size = new System.Drawing.Size(43, 13);
            this.labelControl1.TabIndex = 18;
            this.labelControl1.Text = "Shift ID: ";
            // 
            // CRUDShift
            // 
            this.AutoScaleDimensions = new System.Drawing.SizeF(6F, 13F);
            this.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font;
            this.ClientSize = new System.Drawing.Size(460, 249);
            this.ControlBox = false;
            this.Controls.Add(this.labelControl1);
            this.Controls.Add(this.spinID);
            this.Controls.Add(this.txtShiftName);
            this.Controls.Add(this.lblShiftName);
            this.Controls.Add(this.lblShiftStart);
            this.Controls.Add(this.lblShiftEnd);
            this.Controls.Add(this.chkActive);
            this.Controls.Add(this.chkDisplay);
            this.Controls.Add(this.chkOnRoster);
            this.Controls.Add(this.lblBackColor1);
            this.Controls.Add(this.lblBackColor2);
            this.Controls.Add(this.lblForeColor);
            this.Controls.Add(this.lblFont);
            this.Controls.Add(this.lblFontStyle);
            this.Controls.Add(this.timeShiftStart);
            this.Controls.Add(this.dateShiftEnd);
            this.Controls.Add(this.txtBackColor1);
            this.Controls.Add(this.txtBackColor2);
            this.Controls.Add(this.txtForeColor);
            this.Controls.Add(this.txtFont);
            this.Controls.Add(this.txtFontStyle);
            this.Name = "CRUDShift";
            this.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen;
            this.Text = "Shift Details";
            this.Load += new System.EventHandler(this.CRUDShift_Load);
            ((System.ComponentModel.ISupportInitialize) (this.bsShift)).EndInit();
            ((System.ComponentModel.ISupportInitialize) (this.defaultLookAndFeel1)).EndInit();
            ((System.ComponentModel.ISupportInitialize) (this.txtShiftName.Properties)).EndInit();
            ((System.ComponentModel.ISupportInitialize) (this.chkActive.Properties)).EndInit();
            ((System.ComponentModel.ISupportInitialize) (this.chkDisplay.Properties)).EndInit();
            ((System.ComponentModel.ISupportInitialize) (this.chkOnRoster.Properties)).EndInit();
            ((System.ComponentModel.ISupportInitialize) (this.timeShiftStart.Properties)).EndInit();
            ((System.ComponentModel.ISupportInitialize) (this.dateShiftEnd.Properties)).EndInit();
            ((System.ComponentModel.ISupportInitialize) (this.txtBackColor1.Properties)).EndInit();
            ((System.ComponentModel.ISupportInitialize) (this.txtBackColor2.Properties)).EndInit();
            ((System.ComponentModel.ISupportInitialize) (this.txtForeColor.Properties)).EndInit();
            ((System.ComponentModel.ISupportInitialize) (this.txtFont.Properties)).EndInit();
            ((System.ComponentModel.ISupportInitialize) (this.txtFontStyle.Properties)).EndInit();
            ((System.ComponentModel.ISupportInitialize) (this.spinID.Properties)).EndInit();
            this.ResumeLayout(false);
            this.PerformLayout();
        }
        #endregion

    }
}

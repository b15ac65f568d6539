namespace NorlaVio.UserInterface
{
    partial class CRRoster
    {
        private System.ComponentModel.IContainer components = null;

        protected override void Dispose(bool disposing)
        {
            if (disposing && (components != null))
            {
                components.Dispose();
            }
            base.Dispose(disposing);
        }

        #region Windows Form Designer generated code

        private void InitializeComponent()
        {
            this.components = new System.ComponentModel.Container();
            this.bsRoster = new System.Windows.Forms.BindingSource(this.components);
            this.wizCreateRoster = new DevExpress.XtraWizard.WizardControl();
            this.wizPg2 = new DevExpress.XtraWizard.WizardPage();
            this.labelControl1 = new DevExpress.XtraEditors.LabelControl();
            this.xcbEmployees = new DevExpress.XtraEditors.LookUpEdit();
            this.bsEmployees = new System.Windows.Forms.BindingSource(this.components);
            this.lblRosterName = new DevExpress.XtraEditors.LabelControl();
            this.txtRosterName = new DevExpress.XtraEditors.TextEdit();
            this.chkSaveTemplate = new DevExpress.XtraEditors.CheckEdit();
            this.lblCrew = new DevExpress.XtraEditors.LabelControl();
            this.xcbCrew = new DevExpress.XtraEditors.LookUpEdit();
            this.bsCrews = new System.Windows.Forms.BindingSource(this.components);
            this.dteStartDate = new DevExpress.XtraEditors.DateEdit();
            this.lblRosterStartDate = new DevExpress.XtraEditors.LabelControl();
            this.lblNumDays = new DevExpress.XtraEditors.LabelControl();
            this.spinNumDays = new DevExpress.XtraEditors.SpinEdit();
            this.wizPg4Finish = new DevExpress.XtraWizard.CompletionWizardPage();
            this.wizPg3 = new DevExpress.XtraWizard.WizardPage();
            this.grpDays = new DevExpress.XtraEditors.GroupControl();
            this.bsShifts = new System.Windows.Forms.BindingSource(this.components);
            this.labelControl2 = new DevExpress.XtraEditors.LabelControl();
            this.spinRosterRollover = new DevExpress.XtraEditors.SpinEdit();
            ((System.ComponentModel.ISupportInitialize)(this.bsRoster)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.wizCreateRoster)).BeginInit();
            this.wizCreateRoster.SuspendLayout();
            this.wizPg2.SuspendLayout();
            ((System.ComponentModel.ISupportInitialize)(this.xcbEmployees.Properties)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.bsEmployees)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.txtRosterName.Properties)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.chkSaveTemplate.Properties)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.xcbCrew.Properties)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.bsCrews)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.dteStartDate.Properties.VistaTimeProperties)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.dteStartDate.Properties)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.spinNumDays.Properties)).BeginInit();
            this.wizPg3.SuspendLayout();
            ((System.ComponentModel.ISupportInitialize)(this.grpDays)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.bsShifts)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.spinRosterRollover.Properties)).BeginInit();
            this.SuspendLayout();
            // 
            // bsRoster
            // 
            this.bsRoster.DataSource = typeof(NorlaVio.BusinessEntities.RosterTemplate);
            // 
            // wizCreateRoster
            // 
            this.wizCreateRoster.Controls.Add(this.wizPg2);
            this.wizCreateRoster.Controls.Add(this.wizPg4Finish);
            this.wizCreateRoster.Controls.Add(this.wizPg3);
            this.wizCreateRoster.Dock = System.Windows.Forms.DockStyle.Fill;
            this.wizCreateRoster.Location = new System.Drawing.Point(0, 0);
            this.wizCreateRoster.Name = "wizCreateRoster";
            this.wizCreateRoster.Pages.AddRange(new DevExpress.XtraWizard.BaseWizardPage[] {
            this.wizPg2,
            this.wizPg3,
            this.wizPg4Finish});
            this.wizCreateRoster.Size = new System.Drawing.Size(932, 513);
            this.wizCreateRoster.CancelClick += new System.ComponentModel.CancelEventHandler(this.wizCreateRoster_CancelClick);
            this.wizCreateRoster.FinishClick += new System.ComponentModel.CancelEventHandler(this.wizCreateRoster_FinishClick);
            this.wizCreateRoster.NextClick += new DevExpress.XtraWizard.WizardCommandButtonClickEventHandler(this.wizCreateRoster_NextClick);
            // 
            // wizPg2
            // 
            this.wizPg2.Controls.Add(this.labelControl2);
            this.wizPg2.Controls.Add(this.labelControl1);
            this.wizPg2.Controls.Add(this.xcbEmployees);
            this.wizPg2.Controls.Add(this.lblRosterName);
            this.wizPg2.Controls.Add(this.txtRosterName);
            this.wizPg2.Controls.Add(this.chkSaveTemplate);
            this.wizPg2.Controls.Add(this.lblCrew);
            this.wizPg2.Controls.Add(this.xcbCrew);
            this.wizPg2.Controls.Add(this.dteStartDate);
            this.wizPg2.Controls.Add(this.lblRosterStartDate);
            this.wizPg2.Controls.Add(this.lblNumDays);
            this.wizPg2.Controls.Add(this.spinNumDays);
            this.wizPg2.Controls.Add(this.spinRosterRollover);
            this.wizPg2.DescriptionText = "Please fill in the following fields to setup your roster.";
            this.wizPg2.Name = "wizPg2";
            this.wizPg2.Size = new System.Drawing.Size(900, 368);
            this.wizPg2.Text = "Roster Setup Wizard";
            // 
            // labelControl1
            // 
            this.labelControl1.Location = new System.Drawing.Point(27, 144);
            this.labelControl1.Name = "labelControl1";
            this.labelControl1.Size = new System.Drawing.Size(76, 13);
            this.labelControl1.TabIndex = 10;
            this.labelControl1.Text = "    or Individual?";
            // 
            // xcbEmployees
            // 
            this.xcbEmployees.Location = new System.Drawing.Point(294, 141);
            this.xcbEmployees.Name = "xcbEmployees";
            this.xcbEmployees.Properties.Buttons.AddRange(new DevExpress.XtraEditors.Controls.EditorButton[] {
            new DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)});
            this.xcbEmployees.Properties.Columns.AddRange(new DevExpress.XtraEditors.Controls.LookUpColumnInfo[] {
            new DevExpress.XtraEditors.Controls.LookUpColumnInfo("ID", "ID", 34, DevExpress.Utils.FormatType.Numeric, "", false, DevExpress.Utils.HorzAlignment.Far),
            new DevExpress.XtraEditors.Controls.LookUpColumnInfo("AKA", "AKA", 100, DevExpress.Utils.FormatType.None, "", true, DevExpress.Utils.HorzAlignment.Near)});
            this.xcbEmployees.Properties.DataSource = this.bsEmployees;
            this.xcbEmployees.Properties.DisplayMember = "AKA";
            this.xcbEmployees.Properties.DropDownRows = 10;
            this.xcbEmployees.Properties.NullText = "";
            this.xcbEmployees.Properties.PopupWidth = 150;
            this.xcbEmployees.Properties.ValueMember = "ID";
            this.xcbEmployees.Size = new System.Drawing.Size(225, 20);
            this.xcbEmployees.TabIndex = 9;
            this.xcbEmployees.Leave += new System.EventHandler(this.xcbEmployees_Leave);
            // 
            // bsEmployees
            // 
            this.bsEmployees.DataSource = typeof(NorlaVio.BusinessEntities.Employee);
            // 
            // lblRosterName
            // 
            this.lblRosterName.Location = new System.Drawing.Point(27, 184);
            this.lblRosterName.Name = "lblRosterName";
            this.lblRosterName.Size = new System.Drawing.Size(117, 13);
            this.lblRosterName.TabIndex = 8;
            this.lblRosterName.Text = "Give the roster a name: ";
            // 
            // txtRosterName
            // 
            this.txtRosterName.Location = new System.Drawing.Point(294, 180);
            this.txtRosterName.Name = "txtRosterName";
            this.txtRosterName.Size = new System.Drawing.Size(205, 20);
            this.txtRosterName.TabIndex = 3;
            // 
            // chkSaveTemplate
            // 
            this.chkSaveTemplate.Location = new System.Drawing.Point(32, 215);
            this.chkSaveTemplate.Name = "chkSaveTemplate";
            this.chkSaveTemplate.Properties.Caption = "Save this roster as a template?";
            this.chkSaveTemplate.Size = new System.Drawing.Size(214, 19);
            this.chkSaveTemplate.TabIndex = 4;
            // 
            // lblCrew
            // 
            this.lblCrew.Location = new System.Drawing.Point(27, 105);
            this.lblCrew.Name = "lblCrew";
            this.lblCrew.Size = new System.Drawing.Size(219, 13);
            this.lblCrew.TabIndex = 5;
            this.lblCrew.Text = "Which crew should be assigned to this roster?";
            // 
            // xcbCrew
            // 
            this.xcbCrew.Location = new System.Drawing.Point(294, 102);
            this.xcbCrew.Name = "xcbCrew";
            this.xcbCrew.Properties.Buttons.AddRange(new DevExpress.XtraEditors.Controls.EditorButton[] {
            new DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)});
            this.xcbCrew.Properties.Columns.AddRange(new DevExpress.XtraEditors.Controls.LookUpColumnInfo[] {
            new DevExpress.XtraEditors.Controls.LookUpColumnInfo("ID", "ID", 34, DevExpress.Utils.FormatType.Numeric, "", false, DevExpress.Utils.HorzAlignment.Far),
            new DevExpress.XtraEditors.Controls.LookUpColumnInfo("Name", "Name", 150, DevExpress.Utils.FormatType.None, "", true, DevExpress.Utils.HorzAlignment.Near)});
            this.xcbCrew.Properties.DataSource = this.bsCrews;
            this.xcbCrew.Properties.DisplayMember = "Name";
            this.xcbCrew.Properties.DropDownRows = 10;
            this.xcbCrew.Properties.NullText = "";
            this.xcbCrew.Properties.PopupWidth = 150;
            this.xcbCrew.Properties.ValueMember = "ID";
            this.xcbCrew.Size = new System.Drawing.Size(225, 20);
            this.xcbCrew.TabIndex = 2;
            this.xcbCrew.Leave += new System.EventHandler(this.xcbCrew_Leave);
            // 
            // bsCrews
            // 
            this.bsCrews.DataSource = typeof(NorlaVio.BusinessEntities.Crew);
            // 
            // dteStartDate
            // 
            this.dteStartDate.EditValue = null;
            this.dteStartDate.Location = new System.Drawing.Point(294, 63);
            this.dteStartDate.Name = "dteStartDate";
            this.dteStartDate.Properties.Buttons.AddRange(new DevExpress.XtraEditors.Controls.EditorButton[] {
            new DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)});
            this.dteStartDate.Properties.VistaTimeProperties.Buttons.AddRange(new DevExpress.XtraEditors.Controls.EditorButton[] {
            new DevExpress.XtraEditors.Controls.EditorButton()});
            this.dteStartDate.Size = new System.Drawing.Size(225, 20);
            this.dteStartDate.TabIndex = 1;
            // 
            // lblRosterStartDate
            // 
            this.lblRosterStartDate.Location = new System.Drawing.Point(27, 66);
            this.lblRosterStartDate.Name = "lblRosterStartDate";
            this.lblRosterStartDate.Size = new System.Drawing.Size(137, 13);
            this.lblRosterStartDate.TabIndex = 2;
            this.lblRosterStartDate.Text = "When does this roster start?";
            // 
            // lblNumDays
            // 
            this.lblNumDays.Location = new System.Drawing.Point(27, 28);
            this.lblNumDays.Name = "lblNumDays";
            this.lblNumDays.Size = new System.Drawing.Size(189, 13);
            this.lblNumDays.TabIndex = 1;
            this.lblNumDays.Text = "How many days does this roster cover?";
            // 
            // spinNumDays
            // 
            this.spinNumDays.EditValue = new decimal(new int[] {
            0,
            0,
            0,
            0});
            this.spinNumDays.Location = new System.Drawing.Point(294, 25);
            this.spinNumDays.Name = "spinNumDays";
            this.spinNumDays.Properties.Buttons.AddRange(new DevExpress.XtraEditors.Controls.EditorButton[] {
            new DevExpress.XtraEditors.Controls.EditorButton()});
            this.spinNumDays.Properties.EditValueChangedFiringMode = DevExpress.XtraEditors.Controls.EditValueChangedFiringMode.Default;
            this.spinNumDays.Properties.Mask.MaskType = DevExpress.XtraEditors.Mask.MaskType.None;
            this.spinNumDays.Size = new System.Drawing.Size(134, 20);
            this.spinNumDays.TabIndex = 0;
            // 
            // wizPg4Finish
            // 
            this.wizPg4Finish.AllowCancel = false;
            this.wizPg4Finish.AllowNext = false;
            this.wizPg4Finish.FinishText = "You have successfully setup your roster. Click Finish to view the roster.";
            this.wizPg4Finish.Name = "wizPg4Finish";
            this.wizPg4Finish.Size = new System.Drawing.Size(715, 380);
            this.wizPg4Finish.Text = "Roster Setup Wizard";
            // 
            // wizPg3
            // 
            this.wizPg3.Controls.Add(this.grpDays);
            this.wizPg3.DescriptionText = "Set the shift for each day.";
            this.wizPg3.Name = "wizPg3";
            this.wizPg3.Size = new System.Drawing.Size(900, 368);
            this.wizPg3.Text = "Roster Setup Wizard";
            // 
            // grpDays
            // 
            this.grpDays.Location = new System.Drawing.Point(3, 3);
            this.grpDays.LookAndFeel.UseDefaultLookAndFeel = false;
            this.grpDays.Name = "grpDays";
            this.grpDays.Size = new System.Drawing.Size(894, 363);
            this.grpDays.TabIndex = 0;
            this.grpDays.Text = "Shifts";
            // 
            // bsShifts
            // 
            this.bsShifts.DataSource = typeof(NorlaVio.BusinessEntities.Shift);
            // 
            // labelControl2
            // 
            this.labelControl2.Location = new System.Drawing.Point(27, 249);
            this.labelControl2.Name = "labelControl2";
            this.labelControl2.Size = new System.Drawing.Size(188, 13);
            this.labelControl2.TabIndex = 12;
            this.labelControl2.Text = "Number of times to duplicate roster by:";
            // 
            // spinRosterRollover
            // 
            this.spinRosterRollover.Location = new System.Drawing.Point(294, 246);
            this.spinRosterRollover.Name = "spinRosterRollover";
            this.spinRosterRollover.Properties.Buttons.AddRange(new DevExpress.XtraEditors.Controls.EditorButton[] {
            new DevExpress.XtraEditors.Controls.EditorButton()});
            this.spinRosterRollover.Properties.EditValueChangedFiringMode = DevExpress.XtraEditors.Controls.EditValueChangedFiringMode.Default;
            this.spinRosterRollover.Properties.Mask.MaskType = DevExpress.XtraEditors.Mask.MaskType.None;
            this.spinRosterRollover.Size = new System.Drawing.Size(100, 20);
            this.spinRosterRollover.TabIndex = 11;
            // 
            // CRRoster
            // 
            this.AutoScaleDimensions = new System.Drawing.SizeF(6F, 13F);
            this.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font;
            this.ClientSize = new System.Drawing.Size(932, 513);
            this.ControlBox = false;
            this.Controls.Add(this.wizCreateRoster);
            this.Name = "CRRoster";
            this.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen;
            this.Text = "Roster Details";
            this.Load += new System.EventHandler(this.CRRoster_Load);
            ((System.ComponentModel.ISupportInitialize)(this.bsRoster)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.wizCreateRoster)).EndInit();
            this.wizCreateRoster.ResumeLayout(false);
            this.wizPg2.ResumeLayout(false);
            this.wizPg2.PerformLayout();
            ((System.ComponentModel.ISupportInitialize)(this.xcbEmployees.Properties)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.bsEmployees)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.txtRosterName.Properties)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.chkSaveTemplate.Properties)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.xcbCrew.Properties)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.bsCrews)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.dteStartDate.Properties.VistaTimeProperties)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.dteStartDate.Properties)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.spinNumDays.Properties)).EndInit();
            this.wizPg3.ResumeLayout(false);
            ((System.ComponentModel.ISupportInitialize)(this.grpDays)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.bsShifts)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.spinRosterRollover.Properties)).EndInit();
            this.ResumeLayout(false);

        }

        #endregion

        private System.Windows.Forms.BindingSource bsRoster;
        private DevExpress.XtraWizard.WizardControl wizCreateRoster;
        private DevExpress.XtraWizard.WizardPage wizPg2;
        private DevExpress.XtraWizard.CompletionWizardPage wizPg4Finish;
        private DevExpress.XtraEditors.CheckEdit chkSaveTemplate;
        private DevExpress.XtraEditors.LabelControl lblCrew;
        private DevExpress.XtraEditors.LookUpEdit xcbCrew;
        private DevExpress.XtraEditors.DateEdit dteStartDate;
        private DevExpress.XtraEditors.LabelControl lblRosterStartDate;
        private DevExpress.XtraEditors.LabelControl lblNumDays;
        private DevExpress.XtraEditors.SpinEdit spinNumDays;
        private DevExpress.XtraWizard.WizardPage wizPg3;
        private System.Windows.Forms.BindingSource bsCrews;
        private DevExpress.XtraEditors.GroupControl grpDays;
        private System.Windows.Forms.BindingSource bsShifts;
        private DevExpress.XtraEditors.LabelControl lblRosterName;
        private DevExpress.XtraEditors.TextEdit txtRosterName;
        private DevExpress.XtraEditors.LabelControl labelControl1;
        private DevExpress.XtraEditors.LookUpEdit xcbEmployees;
        private System.Windows.Forms.BindingSource bsEmployees;
        private DevExpress.XtraEditors.LabelControl labelControl2;
        private DevExpress.XtraEditors.SpinEdit spinRosterRollover;
    }
}

#pragma warning disable 1591

namespace NorlaVio.UserInterface
{
  partial class Preferences
  {

    #region Designer generated stuff

    private void InitializeComponentPart8()
    {
      DevExpress.Utils.SuperToolTip superToolTip1 = new DevExpress.Utils.SuperToolTip();
      DevExpress.Utils.ToolTipTitleItem toolTipTitleItem1 = new DevExpress.Utils.ToolTipTitleItem();
      DevExpress.Utils.ToolTipItem toolTipItem1 = new DevExpress.Utils.ToolTipItem();
      DevExpress.Utils.ToolTipSeparatorItem toolTipSeparatorItem1 = new DevExpress.Utils.ToolTipSeparatorItem();
      DevExpress.Utils.ToolTipTitleItem toolTipTitleItem2 = new DevExpress.Utils.ToolTipTitleItem();
      DevExpress.Utils.SuperToolTip superToolTip2 = new DevExpress.Utils.SuperToolTip();
      DevExpress.Utils.ToolTipTitleItem toolTipTitleItem3 = new DevExpress.Utils.ToolTipTitleItem();
      DevExpress.Utils.ToolTipItem toolTipItem2 = new DevExpress.Utils.ToolTipItem();
      DevExpress.Utils.ToolTipSeparatorItem toolTipSeparatorItem2 = new DevExpress.Utils.ToolTipSeparatorItem();
      DevExpress.Utils.ToolTipTitleItem toolTipTitleItem4 = new DevExpress.Utils.ToolTipTitleItem();
      this.cbSkin.Properties.Items.AddRange(new object[] {
            "None",
            "Metro Dark"});
      this.cbSkin.Size = new System.Drawing.Size(260, 20);
      this.cbSkin.TabIndex = 5;
      this.cbSkin.Visible = false;
      // 
      // grpStartup
      // 
      this.grpStartup.Controls.Add(this.chkAppLaunch);
      this.grpStartup.Controls.Add(this.chkTips);
      this.grpStartup.Controls.Add(this.chkStartJobs);
      this.grpStartup.Controls.Add(this.chkStartDiary);
      this.grpStartup.Location = new System.Drawing.Point(40, 14);
      this.grpStartup.Name = "grpStartup";
      this.grpStartup.Size = new System.Drawing.Size(165, 119);
      this.grpStartup.TabIndex = 0;
      this.grpStartup.Text = "Start Up";
      // 
      // chkAppLaunch
      // 
      this.chkAppLaunch.Location = new System.Drawing.Point(14, 22);
      this.chkAppLaunch.Name = "chkAppLaunch";
      this.chkAppLaunch.Properties.Appearance.Font = new System.Drawing.Font("Tahoma", 9.75F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
      this.chkAppLaunch.Properties.Appearance.Options.UseFont = true;
      this.chkAppLaunch.Properties.Caption = "App Launch";
      this.chkAppLaunch.Properties.ReadOnly = true;
      this.chkAppLaunch.Size = new System.Drawing.Size(100, 20);
      this.chkAppLaunch.TabIndex = 0;
      // 
      // chkTips
      // 
      this.chkTips.Location = new System.Drawing.Point(14, 46);
      this.chkTips.Name = "chkTips";
      this.chkTips.Properties.Appearance.Font = new System.Drawing.Font("Tahoma", 9.75F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
      this.chkTips.Properties.Appearance.Options.UseFont = true;
      this.chkTips.Properties.Caption = "Show Tips";
      this.chkTips.Properties.ReadOnly = true;
      this.chkTips.Size = new System.Drawing.Size(124, 20);
      this.chkTips.TabIndex = 1;
      this.chkTips.CheckedChanged += new System.EventHandler(this.chkTips_CheckedChanged);
      // 
      // chkStartJobs
      // 
      this.chkStartJobs.Location = new System.Drawing.Point(14, 68);
      this.chkStartJobs.Name = "chkStartJobs";
      this.chkStartJobs.Properties.Appearance.Font = new System.Drawing.Font("Tahoma", 9.75F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
      this.chkStartJobs.Properties.Appearance.Options.UseFont = true;
      this.chkStartJobs.Properties.Caption = "Start Jobs";
      this.chkStartJobs.Properties.ReadOnly = true;
      this.chkStartJobs.Size = new System.Drawing.Size(132, 20);
      this.chkStartJobs.TabIndex = 2;
      // 
      // chkStartDiary
      // 
      this.chkStartDiary.Location = new System.Drawing.Point(14, 92);
      this.chkStartDiary.Name = "chkStartDiary";
      this.chkStartDiary.Properties.Appearance.Font = new System.Drawing.Font("Tahoma", 9.75F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
      this.chkStartDiary.Properties.Appearance.Options.UseFont = true;
      this.chkStartDiary.Properties.Caption = "Start Job Scheduler";
      this.chkStartDiary.Properties.ReadOnly = true;
      this.chkStartDiary.Size = new System.Drawing.Size(146, 20);
      this.chkStartDiary.TabIndex = 3;
      // 
      // txtRptPath
      // 
      this.txtRptPath.Location = new System.Drawing.Point(132, 183);
      this.txtRptPath.Name = "txtRptPath";
      this.txtRptPath.Properties.MaxLength = 250;
      this.txtRptPath.Properties.ReadOnly = true;
      this.txtRptPath.Size = new System.Drawing.Size(383, 20);
      this.txtRptPath.TabIndex = 6;
      this.txtRptPath.Visible = false;
      // 
      // txtMDFPath
      // 
      this.txtMDFPath.Location = new System.Drawing.Point(132, 235);
      this.txtMDFPath.Name = "txtMDFPath";
      this.txtMDFPath.Properties.MaxLength = 250;
      this.txtMDFPath.Properties.ReadOnly = true;
      this.txtMDFPath.Size = new System.Drawing.Size(383, 20);
      this.txtMDFPath.TabIndex = 8;
      this.txtMDFPath.Visible = false;
      // 
      // txtBackupPath
      // 
      this.txtBackupPath.Location = new System.Drawing.Point(132, 209);
      this.txtBackupPath.Name = "txtBackupPath";
      this.txtBackupPath.Properties.MaxLength = 250;
      this.txtBackupPath.Properties.ReadOnly = true;
      this.txtBackupPath.Size = new System.Drawing.Size(383, 20);
      this.txtBackupPath.TabIndex = 7;
      this.txtBackupPath.Visible = false;
      // 
      // chkAutoEdit
      // 
      this.chkAutoEdit.Location = new System.Drawing.Point(269, 36);
      this.chkAutoEdit.Name = "chkAutoEdit";
      this.chkAutoEdit.Properties.Appearance.Font = new System.Drawing.Font("Tahoma", 9.75F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
      this.chkAutoEdit.Properties.Appearance.Options.UseFont = true;
      this.chkAutoEdit.Properties.Caption = "Auto Edit";
      this.chkAutoEdit.Properties.ReadOnly = true;
      this.chkAutoEdit.Size = new System.Drawing.Size(100, 20);
      this.chkAutoEdit.TabIndex = 1;
      // 
      // chkAutoConfirm
      // 
      this.chkAutoConfirm.Location = new System.Drawing.Point(269, 60);
      this.chkAutoConfirm.Name = "chkAutoConfirm";
      this.chkAutoConfirm.Properties.Appearance.Font = new System.Drawing.Font("Tahoma", 9.75F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
      this.chkAutoConfirm.Properties.Appearance.Options.UseFont = true;
      this.chkAutoConfirm.Properties.Caption = "Auto Confirm";
      this.chkAutoConfirm.Properties.ReadOnly = true;
      this.chkAutoConfirm.Size = new System.Drawing.Size(100, 20);
      this.chkAutoConfirm.TabIndex = 2;
      // 
      // chkUserLayouts
      // 
      this.chkUserLayouts.Location = new System.Drawing.Point(269, 106);
      this.chkUserLayouts.Name = "chkUserLayouts";
      this.chkUserLayouts.Properties.Appearance.Font = new System.Drawing.Font("Tahoma", 9.75F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
      this.chkUserLayouts.Properties.Appearance.Options.UseFont = true;
      this.chkUserLayouts.Properties.Caption = "Save User Layouts";
      this.chkUserLayouts.Properties.ReadOnly = true;
      this.chkUserLayouts.Size = new System.Drawing.Size(132, 20);
      this.chkUserLayouts.TabIndex = 4;
      this.chkUserLayouts.ToolTip = "Allow browse layouts to be saved for each user (otherwise all layouts are availab" +
    "le to all users)";
      this.chkUserLayouts.Visible = false;
      // 
      // chkSaveLayouts
      // 
      this.chkSaveLayouts.Location = new System.Drawing.Point(269, 82);
      this.chkSaveLayouts.Name = "chkSaveLayouts";
      this.chkSaveLayouts.Properties.Appearance.Font = new System.Drawing.Font("Tahoma", 9.75F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
      this.chkSaveLayouts.Properties.Appearance.Options.UseFont = true;
      this.chkSaveLayouts.Properties.Caption = "Save Layouts";
      this.chkSaveLayouts.Properties.ReadOnly = true;
      this.chkSaveLayouts.Size = new System.Drawing.Size(100, 20);
      this.chkSaveLayouts.TabIndex = 4;
      this.chkSaveLayouts.ToolTip = "Sets if browser layouts can be saved for later recall.";
      this.chkSaveLayouts.CheckedChanged += new System.EventHandler(this.chkSaveLayouts_CheckedChanged);
      // 
      // xTabTimesheets
      // 
      this.xTabTimesheets.Controls.Add(this.rgOvertime);
      this.xTabTimesheets.Controls.Add(this.label72);
      this.xTabTimesheets.Controls.Add(this.label71);
      this.xTabTimesheets.Controls.Add(this.label55);
      this.xTabTimesheets.Controls.Add(this.label52);
      this.xTabTimesheets.Controls.Add(this.label70);
      this.xTabTimesheets.Controls.Add(this.label54);
      this.xTabTimesheets.Controls.Add(this.spinOvertime2);
      this.xTabTimesheets.Controls.Add(this.spinOvertime1);
      this.xTabTimesheets.Controls.Add(this.spinOrdinaryHours);
      this.xTabTimesheets.Controls.Add(this.spinShiftMaxHours);
      this.xTabTimesheets.Controls.Add(this.spinShiftHours);
      this.xTabTimesheets.Controls.Add(this.label51);
      this.xTabTimesheets.Controls.Add(this.txtTimesheetEmails);
      this.xTabTimesheets.Controls.Add(this.grpTimesheets);
      this.xTabTimesheets.Controls.Add(this.grpTimesheetEmails);
      this.xTabTimesheets.Name = "xTabTimesheets";
      this.xTabTimesheets.Size = new System.Drawing.Size(1035, 318);
      this.xTabTimesheets.Text = "Timesheets";
      // 
      // rgOvertime
      // 
      this.rgOvertime.Location = new System.Drawing.Point(800, 32);
      this.rgOvertime.MenuManager = this.barManager;
      this.rgOvertime.Name = "rgOvertime";
      this.rgOvertime.Properties.Items.AddRange(new DevExpress.XtraEditors.Controls.RadioGroupItem[] {
            new DevExpress.XtraEditors.Controls.RadioGroupItem(null, "Daily"),
            new DevExpress.XtraEditors.Controls.RadioGroupItem(null, "Weekly"),
            new DevExpress.XtraEditors.Controls.RadioGroupItem(null, "Fortnightly"),
            new DevExpress.XtraEditors.Controls.RadioGroupItem(null, "Timesheet period"),
            new DevExpress.XtraEditors.Controls.RadioGroupItem(null, "No overtime paid")});
      this.rgOvertime.Properties.ReadOnly = true;
      this.rgOvertime.Size = new System.Drawing.Size(125, 130);
      this.rgOvertime.TabIndex = 8;
      // 
      // label72
      // 
      this.label72.AutoSize = true;
      this.label72.BackColor = System.Drawing.Color.Transparent;
      this.label72.Location = new System.Drawing.Point(529, 168);
      this.label72.Name = "label72";
      this.label72.Size = new System.Drawing.Size(95, 13);
      this.label72.TabIndex = 61;
      this.label72.Text = "Overtime Hours 2:";
      // 
      // label71
      // 
      this.label71.AutoSize = true;
      this.label71.BackColor = System.Drawing.Color.Transparent;
      this.label71.Location = new System.Drawing.Point(529, 146);
      this.label71.Name = "label71";
      this.label71.Size = new System.Drawing.Size(95, 13);
      this.label71.TabIndex = 61;
      this.label71.Text = "Overtime Hours 1:";
      // 
      // label55
      // 
      this.label55.AutoSize = true;
      this.label55.BackColor = System.Drawing.Color.Transparent;
      this.label55.Location = new System.Drawing.Point(529, 62);
      this.label55.Name = "label55";
      this.label55.Size = new System.Drawing.Size(94, 13);
      this.label55.TabIndex = 61;
      this.label55.Text = "Shift max. Hours: ";
      // 
      // label52
      // 
      this.label52.AutoSize = true;
      this.label52.BackColor = System.Drawing.Color.Transparent;
      this.label52.Location = new System.Drawing.Point(799, 15);
      this.label52.Name = "label52";
      this.label52.Size = new System.Drawing.Size(78, 13);
      this.label52.TabIndex = 62;
      this.label52.Text = "Overtime paid:";
      // 
      // label70
      // 
      this.label70.AutoSize = true;
      this.label70.BackColor = System.Drawing.Color.Transparent;
      this.label70.Location = new System.Drawing.Point(540, 123);
      this.label70.Name = "label70";
      this.label70.Size = new System.Drawing.Size(84, 13);
      this.label70.TabIndex = 62;
      this.label70.Text = "Ordinary Hours:";
      // 
      // label54
      // 
      this.label54.AutoSize = true;
      this.label54.BackColor = System.Drawing.Color.Transparent;
      this.label54.Location = new System.Drawing.Point(587, 38);
      this.label54.Name = "label54";
      this.label54.Size = new System.Drawing.Size(36, 13);
      this.label54.TabIndex = 62;
      this.label54.Text = "Shift: ";
      // 
      // spinOvertime2
      // 
      this.spinOvertime2.EditValue = new decimal(new int[] {
            0,
            0,
            0,
            0});
      this.spinOvertime2.Location = new System.Drawing.Point(628, 164);
      this.spinOvertime2.Name = "spinOvertime2";
      this.spinOvertime2.Properties.Buttons.AddRange(new DevExpress.XtraEditors.Controls.EditorButton[] {
            new DevExpress.XtraEditors.Controls.EditorButton()});
      this.spinOvertime2.Properties.Increment = new decimal(new int[] {
            5,
            0,
            0,
            65536});
      this.spinOvertime2.Properties.Mask.EditMask = "f";
      this.spinOvertime2.Properties.Mask.UseMaskAsDisplayFormat = true;
      this.spinOvertime2.Properties.ReadOnly = true;
      this.spinOvertime2.Size = new System.Drawing.Size(59, 20);
      this.spinOvertime2.TabIndex = 7;
      // 
      // spinOvertime1
      // 
      this.spinOvertime1.EditValue = new decimal(new int[] {
            0,
            0,
            0,
            0});
      this.spinOvertime1.Location = new System.Drawing.Point(628, 142);
      this.spinOvertime1.Name = "spinOvertime1";
      this.spinOvertime1.Properties.Buttons.AddRange(new DevExpress.XtraEditors.Controls.EditorButton[] {
            new DevExpress.XtraEditors.Controls.EditorButton()});
      this.spinOvertime1.Properties.Increment = new decimal(new int[] {
            5,
            0,
            0,
            65536});
      this.spinOvertime1.Properties.Mask.EditMask = "f";
      this.spinOvertime1.Properties.Mask.UseMaskAsDisplayFormat = true;
      this.spinOvertime1.Properties.ReadOnly = true;
      this.spinOvertime1.Size = new System.Drawing.Size(59, 20);
      this.spinOvertime1.TabIndex = 6;
      // 
      // spinOrdinaryHours
      // 
      this.spinOrdinaryHours.EditValue = new decimal(new int[] {
            0,
            0,
            0,
            0});
      this.spinOrdinaryHours.Location = new System.Drawing.Point(628, 120);
      this.spinOrdinaryHours.Name = "spinOrdinaryHours";
      this.spinOrdinaryHours.Properties.Buttons.AddRange(new DevExpress.XtraEditors.Controls.EditorButton[] {
            new DevExpress.XtraEditors.Controls.EditorButton()});
      this.spinOrdinaryHours.Properties.Increment = new decimal(new int[] {
            5,
            0,
            0,
            65536});
      this.spinOrdinaryHours.Properties.Mask.EditMask = "f";
      this.spinOrdinaryHours.Properties.Mask.UseMaskAsDisplayFormat = true;
      this.spinOrdinaryHours.Properties.ReadOnly = true;
      this.spinOrdinaryHours.Size = new System.Drawing.Size(59, 20);
      this.spinOrdinaryHours.TabIndex = 5;
      // 
      // spinShiftMaxHours
      // 
      this.spinShiftMaxHours.EditValue = new decimal(new int[] {
            0,
            0,
            0,
            0});
      this.spinShiftMaxHours.Location = new System.Drawing.Point(628, 58);
      this.spinShiftMaxHours.Name = "spinShiftMaxHours";
      this.spinShiftMaxHours.Properties.Buttons.AddRange(new DevExpress.XtraEditors.Controls.EditorButton[] {
            new DevExpress.XtraEditors.Controls.EditorButton()});
      this.spinShiftMaxHours.Properties.Increment = new decimal(new int[] {
            5,
            0,
            0,
            65536});
      this.spinShiftMaxHours.Properties.ReadOnly = true;
      this.spinShiftMaxHours.Size = new System.Drawing.Size(59, 20);
      this.spinShiftMaxHours.TabIndex = 4;
      // 
      // spinShiftHours
      // 
      this.spinShiftHours.EditValue = new decimal(new int[] {
            0,
            0,
            0,
            0});
      this.spinShiftHours.Location = new System.Drawing.Point(628, 36);
      this.spinShiftHours.MenuManager = this.barManager;
      this.spinShiftHours.Name = "spinShiftHours";
      this.spinShiftHours.Properties.Buttons.AddRange(new DevExpress.XtraEditors.Controls.EditorButton[] {
            new DevExpress.XtraEditors.Controls.EditorButton()});
      this.spinShiftHours.Properties.Increment = new decimal(new int[] {
            5,
            0,
            0,
            65536});
      this.spinShiftHours.Properties.ReadOnly = true;
      this.spinShiftHours.Size = new System.Drawing.Size(59, 20);
      this.spinShiftHours.TabIndex = 3;
      // 
      // label51
      // 
      this.label51.AutoSize = true;
      this.label51.BackColor = System.Drawing.Color.Transparent;
      this.label51.Location = new System.Drawing.Point(39, 290);
      this.label51.Name = "label51";
      this.label51.Size = new System.Drawing.Size(97, 13);
      this.label51.TabIndex = 60;
      this.label51.Text = "Notification Emails:";
      // 
      // txtTimesheetEmails
      // 
      this.txtTimesheetEmails.Location = new System.Drawing.Point(140, 287);
      this.txtTimesheetEmails.Name = "txtTimesheetEmails";
      this.txtTimesheetEmails.Properties.ReadOnly = true;
      this.txtTimesheetEmails.Size = new System.Drawing.Size(345, 20);
      this.txtTimesheetEmails.TabIndex = 2;
      // 
      // grpTimesheets
      // 
      this.grpTimesheets.Controls.Add(this.label47);
      this.grpTimesheets.Controls.Add(this.txtLastTimesheetNum);
      this.grpTimesheets.Controls.Add(this.label48);
      this.grpTimesheets.Controls.Add(this.dteLastTimesheet);
      this.grpTimesheets.Controls.Add(this.label49);
      this.grpTimesheets.Controls.Add(this.txtTimesheetPrefix);
      this.grpTimesheets.Controls.Add(this.chkAutoTimesheetNum);
      this.grpTimesheets.Controls.Add(this.label50);
      this.grpTimesheets.Controls.Add(this.spinTimeForm);
      this.grpTimesheets.Location = new System.Drawing.Point(14, 15);
      this.grpTimesheets.Name = "grpTimesheets";
      this.grpTimesheets.Size = new System.Drawing.Size(427, 100);
      this.grpTimesheets.TabIndex = 0;
      this.grpTimesheets.Text = "Time sheets Control";
      // 
      // label47
      // 
      this.label47.AutoSize = true;
      this.label47.BackColor = System.Drawing.Color.Transparent;
      this.label47.Location = new System.Drawing.Point(25, 27);
      this.label47.Name = "label47";
      this.label47.Size = new System.Drawing.Size(97, 13);
      this.label47.TabIndex = 48;
      this.label47.Text = "Last Time sheet #:";
      // 
      // txtLastTimesheetNum
      // 
      this.txtLastTimesheetNum.Location = new System.Drawing.Point(126, 23);
      this.txtLastTimesheetNum.Name = "txtLastTimesheetNum";
      this.txtLastTimesheetNum.Properties.ReadOnly = true;
      this.txtLastTimesheetNum.Size = new System.Drawing.Size(100, 20);
      this.txtLastTimesheetNum.TabIndex = 0;
      // 
      // label48
      // 
      this.label48.AutoSize = true;
      this.label48.BackColor = System.Drawing.Color.Transparent;
      this.label48.Location = new System.Drawing.Point(7, 53);
      this.label48.Name = "label48";
      this.label48.Size = new System.Drawing.Size(115, 13);
      this.label48.TabIndex = 50;
      this.label48.Text = "Last Time sheet Date: ";
      // 
      // dteLastTimesheet
      // 
      this.dteLastTimesheet.EditValue = null;
      this.dteLastTimesheet.Location = new System.Drawing.Point(126, 49);
      this.dteLastTimesheet.Name = "dteLastTimesheet";
      this.dteLastTimesheet.Properties.Buttons.AddRange(new DevExpress.XtraEditors.Controls.EditorButton[] {
            new DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)});
      this.dteLastTimesheet.Properties.CalendarTimeProperties.Buttons.AddRange(new DevExpress.XtraEditors.Controls.EditorButton[] {
            new DevExpress.XtraEditors.Controls.EditorButton()});
      this.dteLastTimesheet.Properties.ReadOnly = true;
      this.dteLastTimesheet.Size = new System.Drawing.Size(100, 20);
      this.dteLastTimesheet.TabIndex = 1;
      // 
      // label49
      // 
      this.label49.AutoSize = true;
      this.label49.BackColor = System.Drawing.Color.Transparent;
      this.label49.Location = new System.Drawing.Point(281, 53);
      this.label49.Name = "label49";
      this.label49.Size = new System.Drawing.Size(94, 13);
      this.label49.TabIndex = 52;
      this.label49.Text = "Time sheet Prefix:";
      // 
      // txtTimesheetPrefix
      // 
      this.txtTimesheetPrefix.Location = new System.Drawing.Point(380, 49);
      this.txtTimesheetPrefix.Name = "txtTimesheetPrefix";
      this.txtTimesheetPrefix.Properties.MaxLength = 1;
      this.txtTimesheetPrefix.Properties.ReadOnly = true;
      this.txtTimesheetPrefix.Size = new System.Drawing.Size(23, 20);
      this.txtTimesheetPrefix.TabIndex = 3;
      // 
      // chkAutoTimesheetNum
      // 
      this.chkAutoTimesheetNum.EditValue = true;
      this.chkAutoTimesheetNum.Location = new System.Drawing.Point(251, 24);
      this.chkAutoTimesheetNum.Name = "chkAutoTimesheetNum";
      this.chkAutoTimesheetNum.Properties.Appearance.Font = new System.Drawing.Font("Tahoma", 8.25F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
      this.chkAutoTimesheetNum.Properties.Appearance.Options.UseFont = true;
      this.chkAutoTimesheetNum.Properties.Caption = "Auto Time sheet Number";
      this.chkAutoTimesheetNum.Properties.GlyphAlignment = DevExpress.Utils.HorzAlignment.Far;
      this.chkAutoTimesheetNum.Properties.ReadOnly = true;
      this.chkAutoTimesheetNum.Size = new System.Drawing.Size(144, 17);
      this.chkAutoTimesheetNum.TabIndex = 2;
      // 
      // label50
      // 
      this.label50.AutoSize = true;
      this.label50.BackColor = System.Drawing.Color.Transparent;
      this.label50.Location = new System.Drawing.Point(285, 78);
      this.label50.Name = "label50";
      this.label50.Size = new System.Drawing.Size(91, 13);
      this.label50.TabIndex = 55;
      this.label50.Text = "Time sheet form: ";
      // 
      // spinTimeForm
      // 
      this.spinTimeForm.EditValue = new decimal(new int[] {
            1,
            0,
            0,
            0});
      this.spinTimeForm.Location = new System.Drawing.Point(380, 75);
      this.spinTimeForm.Name = "spinTimeForm";
      this.spinTimeForm.Properties.Buttons.AddRange(new DevExpress.XtraEditors.Controls.EditorButton[] {
            new DevExpress.XtraEditors.Controls.EditorButton()});
      this.spinTimeForm.Properties.IsFloatValue = false;
      this.spinTimeForm.Properties.Mask.EditMask = "N00";
      this.spinTimeForm.Properties.MaxValue = new decimal(new int[] {
            3,
            0,
            0,
            0});
      this.spinTimeForm.Properties.MinValue = new decimal(new int[] {
            1,
            0,
            0,
            0});
      this.spinTimeForm.Properties.ReadOnly = true;
      this.spinTimeForm.Size = new System.Drawing.Size(38, 20);
      toolTipTitleItem1.Text = "Job Form";
      toolTipItem1.LeftIndent = 6;
      toolTipItem1.Text = "Select from the three (3) form layouts provided." + "\r\n" + "1 = Horizontal" + "\r\n" + "2 = Vertical" + "\r\n" + "3 = Compact";
      toolTipTitleItem2.LeftIndent = 6;
      toolTipTitleItem2.Text = "Form layout selection is not available in Demonstration and Evaluation versions";
      superToolTip1.Items.Add(toolTipTitleItem1);
      superToolTip1.Items.Add(toolTipItem1);
      superToolTip1.Items.Add(toolTipSeparatorItem1);
      superToolTip1.Items.Add(toolTipTitleItem2);
      this.spinTimeForm.SuperTip = superToolTip1;
      this.spinTimeForm.TabIndex = 4;
      this.spinTimeForm.ToolTip = "1 = Horizontal Work Order Form, 2 = Unused, 3 = Compact Job Form";
      // 
      // grpTimesheetEmails
      // 
      this.grpTimesheetEmails.Controls.Add(this.chkTimesheetAutoEmail);
      this.grpTimesheetEmails.Controls.Add(this.chkTimesheetEveryChange);
      this.grpTimesheetEmails.Controls.Add(this.chkTimesheetNotifyClient);
      this.grpTimesheetEmails.Controls.Add(this.chkTimesheetNotifyCustomer);
      this.grpTimesheetEmails.Controls.Add(this.chkTimesheetNotifySupervisor);
      this.grpTimesheetEmails.Location = new System.Drawing.Point(140, 121);
      this.grpTimesheetEmails.Name = "grpTimesheetEmails";
      this.grpTimesheetEmails.Size = new System.Drawing.Size(153, 159);
      this.grpTimesheetEmails.TabIndex = 1;
      this.grpTimesheetEmails.Text = "Time sheet Email Settings";
      // 
      // chkTimesheetAutoEmail
      // 
      this.chkTimesheetAutoEmail.Location = new System.Drawing.Point(8, 25);
      this.chkTimesheetAutoEmail.Name = "chkTimesheetAutoEmail";
      this.chkTimesheetAutoEmail.Properties.Appearance.Font = new System.Drawing.Font("Tahoma", 9.75F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
      this.chkTimesheetAutoEmail.Properties.Appearance.Options.UseFont = true;
      this.chkTimesheetAutoEmail.Properties.Caption = "Auto Email";
      this.chkTimesheetAutoEmail.Properties.ReadOnly = true;
      this.chkTimesheetAutoEmail.Size = new System.Drawing.Size(100, 20);
      this.chkTimesheetAutoEmail.TabIndex = 0;
      // 
      // chkTimesheetEveryChange
      // 
      this.chkTimesheetEveryChange.Location = new System.Drawing.Point(8, 51);
      this.chkTimesheetEveryChange.Name = "chkTimesheetEveryChange";
      this.chkTimesheetEveryChange.Properties.Appearance.Font = new System.Drawing.Font("Tahoma", 9.75F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
      this.chkTimesheetEveryChange.Properties.Appearance.Options.UseFont = true;
      this.chkTimesheetEveryChange.Properties.Caption = "Every Change";
      this.chkTimesheetEveryChange.Properties.ReadOnly = true;
      this.chkTimesheetEveryChange.Size = new System.Drawing.Size(111, 20);
      this.chkTimesheetEveryChange.TabIndex = 1;
      // 
      // chkTimesheetNotifyClient
      // 
      this.chkTimesheetNotifyClient.Location = new System.Drawing.Point(8, 77);
      this.chkTimesheetNotifyClient.Name = "chkTimesheetNotifyClient";
      this.chkTimesheetNotifyClient.Properties.Appearance.Font = new System.Drawing.Font("Tahoma", 9.75F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
      this.chkTimesheetNotifyClient.Properties.Appearance.Options.UseFont = true;
      this.chkTimesheetNotifyClient.Properties.Caption = "Notifiy Client";
      this.chkTimesheetNotifyClient.Properties.ReadOnly = true;
      this.chkTimesheetNotifyClient.Size = new System.Drawing.Size(100, 20);
      this.chkTimesheetNotifyClient.TabIndex = 2;
      // 
      // chkTimesheetNotifyCustomer
      // 
      this.chkTimesheetNotifyCustomer.Location = new System.Drawing.Point(8, 103);
      this.chkTimesheetNotifyCustomer.Name = "chkTimesheetNotifyCustomer";
      this.chkTimesheetNotifyCustomer.Properties.Appearance.Font = new System.Drawing.Font("Tahoma", 9.75F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
      this.chkTimesheetNotifyCustomer.Properties.Appearance.Options.UseFont = true;
      this.chkTimesheetNotifyCustomer.Properties.Caption = "Notify Customer";
      this.chkTimesheetNotifyCustomer.Properties.ReadOnly = true;
      this.chkTimesheetNotifyCustomer.Size = new System.Drawing.Size(135, 20);
      this.chkTimesheetNotifyCustomer.TabIndex = 3;
      // 
      // chkTimesheetNotifySupervisor
      // 
      this.chkTimesheetNotifySupervisor.Location = new System.Drawing.Point(8, 129);
      this.chkTimesheetNotifySupervisor.Name = "chkTimesheetNotifySupervisor";
      this.chkTimesheetNotifySupervisor.Properties.Appearance.Font = new System.Drawing.Font("Tahoma", 9.75F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
      this.chkTimesheetNotifySupervisor.Properties.Appearance.Options.UseFont = true;
      this.chkTimesheetNotifySupervisor.Properties.Caption = "Notify Supervisor";
      this.chkTimesheetNotifySupervisor.Properties.ReadOnly = true;
      this.chkTimesheetNotifySupervisor.Size = new System.Drawing.Size(135, 20);
      this.chkTimesheetNotifySupervisor.TabIndex = 4;
      // 
      // xTabTips
      // 
      this.xTabTips.Appearance.PageClient.BackColor = System.Drawing.Color.White;
      this.xTabTips.Appearance.PageClient.BackColor2 = System.Drawing.Color.RosyBrown;
      this.xTabTips.Appearance.PageClient.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.Vertical;
      this.xTabTips.Appearance.PageClient.Options.UseBackColor = true;
      this.xTabTips.AutoScroll = true;
      this.xTabTips.Controls.Add(this.chkShowTips);
      this.xTabTips.Controls.Add(this.btnResetTips);
      this.xTabTips.Controls.Add(this.btnDeleteTip);
      this.xTabTips.Controls.Add(this.btnAddTip);
      this.xTabTips.Controls.Add(this.xdg);
      this.xTabTips.Name = "xTabTips";
      this.xTabTips.Size = new System.Drawing.Size(1035, 318);
      this.xTabTips.Text = "Tip of the Day";
      // 
      // chkShowTips
      // 
      this.chkShowTips.Location = new System.Drawing.Point(311, 4);
      this.chkShowTips.Name = "chkShowTips";
      this.chkShowTips.Properties.Appearance.Font = new System.Drawing.Font("Tahoma", 9.75F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
      this.chkShowTips.Properties.Appearance.Options.UseFont = true;
      this.chkShowTips.Properties.Caption = "Show tip when NorlaVio starts";
      this.chkShowTips.Properties.ReadOnly = true;
      this.chkShowTips.Size = new System.Drawing.Size(214, 20);
      this.chkShowTips.TabIndex = 3;
      this.chkShowTips.CheckedChanged += new System.EventHandler(this.chkShowTips_CheckedChanged);
      // 
      // btnResetTips
      // 
      this.btnResetTips.Image = global::NorlaVio.UserInterface.Properties.Resources.Refresh;
      this.btnResetTips.ImageLocation = DevExpress.XtraEditors.ImageLocation.MiddleCenter;
      this.btnResetTips.Location = new System.Drawing.Point(7, 3);
      this.btnResetTips.Name = "btnResetTips";
      this.btnResetTips.Size = new System.Drawing.Size(24, 22);
      toolTipTitleItem3.Text = "Reset";
      toolTipItem2.LeftIndent = 6;
      toolTipItem2.Text = "Resets the \'shown\' flag on all tips to false";
      toolTipTitleItem4.LeftIndent = 6;
      toolTipTitleItem4.Text = "This allows all tips to be re-displayed.";
      superToolTip2.Items.Add(toolTipTitleItem3);
      superToolTip2.Items.Add(toolTipItem2);
      superToolTip2.Items.Add(toolTipSeparatorItem2);
      superToolTip2.Items.Add(toolTipTitleItem4);
      this.btnResetTips.SuperTip = superToolTip2;
      this.btnResetTips.TabIndex = 0;
      this.btnResetTips.Click += new System.EventHandler(this.btnResetTips_Click);
      // 
      // btnDeleteTip
      // 
      this.btnDeleteTip.Image = global::NorlaVio.UserInterface.Properties.Resources.Delete;
      this.btnDeleteTip.ImageLocation = DevExpress.XtraEditors.ImageLocation.MiddleCenter;
      this.btnDeleteTip.Location = new System.Drawing.Point(67, 3);
      this.btnDeleteTip.Name = "btnDeleteTip";
      this.btnDeleteTip.Size = new System.Drawing.Size(24, 22);
      this.btnDeleteTip.TabIndex = 2;
      this.btnDeleteTip.ToolTip = "Delete highlighted tip";
      this.btnDeleteTip.Click += new System.EventHandler(this.btnDeleteTip_Click);
      // 
      // btnAddTip
      // 
      this.btnAddTip.Image = global::NorlaVio.UserInterface.Properties.Resources.Add;
      this.btnAddTip.ImageLocation = DevExpress.XtraEditors.ImageLocation.MiddleCenter;
      this.btnAddTip.Location = new System.Drawing.Point(37, 3);
      this.btnAddTip.Name = "btnAddTip";
      this.btnAddTip.Size = new System.Drawing.Size(24, 22);
      this.btnAddTip.TabIndex = 1;
      this.btnAddTip.ToolTip = "Add new tip";
      this.btnAddTip.Click += new System.EventHandler(this.btnAddTip_Click);
      // 
      // xdg
      // 
      this.xdg.DataSource = this.bsTips;
      this.xdg.Dock = System.Windows.Forms.DockStyle.Bottom;
      this.xdg.Location = new System.Drawing.Point(0, 52);
      this.xdg.MainView = this.gvw;
      this.xdg.Name = "xdg";
      this.xdg.Size = new System.Drawing.Size(1035, 266);
      this.xdg.TabIndex = 4;
      this.xdg.ViewCollection.AddRange(new DevExpress.XtraGrid.Views.Base.BaseView[] {
            this.gvw});
      // 
      // bsTips
      // 
      this.bsTips.DataSource = typeof(NorlaVio.BusinessEntities.Tip);
      // 
      // gvw
      // 
      this.gvw.Columns.AddRange(new DevExpress.XtraGrid.Columns.GridColumn[] {
            this.colID,
            this.colActiveTip,
            this.colShownTip,
            this.colTitleTip,
            this.colDetails});
      this.gvw.GridControl = this.xdg;
      this.gvw.Name = "gvw";
      // 
      // colID
      // 
      this.colID.FieldName = "ID";
      this.colID.Name = "colID";
      // 
      // colActiveTip
      // 
      this.colActiveTip.FieldName = "Active";
      this.colActiveTip.Name = "colActiveTip";
      this.colActiveTip.Visible = true;
      this.colActiveTip.VisibleIndex = 0;
      this.colActiveTip.Width = 66;
      // 
      // colShownTip
      // 
      this.colShownTip.FieldName = "Shown";
      this.colShownTip.Name = "colShownTip";
      this.colShownTip.Visible = true;
      this.colShownTip.VisibleIndex = 1;
      this.colShownTip.Width = 70;
      // 
      // colTitleTip
      // 
      this.colTitleTip.FieldName = "Title";
      this.colTitleTip.Name = "colTitleTip";
      this.colTitleTip.Visible = true;
      this.colTitleTip.VisibleIndex = 2;
      this.colTitleTip.Width = 272;
      // 
      // colDetails
      // 
      this.colDetails.FieldName = "Details";
      this.colDetails.Name = "colDetails";
      this.colDetails.Visible = true;
      this.colDetails.VisibleIndex = 3;
      this.colDetails.Width = 778;
      // 
      // xTabJalnoLor
      // 
      this.xTabJalnoLor.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center;
      this.xTabJalnoLor.Controls.Add(this.xcbStock4);
      this.xTabJalnoLor.Controls.Add(this.xcbStock3);
      this.xTabJalnoLor.Controls.Add(this.xcbStock2);
      this.xTabJalnoLor.Controls.Add(this.xcbStock1);
      this.xTabJalnoLor.Controls.Add(this.chkIncludeJobHistory);
      this.xTabJalnoLor.Controls.Add(this.lblSDKVersion);
      this.xTabJalnoLor.Controls.Add(this.labelControl5);
      this.xTabJalnoLor.Controls.Add(this.labelControl40);
      this.xTabJalnoLor.Controls.Add(this.labelControl4);
      this.xTabJalnoLor.Controls.Add(this.labelControl39);
      this.xTabJalnoLor.Controls.Add(this.labelControl3);
      this.xTabJalnoLor.Controls.Add(this.labelControl38);
      this.xTabJalnoLor.Controls.Add(this.labelControl2);
      this.xTabJalnoLor.Controls.Add(this.labelControl37);
      this.xTabJalnoLor.Controls.Add(this.labelControl1);
      this.xTabJalnoLor.Controls.Add(this.txtHQEmail);
      this.xTabJalnoLor.Controls.Add(this.txtDefaultFieldEmail);
      this.xTabJalnoLor.Controls.Add(this.txtAIDefaultForm);
      this.xTabJalnoLor.Controls.Add(this.txtAIDataPath);
      this.xTabJalnoLor.Controls.Add(this.txtAIFormPath);
      this.xTabJalnoLor.Image = NorlaVio.UserInterface.Properties.Resources.AI_Logo_105x35;
      this.xTabJalnoLor.Name = "xTabJalnoLor";
      this.xTabJalnoLor.Size = new System.Drawing.Size(1035, 318);
      // 
      // xcbStock4
      // 
      this.xcbStock4.Location = new System.Drawing.Point(729, 103);
      this.xcbStock4.Name = "xcbStock4";
      this.xcbStock4.Properties.Buttons.AddRange(new DevExpress.XtraEditors.Controls.EditorButton[] {
            new DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)});
      this.xcbStock4.Properties.Columns.AddRange(new DevExpress.XtraEditors.Controls.LookUpColumnInfo[] {
            new DevExpress.XtraEditors.Controls.LookUpColumnInfo("ID", "ID", 20, DevExpress.Utils.FormatType.None, "", false, DevExpress.Utils.HorzAlignment.Default),
            new DevExpress.XtraEditors.Controls.LookUpColumnInfo("Description", 200, "Description")});
      this.xcbStock4.Properties.DataSource = this.bsStockTypes;
      this.xcbStock4.Properties.DisplayMember = "Description";
      this.xcbStock4.Properties.DropDownRows = 20;
      this.xcbStock4.Properties.NullText = "";
      this.xcbStock4.Properties.ReadOnly = true;
      this.xcbStock4.Properties.ValueMember = "ID";
      this.xcbStock4.Size = new System.Drawing.Size(217, 20);
      this.xcbStock4.TabIndex = 11;
      // 
      // bsStockTypes
      // 
      this.bsStockTypes.DataSource = typeof(NorlaVio.BusinessEntities.StockItemType);
      // 
      // xcbStock3
      // 
      this.xcbStock3.Location = new System.Drawing.Point(729, 75);
      this.xcbStock3.Name = "xcbStock3";
      this.xcbStock3.Properties.Buttons.AddRange(new DevExpress.XtraEditors.Controls.EditorButton[] {
            new DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)});
      this.xcbStock3.Properties.Columns.AddRange(new DevExpress.XtraEditors.Controls.LookUpColumnInfo[] {
            new DevExpress.XtraEditors.Controls.LookUpColumnInfo("ID", "ID", 20, DevExpress.Utils.FormatType.None, "", false, DevExpress.Utils.HorzAlignment.Default),
            new DevExpress.XtraEditors.Controls.LookUpColumnInfo("Description", 200, "Description")});
      this.xcbStock3.Properties.DataSource = this.bsStockTypes;
      this.xcbStock3.Properties.DisplayMember = "Description";
      this.xcbStock3.Properties.DropDownRows = 20;
      this.xcbStock3.Properties.NullText = "";
      this.xcbStock3.Properties.ReadOnly = true;
      this.xcbStock3.Properties.ValueMember = "ID";
      this.xcbStock3.Size = new System.Drawing.Size(217, 20);
      this.xcbStock3.TabIndex = 10;
      // 
      // xcbStock2
      // 
      this.xcbStock2.Location = new System.Drawing.Point(729, 47);
      this.xcbStock2.Name = "xcbStock2";
      this.xcbStock2.Properties.Buttons.AddRange(new DevExpress.XtraEditors.Controls.EditorButton[] {
            new DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)});
      this.xcbStock2.Properties.Columns.AddRange(new DevExpress.XtraEditors.Controls.LookUpColumnInfo[] {
            new DevExpress.XtraEditors.Controls.LookUpColumnInfo("ID", "ID", 20, DevExpress.Utils.FormatType.None, "", false, DevExpress.Utils.HorzAlignment.Default),
            new DevExpress.XtraEditors.Controls.LookUpColumnInfo("Description", 200, "Description")});
      this.xcbStock2.Properties.DataSource = this.bsStockTypes;
      this.xcbStock2.Properties.DisplayMember = "Description";
      this.xcbStock2.Properties.DropDownRows = 20;
      this.xcbStock2.Properties.NullText = "";
      this.xcbStock2.Properties.ReadOnly = true;
      this.xcbStock2.Properties.ValueMember = "ID";
      this.xcbStock2.Size = new System.Drawing.Size(217, 20);
      this.xcbStock2.TabIndex = 9;
      // 
      // xcbStock1
      // 
      this.xcbStock1.Location = new System.Drawing.Point(729, 19);
      this.xcbStock1.MenuManager = this.barManager;
      this.xcbStock1.Name = "xcbStock1";
      this.xcbStock1.Properties.Buttons.AddRange(new DevExpress.XtraEditors.Controls.EditorButton[] {
            new DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)});
      this.xcbStock1.Properties.Columns.AddRange(new DevExpress.XtraEditors.Controls.LookUpColumnInfo[] {
            new DevExpress.XtraEditors.Controls.LookUpColumnInfo("ID", "ID", 20, DevExpress.Utils.FormatType.None, "", false, DevExpress.Utils.HorzAlignment.Default),
            new DevExpress.XtraEditors.Controls.LookUpColumnInfo("Description", 200, "Description")});
      this.xcbStock1.Properties.DataSource = this.bsStockTypes;
      this.xcbStock1.Properties.DisplayMember = "Description";
      this.xcbStock1.Properties.DropDownRows = 20;
      this.xcbStock1.Properties.NullText = "";
      this.xcbStock1.Properties.ReadOnly = true;
      this.xcbStock1.Properties.ValueMember = "ID";
      this.xcbStock1.Size = new System.Drawing.Size(217, 20);
      this.xcbStock1.TabIndex = 8;
      // 
      // chkIncludeJobHistory
      // 
      this.chkIncludeJobHistory.Location = new System.Drawing.Point(108, 172);
      this.chkIncludeJobHistory.Name = "chkIncludeJobHistory";
      this.chkIncludeJobHistory.Properties.Caption = "Include Job History on new AI job forms";
      this.chkIncludeJobHistory.Size = new System.Drawing.Size(220, 17);
      this.chkIncludeJobHistory.TabIndex = 6;
      // 
      // lblSDKVersion
      // 
      this.lblSDKVersion.Location = new System.Drawing.Point(110, 234);
      this.lblSDKVersion.Name = "lblSDKVersion";
      this.lblSDKVersion.Size = new System.Drawing.Size(115, 13);
      this.lblSDKVersion.TabIndex = 6;
      this.lblSDKVersion.Text = "JalnoLor SDK version: ";
      // 
      // labelControl5
      // 
      this.labelControl5.Location = new System.Drawing.Point(57, 135);
      this.labelControl5.Name = "labelControl5";
      this.labelControl5.Size = new System.Drawing.Size(49, 13);
      this.labelControl5.TabIndex = 1;
      this.labelControl5.Text = "HQ Email: ";
      // 
      // labelControl40
      // 
      this.labelControl40.Location = new System.Drawing.Point(617, 108);
      this.labelControl40.Name = "labelControl40";
      this.labelControl40.Size = new System.Drawing.Size(106, 13);
      this.labelControl40.TabIndex = 1;
      this.labelControl40.Text = "Stock Lookup Type 4: ";
      // 
      // labelControl4
      // 
      this.labelControl4.Location = new System.Drawing.Point(12, 107);
      this.labelControl4.Name = "labelControl4";
      this.labelControl4.Size = new System.Drawing.Size(94, 13);
      this.labelControl4.TabIndex = 1;
      this.labelControl4.Text = "Default Field Email: ";
      // 
      // labelControl39
      // 
      this.labelControl39.Location = new System.Drawing.Point(617, 79);
      this.labelControl39.Name = "labelControl39";
      this.labelControl39.Size = new System.Drawing.Size(106, 13);
      this.labelControl39.TabIndex = 1;
      this.labelControl39.Text = "Stock Lookup Type 3: ";
      // 
      // labelControl3
      // 
      this.labelControl3.Location = new System.Drawing.Point(7, 78);
      this.labelControl3.Name = "labelControl3";
      this.labelControl3.Size = new System.Drawing.Size(99, 13);
      this.labelControl3.TabIndex = 1;
      this.labelControl3.Text = "Default Form Name: ";
      // 
      // labelControl38
      // 
      this.labelControl38.Location = new System.Drawing.Point(617, 51);
      this.labelControl38.Name = "labelControl38";
      this.labelControl38.Size = new System.Drawing.Size(106, 13);
      this.labelControl38.TabIndex = 1;
      this.labelControl38.Text = "Stock Lookup Type 2: ";
      // 
      // labelControl2
      // 
      this.labelControl2.Location = new System.Drawing.Point(51, 50);
      this.labelControl2.Name = "labelControl2";
      this.labelControl2.Size = new System.Drawing.Size(55, 13);
      this.labelControl2.TabIndex = 1;
      this.labelControl2.Text = "Data Path: ";
    }

    #endregion
  }
}

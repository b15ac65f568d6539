namespace NorlaVio.UserInterface
{
    partial class CRUDEquipment
    {
        private void InitializeComponentPart4()
        {
            System.ComponentModel.ComponentResourceManager resources = new System.ComponentModel.ComponentResourceManager(typeof(CRUDEquipment));
            DevExpress.Utils.SuperToolTip superToolTip3 = new DevExpress.Utils.SuperToolTip();
            DevExpress.Utils.ToolTipTitleItem toolTipTitleItem3 = new DevExpress.Utils.ToolTipTitleItem();
            DevExpress.Utils.ToolTipItem toolTipItem15 = new DevExpress.Utils.ToolTipItem();
            DevExpress.Utils.ToolTipSeparatorItem toolTipSeparatorItem3 = new DevExpress.Utils.ToolTipSeparatorItem();
            DevExpress.Utils.ToolTipTitleItem toolTipTitleItem5 = new DevExpress.Utils.ToolTipTitleItem();
            DevExpress.Utils.SuperToolTip superToolTip4 = new DevExpress.Utils.SuperToolTip();
            DevExpress.Utils.ToolTipTitleItem toolTipTitleItem4 = new DevExpress.Utils.ToolTipTitleItem();
            DevExpress.Utils.ToolTipItem toolTipItem16 = new DevExpress.Utils.ToolTipItem();
            DevExpress.Utils.ToolTipSeparatorItem toolTipSeparatorItem4 = new DevExpress.Utils.ToolTipSeparatorItem();
            DevExpress.Utils.ToolTipTitleItem toolTipTitleItem6 = new DevExpress.Utils.ToolTipTitleItem();
            this.spinMaintIntervalMonths.Properties.DisplayFormat.FormatString = "f";
            this.spinMaintIntervalMonths.Properties.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric;
            this.spinMaintIntervalMonths.Properties.EditFormat.FormatString = "f";
            this.spinMaintIntervalMonths.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric;
            this.spinMaintIntervalMonths.Properties.Increment = new decimal(new int[] {
            1,
            0,
            0,
            65536});
            this.spinMaintIntervalMonths.Properties.IsFloatValue = false;
            this.spinMaintIntervalMonths.Properties.Mask.EditMask = "f";
            this.spinMaintIntervalMonths.Properties.ReadOnly = true;
            this.spinMaintIntervalMonths.EditValue = new decimal(new int[] {
            0,
            0,
            0,
            0});
            this.spinMaintIntervalMonths.Location = new System.Drawing.Point(141, 23);
            this.spinMaintIntervalMonths.MenuManager = this.barManager;
            this.spinMaintIntervalMonths.Name = "spinMaintIntervalMonths";
            this.spinMaintIntervalMonths.Properties.AppearanceFocused.BackColor = System.Drawing.Color.FromArgb(((int)(((byte)(192)))), ((int)(((byte)(255)))), ((int)(((byte)(192)))));
            this.spinMaintIntervalMonths.Properties.AppearanceFocused.Options.UseBackColor = true;
            this.spinMaintIntervalMonths.Properties.Buttons.AddRange(new DevExpress.XtraEditors.Controls.EditorButton[] {
            new DevExpress.XtraEditors.Controls.EditorButton()});
            this.spinMaintIntervalMonths.Size = new System.Drawing.Size(86, 20);
            this.spinMaintIntervalMonths.TabIndex = 34;
            // 
            // maintFrequencyLabel
            // 
            this.maintFrequencyLabel.AutoSize = true;
            this.maintFrequencyLabel.BackColor = System.Drawing.Color.Transparent;
            this.maintFrequencyLabel.Location = new System.Drawing.Point(13, 27);
            this.maintFrequencyLabel.Name = "maintFrequencyLabel";
            this.maintFrequencyLabel.Size = new System.Drawing.Size(124, 13);
            this.maintFrequencyLabel.TabIndex = 35;
            this.maintFrequencyLabel.Text = "Maint Interval (Months):";
            this.maintFrequencyLabel.TextAlign = System.Drawing.ContentAlignment.MiddleRight;
            // 
            // labelControl24
            // 
            this.labelControl24.Location = new System.Drawing.Point(411, 15);
            this.labelControl24.Name = "labelControl24";
            this.labelControl24.Size = new System.Drawing.Size(97, 13);
            this.labelControl24.TabIndex = 34;
            this.labelControl24.Text = "Warranty Duration: ";
            // 
            // labelControl23
            // 
            this.labelControl23.Location = new System.Drawing.Point(416, 39);
            this.labelControl23.Name = "labelControl23";
            this.labelControl23.Size = new System.Drawing.Size(91, 13);
            this.labelControl23.TabIndex = 34;
            this.labelControl23.Text = "Warranty Expires: ";
            // 
            // labelControl15
            // 
            this.labelControl15.Location = new System.Drawing.Point(14, 151);
            this.labelControl15.Name = "labelControl15";
            this.labelControl15.Size = new System.Drawing.Size(87, 13);
            this.labelControl15.TabIndex = 32;
            this.labelControl15.Text = "Compliance Date: ";
            // 
            // labelControl14
            // 
            this.labelControl14.Location = new System.Drawing.Point(38, 129);
            this.labelControl14.Name = "labelControl14";
            this.labelControl14.Size = new System.Drawing.Size(63, 13);
            this.labelControl14.TabIndex = 32;
            this.labelControl14.Text = "Permit Date: ";
            // 
            // labelControl13
            // 
            this.labelControl13.Location = new System.Drawing.Point(43, 107);
            this.labelControl13.Name = "labelControl13";
            this.labelControl13.Size = new System.Drawing.Size(58, 13);
            this.labelControl13.TabIndex = 32;
            this.labelControl13.Text = "Rego Date: ";
            // 
            // labelControl12
            // 
            this.labelControl12.Location = new System.Drawing.Point(10, 84);
            this.labelControl12.Name = "labelControl12";
            this.labelControl12.Size = new System.Drawing.Size(91, 13);
            this.labelControl12.TabIndex = 32;
            this.labelControl12.Text = "Certification Date: ";
            // 
            // labelControl11
            // 
            this.labelControl11.Location = new System.Drawing.Point(20, 61);
            this.labelControl11.Name = "labelControl11";
            this.labelControl11.Size = new System.Drawing.Size(81, 13);
            this.labelControl11.TabIndex = 32;
            this.labelControl11.Text = "Insurance Date: ";
            // 
            // labelControl10
            // 
            this.labelControl10.Location = new System.Drawing.Point(18, 38);
            this.labelControl10.Name = "labelControl10";
            this.labelControl10.Size = new System.Drawing.Size(83, 13);
            this.labelControl10.TabIndex = 32;
            this.labelControl10.Text = "Inspection Date: ";
            // 
            // labelControl9
            // 
            this.labelControl9.Location = new System.Drawing.Point(35, 15);
            this.labelControl9.Name = "labelControl9";
            this.labelControl9.Size = new System.Drawing.Size(66, 13);
            this.labelControl9.TabIndex = 32;
            this.labelControl9.Text = "Tested Date: ";
            // 
            // txtRegoNum
            // 
            this.txtRegoNum.EditValue = "";
            this.txtRegoNum.Location = new System.Drawing.Point(203, 104);
            this.txtRegoNum.Name = "txtRegoNum";
            this.txtRegoNum.Properties.AppearanceFocused.BackColor = System.Drawing.Color.FromArgb(((int)(((byte)(192)))), ((int)(((byte)(255)))), ((int)(((byte)(192)))));
            this.txtRegoNum.Properties.AppearanceFocused.Options.UseBackColor = true;
            this.txtRegoNum.Properties.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper;
            this.txtRegoNum.Properties.ReadOnly = true;
            this.txtRegoNum.Size = new System.Drawing.Size(97, 20);
            this.txtRegoNum.TabIndex = 5;
            this.txtRegoNum.EditValueChanged += new System.EventHandler(this.txtRegoNum_EditValueChanged);
            // 
            // dteWarrantyExpires
            // 
            this.dteWarrantyExpires.EditValue = null;
            this.dteWarrantyExpires.Location = new System.Drawing.Point(511, 35);
            this.dteWarrantyExpires.Name = "dteWarrantyExpires";
            this.dteWarrantyExpires.Properties.AppearanceFocused.BackColor = System.Drawing.Color.FromArgb(((int)(((byte)(192)))), ((int)(((byte)(255)))), ((int)(((byte)(192)))));
            this.dteWarrantyExpires.Properties.AppearanceFocused.Options.UseBackColor = true;
            this.dteWarrantyExpires.Properties.Buttons.AddRange(new DevExpress.XtraEditors.Controls.EditorButton[] {
            new DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Close)});
            this.dteWarrantyExpires.Properties.CalendarTimeProperties.Buttons.AddRange(new DevExpress.XtraEditors.Controls.EditorButton[] {
            new DevExpress.XtraEditors.Controls.EditorButton()});
            this.dteWarrantyExpires.Properties.ReadOnly = true;
            this.dteWarrantyExpires.Size = new System.Drawing.Size(96, 20);
            this.dteWarrantyExpires.TabIndex = 15;
            // 
            // lblLastUpdated
            // 
            this.lblLastUpdated.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None;
            this.lblLastUpdated.Location = new System.Drawing.Point(687, 313);
            this.lblLastUpdated.Name = "lblLastUpdated";
            this.lblLastUpdated.Size = new System.Drawing.Size(148, 13);
            this.lblLastUpdated.TabIndex = 29;
            this.lblLastUpdated.Text = "[                  ";
            // 
            // grpEquipContact
            // 
            this.grpEquipContact.Appearance.BackColor = System.Drawing.Color.FromArgb(((int)(((byte)(245)))), ((int)(((byte)(255)))), ((int)(((byte)(245)))));
            this.grpEquipContact.Appearance.BackColor2 = System.Drawing.Color.FromArgb(((int)(((byte)(192)))), ((int)(((byte)(255)))), ((int)(((byte)(192)))));
            this.grpEquipContact.Appearance.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.Vertical;
            this.grpEquipContact.Appearance.Options.UseBackColor = true;
            this.grpEquipContact.AppearanceCaption.BackColor = System.Drawing.Color.FromArgb(((int)(((byte)(192)))), ((int)(((byte)(255)))), ((int)(((byte)(192)))));
            this.grpEquipContact.AppearanceCaption.ForeColor = System.Drawing.Color.Black;
            this.grpEquipContact.AppearanceCaption.Options.UseBackColor = true;
            this.grpEquipContact.AppearanceCaption.Options.UseForeColor = true;
            this.grpEquipContact.Controls.Add(this.label33);
            this.grpEquipContact.Controls.Add(this.txtLastJobNum);
            this.grpEquipContact.Controls.Add(this.label32);
            this.grpEquipContact.Controls.Add(this.label31);
            this.grpEquipContact.Controls.Add(this.dteNextContact);
            this.grpEquipContact.Controls.Add(this.dteLastContact);
            this.grpEquipContact.Location = new System.Drawing.Point(667, 204);
            this.grpEquipContact.LookAndFeel.Style = DevExpress.LookAndFeel.LookAndFeelStyle.Office2003;
            this.grpEquipContact.LookAndFeel.UseDefaultLookAndFeel = false;
            this.grpEquipContact.Name = "grpEquipContact";
            this.grpEquipContact.Size = new System.Drawing.Size(203, 108);
            this.grpEquipContact.TabIndex = 22;
            this.grpEquipContact.Text = "Other Contact";
            // 
            // label33
            // 
            this.label33.BackColor = System.Drawing.Color.Transparent;
            this.label33.Location = new System.Drawing.Point(30, 75);
            this.label33.Name = "label33";
            this.label33.Size = new System.Drawing.Size(73, 20);
            this.label33.TabIndex = 15;
            this.label33.Text = "Last Job #: ";
            this.label33.TextAlign = System.Drawing.ContentAlignment.MiddleRight;
            // 
            // txtLastJobNum
            // 
            this.txtLastJobNum.EditValue = "";
            this.txtLastJobNum.Location = new System.Drawing.Point(109, 76);
            this.txtLastJobNum.Name = "txtLastJobNum";
            this.txtLastJobNum.Properties.ReadOnly = true;
            this.txtLastJobNum.Size = new System.Drawing.Size(84, 20);
            this.txtLastJobNum.TabIndex = 2;
            // 
            // label32
            // 
            this.label32.BackColor = System.Drawing.Color.Transparent;
            this.label32.Location = new System.Drawing.Point(5, 49);
            this.label32.Name = "label32";
            this.label32.Size = new System.Drawing.Size(98, 20);
            this.label32.TabIndex = 2;
            this.label32.Text = "Next Contact: ";
            this.label32.TextAlign = System.Drawing.ContentAlignment.MiddleRight;
            // 
            // label31
            // 
            this.label31.BackColor = System.Drawing.Color.Transparent;
            this.label31.Location = new System.Drawing.Point(6, 23);
            this.label31.Name = "label31";
            this.label31.Size = new System.Drawing.Size(97, 20);
            this.label31.TabIndex = 0;
            this.label31.Text = "Last Contact: ";
            this.label31.TextAlign = System.Drawing.ContentAlignment.MiddleRight;
            // 
            // dteNextContact
            // 
            this.dteNextContact.EditValue = new System.DateTime(((long)(0)));
            this.dteNextContact.Location = new System.Drawing.Point(109, 50);
            this.dteNextContact.Name = "dteNextContact";
            this.dteNextContact.Properties.AppearanceFocused.BackColor = System.Drawing.Color.FromArgb(((int)(((byte)(192)))), ((int)(((byte)(255)))), ((int)(((byte)(192)))));
            this.dteNextContact.Properties.AppearanceFocused.Options.UseBackColor = true;
            this.dteNextContact.Properties.Buttons.AddRange(new DevExpress.XtraEditors.Controls.EditorButton[] {
            new DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Close)});
            this.dteNextContact.Properties.CalendarTimeProperties.Buttons.AddRange(new DevExpress.XtraEditors.Controls.EditorButton[] {
            new DevExpress.XtraEditors.Controls.EditorButton()});
            this.dteNextContact.Properties.Mask.UseMaskAsDisplayFormat = true;
            this.dteNextContact.Properties.ReadOnly = true;
            this.dteNextContact.Size = new System.Drawing.Size(84, 20);
            this.dteNextContact.TabIndex = 1;
            // 
            // dteLastContact
            // 
            this.dteLastContact.EditValue = new System.DateTime(((long)(0)));
            this.dteLastContact.Location = new System.Drawing.Point(108, 24);
            this.dteLastContact.Name = "dteLastContact";
            this.dteLastContact.Properties.AppearanceFocused.BackColor = System.Drawing.Color.FromArgb(((int)(((byte)(192)))), ((int)(((byte)(255)))), ((int)(((byte)(192)))));
            this.dteLastContact.Properties.AppearanceFocused.Options.UseBackColor = true;
            this.dteLastContact.Properties.Buttons.AddRange(new DevExpress.XtraEditors.Controls.EditorButton[] {
            new DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Close)});
            this.dteLastContact.Properties.CalendarTimeProperties.Buttons.AddRange(new DevExpress.XtraEditors.Controls.EditorButton[] {
            new DevExpress.XtraEditors.Controls.EditorButton()});
            this.dteLastContact.Properties.Mask.UseMaskAsDisplayFormat = true;
            this.dteLastContact.Properties.ReadOnly = true;
            this.dteLastContact.Size = new System.Drawing.Size(84, 20);
            this.dteLastContact.TabIndex = 0;
            // 
            // txtWarrantyDuration
            // 
            this.txtWarrantyDuration.EditValue = "";
            this.txtWarrantyDuration.Location = new System.Drawing.Point(512, 12);
            this.txtWarrantyDuration.Name = "txtWarrantyDuration";
            this.txtWarrantyDuration.Properties.AppearanceFocused.BackColor = System.Drawing.Color.FromArgb(((int)(((byte)(192)))), ((int)(((byte)(255)))), ((int)(((byte)(192)))));
            this.txtWarrantyDuration.Properties.AppearanceFocused.Options.UseBackColor = true;
            this.txtWarrantyDuration.Properties.ReadOnly = true;
            this.txtWarrantyDuration.Size = new System.Drawing.Size(35, 20);
            this.txtWarrantyDuration.TabIndex = 8;
            this.txtWarrantyDuration.Leave += new System.EventHandler(this.txtWarrantyDuration_Leave);
            // 
            // dteInsurance
            // 
            this.dteInsurance.EditValue = new System.DateTime(((long)(0)));
            this.dteInsurance.Location = new System.Drawing.Point(113, 57);
            this.dteInsurance.Name = "dteInsurance";
            this.dteInsurance.Properties.AppearanceFocused.BackColor = System.Drawing.Color.FromArgb(((int)(((byte)(192)))), ((int)(((byte)(255)))), ((int)(((byte)(192)))));
            this.dteInsurance.Properties.AppearanceFocused.Options.UseBackColor = true;
            this.dteInsurance.Properties.Buttons.AddRange(new DevExpress.XtraEditors.Controls.EditorButton[] {
            new DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Close)});
            this.dteInsurance.Properties.CalendarTimeProperties.Buttons.AddRange(new DevExpress.XtraEditors.Controls.EditorButton[] {
            new DevExpress.XtraEditors.Controls.EditorButton()});
            this.dteInsurance.Properties.Mask.UseMaskAsDisplayFormat = true;
            this.dteInsurance.Properties.ReadOnly = true;
            this.dteInsurance.Size = new System.Drawing.Size(84, 20);
            this.dteInsurance.TabIndex = 2;
            // 
            // dteTested
            // 
            this.dteTested.EditValue = new System.DateTime(((long)(0)));
            this.dteTested.Location = new System.Drawing.Point(113, 11);
            this.dteTested.Name = "dteTested";
            this.dteTested.Properties.AppearanceFocused.BackColor = System.Drawing.Color.FromArgb(((int)(((byte)(192)))), ((int)(((byte)(255)))), ((int)(((byte)(192)))));
            this.dteTested.Properties.AppearanceFocused.Options.UseBackColor = true;
            this.dteTested.Properties.Buttons.AddRange(new DevExpress.XtraEditors.Controls.EditorButton[] {
            new DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Close)});
            this.dteTested.Properties.CalendarTimeProperties.Buttons.AddRange(new DevExpress.XtraEditors.Controls.EditorButton[] {
            new DevExpress.XtraEditors.Controls.EditorButton()});
            this.dteTested.Properties.Mask.UseMaskAsDisplayFormat = true;
            this.dteTested.Properties.ReadOnly = true;
            this.dteTested.Size = new System.Drawing.Size(84, 20);
            this.dteTested.TabIndex = 0;
            // 
            // label22
            // 
            this.label22.BackColor = System.Drawing.Color.Transparent;
            this.label22.Location = new System.Drawing.Point(207, 82);
            this.label22.Name = "label22";
            this.label22.Size = new System.Drawing.Size(49, 20);
            this.label22.TabIndex = 11;
            this.label22.Text = "Rego #";
            this.label22.TextAlign = System.Drawing.ContentAlignment.MiddleLeft;
            // 
            // dteCompliance
            // 
            this.dteCompliance.EditValue = new System.DateTime(((long)(0)));
            this.dteCompliance.Location = new System.Drawing.Point(113, 147);
            this.dteCompliance.Name = "dteCompliance";
            this.dteCompliance.Properties.AppearanceFocused.BackColor = System.Drawing.Color.FromArgb(((int)(((byte)(192)))), ((int)(((byte)(255)))), ((int)(((byte)(192)))));
            this.dteCompliance.Properties.AppearanceFocused.Options.UseBackColor = true;
            this.dteCompliance.Properties.Buttons.AddRange(new DevExpress.XtraEditors.Controls.EditorButton[] {
            new DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Close)});
            this.dteCompliance.Properties.CalendarTimeProperties.Buttons.AddRange(new DevExpress.XtraEditors.Controls.EditorButton[] {
            new DevExpress.XtraEditors.Controls.EditorButton()});
            this.dteCompliance.Properties.Mask.UseMaskAsDisplayFormat = true;
            this.dteCompliance.Properties.ReadOnly = true;
            this.dteCompliance.Size = new System.Drawing.Size(84, 20);
            this.dteCompliance.TabIndex = 7;
            // 
            // dtePermit
            // 
            this.dtePermit.EditValue = new System.DateTime(((long)(0)));
            this.dtePermit.Location = new System.Drawing.Point(113, 125);
            this.dtePermit.Name = "dtePermit";
            this.dtePermit.Properties.AppearanceFocused.BackColor = System.Drawing.Color.FromArgb(((int)(((byte)(192)))), ((int)(((byte)(255)))), ((int)(((byte)(192)))));
            this.dtePermit.Properties.AppearanceFocused.Options.UseBackColor = true;
            this.dtePermit.Properties.Buttons.AddRange(new DevExpress.XtraEditors.Controls.EditorButton[] {
            new DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Close)});
            this.dtePermit.Properties.CalendarTimeProperties.Buttons.AddRange(new DevExpress.XtraEditors.Controls.EditorButton[] {
            new DevExpress.XtraEditors.Controls.EditorButton()});
            this.dtePermit.Properties.Mask.UseMaskAsDisplayFormat = true;
            this.dtePermit.Properties.ReadOnly = true;
            this.dtePermit.Size = new System.Drawing.Size(84, 20);
            this.dtePermit.TabIndex = 6;
            // 
            // dteRego
            // 
            this.dteRego.EditValue = new System.DateTime(((long)(0)));
            this.dteRego.Location = new System.Drawing.Point(113, 103);
            this.dteRego.Name = "dteRego";
            this.dteRego.Properties.AppearanceFocused.BackColor = System.Drawing.Color.FromArgb(((int)(((byte)(192)))), ((int)(((byte)(255)))), ((int)(((byte)(192)))));
            this.dteRego.Properties.AppearanceFocused.Options.UseBackColor = true;
            this.dteRego.Properties.Buttons.AddRange(new DevExpress.XtraEditors.Controls.EditorButton[] {
            new DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Close)});
            this.dteRego.Properties.CalendarTimeProperties.Buttons.AddRange(new DevExpress.XtraEditors.Controls.EditorButton[] {
            new DevExpress.XtraEditors.Controls.EditorButton()});
            this.dteRego.Properties.Mask.UseMaskAsDisplayFormat = true;
            this.dteRego.Properties.ReadOnly = true;
            this.dteRego.Size = new System.Drawing.Size(84, 20);
            this.dteRego.TabIndex = 4;
            this.dteRego.EditValueChanged += new System.EventHandler(this.dteRego_EditValueChanged);
            // 
            // dteCertification
            // 
            this.dteCertification.EditValue = new System.DateTime(((long)(0)));
            this.dteCertification.Location = new System.Drawing.Point(113, 80);
            this.dteCertification.Name = "dteCertification";
            this.dteCertification.Properties.AppearanceFocused.BackColor = System.Drawing.Color.FromArgb(((int)(((byte)(192)))), ((int)(((byte)(255)))), ((int)(((byte)(192)))));
            this.dteCertification.Properties.AppearanceFocused.Options.UseBackColor = true;
            this.dteCertification.Properties.Buttons.AddRange(new DevExpress.XtraEditors.Controls.EditorButton[] {
            new DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Close)});
            this.dteCertification.Properties.CalendarTimeProperties.Buttons.AddRange(new DevExpress.XtraEditors.Controls.EditorButton[] {
            new DevExpress.XtraEditors.Controls.EditorButton()});
            this.dteCertification.Properties.Mask.UseMaskAsDisplayFormat = true;
            this.dteCertification.Properties.ReadOnly = true;
            this.dteCertification.Size = new System.Drawing.Size(84, 20);
            this.dteCertification.TabIndex = 3;
            // 
            // dteInspection
            // 
            this.dteInspection.EditValue = new System.DateTime(((long)(0)));
            this.dteInspection.Location = new System.Drawing.Point(113, 34);
            this.dteInspection.Name = "dteInspection";
            this.dteInspection.Properties.AppearanceFocused.BackColor = System.Drawing.Color.FromArgb(((int)(((byte)(192)))), ((int)(((byte)(255)))), ((int)(((byte)(192)))));
            this.dteInspection.Properties.AppearanceFocused.Options.UseBackColor = true;
            this.dteInspection.Properties.Buttons.AddRange(new DevExpress.XtraEditors.Controls.EditorButton[] {
            new DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Close)});
            this.dteInspection.Properties.CalendarTimeProperties.Buttons.AddRange(new DevExpress.XtraEditors.Controls.EditorButton[] {
            new DevExpress.XtraEditors.Controls.EditorButton()});
            this.dteInspection.Properties.Mask.UseMaskAsDisplayFormat = true;
            this.dteInspection.Properties.ReadOnly = true;
            this.dteInspection.Size = new System.Drawing.Size(84, 20);
            this.dteInspection.TabIndex = 1;
            // 
            // grpLocation
            // 
            this.grpLocation.Appearance.BackColor = System.Drawing.Color.FromArgb(((int)(((byte)(245)))), ((int)(((byte)(255)))), ((int)(((byte)(245)))));
            this.grpLocation.Appearance.BackColor2 = System.Drawing.Color.FromArgb(((int)(((byte)(192)))), ((int)(((byte)(255)))), ((int)(((byte)(192)))));
            this.grpLocation.Appearance.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.Vertical;
            this.grpLocation.Appearance.Options.UseBackColor = true;
            this.grpLocation.AppearanceCaption.BackColor = System.Drawing.Color.FromArgb(((int)(((byte)(192)))), ((int)(((byte)(255)))), ((int)(((byte)(192)))));
            this.grpLocation.AppearanceCaption.ForeColor = System.Drawing.Color.Black;
            this.grpLocation.AppearanceCaption.Options.UseBackColor = true;
            this.grpLocation.AppearanceCaption.Options.UseForeColor = true;
            this.grpLocation.Controls.Add(this.btnMap);
            this.grpLocation.Controls.Add(this.txtLat);
            this.grpLocation.Controls.Add(this.txtPostCode);
            this.grpLocation.Controls.Add(this.txtState);
            this.grpLocation.Controls.Add(this.label57);
            this.grpLocation.Controls.Add(this.txtSuburb);
            this.grpLocation.Controls.Add(this.label56);
            this.grpLocation.Controls.Add(this.txtAddress);
            this.grpLocation.Controls.Add(this.label55);
            this.grpLocation.Controls.Add(this.txtLong);
            this.grpLocation.Controls.Add(this.label54);
            this.grpLocation.Controls.Add(this.label25);
            this.grpLocation.Controls.Add(this.label9);
            this.grpLocation.Location = new System.Drawing.Point(12, 204);
            this.grpLocation.LookAndFeel.Style = DevExpress.LookAndFeel.LookAndFeelStyle.Office2003;
            this.grpLocation.LookAndFeel.UseDefaultLookAndFeel = false;
            this.grpLocation.Name = "grpLocation";
            this.grpLocation.Size = new System.Drawing.Size(530, 108);
            this.grpLocation.TabIndex = 21;
            this.grpLocation.Text = "Location";
            // 
            // btnMap
            // 
            this.btnMap.Appearance.BackColor = System.Drawing.Color.FromArgb(((int)(((byte)(192)))), ((int)(((byte)(255)))), ((int)(((byte)(192)))));
            this.btnMap.Appearance.BackColor2 = System.Drawing.Color.FromArgb(((int)(((byte)(0)))), ((int)(((byte)(192)))), ((int)(((byte)(0)))));
            this.btnMap.Appearance.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.Vertical;
            this.btnMap.Appearance.Options.UseBackColor = true;
            this.btnMap.Location = new System.Drawing.Point(80, 77);
            this.btnMap.LookAndFeel.Style = DevExpress.LookAndFeel.LookAndFeelStyle.Style3D;
            this.btnMap.LookAndFeel.UseDefaultLookAndFeel = false;
            this.btnMap.Name = "btnMap";
            this.btnMap.Size = new System.Drawing.Size(97, 23);
            this.btnMap.TabIndex = 2;
            this.btnMap.Text = "Map";
            this.btnMap.Click += new System.EventHandler(this.btnMap_Click);
            // 
            // txtLat
            // 
            this.txtLat.EditValue = "";
            this.txtLat.Location = new System.Drawing.Point(81, 27);
            this.txtLat.Name = "txtLat";
            this.txtLat.Properties.AppearanceFocused.BackColor = System.Drawing.Color.FromArgb(((int)(((byte)(192)))), ((int)(((byte)(255)))), ((int)(((byte)(192)))));
            this.txtLat.Properties.AppearanceFocused.Options.UseBackColor = true;
            this.txtLat.Properties.ReadOnly = true;
            this.txtLat.Size = new System.Drawing.Size(97, 20);
            this.txtLat.TabIndex = 1;
            // 
            // txtPostCode
            // 
            this.txtPostCode.EditValue = "";
            this.txtPostCode.Location = new System.Drawing.Point(424, 80);
            this.txtPostCode.Name = "txtPostCode";
            this.txtPostCode.Properties.AppearanceFocused.BackColor = System.Drawing.Color.FromArgb(((int)(((byte)(192)))), ((int)(((byte)(255)))), ((int)(((byte)(192)))));
            this.txtPostCode.Properties.AppearanceFocused.Options.UseBackColor = true;
            this.txtPostCode.Properties.ReadOnly = true;
            this.txtPostCode.Size = new System.Drawing.Size(101, 20);
            this.txtPostCode.TabIndex = 6;
            this.txtPostCode.Leave += new System.EventHandler(this.txtAddress_Leave);
            // 
            // txtState
            // 
            this.txtState.EditValue = "";
            this.txtState.Location = new System.Drawing.Point(239, 78);
            this.txtState.Name = "txtState";
            this.txtState.Properties.AppearanceFocused.BackColor = System.Drawing.Color.FromArgb(((int)(((byte)(192)))), ((int)(((byte)(255)))), ((int)(((byte)(192)))));
            this.txtState.Properties.AppearanceFocused.Options.UseBackColor = true;
            this.txtState.Properties.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper;
            this.txtState.Properties.ReadOnly = true;
            this.txtState.Size = new System.Drawing.Size(92, 20);
            this.txtState.TabIndex = 5;
            this.txtState.Leave += new System.EventHandler(this.txtAddress_Leave);
            // 
            // label57
            // 
            this.label57.AutoSize = true;
            this.label57.BackColor = System.Drawing.Color.Transparent;
            this.label57.Location = new System.Drawing.Point(358, 83);
            this.label57.Name = "label57";
            this.label57.Size = new System.Drawing.Size(60, 13);
            this.label57.TabIndex = 65;
            this.label57.Text = "Post Code:";
            // 
            // txtSuburb
            // 
            this.txtSuburb.EditValue = "";
            this.txtSuburb.Location = new System.Drawing.Point(239, 52);
            this.txtSuburb.Name = "txtSuburb";
            this.txtSuburb.Properties.AppearanceFocused.BackColor = System.Drawing.Color.FromArgb(((int)(((byte)(192)))), ((int)(((byte)(255)))), ((int)(((byte)(192)))));
            this.txtSuburb.Properties.AppearanceFocused.Options.UseBackColor = true;
            this.txtSuburb.Properties.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper;
            this.txtSuburb.Properties.ReadOnly = true;
            this.txtSuburb.Size = new System.Drawing.Size(286, 20);
            this.txtSuburb.TabIndex = 4;
            this.txtSuburb.Leave += new System.EventHandler(this.txtAddress_Leave);
            // 
            // label56
            // 
            this.label56.AutoSize = true;
            this.label56.BackColor = System.Drawing.Color.Transparent;
            this.label56.Location = new System.Drawing.Point(198, 81);
            this.label56.Name = "label56";
            this.label56.Size = new System.Drawing.Size(37, 13);
            this.label56.TabIndex = 65;
            this.label56.Text = "State:";
            // 
            // txtAddress
            // 
            this.txtAddress.EditValue = "";
            this.txtAddress.Location = new System.Drawing.Point(238, 27);
            this.txtAddress.Name = "txtAddress";
            this.txtAddress.Properties.AppearanceFocused.BackColor = System.Drawing.Color.FromArgb(((int)(((byte)(192)))), ((int)(((byte)(255)))), ((int)(((byte)(192)))));
            this.txtAddress.Properties.AppearanceFocused.Options.UseBackColor = true;
            this.txtAddress.Properties.ReadOnly = true;
            this.txtAddress.Size = new System.Drawing.Size(286, 20);
            this.txtAddress.TabIndex = 3;
            this.txtAddress.Leave += new System.EventHandler(this.txtAddress_Leave);
            // 
            // label55
            // 
            this.label55.AutoSize = true;
            this.label55.BackColor = System.Drawing.Color.Transparent;
            this.label55.Location = new System.Drawing.Point(190, 55);
            this.label55.Name = "label55";
            this.label55.Size = new System.Drawing.Size(45, 13);
            this.label55.TabIndex = 65;
            this.label55.Text = "Suburb:";
            // 
            // txtLong
            // 
            this.txtLong.EditValue = "";
            this.txtLong.Location = new System.Drawing.Point(81, 52);
            this.txtLong.Name = "txtLong";
            this.txtLong.Properties.AppearanceFocused.BackColor = System.Drawing.Color.FromArgb(((int)(((byte)(192)))), ((int)(((byte)(255)))), ((int)(((byte)(192)))));
            this.txtLong.Properties.AppearanceFocused.Options.UseBackColor = true;
            this.txtLong.Properties.ReadOnly = true;
            this.txtLong.Size = new System.Drawing.Size(97, 20);
            this.txtLong.TabIndex = 0;
            // 
            // label54
            // 
            this.label54.AutoSize = true;
            this.label54.BackColor = System.Drawing.Color.Transparent;
            this.label54.Location = new System.Drawing.Point(184, 30);
            this.label54.Name = "label54";
            this.label54.Size = new System.Drawing.Size(50, 13);
            this.label54.TabIndex = 65;
            this.label54.Text = "Address:";
            // 
            // label25
            // 
            this.label25.AutoSize = true;
            this.label25.BackColor = System.Drawing.Color.Transparent;
            this.label25.Location = new System.Drawing.Point(23, 31);
            this.label25.Name = "label25";
            this.label25.Size = new System.Drawing.Size(53, 13);
            this.label25.TabIndex = 64;
            this.label25.Text = "Latitude: ";
            // 
            // label9
            // 
            this.label9.AutoSize = true;
            this.label9.BackColor = System.Drawing.Color.Transparent;
            this.label9.Location = new System.Drawing.Point(13, 56);
            this.label9.Name = "label9";
            this.label9.Size = new System.Drawing.Size(65, 13);
            this.label9.TabIndex = 65;
            this.label9.Text = "Longtitude: ";
            // 
            // bsEquipmentTypes
            // 
            this.bsEquipmentTypes.DataSource = typeof(NorlaVio.BusinessEntities.EquipmentType);
            // 
            // ofdPhoto
            // 
            this.ofdPhoto.FileName = "ofdPhoto";
            // 
            // xtabGL
            // 
            this.xtabGL.Appearance.PageClient.BackColor = System.Drawing.Color.FromArgb(((int)(((byte)(245)))), ((int)(((byte)(255)))), ((int)(((byte)(245)))));
            this.xtabGL.Appearance.PageClient.BackColor2 = System.Drawing.Color.FromArgb(((int)(((byte)(192)))), ((int)(((byte)(255)))), ((int)(((byte)(192)))));
            this.xtabGL.Appearance.PageClient.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.Vertical;
            this.xtabGL.Appearance.PageClient.Options.UseBackColor = true;
            this.xtabGL.Controls.Add(this.grpDollars);
            this.xtabGL.Controls.Add(this.txtCostRate);
            this.xtabGL.Controls.Add(this.labelControl17);
            this.xtabGL.Controls.Add(this.grpChargRates);
            this.xtabGL.Controls.Add(this.grpVehicle);
            this.xtabGL.Controls.Add(this.grpEquipSupplier);
            this.xtabGL.Controls.Add(this.grpAssetDates);
            this.xtabGL.Controls.Add(this.xcbGLCode);
            this.xtabGL.Controls.Add(this.label44);
            this.xtabGL.Controls.Add(this.txtCostCentre);
            this.xtabGL.Controls.Add(this.label43);
            this.xtabGL.Controls.Add(this.txtYearManufactured);
            this.xtabGL.Controls.Add(this.label26);
            this.xtabGL.Name = "xtabGL";
            this.xtabGL.Size = new System.Drawing.Size(976, 327);
            this.xtabGL.Text = "G/L";
            // 
            // grpDollars
            // 
            this.grpDollars.Appearance.BackColor = System.Drawing.Color.FromArgb(((int)(((byte)(245)))), ((int)(((byte)(255)))), ((int)(((byte)(245)))));
            this.grpDollars.Appearance.BackColor2 = System.Drawing.Color.FromArgb(((int)(((byte)(192)))), ((int)(((byte)(255)))), ((int)(((byte)(192)))));
            this.grpDollars.Appearance.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.Vertical;
            this.grpDollars.Appearance.Options.UseBackColor = true;
            this.grpDollars.AppearanceCaption.BackColor = System.Drawing.Color.FromArgb(((int)(((byte)(192)))), ((int)(((byte)(255)))), ((int)(((byte)(192)))));
            this.grpDollars.AppearanceCaption.ForeColor = System.Drawing.Color.Black;
            this.grpDollars.AppearanceCaption.Options.UseBackColor = true;
            this.grpDollars.AppearanceCaption.Options.UseForeColor = true;
            this.grpDollars.Controls.Add(this.btnRecalc);
            this.grpDollars.Controls.Add(this.spinTotalSales);
            this.grpDollars.Controls.Add(this.label51);
            this.grpDollars.Controls.Add(this.spinTotalCosts);
            this.grpDollars.Controls.Add(this.lblProfit);
            this.grpDollars.Controls.Add(this.label52);
            this.grpDollars.Location = new System.Drawing.Point(278, 11);
            this.grpDollars.LookAndFeel.Style = DevExpress.LookAndFeel.LookAndFeelStyle.Office2003;
            this.grpDollars.LookAndFeel.UseDefaultLookAndFeel = false;
            this.grpDollars.Name = "grpDollars";
            this.grpDollars.Size = new System.Drawing.Size(252, 81);
            this.grpDollars.TabIndex = 3;
            this.grpDollars.Text = "Costs vs Sales";
            // 
            // btnRecalc
            // 
            this.btnRecalc.Enabled = false;
            this.btnRecalc.Location = new System.Drawing.Point(172, 24);
            this.btnRecalc.Name = "btnRecalc";
            this.btnRecalc.Size = new System.Drawing.Size(52, 23);
            this.btnRecalc.TabIndex = 20;
            this.btnRecalc.Text = "Recalc";
            this.btnRecalc.Click += new System.EventHandler(this.btnRecalc_Click);
            // 
            // spinTotalSales
            // 
            this.spinTotalSales.EditValue = new decimal(new int[] {
            1,
            0,
            0,
            0});
            this.spinTotalSales.Location = new System.Drawing.Point(80, 50);
            this.spinTotalSales.Name = "spinTotalSales";
            this.spinTotalSales.Properties.AppearanceFocused.BackColor = System.Drawing.Color.FromArgb(((int)(((byte)(192)))), ((int)(((byte)(255)))), ((int)(((byte)(192)))));
            this.spinTotalSales.Properties.AppearanceFocused.Options.UseBackColor = true;
            this.spinTotalSales.Properties.Buttons.AddRange(new DevExpress.XtraEditors.Controls.EditorButton[] {
            new DevExpress.XtraEditors.Controls.EditorButton()});
            this.spinTotalSales.Properties.DisplayFormat.FormatString = "{0:c}";
            this.spinTotalSales.Properties.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Custom;
            this.spinTotalSales.Properties.IsFloatValue = false;
            this.spinTotalSales.Properties.Mask.EditMask = "N00";
            this.spinTotalSales.Properties.ReadOnly = true;
            this.spinTotalSales.Size = new System.Drawing.Size(84, 20);
            toolTipTitleItem3.Text = "Total Sales";
            toolTipItem15.LeftIndent = 6;
            toolTipItem15.Text = resources.GetString("toolTipItem15.Text");
            toolTipTitleItem5.LeftIndent = 6;
            toolTipTitleItem5.Text = "Recalculation may take some time.";
            superToolTip3.Items.Add(toolTipTitleItem3);
            superToolTip3.Items.Add(toolTipItem15);
            superToolTip3.Items.Add(toolTipSeparatorItem3);
            superToolTip3.Items.Add(toolTipTitleItem5);
            this.spinTotalSales.SuperTip = superToolTip3;
            this.spinTotalSales.TabIndex = 1;
            // 
            // label51
            // 
            this.label51.AutoSize = true;
            this.label51.BackColor = System.Drawing.Color.Transparent;
            this.label51.Location = new System.Drawing.Point(8, 54);
            this.label51.Name = "label51";
            this.label51.Size = new System.Drawing.Size(66, 13);
            this.label51.TabIndex = 19;
            this.label51.Text = "Total Sales: ";
            this.label51.TextAlign = System.Drawing.ContentAlignment.MiddleRight;
            // 
            // spinTotalCosts
            // 
            this.spinTotalCosts.EditValue = new decimal(new int[] {
            1,
            0,
            0,
            0});
            this.spinTotalCosts.Location = new System.Drawing.Point(80, 24);
            this.spinTotalCosts.Name = "spinTotalCosts";
            this.spinTotalCosts.Properties.AppearanceFocused.BackColor = System.Drawing.Color.FromArgb(((int)(((byte)(192)))), ((int)(((byte)(255)))), ((int)(((byte)(192)))));
            this.spinTotalCosts.Properties.AppearanceFocused.Options.UseBackColor = true;
            this.spinTotalCosts.Properties.Buttons.AddRange(new DevExpress.XtraEditors.Controls.EditorButton[] {
            new DevExpress.XtraEditors.Controls.EditorButton()});
            this.spinTotalCosts.Properties.DisplayFormat.FormatString = "{0:c}";
            this.spinTotalCosts.Properties.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Custom;
            this.spinTotalCosts.Properties.IsFloatValue = false;
            this.spinTotalCosts.Properties.Mask.EditMask = "N00";
            this.spinTotalCosts.Properties.ReadOnly = true;
            this.spinTotalCosts.Size = new System.Drawing.Size(84, 20);
            toolTipTitleItem4.Text = "Total Costs\r\n";
            toolTipItem16.LeftIndent = 6;
            toolTipItem16.Text = resources.GetString("toolTipItem16.Text");
            toolTipTitleItem6.LeftIndent = 6;
            toolTipTitleItem6.Text = "Recalculation may take some time.\r\n";
            superToolTip4.Items.Add(toolTipTitleItem4);
            superToolTip4.Items.Add(toolTipItem16);
            superToolTip4.Items.Add(toolTipSeparatorItem4);
            superToolTip4.Items.Add(toolTipTitleItem6);
            this.spinTotalCosts.SuperTip = superToolTip4;
            this.spinTotalCosts.TabIndex = 0;
            // 
            // lblProfit
            // 
            this.lblProfit.AutoSize = true;
            this.lblProfit.BackColor = System.Drawing.Color.Transparent;
            this.lblProfit.Location = new System.Drawing.Point(170, 54);
            this.lblProfit.Name = "lblProfit";
            this.lblProfit.Size = new System.Drawing.Size(13, 13);
            this.lblProfit.TabIndex = 19;
            this.lblProfit.Text = "$";
            this.lblProfit.TextAlign = System.Drawing.ContentAlignment.MiddleRight;
            // 
            // label52
            // 
            this.label52.AutoSize = true;
            this.label52.BackColor = System.Drawing.Color.Transparent;
            this.label52.Location = new System.Drawing.Point(8, 27);
            this.label52.Name = "label52";
            this.label52.Size = new System.Drawing.Size(68, 13);
            this.label52.TabIndex = 19;
            this.label52.Text = "Total Costs: ";
            this.label52.TextAlign = System.Drawing.ContentAlignment.MiddleRight;
            // 
            // txtCostRate
            // 
            this.txtCostRate.Location = new System.Drawing.Point(707, 9);
            this.txtCostRate.MenuManager = this.barManager;
            this.txtCostRate.Name = "txtCostRate";
            this.txtCostRate.Size = new System.Drawing.Size(100, 20);
            this.txtCostRate.TabIndex = 7;
            // 
            // labelControl17
            // 
            this.labelControl17.Location = new System.Drawing.Point(648, 12);
            this.labelControl17.Name = "labelControl17";
            this.labelControl17.Size = new System.Drawing.Size(55, 13);
            this.labelControl17.TabIndex = 16;
            this.labelControl17.Text = "Cost Rate: ";
            // 
            // grpChargRates
            // 
            this.grpChargRates.Appearance.BackColor = System.Drawing.Color.FromArgb(((int)(((byte)(245)))), ((int)(((byte)(255)))), ((int)(((byte)(245)))));
            this.grpChargRates.Appearance.BackColor2 = System.Drawing.Color.FromArgb(((int)(((byte)(192)))), ((int)(((byte)(255)))), ((int)(((byte)(192)))));
            this.grpChargRates.Appearance.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.Vertical;
            this.grpChargRates.Appearance.Options.UseBackColor = true;
            this.grpChargRates.AppearanceCaption.BackColor = System.Drawing.Color.FromArgb(((int)(((byte)(192)))), ((int)(((byte)(255)))), ((int)(((byte)(192)))));
            this.grpChargRates.AppearanceCaption.ForeColor = System.Drawing.Color.Black;
            this.grpChargRates.AppearanceCaption.Options.UseBackColor = true;
            this.grpChargRates.AppearanceCaption.Options.UseForeColor = true;
            this.grpChargRates.Controls.Add(this.btnGetChargeRates);
            this.grpChargRates.Controls.Add(this.txtChargeRate8);
            this.grpChargRates.Controls.Add(this.lblChargeRate8);
            this.grpChargRates.Controls.Add(this.txtChargeRate7);
            this.grpChargRates.Controls.Add(this.lblChargeRate7);
            this.grpChargRates.Controls.Add(this.txtChargeRate6);
            this.grpChargRates.Controls.Add(this.lblChargeRate6);
            this.grpChargRates.Controls.Add(this.txtChargeRate5);
            this.grpChargRates.Controls.Add(this.lblChargeRate5);
            this.grpChargRates.Controls.Add(this.txtChargeRate4);
            this.grpChargRates.Controls.Add(this.lblChargeRate4);
            this.grpChargRates.Controls.Add(this.txtChargeRate3);
            this.grpChargRates.Controls.Add(this.lblChargeRate3);
            this.grpChargRates.Controls.Add(this.txtChargeRate2);
            this.grpChargRates.Controls.Add(this.lblChargeRate2);
            this.grpChargRates.Controls.Add(this.txtChargeRate1);
            this.grpChargRates.Controls.Add(this.lblChargeRate1);
            this.grpChargRates.Location = new System.Drawing.Point(648, 36);
            this.grpChargRates.LookAndFeel.Style = DevExpress.LookAndFeel.LookAndFeelStyle.Office2003;
            this.grpChargRates.LookAndFeel.UseDefaultLookAndFeel = false;
            this.grpChargRates.Name = "grpChargRates";
            this.grpChargRates.Size = new System.Drawing.Size(246, 277);
            this.grpChargRates.TabIndex = 8;
            this.grpChargRates.Text = "Charge Rates";
            // 
            // btnGetChargeRates
            // 
            this.btnGetChargeRates.Location = new System.Drawing.Point(15, 26);
            this.btnGetChargeRates.Name = "btnGetChargeRates";
            this.btnGetChargeRates.Size = new System.Drawing.Size(214, 23);
            this.btnGetChargeRates.TabIndex = 0;
            this.btnGetChargeRates.Text = "Get System Charge Rates";
            this.btnGetChargeRates.Visible = false;
            this.btnGetChargeRates.Click += new System.EventHandler(this.btnGetChargeRates_Click);
            // 
            // txtChargeRate8
            // 
            this.txtChargeRate8.Location = new System.Drawing.Point(147, 241);
            this.txtChargeRate8.Name = "txtChargeRate8";
        }
    }
}

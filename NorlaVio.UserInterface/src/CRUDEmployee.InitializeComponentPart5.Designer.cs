namespace NorlaVio
{
    partial class CRUDEmployee
    {
        #region Component Designer generated code

        /// <summary>
        /// Required method for Designer support - do not modify
        /// the contents of this method with the code editor.
        /// </summary>
        private void InitializeComponentPart5()
        {
            DevExpress.Utils.SuperToolTip superToolTip6 = new DevExpress.Utils.SuperToolTip();
            DevExpress.Utils.ToolTipTitleItem toolTipTitleItem11 = new DevExpress.Utils.ToolTipTitleItem();
            DevExpress.Utils.ToolTipItem toolTipItem11 = new DevExpress.Utils.ToolTipItem();
            this.spinCleanerRate.EditValue = new decimal(new int[] {
            0,
            0,
            0,
            0});
            this.spinCleanerRate.Location = new System.Drawing.Point(440, 93);
            this.spinCleanerRate.Name = "spinCleanerRate";
            this.spinCleanerRate.Properties.Buttons.AddRange(new DevExpress.XtraEditors.Controls.EditorButton[] {
            new DevExpress.XtraEditors.Controls.EditorButton()});
            this.spinCleanerRate.Properties.DisplayFormat.FormatString = "{0:c}";
            this.spinCleanerRate.Properties.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Custom;
            this.spinCleanerRate.Properties.ReadOnly = true;
            this.spinCleanerRate.Size = new System.Drawing.Size(78, 20);
            this.spinCleanerRate.TabIndex = 8;
            this.spinEdit1.EditValue = new decimal(new int[] {
            0,
            0,
            0,
            0});
            this.spinEdit1.Location = new System.Drawing.Point(440, 146);
            this.spinEdit1.Name = "spinEdit1";
            this.spinEdit1.Properties.Buttons.AddRange(new DevExpress.XtraEditors.Controls.EditorButton[] {
            new DevExpress.XtraEditors.Controls.EditorButton()});
            this.spinEdit1.Properties.DisplayFormat.FormatString = "{0:c}";
            this.spinEdit1.Properties.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Custom;
            this.spinEdit1.Properties.ReadOnly = true;
            this.spinEdit1.Size = new System.Drawing.Size(78, 20);
            this.spinEdit1.TabIndex = 11;
            this.spinOther.EditValue = new decimal(new int[] {
            0,
            0,
            0,
            0});
            this.spinOther.Location = new System.Drawing.Point(440, 120);
            this.spinOther.Name = "spinOther";
            this.spinOther.Properties.Buttons.AddRange(new DevExpress.XtraEditors.Controls.EditorButton[] {
            new DevExpress.XtraEditors.Controls.EditorButton()});
            this.spinOther.Properties.DisplayFormat.FormatString = "{0:c}";
            this.spinOther.Properties.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Custom;
            this.spinOther.Properties.ReadOnly = true;
            this.spinOther.Size = new System.Drawing.Size(78, 20);
            this.spinOther.TabIndex = 10;
            this.spinLaptop.EditValue = new decimal(new int[] {
            0,
            0,
            0,
            0});
            this.spinLaptop.Location = new System.Drawing.Point(640, 94);
            this.spinLaptop.Name = "spinLaptop";
            this.spinLaptop.Properties.Buttons.AddRange(new DevExpress.XtraEditors.Controls.EditorButton[] {
            new DevExpress.XtraEditors.Controls.EditorButton()});
            this.spinLaptop.Properties.DisplayFormat.FormatString = "{0:c}";
            this.spinLaptop.Properties.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Custom;
            this.spinLaptop.Properties.ReadOnly = true;
            this.spinLaptop.Size = new System.Drawing.Size(78, 20);
            this.spinLaptop.TabIndex = 9;
            this.spinMobile.EditValue = new decimal(new int[] {
            0,
            0,
            0,
            0});
            this.spinMobile.Location = new System.Drawing.Point(640, 68);
            this.spinMobile.Name = "spinMobile";
            this.spinMobile.Properties.Buttons.AddRange(new DevExpress.XtraEditors.Controls.EditorButton[] {
            new DevExpress.XtraEditors.Controls.EditorButton()});
            this.spinMobile.Properties.DisplayFormat.FormatString = "{0:c}";
            this.spinMobile.Properties.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Custom;
            this.spinMobile.Properties.ReadOnly = true;
            this.spinMobile.Size = new System.Drawing.Size(78, 20);
            this.spinMobile.TabIndex = 7;
            this.spinRentRate.EditValue = new decimal(new int[] {
            0,
            0,
            0,
            0});
            this.spinRentRate.Location = new System.Drawing.Point(440, 67);
            this.spinRentRate.Name = "spinRentRate";
            this.spinRentRate.Properties.Buttons.AddRange(new DevExpress.XtraEditors.Controls.EditorButton[] {
            new DevExpress.XtraEditors.Controls.EditorButton()});
            this.spinRentRate.Properties.DisplayFormat.FormatString = "{0:c}";
            this.spinRentRate.Properties.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Custom;
            this.spinRentRate.Properties.ReadOnly = true;
            this.spinRentRate.Size = new System.Drawing.Size(78, 20);
            this.spinRentRate.TabIndex = 6;
            this.spinHireCarRate.EditValue = new decimal(new int[] {
            0,
            0,
            0,
            0});
            this.spinHireCarRate.Location = new System.Drawing.Point(640, 41);
            this.spinHireCarRate.Name = "spinHireCarRate";
            this.spinHireCarRate.Properties.Buttons.AddRange(new DevExpress.XtraEditors.Controls.EditorButton[] {
            new DevExpress.XtraEditors.Controls.EditorButton()});
            this.spinHireCarRate.Properties.DisplayFormat.FormatString = "{0:c}";
            this.spinHireCarRate.Properties.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Custom;
            this.spinHireCarRate.Properties.ReadOnly = true;
            this.spinHireCarRate.Size = new System.Drawing.Size(78, 20);
            this.spinHireCarRate.TabIndex = 5;
            this.spinFuelCardRate.EditValue = new decimal(new int[] {
            0,
            0,
            0,
            0});
            this.spinFuelCardRate.Location = new System.Drawing.Point(640, 15);
            this.spinFuelCardRate.Name = "spinFuelCardRate";
            this.spinFuelCardRate.Properties.Buttons.AddRange(new DevExpress.XtraEditors.Controls.EditorButton[] {
            new DevExpress.XtraEditors.Controls.EditorButton()});
            this.spinFuelCardRate.Properties.DisplayFormat.FormatString = "{0:c}";
            this.spinFuelCardRate.Properties.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Custom;
            this.spinFuelCardRate.Properties.ReadOnly = true;
            this.spinFuelCardRate.Size = new System.Drawing.Size(78, 20);
            this.spinFuelCardRate.TabIndex = 3;
            this.spinWaterRate.EditValue = new decimal(new int[] {
            0,
            0,
            0,
            0});
            this.spinWaterRate.Location = new System.Drawing.Point(440, 41);
            this.spinWaterRate.Name = "spinWaterRate";
            this.spinWaterRate.Properties.Buttons.AddRange(new DevExpress.XtraEditors.Controls.EditorButton[] {
            new DevExpress.XtraEditors.Controls.EditorButton()});
            this.spinWaterRate.Properties.DisplayFormat.FormatString = "{0:c}";
            this.spinWaterRate.Properties.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Custom;
            this.spinWaterRate.Properties.ReadOnly = true;
            this.spinWaterRate.Size = new System.Drawing.Size(78, 20);
            this.spinWaterRate.TabIndex = 4;
            this.spinElectricRate.EditValue = new decimal(new int[] {
            0,
            0,
            0,
            0});
            this.spinElectricRate.Location = new System.Drawing.Point(440, 15);
            this.spinElectricRate.Name = "spinElectricRate";
            this.spinElectricRate.Properties.Buttons.AddRange(new DevExpress.XtraEditors.Controls.EditorButton[] {
            new DevExpress.XtraEditors.Controls.EditorButton()});
            this.spinElectricRate.Properties.DisplayFormat.FormatString = "{0:c}";
            this.spinElectricRate.Properties.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Custom;
            this.spinElectricRate.Properties.ReadOnly = true;
            this.spinElectricRate.Size = new System.Drawing.Size(78, 20);
            this.spinElectricRate.TabIndex = 2;
            this.bsLicenses.DataSource = typeof(NorlaVio.BusinessEntities.Licenses);
            this.picPhoto.Location = new System.Drawing.Point(94, 137);
            this.picPhoto.MenuManager = this.v;
            this.picPhoto.Name = "picPhoto";
            this.picPhoto.Properties.PictureStoreMode = DevExpress.XtraEditors.Controls.PictureStoreMode.ByteArray;
            this.picPhoto.Properties.ReadOnly = true;
            this.picPhoto.Properties.SizeMode = DevExpress.XtraEditors.Controls.PictureSizeMode.Stretch;
            this.picPhoto.Size = new System.Drawing.Size(220, 89);
            this.picPhoto.TabIndex = 5;
            this.picPhoto.ToolTip = "Right click for options";
            this.txtEmpCode.Location = new System.Drawing.Point(94, 45);
            this.txtEmpCode.Name = "txtEmpCode";
            this.txtEmpCode.Properties.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper;
            this.txtEmpCode.Properties.ReadOnly = true;
            this.txtEmpCode.Size = new System.Drawing.Size(77, 20);
            this.txtEmpCode.TabIndex = 0;
            this.txtEmpCode.TabStop = false;
            this.txtEmpCode.ToolTip = "Used for linking to payroll/accounting and to log in to NorlaVio.";
            this.chkActive.Location = new System.Drawing.Point(239, 45);
            this.chkActive.Name = "chkActive";
            this.chkActive.Properties.Caption = "Active";
            this.chkActive.Size = new System.Drawing.Size(75, 18);
            this.chkActive.TabIndex = 1;
            this.txtSurname.EditValue = "";
            this.txtSurname.Location = new System.Drawing.Point(94, 91);
            this.txtSurname.Name = "txtSurname";
            this.txtSurname.Properties.ReadOnly = true;
            this.txtSurname.Size = new System.Drawing.Size(220, 20);
            this.txtSurname.TabIndex = 3;
            this.txtSurname.Leave += new System.EventHandler(this.txtSurname_Leave);
            this.txtFirstNames.EditValue = "";
            this.txtFirstNames.Location = new System.Drawing.Point(94, 68);
            this.txtFirstNames.Name = "txtFirstNames";
            this.txtFirstNames.Properties.Appearance.Font = new System.Drawing.Font("Tahoma", 8.25F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.txtFirstNames.Properties.Appearance.Options.UseFont = true;
            this.txtFirstNames.Properties.ReadOnly = true;
            this.txtFirstNames.Size = new System.Drawing.Size(220, 20);
            this.txtFirstNames.TabIndex = 2;
            this.txtFirstNames.Leave += new System.EventHandler(this.txtFirstNames_Leave);
            this.grpPhones.Appearance.BackColor = System.Drawing.Color.White;
            this.grpPhones.Appearance.BackColor2 = System.Drawing.Color.LightSteelBlue;
            this.grpPhones.Appearance.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.Vertical;
            this.grpPhones.Appearance.Options.UseBackColor = true;
            this.grpPhones.Controls.Add(this.labelControl8);
            this.grpPhones.Controls.Add(this.labelControl7);
            this.grpPhones.Controls.Add(this.labelControl6);
            this.grpPhones.Controls.Add(this.btnSMS);
            this.grpPhones.Controls.Add(this.btnEmail);
            this.grpPhones.Controls.Add(this.btnLinkedIn);
            this.grpPhones.Controls.Add(this.btnFacebook);
            this.grpPhones.Controls.Add(this.btnTwitter);
            this.grpPhones.Controls.Add(this.btnSkype);
            this.grpPhones.Controls.Add(this.labelControl18);
            this.grpPhones.Controls.Add(this.labelControl20);
            this.grpPhones.Controls.Add(this.labelControl24);
            this.grpPhones.Controls.Add(this.labelControl23);
            this.grpPhones.Controls.Add(this.labelControl16);
            this.grpPhones.Controls.Add(this.txtLinkedIn);
            this.grpPhones.Controls.Add(this.txtFacebook);
            this.grpPhones.Controls.Add(this.txtTwitter);
            this.grpPhones.Controls.Add(this.txtSkype);
            this.grpPhones.Controls.Add(this.txtEmail);
            this.grpPhones.Controls.Add(this.txtHome);
            this.grpPhones.Controls.Add(this.txtFax);
            this.grpPhones.Controls.Add(this.txtMobile);
            this.grpPhones.Location = new System.Drawing.Point(320, 43);
            this.grpPhones.Name = "groupControl1";
            this.grpPhones.Size = new System.Drawing.Size(704, 147);
            this.grpPhones.TabIndex = 6;
            this.grpPhones.Text = "Phones";
            this.labelControl8.Location = new System.Drawing.Point(22, 84);
            this.labelControl8.Name = "labelControl8";
            this.labelControl8.Size = new System.Drawing.Size(22, 13);
            this.labelControl8.TabIndex = 85;
            this.labelControl8.Text = "Fax:";
            this.labelControl7.Location = new System.Drawing.Point(22, 58);
            this.labelControl7.Name = "labelControl7";
            this.labelControl7.Size = new System.Drawing.Size(31, 13);
            this.labelControl7.TabIndex = 84;
            this.labelControl7.Text = "Home:";
            this.labelControl6.Location = new System.Drawing.Point(22, 32);
            this.labelControl6.Name = "labelControl6";
            this.labelControl6.Size = new System.Drawing.Size(37, 13);
            this.labelControl6.TabIndex = 83;
            this.labelControl6.Text = "Mobile: ";
            this.btnSMS.Appearance.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.Vertical;
            this.btnSMS.Image = global::NorlaVio.UserInterface.Properties.Resources.SMS_Small;
            this.btnSMS.ImageLocation = DevExpress.XtraEditors.ImageLocation.TopLeft;
            this.btnSMS.Location = new System.Drawing.Point(178, 26);
            this.btnSMS.LookAndFeel.Style = DevExpress.LookAndFeel.LookAndFeelStyle.Office2003;
            this.btnSMS.LookAndFeel.UseDefaultLookAndFeel = false;
            this.btnSMS.Name = "btnSMS";
            this.btnSMS.Size = new System.Drawing.Size(30, 24);
            toolTipTitleItem11.Text = "SMS";
            toolTipItem11.LeftIndent = 6;
            toolTipItem11.Text = "Send SMS to Tech1";
            superToolTip6.Items.Add(toolTipTitleItem11);
            superToolTip6.Items.Add(toolTipItem11);
            this.btnSMS.SuperTip = superToolTip6;
            this.btnSMS.TabIndex = 82;
            this.btnSMS.Click += new System.EventHandler(this.btnSMS_Click);
            this.btnEmail.Appearance.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.Vertical;
            this.btnEmail.Enabled = false;
            this.btnEmail.Image = global::NorlaVio.UserInterface.Properties.Resources.eps_closedHS;
            this.btnEmail.ImageLocation = DevExpress.XtraEditors.ImageLocation.TopLeft;
            this.btnEmail.Location = new System.Drawing.Point(362, 105);
            this.btnEmail.LookAndFeel.Style = DevExpress.LookAndFeel.LookAndFeelStyle.Office2003;
            this.btnEmail.LookAndFeel.UseDefaultLookAndFeel = false;
            this.btnEmail.Name = "btnEmail";
            this.btnEmail.Size = new System.Drawing.Size(21, 22);
            this.btnEmail.TabIndex = 7;
            this.btnEmail.Click += new System.EventHandler(this.btnEmail_Click);
            this.btnLinkedIn.Appearance.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.Vertical;
            this.btnLinkedIn.Enabled = false;
            this.btnLinkedIn.Image = global::NorlaVio.UserInterface.Properties.Resources.LinkedIn32;
            this.btnLinkedIn.ImageLocation = DevExpress.XtraEditors.ImageLocation.TopLeft;
            this.btnLinkedIn.Location = new System.Drawing.Point(646, 106);
            this.btnLinkedIn.LookAndFeel.Style = DevExpress.LookAndFeel.LookAndFeelStyle.Office2003;
            this.btnLinkedIn.LookAndFeel.UseDefaultLookAndFeel = false;
            this.btnLinkedIn.Name = "btnLinkedIn";
            this.btnLinkedIn.Size = new System.Drawing.Size(34, 20);
            this.btnLinkedIn.TabIndex = 10;
            this.btnLinkedIn.Click += new System.EventHandler(this.btnLinkedIn_Click);
            this.btnFacebook.Appearance.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.Vertical;
            this.btnFacebook.Enabled = false;
            this.btnFacebook.Image = global::NorlaVio.UserInterface.Properties.Resources.Facebook_Small;
            this.btnFacebook.ImageLocation = DevExpress.XtraEditors.ImageLocation.TopLeft;
            this.btnFacebook.Location = new System.Drawing.Point(648, 80);
            this.btnFacebook.LookAndFeel.Style = DevExpress.LookAndFeel.LookAndFeelStyle.Office2003;
            this.btnFacebook.LookAndFeel.UseDefaultLookAndFeel = false;
            this.btnFacebook.Name = "btnFacebook";
            this.btnFacebook.Size = new System.Drawing.Size(21, 20);
            this.btnFacebook.TabIndex = 10;
            this.btnFacebook.Click += new System.EventHandler(this.btnFacebook_Click);
            this.btnTwitter.Appearance.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.Vertical;
            this.btnTwitter.Enabled = false;
            this.btnTwitter.Image = global::NorlaVio.UserInterface.Properties.Resources.Twitter_Small;
            this.btnTwitter.ImageLocation = DevExpress.XtraEditors.ImageLocation.TopLeft;
            this.btnTwitter.Location = new System.Drawing.Point(648, 54);
            this.btnTwitter.LookAndFeel.Style = DevExpress.LookAndFeel.LookAndFeelStyle.Office2003;
            this.btnTwitter.LookAndFeel.UseDefaultLookAndFeel = false;
            this.btnTwitter.Name = "btnTwitter";
            this.btnTwitter.Size = new System.Drawing.Size(21, 20);
            this.btnTwitter.TabIndex = 9;
            this.btnTwitter.Click += new System.EventHandler(this.btnTwitter_Click);
            this.btnSkype.Appearance.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.Vertical;
            this.btnSkype.Enabled = false;
            this.btnSkype.Image = global::NorlaVio.UserInterface.Properties.Resources.Skype_Small;
            this.btnSkype.ImageLocation = DevExpress.XtraEditors.ImageLocation.TopLeft;
            this.btnSkype.Location = new System.Drawing.Point(647, 27);
            this.btnSkype.LookAndFeel.Style = DevExpress.LookAndFeel.LookAndFeelStyle.Office2003;
            this.btnSkype.LookAndFeel.UseDefaultLookAndFeel = false;
            this.btnSkype.Name = "btnSkype";
            this.btnSkype.Size = new System.Drawing.Size(21, 22);
            this.btnSkype.TabIndex = 8;
            this.btnSkype.Click += new System.EventHandler(this.btnSkype_Click);
            this.labelControl18.Location = new System.Drawing.Point(397, 110);
            this.labelControl18.Name = "labelControl18";
            this.labelControl18.Size = new System.Drawing.Size(47, 13);
            this.labelControl18.TabIndex = 80;
            this.labelControl18.Text = "LinkedIn: ";
            this.labelControl20.Location = new System.Drawing.Point(397, 84);
            this.labelControl20.Name = "labelControl20";
            this.labelControl20.Size = new System.Drawing.Size(53, 13);
            this.labelControl20.TabIndex = 80;
            this.labelControl20.Text = "Facebook: ";
            this.labelControl24.Location = new System.Drawing.Point(397, 58);
            this.labelControl24.Name = "labelControl24";
            this.labelControl24.Size = new System.Drawing.Size(41, 13);
            this.labelControl24.TabIndex = 81;
            this.labelControl24.Text = "Twitter: ";
            this.labelControl23.Location = new System.Drawing.Point(397, 32);
            this.labelControl23.Name = "labelControl23";
            this.labelControl23.Size = new System.Drawing.Size(36, 13);
            this.labelControl23.TabIndex = 78;
            this.labelControl23.Text = "Skype: ";
            this.labelControl16.Location = new System.Drawing.Point(21, 110);
            this.labelControl16.Name = "labelControl16";
            this.labelControl16.Size = new System.Drawing.Size(31, 13);
            this.labelControl16.TabIndex = 79;
            this.labelControl16.Text = "Email: ";
            this.txtLinkedIn.EditValue = "";
            this.txtLinkedIn.Location = new System.Drawing.Point(452, 106);
            this.txtLinkedIn.Name = "txtLinkedIn";
            this.txtLinkedIn.Properties.ReadOnly = true;
            this.txtLinkedIn.Size = new System.Drawing.Size(188, 20);
            this.txtLinkedIn.TabIndex = 7;
            this.txtFacebook.EditValue = "";
            this.txtFacebook.Location = new System.Drawing.Point(452, 80);
            this.txtFacebook.Name = "txtFacebook";
            this.txtFacebook.Properties.ReadOnly = true;
            this.txtFacebook.Size = new System.Drawing.Size(187, 20);
            this.txtFacebook.TabIndex = 6;
            this.txtTwitter.EditValue = "";
            this.txtTwitter.Location = new System.Drawing.Point(452, 54);
            this.txtTwitter.Name = "txtTwitter";
            this.txtTwitter.Properties.ReadOnly = true;
            this.txtTwitter.Size = new System.Drawing.Size(187, 20);
            this.txtTwitter.TabIndex = 5;
            this.txtSkype.EditValue = "";
            this.txtSkype.Location = new System.Drawing.Point(452, 28);
            this.txtSkype.Name = "txtSkype";
            this.txtSkype.Properties.ReadOnly = true;
            this.txtSkype.Size = new System.Drawing.Size(188, 20);
            this.txtSkype.TabIndex = 4;
            this.txtEmail.EditValue = "";
            this.txtEmail.Location = new System.Drawing.Point(63, 106);
            this.txtEmail.MenuManager = this.v;
            this.txtEmail.Name = "txtEmail";
            this.txtEmail.Properties.ReadOnly = true;
            this.txtEmail.Size = new System.Drawing.Size(293, 20);
            this.txtEmail.TabIndex = 3;
            this.txtHome.EditValue = "";
            this.txtHome.Location = new System.Drawing.Point(63, 54);
            this.txtHome.Name = "txtHome";
            this.txtHome.Properties.ReadOnly = true;
            this.txtHome.Size = new System.Drawing.Size(109, 20);
            this.txtHome.TabIndex = 1;
            this.txtFax.EditValue = "";
            this.txtFax.Location = new System.Drawing.Point(63, 80);
            this.txtFax.Name = "txtFax";
            this.txtFax.Properties.ReadOnly = true;
            this.txtFax.Size = new System.Drawing.Size(109, 20);
            this.txtFax.TabIndex = 2;
            this.txtMobile.EditValue = "";
            this.txtMobile.Location = new System.Drawing.Point(63, 28);
            this.txtMobile.Name = "txtMobile";
            this.txtMobile.Properties.Appearance.Font = new System.Drawing.Font("Tahoma", 8.25F, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.txtMobile.Properties.Appearance.Options.UseFont = true;
            this.txtMobile.Properties.ReadOnly = true;
            this.txtMobile.Size = new System.Drawing.Size(109, 20);
            this.txtMobile.TabIndex = 0;
            this.txtAKA.EditValue = "";
            this.txtAKA.Location = new System.Drawing.Point(94, 114);
            this.txtAKA.Name = "txtAKA";
            this.txtAKA.Properties.Appearance.Font = new System.Drawing.Font("Tahoma", 8.25F, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.txtAKA.Properties.Appearance.Options.UseFont = true;
            this.txtAKA.Properties.ReadOnly = true;
            this.txtAKA.Size = new System.Drawing.Size(220, 20);
            this.txtAKA.TabIndex = 4;
            this.bsEmpAllowances.DataSource = typeof(NorlaVio.BusinessEntities.EmployeeAllowance);
            this.labelControl1.Appearance.Font = new System.Drawing.Font("Tahoma", 8.25F, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.labelControl1.Appearance.ForeColor = System.Drawing.Color.Red;
            this.labelControl1.Location = new System.Drawing.Point(18, 72);
            this.labelControl1.Name = "labelControl1";
            this.labelControl1.Size = new System.Drawing.Size(72, 13);
            this.labelControl1.TabIndex = 60;
            this.labelControl1.Text = "First Names: ";
            this.labelControl2.Appearance.Font = new System.Drawing.Font("Tahoma", 8.25F, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.labelControl2.Appearance.ForeColor = System.Drawing.Color.Red;
            this.labelControl2.Location = new System.Drawing.Point(25, 94);
            this.labelControl2.Name = "labelControl2";
            this.labelControl2.Size = new System.Drawing.Size(65, 13);
            this.labelControl2.TabIndex = 60;
            this.labelControl2.Text = "Last Name: ";
            this.labelControl3.Location = new System.Drawing.Point(36, 117);
            this.labelControl3.Name = "labelControl3";
            this.labelControl3.Size = new System.Drawing.Size(53, 13);
            this.labelControl3.TabIndex = 60;
            this.labelControl3.Text = "NickName: ";
            this.bsBodyParts.DataSource = typeof(NorlaVio.BusinessEntities.InjuryResponse);
            this.Appearance.BackColor = System.Drawing.Color.White;
            this.Appearance.BackColor2 = System.Drawing.Color.Olive;
            this.Appearance.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.Vertical;
            this.Appearance.Options.UseBackColor = true;
            this.AutoScaleDimensions = new System.Drawing.SizeF(6F, 13F);
            this.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font;
            this.ClientSize = new System.Drawing.Size(1031, 568);
            this.ControlBox = false;
            this.Controls.Add(this.labelControl3);
            this.Controls.Add(this.labelControl2);
            this.Controls.Add(this.labelControl1);
            this.Controls.Add(this.grpPhones);
            this.Controls.Add(this.picPhoto);
            this.Controls.Add(this.empCodeLabel);
            this.Controls.Add(this.txtEmpCode);
            this.Controls.Add(this.chkActive);
            this.Controls.Add(this.txtAKA);
            this.Controls.Add(this.txtSurname);
            this.Controls.Add(this.txtFirstNames);
            this.Controls.Add(this.xTabEmployee);
            this.Controls.Add(this.btnAddLicense);
            this.Controls.Add(this.btnAddTraining);
            this.LookAndFeel.Style = DevExpress.LookAndFeel.LookAndFeelStyle.Office2003;
            this.LookAndFeel.UseDefaultLookAndFeel = false;
            this.Name = "CRUDEmployee";
            this.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent;
            this.Text = "Person Details";
            this.Load += new System.EventHandler(this.CRUDEmployee_Load);
            ((System.ComponentModel.ISupportInitialize)(this.bsEmployee)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.xTabEmployee)).EndInit();
            this.xTabEmployee.ResumeLayout(false);
            this.xtabDetails.ResumeLayout(false);
            this.xtabDetails.PerformLayout();
            ((System.ComponentModel.ISupportInitialize)(this.grpSecurity)).EndInit();
            this.grpSecurity.ResumeLayout(false);
            this.grpSecurity.PerformLayout();
            ((System.ComponentModel.ISupportInitialize)(this.spinSecurityLevel.Properties)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.txtPassword.Properties)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.xcbRole.Properties)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.bsRoles)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.grpSex.Properties)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.dateEndDate.Properties.VistaTimeProperties)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.dateEndDate.Properties)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.dateStartDate.Properties.VistaTimeProperties)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.dateStartDate.Properties)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.xcbEmployers.Properties)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.bsSuppliers)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.xcbSupervisors.Properties)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.bsSupervisors)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.xcbCrews.Properties)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.bsCrews)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.xcbDepartments.Properties)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.bsDepartments)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.txtTerminationReason.Properties)).EndInit();
            this.xtabAddresses.ResumeLayout(false);
            ((System.ComponentModel.ISupportInitialize)(this.dateDoB.Properties.VistaTimeProperties)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.dateDoB.Properties)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.grpPostal)).EndInit();
            this.grpPostal.ResumeLayout(false);
            this.grpPostal.PerformLayout();
            ((System.ComponentModel.ISupportInitialize)(this.txtPostalPostCode.Properties)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.txtPostalSuburb.Properties)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.txtPostalAddress.Properties)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.grpFamily)).EndInit();
            this.grpFamily.ResumeLayout(false);
            this.grpFamily.PerformLayout();
            ((System.ComponentModel.ISupportInitialize)(this.txtHomePhone.Properties)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.txtPostCode.Properties)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.txtSuburb.Properties)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.txtAddress.Properties)).EndInit();
            this.xtabPermissions.ResumeLayout(false);
            this.xtabGL.ResumeLayout(false);
            this.xtabGL.PerformLayout();
            ((System.ComponentModel.ISupportInitialize)(this.txtCostRate.Properties)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.grpChargRates)).EndInit();
            this.grpChargRates.ResumeLayout(false);
            this.grpChargRates.PerformLayout();
            ((System.ComponentModel.ISupportInitialize)(this.txtChargeRate8.Properties)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.txtChargeRate7.Properties)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.txtChargeRate6.Properties)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.txtChargeRate5.Properties)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.txtChargeRate4.Properties)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.txtChargeRate3.Properties)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.txtChargeRate2.Properties)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.txtChargeRate1.Properties)).EndInit();
            this.xtabEmergency.ResumeLayout(false);
            this.xtabEmergency.PerformLayout();
            ((System.ComponentModel.ISupportInitialize)(this.grpKin)).EndInit();
            this.grpKin.ResumeLayout(false);
            ((System.ComponentModel.ISupportInitialize)(this.txtInsurance.Properties)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.txtDentist.Properties)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.txtDoctor.Properties)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.txtRelationship.Properties)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.txtKinAddress.Properties)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.txtKinMobile.Properties)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.txtKinWork.Properties)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.txtKinHome.Properties)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.txtNextofKin.Properties)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.memoAllergies.Properties)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.memoMeds.Properties)).EndInit();
            this.xtabLicenses.ResumeLayout(false);
            ((System.ComponentModel.ISupportInitialize)(this.xdgCerts)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.bsCertifications)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.gvwCerts)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.lupCertGroups)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.bsCertGroups)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.lupCertTypes)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.bsCertTypes)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.lupCertCats)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.bsCertCats)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.lupAssets)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.bsEquipment)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.lupEmps)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.xdgLicenses)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.gvwLicenses)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.lupCertifs)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.lupAuthorisedBy)).EndInit();
            this.xtabTraining.ResumeLayout(false);
            ((System.ComponentModel.ISupportInitialize)(this.xdgTraining)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.bsTraining)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.gvwTraining)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.lupSOPs)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.bsSOPs)).EndInit();
            this.xtabTimesheets.ResumeLayout(false);
            ((System.ComponentModel.ISupportInitialize)(this.xdgTimesheets)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.bsTimesheets)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.gvwTimesheets)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.lupJob)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.bsJobs)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.lupEquipment)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.lupProjects)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.bsProjects)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.lupLocation)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.lupMaterial)).EndInit();
            this.xtabIncidents.ResumeLayout(false);
            ((System.ComponentModel.ISupportInitialize)(this.xdgIncidents)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.bsIncidents)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.gvwIncidents)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.lupIncidentType)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.bsIncidentType)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.lupIncidentStatus)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.bsIncidentStatus)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.lupIncidentCategory)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.bsIncidentCategory)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.lupIncidentPeople)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.lupShift)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.bsShifts)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.lupCustomer)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.lupAsset)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.lupDepartment)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.luplocations)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.lupCrew)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.lupInjuryType)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.bsInjuryType)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.lupInjuryResponse)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.bsInjuryResponse)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.lupJobs)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.lupProjs)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.lupDocuments)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.bsDocType)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.lupDocCats)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.bsDocCategory)).EndInit();
            this.xtabDocs.ResumeLayout(false);
            ((System.ComponentModel.ISupportInitialize)(this.xdg)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.bsDocs)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.gvw)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.lupDocType)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.lupDocCategory)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.lupDocJob)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.lupProject)).EndInit();
            this.xtabRosters.ResumeLayout(false);
            ((System.ComponentModel.ISupportInitialize)(this.xdgRosters)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.bsRosters)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.gvwRosters)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.lupShifts)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.lupCrews)).EndInit();
            this.xtabNotifications.ResumeLayout(false);
            ((System.ComponentModel.ISupportInitialize)(this.xdgNotifications)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.bsNotifications)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.gvwNotifications)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.repositoryItemLookUpEdit3)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.repositoryItemLookUpEdit4)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.repositoryItemLookUpEdit1)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.repositoryItemLookUpEdit2)).EndInit();
            this.xtabBenefits.ResumeLayout(false);
            ((System.ComponentModel.ISupportInitialize)(this.txtOtherBenefit.Properties)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.grpAccomodation)).EndInit();
            this.grpAccomodation.ResumeLayout(false);
            ((System.ComponentModel.ISupportInitialize)(this.radioGroup1.Properties)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.spinAccomodationRate.Properties)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.grpMV)).EndInit();
            this.grpMV.ResumeLayout(false);
            ((System.ComponentModel.ISupportInitialize)(this.radioGroup2.Properties)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.chkCleaner.Properties)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.chkOther.Properties)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.chkGardener.Properties)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.chkLaptop.Properties)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.chkMobile.Properties)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.chkRent.Properties)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.chkCarHire.Properties)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.chkFuelCard.Properties)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.chkWater.Properties)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.chkElectricity.Properties)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.spinCleanerRate.Properties)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.spinEdit1.Properties)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.spinOther.Properties)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.spinLaptop.Properties)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.spinMobile.Properties)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.spinRentRate.Properties)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.spinHireCarRate.Properties)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.spinFuelCardRate.Properties)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.spinWaterRate.Properties)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.spinElectricRate.Properties)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.bsLicenses)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.picPhoto.Properties)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.txtEmpCode.Properties)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.chkActive.Properties)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.txtSurname.Properties)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.txtFirstNames.Properties)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.grpPhones)).EndInit();
            this.grpPhones.ResumeLayout(false);
            this.grpPhones.PerformLayout();
            ((System.ComponentModel.ISupportInitialize)(this.txtLinkedIn.Properties)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.txtFacebook.Properties)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.txtTwitter.Properties)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.txtSkype.Properties)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.txtEmail.Properties)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.txtHome.Properties)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.txtFax.Properties)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.txtMobile.Properties)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.txtAKA.Properties)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.bsEmpAllowances)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.bsBodyParts)).EndInit();
            this.ResumeLayout(false);
            this.PerformLayout();
        }

        #endregion
    }
}

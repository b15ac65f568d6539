namespace NorlaVio
{
    public partial class CRUDEmployee : NorlaVio.UserInterface.BaseCRUD
    {
        #region Component Designer generated code

        /// <summary> 
        /// Required method for Designer support - do not modify 
        /// the contents of this method with the code editor.
        /// </summary>
        private void InitializeComponentPart2()
        {
            // 
            // dateStartDate
            // 
            this.dateStartDate.Properties.VistaTimeProperties.Buttons.AddRange(new DevExpress.XtraEditors.Controls.EditorButton[] {new DevExpress.XtraEditors.Controls.EditorButton()});
            this.dateStartDate.Size = new System.Drawing.Size(100, 20);
            this.dateStartDate.TabIndex = 0;
            // 
            // label18
            // 
            this.label18.Location = new System.Drawing.Point(19, 134);
            this.label18.Name = "label18";
            this.label18.Size = new System.Drawing.Size(71, 21);
            this.label18.TabIndex = 42;
            this.label18.Text = "Department:";
            this.label18.TextAlign = System.Drawing.ContentAlignment.MiddleRight;
            // 
            // label20
            // 
            this.label20.Location = new System.Drawing.Point(28, 108);
            this.label20.Name = "label20";
            this.label20.Size = new System.Drawing.Size(62, 21);
            this.label20.TabIndex = 41;
            this.label20.Text = "Supervisor:";
            this.label20.TextAlign = System.Drawing.ContentAlignment.MiddleRight;
            // 
            // xcbEmployers
            // 
            this.xcbEmployers.Location = new System.Drawing.Point(96, 186);
            this.xcbEmployers.Name = "xcbEmployers";
            this.xcbEmployers.Properties.Buttons.AddRange(new DevExpress.XtraEditors.Controls.EditorButton[] {
            new DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)});
            this.xcbEmployers.Properties.Columns.AddRange(new DevExpress.XtraEditors.Controls.LookUpColumnInfo[] {
            new DevExpress.XtraEditors.Controls.LookUpColumnInfo("ID", "ID", 34, DevExpress.Utils.FormatType.Numeric, "", false, DevExpress.Utils.HorzAlignment.Far),
            new DevExpress.XtraEditors.Controls.LookUpColumnInfo("SupplierCode", "Supplier Code", 75, DevExpress.Utils.FormatType.None, "", true, DevExpress.Utils.HorzAlignment.Near),
            new DevExpress.XtraEditors.Controls.LookUpColumnInfo("SupplierName", "Supplier Name", 250, DevExpress.Utils.FormatType.None, "", true, DevExpress.Utils.HorzAlignment.Near)});
            this.xcbEmployers.Properties.DataSource = this.bsSuppliers;
            this.xcbEmployers.Properties.DisplayMember = "SupplierName";
            this.xcbEmployers.Properties.DropDownRows = 15;
            this.xcbEmployers.Properties.NullText = "";
            this.xcbEmployers.Properties.PopupWidth = 300;
            this.xcbEmployers.Properties.ReadOnly = true;
            this.xcbEmployers.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.Standard;
            this.xcbEmployers.Properties.ValueMember = "ID";
            this.xcbEmployers.Size = new System.Drawing.Size(147, 20);
            this.xcbEmployers.TabIndex = 3;
            // 
            // bsSuppliers
            // 
            this.bsSuppliers.DataSource = typeof(NorlaVio.BusinessEntities.Supplier);
            // 
            // xcbSupervisors
            // 
            this.xcbSupervisors.Location = new System.Drawing.Point(96, 108);
            this.xcbSupervisors.Name = "xcbSupervisors";
            this.xcbSupervisors.Properties.Buttons.AddRange(new DevExpress.XtraEditors.Controls.EditorButton[] {
            new DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)});
            this.xcbSupervisors.Properties.Columns.AddRange(new DevExpress.XtraEditors.Controls.LookUpColumnInfo[] {
            new DevExpress.XtraEditors.Controls.LookUpColumnInfo("ID", "ID", 34, DevExpress.Utils.FormatType.Numeric, "", false, DevExpress.Utils.HorzAlignment.Far),
            new DevExpress.XtraEditors.Controls.LookUpColumnInfo("EmpCode", "Emp Code", 75, DevExpress.Utils.FormatType.None, "", true, DevExpress.Utils.HorzAlignment.Near),
            new DevExpress.XtraEditors.Controls.LookUpColumnInfo("AKA", "AKA", 250, DevExpress.Utils.FormatType.None, "", true, DevExpress.Utils.HorzAlignment.Near)});
            this.xcbSupervisors.Properties.DataSource = this.bsSupervisors;
            this.xcbSupervisors.Properties.DisplayMember = "AKA";
            this.xcbSupervisors.Properties.DropDownRows = 10;
            this.xcbSupervisors.Properties.NullText = "";
            this.xcbSupervisors.Properties.PopupWidth = 500;
            this.xcbSupervisors.Properties.ReadOnly = true;
            this.xcbSupervisors.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.Standard;
            this.xcbSupervisors.Properties.ValueMember = "ID";
            this.xcbSupervisors.Size = new System.Drawing.Size(147, 20);
            this.xcbSupervisors.TabIndex = 4;
            // 
            // bsSupervisors
            // 
            this.bsSupervisors.DataSource = typeof(NorlaVio.BusinessEntities.Employee);
            // 
            // xcbCrews
            // 
            this.xcbCrews.Location = new System.Drawing.Point(96, 160);
            this.xcbCrews.Name = "xcbCrews";
            this.xcbCrews.Properties.Buttons.AddRange(new DevExpress.XtraEditors.Controls.EditorButton[] {
            new DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)});
            this.xcbCrews.Properties.Columns.AddRange(new DevExpress.XtraEditors.Controls.LookUpColumnInfo[] {
            new DevExpress.XtraEditors.Controls.LookUpColumnInfo("ID", "ID", 34, DevExpress.Utils.FormatType.Numeric, "", false, DevExpress.Utils.HorzAlignment.Far),
            new DevExpress.XtraEditors.Controls.LookUpColumnInfo("Name", "Name", 150, DevExpress.Utils.FormatType.None, "", true, DevExpress.Utils.HorzAlignment.Near)});
            this.xcbCrews.Properties.DataSource = this.bsCrews;
            this.xcbCrews.Properties.DisplayMember = "Name";
            this.xcbCrews.Properties.NullText = "";
            this.xcbCrews.Properties.PopupWidth = 200;
            this.xcbCrews.Properties.ReadOnly = true;
            this.xcbCrews.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.Standard;
            this.xcbCrews.Properties.ValueMember = "ID";
            this.xcbCrews.Size = new System.Drawing.Size(147, 20);
            this.xcbCrews.TabIndex = 6;
            // 
            // bsCrews
            // 
            this.bsCrews.DataSource = typeof(NorlaVio.BusinessEntities.Crew);
            // 
            // xcbDepartments
            // 
            this.xcbDepartments.Location = new System.Drawing.Point(96, 134);
            this.xcbDepartments.Name = "xcbDepartments";
            this.xcbDepartments.Properties.Buttons.AddRange(new DevExpress.XtraEditors.Controls.EditorButton[] {
            new DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)});
            this.xcbDepartments.Properties.Columns.AddRange(new DevExpress.XtraEditors.Controls.LookUpColumnInfo[] {
            new DevExpress.XtraEditors.Controls.LookUpColumnInfo("ID", "ID", 34, DevExpress.Utils.FormatType.Numeric, "", false, DevExpress.Utils.HorzAlignment.Far),
            new DevExpress.XtraEditors.Controls.LookUpColumnInfo("Name", "Name", 250, DevExpress.Utils.FormatType.None, "", true, DevExpress.Utils.HorzAlignment.Near)});
            this.xcbDepartments.Properties.DataSource = this.bsDepartments;
            this.xcbDepartments.Properties.DisplayMember = "Name";
            this.xcbDepartments.Properties.NullText = "";
            this.xcbDepartments.Properties.PopupWidth = 200;
            this.xcbDepartments.Properties.ReadOnly = true;
            this.xcbDepartments.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.Standard;
            this.xcbDepartments.Properties.ValueMember = "ID";
            this.xcbDepartments.Size = new System.Drawing.Size(147, 20);
            this.xcbDepartments.TabIndex = 5;
            // 
            // bsDepartments
            // 
            this.bsDepartments.DataSource = typeof(NorlaVio.BusinessEntities.Department);
            // 
            // label7
            // 
            this.label7.Location = new System.Drawing.Point(202, 23);
            this.label7.Name = "label7";
            this.label7.Size = new System.Drawing.Size(111, 21);
            this.label7.TabIndex = 38;
            this.label7.Text = "Termination Reason";
            this.label7.TextAlign = System.Drawing.ContentAlignment.MiddleLeft;
            // 
            // txtTerminationReason
            // 
            this.txtTerminationReason.EditValue = "";
            this.txtTerminationReason.Location = new System.Drawing.Point(202, 46);
            this.txtTerminationReason.Name = "txtTerminationReason";
            this.txtTerminationReason.Properties.ReadOnly = true;
            this.txtTerminationReason.Size = new System.Drawing.Size(147, 20);
            this.txtTerminationReason.TabIndex = 9;
            // 
            // label25
            // 
            this.label25.Location = new System.Drawing.Point(25, 46);
            this.label25.Name = "label25";
            this.label25.Size = new System.Drawing.Size(65, 21);
            this.label25.TabIndex = 28;
            this.label25.Text = "Finish Date:";
            this.label25.TextAlign = System.Drawing.ContentAlignment.MiddleRight;
            // 
            // label26
            // 
            this.label26.Location = new System.Drawing.Point(25, 18);
            this.label26.Name = "label26";
            this.label26.Size = new System.Drawing.Size(65, 21);
            this.label26.TabIndex = 26;
            this.label26.Text = "Start Date:";
            this.label26.TextAlign = System.Drawing.ContentAlignment.MiddleRight;
            // 
            // xtabAddresses
            // 
            this.xtabAddresses.Controls.Add(this.dateDoB);
            this.xtabAddresses.Controls.Add(this.label24);
            this.xtabAddresses.Controls.Add(this.grpPostal);
            this.xtabAddresses.Controls.Add(this.grpFamily);
            this.xtabAddresses.Name = "xtabAddresses";
            this.xtabAddresses.Size = new System.Drawing.Size(1025, 311);
            this.xtabAddresses.Text = "Addresses";
            // 
            // dateDoB
            // 
            this.dateDoB.EditValue = null;
            this.dateDoB.Location = new System.Drawing.Point(526, 30);
            this.dateDoB.Name = "dateDoB";
            this.dateDoB.Properties.Buttons.AddRange(new DevExpress.XtraEditors.Controls.EditorButton[] {
            new DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)});
            this.dateDoB.Properties.ReadOnly = true;
            this.dateDoB.Properties.VistaTimeProperties.Buttons.AddRange(new DevExpress.XtraEditors.Controls.EditorButton[] {
            new DevExpress.XtraEditors.Controls.EditorButton()});
            this.dateDoB.Size = new System.Drawing.Size(100, 20);
            this.dateDoB.TabIndex = 37;
            // 
            // label24
            // 
            this.label24.Location = new System.Drawing.Point(455, 30);
            this.label24.Name = "label24";
            this.label24.Size = new System.Drawing.Size(65, 21);
            this.label24.TabIndex = 38;
            this.label24.Text = "Birth Date:";
            this.label24.TextAlign = System.Drawing.ContentAlignment.MiddleRight;
            // 
            // grpPostal
            // 
            this.grpPostal.Controls.Add(this.label15);
            this.grpPostal.Controls.Add(this.label27);
            this.grpPostal.Controls.Add(this.label28);
            this.grpPostal.Controls.Add(this.txtPostalPostCode);
            this.grpPostal.Controls.Add(this.txtPostalSuburb);
            this.grpPostal.Controls.Add(this.txtPostalAddress);
            this.grpPostal.Location = new System.Drawing.Point(21, 149);
            this.grpPostal.Name = "grpPostal";
            this.grpPostal.Size = new System.Drawing.Size(379, 106);
            this.grpPostal.TabIndex = 1;
            this.grpPostal.Text = "Postal Address";
            // 
            // txtPostalPostCode
            // 
            this.txtPostalPostCode.Location = new System.Drawing.Point(308, 51);
            this.txtPostalPostCode.Name = "txtPostalPostCode";
            this.txtPostalPostCode.Properties.ReadOnly = true;
            this.txtPostalPostCode.Size = new System.Drawing.Size(53, 20);
            this.txtPostalPostCode.TabIndex = 2;
            // 
            // txtPostalSuburb
            // 
            this.txtPostalSuburb.Location = new System.Drawing.Point(63, 51);
            this.txtPostalSuburb.Name = "txtPostalSuburb";
            this.txtPostalSuburb.Properties.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper;
            this.txtPostalSuburb.Properties.ReadOnly = true;
            this.txtPostalSuburb.Size = new System.Drawing.Size(175, 20);
            this.txtPostalSuburb.TabIndex = 1;
            // 
            // txtPostalAddress
            // 
            this.txtPostalAddress.Location = new System.Drawing.Point(63, 25);
            this.txtPostalAddress.Name = "txtPostalAddress";
            this.txtPostalAddress.Properties.ReadOnly = true;
            this.txtPostalAddress.Size = new System.Drawing.Size(298, 20);
            this.txtPostalAddress.TabIndex = 0;
            // 
            // grpFamily
            // 
            this.grpFamily.Controls.Add(this.label34);
            this.grpFamily.Controls.Add(this.txtHomePhone);
            this.grpFamily.Controls.Add(this.label10);
            this.grpFamily.Controls.Add(this.label11);
            this.grpFamily.Controls.Add(this.label12);
            this.grpFamily.Controls.Add(this.txtPostCode);
            this.grpFamily.Controls.Add(this.txtSuburb);
            this.grpFamily.Controls.Add(this.txtAddress);
            this.grpFamily.Location = new System.Drawing.Point(21, 18);
            this.grpFamily.Name = "grpFamily";
            this.grpFamily.Size = new System.Drawing.Size(379, 122);
            this.grpFamily.TabIndex = 0;
            this.grpFamily.Text = "Street Address";
            // 
            // label34
            // 
            this.label34.Location = new System.Drawing.Point(7, 79);
            this.label34.Name = "label34";
            this.label34.Size = new System.Drawing.Size(52, 17);
            this.label34.TabIndex = 74;
            this.label34.Text = "Phone:";
            this.label34.TextAlign = System.Drawing.ContentAlignment.MiddleRight;
            // 
            // txtHomePhone
            // 
            this.txtHomePhone.EditValue = "";
            this.txtHomePhone.Location = new System.Drawing.Point(63, 77);
            this.txtHomePhone.Name = "txtHomePhone";
            this.txtHomePhone.Properties.ReadOnly = true;
            this.txtHomePhone.Size = new System.Drawing.Size(119, 20);
            this.txtHomePhone.TabIndex = 3;
            // 
            // txtPostCode
            // 
            this.txtPostCode.Location = new System.Drawing.Point(308, 51);
            this.txtPostCode.Name = "txtPostCode";
            this.txtPostCode.Properties.ReadOnly = true;
            this.txtPostCode.Size = new System.Drawing.Size(53, 20);
            this.txtPostCode.TabIndex = 2;
            // 
            // txtSuburb
            // 
            this.txtSuburb.Location = new System.Drawing.Point(63, 51);
            this.txtSuburb.Name = "txtSuburb";
            this.txtSuburb.Properties.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper;
            this.txtSuburb.Properties.ReadOnly = true;
            this.txtSuburb.Size = new System.Drawing.Size(175, 20);
            this.txtSuburb.TabIndex = 1;
            // 
            // txtAddress
            // 
            this.txtAddress.Location = new System.Drawing.Point(63, 25);
            this.txtAddress.Name = "txtAddress";
            this.txtAddress.Properties.ReadOnly = true;
            this.txtAddress.Size = new System.Drawing.Size(298, 20);
            this.txtAddress.TabIndex = 0;
            // 
            // xtabPermissions
            // 
            this.xtabPermissions.Controls.Add(this.permissionEditor);
            this.xtabPermissions.Name = "xtabPermissions";
            this.xtabPermissions.Size = new System.Drawing.Size(1025, 311);
            this.xtabPermissions.Text = "Permissions";
            // 
            // permissionEditor
            // 
            this.permissionEditor.GroupTitle = "Groups";
            this.permissionEditor.Location = new System.Drawing.Point(121, 6);
            this.permissionEditor.Name = "permissionEditor";
            this.permissionEditor.Orientation = System.Windows.Forms.Orientation.Vertical;
            this.permissionEditor.PermissionTitle = "Permissions";
            this.permissionEditor.Size = new System.Drawing.Size(535, 272);
            this.permissionEditor.TabIndex = 0;
            // 
            // xtabGL
            // 
            this.xtabGL.Controls.Add(this.txtCostRate);
            this.xtabGL.Controls.Add(this.labelControl17);
            this.xtabGL.Controls.Add(this.grpChargRates);
            this.xtabGL.Name = "xtabGL";
            this.xtabGL.Size = new System.Drawing.Size(1025, 311);
            this.xtabGL.Text = "G/L";
            // 
            // txtCostRate
            // 
            this.txtCostRate.Location = new System.Drawing.Point(382, 23);
            this.txtCostRate.MenuManager = this.mnuMain;
            this.txtCostRate.Name = "txtCostRate";
            this.txtCostRate.Size = new System.Drawing.Size(100, 20);
            this.txtCostRate.TabIndex = 1;
            // 
            // labelControl17
            // 
            this.labelControl17.Location = new System.Drawing.Point(319, 26);
            this.labelControl17.Name = "labelControl17";
            this.labelControl17.Size = new System.Drawing.Size(55, 13);
            this.labelControl17.TabIndex = 3;
            this.labelControl17.Text = "Cost Rate: ";
            // 
            // grpChargRates
            // 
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
            this.grpChargRates.Location = new System.Drawing.Point(21, 3);
            this.grpChargRates.Name = "grpChargRates";
            this.grpChargRates.Size = new System.Drawing.Size(292, 270);
            this.grpChargRates.TabIndex = 0;
            this.grpChargRates.Text = "Charge Rates";
            // 
            // txtChargeRate8
            // 
            this.txtChargeRate8.Location = new System.Drawing.Point(181, 240);
            this.txtChargeRate8.Name = "txtChargeRate8";
            this.txtChargeRate8.Size = new System.Drawing.Size(100, 20);
            this.txtChargeRate8.TabIndex = 8;
            // 
            // lblChargeRate8
            // 
            this.lblChargeRate8.Location = new System.Drawing.Point(15, 243);
            this.lblChargeRate8.Name = "lblChargeRate8";
            this.lblChargeRate8.Size = new System.Drawing.Size(77, 13);
            this.lblChargeRate8.TabIndex = 7;
            this.lblChargeRate8.Text = "Charge Rate 8: ";
            // 
            // txtChargeRate7
            // 
            this.txtChargeRate7.Location = new System.Drawing.Point(181, 214);
            this.txtChargeRate7.Name = "txtChargeRate7";
            this.txtChargeRate7.Size = new System.Drawing.Size(100, 20);
            this.txtChargeRate7.TabIndex = 7;
            // 
            // lblChargeRate7
            // 
            this.lblChargeRate7.Location = new System.Drawing.Point(15, 217);
            this.lblChargeRate7.Name = "lblChargeRate7";
            this.lblChargeRate7.Size = new System.Drawing.Size(77, 13);
            this.lblChargeRate7.TabIndex = 9;
            this.lblChargeRate7.Text = "Charge Rate 7: ";
            // 
            // txtChargeRate6
            // 
            this.txtChargeRate6.Location = new System.Drawing.Point(181, 188);
            this.txtChargeRate6.Name = "txtChargeRate6";
            this.txtChargeRate6.Size = new System.Drawing.Size(100, 20);
            this.txtChargeRate6.TabIndex = 6;
            // 
            // lblChargeRate6
            // 
            this.lblChargeRate6.Location = new System.Drawing.Point(15, 191);
            this.lblChargeRate6.Name = "lblChargeRate6";
            this.lblChargeRate6.Size = new System.Drawing.Size(77, 13);
            this.lblChargeRate6.TabIndex = 3;
            this.lblChargeRate6.Text = "Charge Rate 6: ";
            // 
            // txtChargeRate5
            // 
            this.txtChargeRate5.Location = new System.Drawing.Point(181, 162);
            this.txtChargeRate5.Name = "txtChargeRate5";
            this.txtChargeRate5.Size = new System.Drawing.Size(100, 20);
            this.txtChargeRate5.TabIndex = 5;
            // 
            // lblChargeRate5
            // 
            this.lblChargeRate5.Location = new System.Drawing.Point(15, 165);
            this.lblChargeRate5.Name = "lblChargeRate5";
            this.lblChargeRate5.Size = new System.Drawing.Size(77, 13);
            this.lblChargeRate5.TabIndex = 8;
            this.lblChargeRate5.Text = "Charge Rate 5: ";
            // 
            // txtChargeRate4
            // 
            this.txtChargeRate4.Location = new System.Drawing.Point(181, 136);
            this.txtChargeRate4.Name = "txtChargeRate4";
            this.txtChargeRate4.Size = new System.Drawing.Size(100, 20);
            this.txtChargeRate4.TabIndex = 4;
            // 
            // lblChargeRate4
            // 
            this.lblChargeRate4.Location = new System.Drawing.Point(15, 139);
            this.lblChargeRate4.Name = "lblChargeRate4";
            this.lblChargeRate4.Size = new System.Drawing.Size(77, 13);
            this.lblChargeRate4.TabIndex = 4;
            this.lblChargeRate4.Text = "Charge Rate 4: ";
            // 
            // txtChargeRate3
            // 
            this.txtChargeRate3.Location = new System.Drawing.Point(181, 110);
            this.txtChargeRate3.Name = "txtChargeRate3";
            this.txtChargeRate3.Size = new System.Drawing.Size(100, 20);
            this.txtChargeRate3.TabIndex = 3;
            // 
            // lblChargeRate3
            // 
            this.lblChargeRate3.Location = new System.Drawing.Point(15, 113);
            this.lblChargeRate3.Name = "lblChargeRate3";
            this.lblChargeRate3.Size = new System.Drawing.Size(77, 13);
            this.lblChargeRate3.TabIndex = 6;
            this.lblChargeRate3.Text = "Charge Rate 3: ";
            // 
            // txtChargeRate2
            // 
            this.txtChargeRate2.Location = new System.Drawing.Point(181, 84);
            this.txtChargeRate2.Name = "txtChargeRate2";
            this.txtChargeRate2.Size = new System.Drawing.Size(100, 20);
            this.txtChargeRate2.TabIndex = 2;
            // 
            // lblChargeRate2
            // 
            this.lblChargeRate2.Location = new System.Drawing.Point(15, 87);
            this.lblChargeRate2.Name = "lblChargeRate2";
            this.lblChargeRate2.Size = new System.Drawing.Size(77, 13);
            this.lblChargeRate2.TabIndex = 5;
            this.lblChargeRate2.Text = "Charge Rate 2: ";
            // 
            // txtChargeRate1
            // 
            this.txtChargeRate1.Location = new System.Drawing.Point(181, 58);
            this.txtChargeRate1.MenuManager = this.mnuMain;
            this.txtChargeRate1.Name = "txtChargeRate1";
            this.txtChargeRate1.Size = new System.Drawing.Size(100, 20);
            this.txtChargeRate1.TabIndex = 1;
            // 
            // lblChargeRate1
            // 
            this.lblChargeRate1.Location = new System.Drawing.Point(15, 61);
            this.lblChargeRate1.Name = "lblChargeRate1";
            this.lblChargeRate1.Size = new System.Drawing.Size(77, 13);
            this.lblChargeRate1.TabIndex = 2;
            this.lblChargeRate1.Text = "Charge Rate 1: ";
            // 
            // xtabEmergency
            // 
            this.xtabEmergency.Controls.Add(this.grpKin);
            this.xtabEmergency.Controls.Add(this.memoAllergies);
            this.xtabEmergency.Controls.Add(this.labelControl15);
            this.xtabEmergency.Controls.Add(this.labelControl14);
            this.xtabEmergency.Controls.Add(this.memoMeds);
            this.xtabEmergency.Name = "xtabEmergency";
            this.xtabEmergency.Size = new System.Drawing.Size(1025, 311);
            this.xtabEmergency.Text = "Emergency";
            // 
            // grpKin
            // 
            this.grpKin.Controls.Add(this.label35);
            this.grpKin.Controls.Add(this.label30);
            this.grpKin.Controls.Add(this.label29);
            this.grpKin.Controls.Add(this.label16);
            this.grpKin.Controls.Add(this.label21);
            this.grpKin.Controls.Add(this.label9);
            this.grpKin.Controls.Add(this.label8);
            this.grpKin.Controls.Add(this.label22);
            this.grpKin.Controls.Add(this.label23);
            this.grpKin.Controls.Add(this.txtInsurance);
            this.grpKin.Controls.Add(this.txtDentist);
            this.grpKin.Controls.Add(this.txtDoctor);
            this.grpKin.Controls.Add(this.txtRelationship);
            this.grpKin.Controls.Add(this.txtKinAddress);
            this.grpKin.Controls.Add(this.txtKinMobile);
            this.grpKin.Controls.Add(this.txtKinWork);
            this.grpKin.Controls.Add(this.txtKinHome);
            this.grpKin.Controls.Add(this.txtNextofKin);
            this.grpKin.Enabled = false;
            this.grpKin.Location = new System.Drawing.Point(11, 17);
            this.grpKin.Name = "grpKin";
            this.grpKin.Size = new System.Drawing.Size(300, 260);
            this.grpKin.TabIndex = 0;
            this.grpKin.Text = "Next of Kin";
            // 
            // label35
            // 
            this.label35.Location = new System.Drawing.Point(5, 231);
            this.label35.Name = "label35";
            this.label35.Size = new System.Drawing.Size(94, 21);
            this.label35.TabIndex = 48;
            this.label35.Text = "Health Insurance:";
            this.label35.TextAlign = System.Drawing.ContentAlignment.MiddleRight;
            // 
            // label30
            // 
            this.label30.Location = new System.Drawing.Point(13, 204);
            this.label30.Name = "label30";
            this.label30.Size = new System.Drawing.Size(86, 21);
            this.label30.TabIndex = 48;
            this.label30.Text = "Dentist/Number:";
            this.label30.TextAlign = System.Drawing.ContentAlignment.MiddleRight;
            // 
            // label29
            // 
            this.label29.Location = new System.Drawing.Point(13, 180);
            this.label29.Name = "label29";
            this.label29.Size = new System.Drawing.Size(86, 21);
            this.label29.TabIndex = 48;
            this.label29.Text = "Doctor/Number:";
            this.label29.TextAlign = System.Drawing.ContentAlignment.MiddleRight;
            // 
            // label16
            // 
            this.label16.Location = new System.Drawing.Point(30, 154);
            this.label16.Name = "label16";
            this.label16.Size = new System.Drawing.Size(69, 21);
            this.label16.TabIndex = 48;
            this.label16.Text = "Relationship:";
            this.label16.TextAlign = System.Drawing.ContentAlignment.MiddleRight;
            // 
            // label21
            // 
            this.label21.Location = new System.Drawing.Point(30, 128);
            this.label21.Name = "label21";
            this.label21.Size = new System.Drawing.Size(69, 21);
            this.label21.TabIndex = 48;
            this.label21.Text = "Address:";
            this.label21.TextAlign = System.Drawing.ContentAlignment.MiddleRight;
            // 
            // label9
            // 
            this.label9.Location = new System.Drawing.Point(46, 78);
            this.label9.Name = "label9";
            this.label9.Size = new System.Drawing.Size(53, 21);
            this.label9.TabIndex = 49;
            this.label9.Text = "Mobile:";
            this.label9.TextAlign = System.Drawing.ContentAlignment.MiddleRight;
            // 
            // label8
            // 
            this.label8.Location = new System.Drawing.Point(46, 102);
            this.label8.Name = "label8";
            this.label8.Size = new System.Drawing.Size(53, 21);
            this.label8.TabIndex = 49;
            this.label8.Text = "Work:";
            this.label8.TextAlign = System.Drawing.ContentAlignment.MiddleRight;
            // 
            // label22
            // 
            this.label22.Location = new System.Drawing.Point(27, 54);
            this.label22.Name = "label22";
            this.label22.Size = new System.Drawing.Size(72, 21);
            this.label22.TabIndex = 49;
            this.label22.Text = "Home:";
            this.label22.TextAlign = System.Drawing.ContentAlignment.MiddleRight;
            // 
            // label23
            // 
            this.label23.Location = new System.Drawing.Point(27, 29);
            this.label23.Name = "label23";
            this.label23.Size = new System.Drawing.Size(72, 21);
            this.label23.TabIndex = 50;
            this.label23.Text = "Next of Kin:";
            this.label23.TextAlign = System.Drawing.ContentAlignment.MiddleRight;
            // 
            // txtInsurance
            // 
            this.txtInsurance.EditValue = "";
            this.txtInsurance.Location = new System.Drawing.Point(102, 231);
            this.txtInsurance.Name = "txtInsurance";
            this.txtInsurance.Size = new System.Drawing.Size(192, 20);
            this.txtInsurance.TabIndex = 8;
            // 
            // txtDentist
            // 
            this.txtDentist.EditValue = "";
            this.txtDentist.Location = new System.Drawing.Point(102, 205);
            this.txtDentist.Name = "txtDentist";
            this.txtDentist.Size = new System.Drawing.Size(192, 20);
            this.txtDentist.TabIndex = 7;
            // 
            // txtDoctor
            // 
            this.txtDoctor.EditValue = "";
            this.txtDoctor.Location = new System.Drawing.Point(102, 180);
            this.txtDoctor.Name = "txtDoctor";
            this.txtDoctor.Size = new System.Drawing.Size(192, 20);
            this.txtDoctor.TabIndex = 6;
            // 
            // txtRelationship
            // 
            this.txtRelationship.EditValue = "";
            this.txtRelationship.Location = new System.Drawing.Point(102, 154);
            this.txtRelationship.Name = "txtRelationship";
            this.txtRelationship.Size = new System.Drawing.Size(192, 20);
            this.txtRelationship.TabIndex = 5;
            // 
            // txtKinAddress
            // 
            this.txtKinAddress.EditValue = "";
            this.txtKinAddress.Location = new System.Drawing.Point(102, 128);
            this.txtKinAddress.Name = "txtKinAddress";
            this.txtKinAddress.Size = new System.Drawing.Size(192, 20);
            this.txtKinAddress.TabIndex = 4;
            // 
            // txtKinMobile
            // 
            this.txtKinMobile.EditValue = "";
            this.txtKinMobile.Location = new System.Drawing.Point(102, 79);
            this.txtKinMobile.Name = "txtKinMobile";
            this.txtKinMobile.Properties.Appearance.Font = new System.Drawing.Font("Tahoma", 8.25F, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.txtKinMobile.Properties.Appearance.Options.UseFont = true;
            this.txtKinMobile.Size = new System.Drawing.Size(146, 20);
            this.txtKinMobile.TabIndex = 2;
            // 
            // txtKinWork
            // 
            this.txtKinWork.EditValue = "";
            this.txtKinWork.Location = new System.Drawing.Point(102, 103);
            this.txtKinWork.Name = "txtKinWork";
            this.txtKinWork.Properties.Appearance.Font = new System.Drawing.Font("Tahoma", 8.25F, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.txtKinWork.Properties.Appearance.Options.UseFont = true;
            this.txtKinWork.Size = new System.Drawing.Size(146, 20);
            this.txtKinWork.TabIndex = 3;
            // 
            // txtKinHome
            // 
            this.txtKinHome.EditValue = "";
            this.txtKinHome.Location = new System.Drawing.Point(102, 54);
            this.txtKinHome.Name = "txtKinHome";
            this.txtKinHome.Properties.Appearance.Font = new System.Drawing.Font("Tahoma", 8.25F, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.txtKinHome.Properties.Appearance.Options.UseFont = true;
            this.txtKinHome.Size = new System.Drawing.Size(146, 20);
            this.txtKinHome.TabIndex = 1;
            // 
            // txtNextofKin
            // 
            this.txtNextofKin.EditValue = "";
            this.txtNextofKin.Location = new System.Drawing.Point(102, 29);
            this.txtNextofKin.Name = "txtNextofKin";
            this.txtNextofKin.Size = new System.Drawing.Size(192, 20);
            this.txtNextofKin.TabIndex = 0;
            // 
            // memoAllergies
            // 
            this.memoAllergies.Anchor = ((System.Windows.Forms.AnchorStyles)((((System.Windows.Forms.AnchorStyles.Top | System.Windows.Forms.AnchorStyles.Bottom) 
            | System.Windows.Forms.AnchorStyles.Left) 
            | System.Windows.Forms.AnchorStyles.Right)));
            this.memoAllergies.Location = new System.Drawing.Point(315, 33);
            this.memoAllergies.Name = "memoAllergies";
            this.memoAllergies.Properties.Appearance.Font = new System.Drawing.Font("Tahoma", 9.75F, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.memoAllergies.Properties.Appearance.Options.UseFont = true;
            this.memoAllergies.Properties.ReadOnly = true;
            this.memoAllergies.Size = new System.Drawing.Size(431, 124);
            this.memoAllergies.TabIndex = 1;
            // 
            // labelControl15
            // 
            this.labelControl15.Location = new System.Drawing.Point(319, 161);
            this.labelControl15.Name = "labelControl15";
            this.labelControl15.Size = new System.Drawing.Size(56, 13);
            this.labelControl15.TabIndex = 1;
            this.labelControl15.Text = "Medications";
            // 
            // labelControl14
            // 
            this.labelControl14.Location = new System.Drawing.Point(319, 15);
            this.labelControl14.Name = "labelControl14";
            this.labelControl14.Size = new System.Drawing.Size(40, 13);
            this.labelControl14.TabIndex = 1;
            this.labelControl14.Text = "Allergies";
            // 
            // memoMeds
            // 
            this.memoMeds.Anchor = ((System.Windows.Forms.AnchorStyles)((((System.Windows.Forms.AnchorStyles.Top | System.Windows.Forms.AnchorStyles.Bottom) 
            | System.Windows.Forms.AnchorStyles.Left) 
            | System.Windows.Forms.AnchorStyles.Right)));
            this.memoMeds.Location = new System.Drawing.Point(315, 178);
            this.memoMeds.Name = "memoMeds";
            this.memoMeds.Properties.Appearance.Font = new System.Drawing.Font("Tahoma", 9.75F, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.memoMeds.Properties.Appearance.Options.UseFont = true;
            this.memoMeds.Properties.ReadOnly = true;
            this.memoMeds.Size = new System.Drawing.Size(431, 104);
            this.memoMeds.TabIndex = 2;
            // 
            // xtabLicenses
            // 
            this.xtabLicenses.AutoScroll = true;
            this.xtabLicenses.Controls.Add(this.xdgCerts);
            this.xtabLicenses.Controls.Add(this.xdgLicenses);
            this.xtabLicenses.Name = "xtabLicenses";
            this.xtabLicenses.Size = new System.Drawing.Size(1025, 311);
            this.xtabLicenses.Text = "Licenses && Certifications";
            // 
            // xdgCerts
            // 
            this.xdgCerts.DataSource = this.bsCertifications;
            this.xdgCerts.Dock = System.Windows.Forms.DockStyle.Fill;
            this.xdgCerts.Location = new System.Drawing.Point(0, 0);
            this.xdgCerts.MainView = this.gvwCerts;
            this.xdgCerts.MenuManager = this.mnuMain;
            this.xdgCerts.Name = "xdgCerts";
            this.xdgCerts.RepositoryItems.AddRange(new DevExpress.XtraEditors.Repository.RepositoryItem[] {
            this.lupCertGroups,
            this.lupCertTypes,
            this.lupCertCats,
            this.lupAssets,
            this.lupEmps});
            this.xdgCerts.Size = new System.Drawing.Size(1025, 311);
            this.xdgCerts.TabIndex = 28;
            this.xdgCerts.ViewCollection.AddRange(new DevExpress.XtraGrid.Views.Base.BaseView[] {
            this.gvwCerts});
            // 
            // bsCertifications
            // 
            this.bsCertifications.DataSource = typeof(NorlaVio.BusinessEntities.Certification);
            // 
            // gvwCerts
            // 
            this.gvwCerts.Appearance.ColumnFilterButton.BackColor = System.Drawing.Color.FromArgb(((int)(((byte)(57)))), ((int)(((byte)(87)))), ((int)(((byte)(138)))));
            this.gvwCerts.Appearance.ColumnFilterButton.BorderColor = System.Drawing.Color.FromArgb(((int)(((byte)(57)))), ((int)(((byte)(87)))), ((int)(((byte)(138)))));
            this.gvwCerts.Appearance.ColumnFilterButton.ForeColor = System.Drawing.Color.FromArgb(((int)(((byte)(239)))), ((int)(((byte)(235)))), ((int)(((byte)(220)))));
            this.gvwCerts.Appearance.ColumnFilterButton.Options.UseBackColor = true;
            this.gvwCerts.Appearance.ColumnFilterButton.Options.UseBorderColor = true;
            this.gvwCerts.Appearance.ColumnFilterButton.Options.UseForeColor = true;
            this.gvwCerts.Appearance.ColumnFilterButtonActive.BackColor = System.Drawing.Color.FromArgb(((int)(((byte)(81)))), ((int)(((byte)(109)))), ((int)(((byte)(158)))));
            this.gvwCerts.Appearance.ColumnFilterButtonActive.BorderColor = System.Drawing.Color.FromArgb(((int)(((byte)(81)))), ((int)(((byte)(109)))), ((int)(((byte)(158)))));
            this.gvwCerts.Appearance.ColumnFilterButtonActive.ForeColor = System.Drawing.Color.FromArgb(((int)(((byte)(239)))), ((int)(((byte)(235)))), ((int)(((byte)(220)))));
            this.gvwCerts.Appearance.ColumnFilterButtonActive.Options.UseBackColor = true;
            this.gvwCerts.Appearance.ColumnFilterButtonActive.Options.UseBorderColor = true;
            this.gvwCerts.Appearance.ColumnFilterButtonActive.Options.UseForeColor = true;
            this.gvwCerts.Appearance.Empty.BackColor = System.Drawing.Color.FromArgb(((int)(((byte)(239)))), ((int)(((byte)(235)))), ((int)(((byte)(220)))));
            this.gvwCerts.Appearance.Empty.BackColor2 = System.Drawing.Color.White;
            this.gvwCerts.Appearance.Empty.Options.UseBackColor = true;
            this.gvwCerts.Appearance.EvenRow.BackColor = System.Drawing.Color.FromArgb(((int)(((byte)(229)))), ((int)(((byte)(234)))), ((int)(((byte)(237)))));
            this.gvwCerts.Appearance.EvenRow.ForeColor = System.Drawing.Color.Black;
            this.gvwCerts.Appearance.EvenRow.Options.UseBackColor = true;
            this.gvwCerts.Appearance.EvenRow.Options.UseForeColor = true;
            this.gvwCerts.Appearance.FilterCloseButton.BackColor = System.Drawing.Color.FromArgb(((int)(((byte)(57)))), ((int)(((byte)(87)))), ((int)(((byte)(138)))));
            this.gvwCerts.Appearance.FilterCloseButton.BorderColor = System.Drawing.Color.FromArgb(((int)(((byte)(57)))), ((int)(((byte)(87)))), ((int)(((byte)(138)))));
            this.gvwCerts.Appearance.FilterCloseButton.ForeColor = System.Drawing.Color.FromArgb(((int)(((byte)(239)))), ((int)(((byte)(235)))), ((int)(((byte)(220)))));
            this.gvwCerts.Appearance.FilterCloseButton.Options.UseBackColor = true;
            this.gvwCerts.Appearance.FilterCloseButton.Options.UseBorderColor = true;
            this.gvwCerts.Appearance.FilterCloseButton.Options.UseForeColor = true;
            this.gvwCerts.Appearance.FilterPanel.BackColor = System.Drawing.Color.FromArgb(((int)(((byte)(239)))), ((int)(((byte)(235)))), ((int)(((byte)(220)))));
            this.gvwCerts.Appearance.FilterPanel.BackColor2 = System.Drawing.Color.White;
            this.gvwCerts.Appearance.FilterPanel.ForeColor = System.Drawing.Color.FromArgb(((int)(((byte)(57)))), ((int)(((byte)(87)))), ((int)(((byte)(138)))));
            this.gvwCerts.Appearance.FilterPanel.Options.UseBackColor = true;
            this.gvwCerts.Appearance.FilterPanel.Options.UseForeColor = true;
            this.gvwCerts.Appearance.FixedLine.BackColor = System.Drawing.Color.FromArgb(((int)(((byte)(167)))), ((int)(((byte)(178)))), ((int)(((byte)(185)))));
            this.gvwCerts.Appearance.FixedLine.Options.UseBackColor = true;
            this.gvwCerts.Appearance.FocusedCell.BackColor = System.Drawing.Color.White;
            this.gvwCerts.Appearance.FocusedCell.ForeColor = System.Drawing.Color.Black;
            this.gvwCerts.Appearance.FocusedCell.Options.UseBackColor = true;
            this.gvwCerts.Appearance.FocusedCell.Options.UseForeColor = true;
            this.gvwCerts.Appearance.FocusedRow.BackColor = System.Drawing.Color.FromArgb(((int)(((byte)(57)))), ((int)(((byte)(87)))), ((int)(((byte)(138)))));
            this.gvwCerts.Appearance.FocusedRow.ForeColor = System.Drawing.Color.White;
            this.gvwCerts.Appearance.FocusedRow.Options.UseBackColor = true;
            this.gvwCerts.Appearance.FocusedRow.Options.UseForeColor = true;
            this.gvwCerts.Appearance.FooterPanel.BackColor = System.Drawing.Color.FromArgb(((int)(((byte)(57)))), ((int)(((byte)(87)))), ((int)(((byte)(138)))));
            this.gvwCerts.Appearance.FooterPanel.BorderColor = System.Drawing.Color.FromArgb(((int)(((byte)(57)))), ((int)(((byte)(87)))), ((int)(((byte)(138)))));
            this.gvwCerts.Appearance.FooterPanel.ForeColor = System.Drawing.Color.FromArgb(((int)(((byte)(239)))), ((int)(((byte)(235)))), ((int)(((byte)(220)))));
            this.gvwCerts.Appearance.FooterPanel.Options.UseBackColor = true;
            this.gvwCerts.Appearance.FooterPanel.Options.UseBorderColor = true;
            this.gvwCerts.Appearance.FooterPanel.Options.UseForeColor = true;
            this.gvwCerts.Appearance.GroupButton.BackColor = System.Drawing.Color.FromArgb(((int)(((byte)(57)))), ((int)(((byte)(87)))), ((int)(((byte)(138)))));
            this.gvwCerts.Appearance.GroupButton.BorderColor = System.Drawing.Color.FromArgb(((int)(((byte)(57)))), ((int)(((byte)(87)))), ((int)(((byte)(138)))));
            this.gvwCerts.Appearance.GroupButton.ForeColor = System.Drawing.Color.FromArgb(((int)(((byte)(239)))), ((int)(((byte)(235)))), ((int)(((byte)(220)))));
            this.gvwCerts.Appearance.GroupButton.Options.UseBackColor = true;
            this.gvwCerts.Appearance.GroupButton.Options.UseBorderColor = true;
            this.gvwCerts.Appearance.GroupButton.Options.UseForeColor = true;
            this.gvwCerts.Appearance.GroupFooter.BackColor = System.Drawing.Color.FromArgb(((int)(((byte)(81)))), ((int)(((byte)(109)))), ((int)(((byte)(158)))));
            this.gvwCerts.Appearance.GroupFooter.BorderColor = System.Drawing.Color.FromArgb(((int)(((byte)(81)))), ((int)(((byte)(109)))), ((int)(((byte)(158)))));
            this.gvwCerts.Appearance.GroupFooter.ForeColor = System.Drawing.Color.FromArgb(((int)(((byte)(239)))), ((int)(((byte)(235)))), ((int)(((byte)(220)))));
            this.gvwCerts.Appearance.GroupFooter.Options.UseBackColor = true;
            this.gvwCerts.Appearance.GroupFooter.Options.UseBorderColor = true;
            this.gvwCerts.Appearance.GroupFooter.Options.UseForeColor = true;
            this.gvwCerts.Appearance.GroupPanel.BackColor = System.Drawing.Color.FromArgb(((int)(((byte)(239)))), ((int)(((byte)(235)))), ((int)(((byte)(220)))));
            this.gvwCerts.Appearance.GroupPanel.BackColor2 = System.Drawing.Color.White;
            this.gvwCerts.Appearance.GroupPanel.ForeColor = System.Drawing.Color.Black;
            this.gvwCerts.Appearance.GroupPanel.Options.UseBackColor = true;
            this.gvwCerts.Appearance.GroupPanel.Options.UseForeColor = true;
            this.gvwCerts.Appearance.GroupRow.BackColor = System.Drawing.Color.FromArgb(((int)(((byte)(81)))), ((int)(((byte)(109)))), ((int)(((byte)(158)))));
            this.gvwCerts.Appearance.GroupRow.BorderColor = System.Drawing.Color.FromArgb(((int)(((byte)(81)))), ((int)(((byte)(109)))), ((int)(((byte)(158)))));
            this.gvwCerts.Appearance.GroupRow.ForeColor = System.Drawing.Color.FromArgb(((int)(((byte)(239)))), ((int)(((byte)(235)))), ((int)(((byte)(220)))));
            this.gvwCerts.Appearance.GroupRow.Options.UseBackColor = true;
            this.gvwCerts.Appearance.GroupRow.Options.UseBorderColor = true;
            this.gvwCerts.Appearance.GroupRow.Options.UseForeColor = true;
            this.gvwCerts.Appearance.HeaderPanel.BackColor = System.Drawing.Color.FromArgb(((int)(((byte)(81)))), ((int)(((byte)(109)))), ((int)(((byte)(158)))));
            this.gvwCerts.Appearance.HeaderPanel.BorderColor = System.Drawing.Color.FromArgb(((int)(((byte)(81)))), ((int)(((byte)(109)))), ((int)(((byte)(158)))));
            this.gvwCerts.Appearance.HeaderPanel.ForeColor = System.Drawing.Color.FromArgb(((int)(((byte)(0)))), ((int)(((byte)(0)))), ((int)(((byte)(64)))));
            this.gvwCerts.Appearance.HeaderPanel.Options.UseBackColor = true;
            this.gvwCerts.Appearance.HeaderPanel.Options.UseBorderColor = true;
            this.gvwCerts.Appearance.HeaderPanel.Options.UseForeColor = true;
            this.gvwCerts.Appearance.HeaderPanel.Options.UseTextOptions = true;
            this.gvwCerts.Appearance.HeaderPanel.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center;
            this.gvwCerts.Appearance.HeaderPanel.TextOptions.WordWrap = DevExpress.Utils.WordWrap.Wrap;
            this.gvwCerts.Appearance.HideSelectionRow.BackColor = System.Drawing.Color.FromArgb(((int)(((byte)(128)))), ((int)(((byte)(153)))), ((int)(((byte)(195)))));
            this.gvwCerts.Appearance.HideSelectionRow.ForeColor = System.Drawing.Color.FromArgb(((int)(((byte)(239)))), ((int)(((byte)(235)))), ((int)(((byte)(220)))));
            this.gvwCerts.Appearance.HideSelectionRow.Options.UseBackColor = true;
            this.gvwCerts.Appearance.HideSelectionRow.Options.UseForeColor = true;
            this.gvwCerts.Appearance.HorzLine.BackColor = System.Drawing.Color.FromArgb(((int)(((byte)(167)))), ((int)(((byte)(178)))), ((int)(((byte)(185)))));
            this.gvwCerts.Appearance.HorzLine.Options.UseBackColor = true;
            this.gvwCerts.Appearance.OddRow.BackColor = System.Drawing.Color.FromArgb(((int)(((byte)(249)))), ((int)(((byte)(251)))), ((int)(((byte)(252)))));
            this.gvwCerts.Appearance.OddRow.ForeColor = System.Drawing.Color.Black;
            this.gvwCerts.Appearance.OddRow.Options.UseBackColor = true;
            this.gvwCerts.Appearance.OddRow.Options.UseForeColor = true;
            this.gvwCerts.Appearance.Preview.BackColor = System.Drawing.Color.FromArgb(((int)(((byte)(251)))), ((int)(((byte)(250)))), ((int)(((byte)(248)))));
            this.gvwCerts.Appearance.Preview.Font = new System.Drawing.Font("Verdana", 7.5F);
            this.gvwCerts.Appearance.Preview.ForeColor = System.Drawing.Color.FromArgb(((int)(((byte)(57)))), ((int)(((byte)(87)))), ((int)(((byte)(138)))));
            this.gvwCerts.Appearance.Preview.Options.UseBackColor = true;
            this.gvwCerts.Appearance.Preview.Options.UseFont = true;
            this.gvwCerts.Appearance.Preview.Options.UseForeColor = true;
            this.gvwCerts.Appearance.Row.BackColor = System.Drawing.Color.FromArgb(((int)(((byte)(249)))), ((int)(((byte)(251)))), ((int)(((byte)(252)))));
            this.gvwCerts.Appearance.Row.ForeColor = System.Drawing.Color.Black;
            this.gvwCerts.Appearance.Row.Options.UseBackColor = true;
            this.gvwCerts.Appearance.Row.Options.UseForeColor = true;
            this.gvwCerts.Appearance.RowSeparator.BackColor = System.Drawing.Color.FromArgb(((int)(((byte)(239)))), ((int)(((byte)(235)))), ((int)(((byte)(220)))));
            this.gvwCerts.Appearance.RowSeparator.BackColor2 = System.Drawing.Color.White;
            this.gvwCerts.Appearance.RowSeparator.Options.UseBackColor = true;
            this.gvwCerts.Appearance.SelectedRow.BackColor = System.Drawing.Color.FromArgb(((int)(((byte)(107)))), ((int)(((byte)(133)))), ((int)(((byte)(179)))));
            this.gvwCerts.Appearance.SelectedRow.ForeColor = System.Drawing.Color.FromArgb(((int)(((byte)(239)))), ((int)(((byte)(235)))), ((int)(((byte)(220)))));
            this.gvwCerts.Appearance.SelectedRow.Options.UseBackColor = true;
            this.gvwCerts.Appearance.SelectedRow.Options.UseForeColor = true;
            this.gvwCerts.Appearance.TopNewRow.BackColor = System.Drawing.Color.White;
            this.gvwCerts.Appearance.TopNewRow.Options.UseBackColor = true;
            this.gvwCerts.Appearance.VertLine.BackColor = System.Drawing.Color.FromArgb(((int)(((byte)(167)))), ((int)(((byte)(178)))), ((int)(((byte)(185)))));
            this.gvwCerts.Appearance.VertLine.Options.UseBackColor = true;
            this.gvwCerts.ColumnPanelRowHeight = 35;
            this.gvwCerts.Columns.AddRange(new DevExpress.XtraGrid.Columns.GridColumn[] {
            this.gridColumn1,
            this.colCertName,
            this.colCertGroup,
            this.colCertType,
            this.colCertCat,
            this.colCertAssets,
            this.colCertDocs,
            this.colCertAuthorised,
            this.colCertDate,
            this.colCertExpiry,
            this.colCertApproval});
            this.gvwCerts.FocusRectStyle = DevExpress.XtraGrid.Views.Grid.DrawFocusRectStyle.CellFocus;
            this.gvwCerts.GridControl = this.xdgCerts;
            this.gvwCerts.GroupFormat = "[#image]{1} {2}";
            this.gvwCerts.Name = "gvwCerts";
            this.gvwCerts.OptionsBehavior.AllowIncrementalSearch = true;
            this.gvwCerts.OptionsBehavior.Editable = false;
            this.gvwCerts.OptionsView.ColumnAutoWidth = false;
            this.gvwCerts.OptionsView.EnableAppearanceEvenRow = true;
            this.gvwCerts.OptionsView.EnableAppearanceOddRow = true;
            this.gvwCerts.OptionsView.ShowFooter = true;
            this.gvwCerts.DoubleClick += new System.EventHandler(this.gvwCerts_DoubleClick);
            // 
            // gridColumn1
            // 
            this.gridColumn1.FieldName = "ID";
            this.gridColumn1.Name = "gridColumn1";
            this.gridColumn1.Width = 100;
            // 
            // colCertName
            // 
            this.colCertName.Caption = "Certification Name";
            this.colCertName.FieldName = "CertifName";
            this.colCertName.Name = "colCertName";
            this.colCertName.Summary.AddRange(new DevExpress.XtraGrid.GridSummaryItem[] {
            new DevExpress.XtraGrid.GridColumnSummaryItem(DevExpress.Data.SummaryItemType.Count, "CertifName", "{0}")});
            this.colCertName.Visible = true;
            this.colCertName.VisibleIndex = 0;
            this.colCertName.Width = 203;
            // 
            // colCertGroup
            // 
            this.colCertGroup.Caption = "Group";
            this.colCertGroup.ColumnEdit = this.lupCertGroups;
            this.colCertGroup.FieldName = "GroupID";
            this.colCertGroup.Name = "colCertGroup";
            this.colCertGroup.Visible = true;
            this.colCertGroup.VisibleIndex = 5;
            this.colCertGroup.Width = 100;
            // 
            // lupCertGroups
            // 
            this.lupCertGroups.AutoHeight = false;
            this.lupCertGroups.Buttons.AddRange(new DevExpress.XtraEditors.Controls.EditorButton[] {
            new DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)});
            this.lupCertGroups.DataSource = this.bsCertGroups;
            this.lupCertGroups.DisplayMember = "Description";
            this.lupCertGroups.Name = "lupCertGroups";
            this.lupCertGroups.NullText = "";
            this.lupCertGroups.ValueMember = "ID";
            // 
            // bsCertGroups
            // 
            this.bsCertGroups.DataSource = typeof(NorlaVio.BusinessEntities.CertificationGroup);
            // 
            // colCertType
            // 
            this.colCertType.Caption = "Type";
            this.colCertType.ColumnEdit = this.lupCertTypes;
            this.colCertType.FieldName = "TypeID";
            this.colCertType.Name = "colCertType";
            this.colCertType.Visible = true;
            this.colCertType.VisibleIndex = 4;
            this.colCertType.Width = 100;
            // 
            // lupCertTypes
            // 
            this.lupCertTypes.AutoHeight = false;
            this.lupCertTypes.Buttons.AddRange(new DevExpress.XtraEditors.Controls.EditorButton[] {
            new DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)});
            this.lupCertTypes.DataSource = this.bsCertTypes;
            this.lupCertTypes.DisplayMember = "Description";
            this.lupCertTypes.Name = "lupCertTypes";
            this.lupCertTypes.NullText = "";
            this.lupCertTypes.ValueMember = "ID";
            // 
            // bsCertTypes
            // 
            this.bsCertTypes.DataSource = typeof(NorlaVio.BusinessEntities.CertificationType);
            // 
            // colCertCat
            // 
            this.colCertCat.Caption = "Category";
            this.colCertCat.ColumnEdit = this.lupCertCats;
            this.colCertCat.FieldName = "CategoryID";
            this.colCertCat.Name = "colCertCat";
            this.colCertCat.Visible = true;
        }

        #endregion

    }
}

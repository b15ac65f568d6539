namespace NorlaVio.UserInterface
{
    using System;

    public partial class CRUDEquipment : DevExpress.XtraEditors.XtraForm
    {
        #region Declarations ...

        private void InitializeComponentPart5()
        {

            //  
            // txtChargeRate8
            //
            this.txtChargeRate8.Properties.ReadOnly = true;

            this.txtChargeRate8.Size = new System.Drawing.Size(82, 20);
            this.txtChargeRate8.TabIndex = 8;

            // 
            // lblChargeRate8
            // 
            this.lblChargeRate8.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.Vertical;
            this.lblChargeRate8.Location = new System.Drawing.Point(15, 244);
            this.lblChargeRate8.Name = "lblChargeRate8";
            this.lblChargeRate8.Size = new System.Drawing.Size(126, 13);
            this.lblChargeRate8.TabIndex = 7;
            this.lblChargeRate8.Text = "Charge Rate 8: ";

            //  
            // txtChargeRate7
            // 
            this.txtChargeRate7.Location = new System.Drawing.Point(147, 215);
            this.txtChargeRate7.Name = "txtChargeRate7";
            this.txtChargeRate7.Properties.ReadOnly = true;
            this.txtChargeRate7.Size = new System.Drawing.Size(82, 20);
            this.txtChargeRate7.TabIndex = 7;
            // 
            // lblChargeRate7
            // 
            this.lblChargeRate7.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.Vertical;
            this.lblChargeRate7.Location = new System.Drawing.Point(15, 218);
            this.lblChargeRate7.Name = "lblChargeRate7";
            this.lblChargeRate7.Size = new System.Drawing.Size(126, 13);
            this.lblChargeRate7.TabIndex = 9;
            this.lblChargeRate7.Text = "Charge Rate 7: ";

            //  
            // txtChargeRate6
            // 
            this.txtChargeRate6.Location = new System.Drawing.Point(147, 189);
            this.txtChargeRate6.Name = "txtChargeRate6";
            this.txtChargeRate6.Properties.ReadOnly = true;
            this.txtChargeRate6.Size = new System.Drawing.Size(82, 20);
            this.txtChargeRate6.TabIndex = 6;

            // 
            // lblChargeRate6
            // 
            this.lblChargeRate6.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.Vertical;
            this.lblChargeRate6.Location = new System.Drawing.Point(15, 192);
            this.lblChargeRate6.Name = "lblChargeRate6";
            this.lblChargeRate6.Size = new System.Drawing.Size(126, 13);
            this.lblChargeRate6.TabIndex = 3;
            this.lblChargeRate6.Text = "Charge Rate 6: ";

            // 
            // txtChargeRate5
            // 
            this.txtChargeRate5.Location = new System.Drawing.Point(147, 163);
            this.txtChargeRate5.Name = "txtChargeRate5";
            this.txtChargeRate5.Properties.ReadOnly = true;
            this.txtChargeRate5.Size = new System.Drawing.Size(82, 20);
            this.txtChargeRate5.TabIndex = 5;
            // 
            // lblChargeRate5
            // 
            this.lblChargeRate5.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.Vertical;
            this.lblChargeRate5.Location = new System.Drawing.Point(15, 166);
            this.lblChargeRate5.Name = "lblChargeRate5";
            this.lblChargeRate5.Size = new System.Drawing.Size(126, 13);
            this.lblChargeRate5.TabIndex = 8;
            this.lblChargeRate5.Text = "Charge Rate 5: ";

            //  
            // txtChargeRate4
            //  
            this.txtChargeRate4.Location = new System.Drawing.Point(147, 137);
            this.txtChargeRate4.Name = "txtChargeRate4";
            this.txtChargeRate4.Properties.ReadOnly = true;
            this.txtChargeRate4.Size = new System.Drawing.Size(82, 20);
            this.txtChargeRate4.TabIndex = 4;

            // 
            // lblChargeRate4
            //  
            this.lblChargeRate4.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.Vertical;
            this.lblChargeRate4.Location = new System.Drawing.Point(15, 140);
            this.lblChargeRate4.Name = "lblChargeRate4";
            this.lblChargeRate4.Size = new System.Drawing.Size(126, 13);
            this.lblChargeRate4.TabIndex = 4;
            this.lblChargeRate4.Text = "Charge Rate 4: ";

            // 
            // txtChargeRate3
            // 
            this.txtChargeRate3.Location = new System.Drawing.Point(147, 111);
            this.txtChargeRate3.Name = "txtChargeRate3";
            this.txtChargeRate3.Properties.ReadOnly = true;
            this.txtChargeRate3.Size = new System.Drawing.Size(82, 20);
            this.txtChargeRate3.TabIndex = 3;
            // 
            // lblChargeRate3
            // 
            this.lblChargeRate3.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.Vertical;
            this.lblChargeRate3.Location = new System.Drawing.Point(15, 114);
            this.lblChargeRate3.Name = "lblChargeRate3";
            this.lblChargeRate3.Size = new System.Drawing.Size(126, 13);
            this.lblChargeRate3.TabIndex = 6;
            this.lblChargeRate3.Text = "Charge Rate 3: ";

            // 
            // txtChargeRate2
            // 
            this.txtChargeRate2.Location = new System.Drawing.Point(147, 85);
            this.txtChargeRate2.Name = "txtChargeRate2";
            this.txtChargeRate2.Properties.ReadOnly = true;
            this.txtChargeRate2.Size = new System.Drawing.Size(82, 20);
            this.txtChargeRate2.TabIndex = 2;
            // 
            // lblChargeRate2
            // 
            this.lblChargeRate2.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.Vertical;
            this.lblChargeRate2.Location = new System.Drawing.Point(15, 88);
            this.lblChargeRate2.Name = "lblChargeRate2";
            this.lblChargeRate2.Size = new System.Drawing.Size(126, 13);
            this.lblChargeRate2.TabIndex = 5;
            this.lblChargeRate2.Text = "Charge Rate 2: ";

            // 
            // txtChargeRate1
            // 
            this.txtChargeRate1.Location = new System.Drawing.Point(147, 59);
            this.txtChargeRate1.MenuManager = this.barManager;
            this.txtChargeRate1.Name = "txtChargeRate1";
            this.txtChargeRate1.Properties.ReadOnly = true;
            this.txtChargeRate1.Size = new System.Drawing.Size(82, 20);
            this.txtChargeRate1.TabIndex = 1;
            // 
            // lblChargeRate1
            // 
            this.lblChargeRate1.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.Vertical;
            this.lblChargeRate1.Location = new System.Drawing.Point(15, 62);
            this.lblChargeRate1.Name = "lblChargeRate1";
            this.lblChargeRate1.Size = new System.Drawing.Size(126, 13);
            this.lblChargeRate1.TabIndex = 2;
            this.lblChargeRate1.Text = "Charge Rate 1: ";


            // 
            // grpVehicle
            //     
            this.grpVehicle.Appearance.BackColor = System.Drawing.Color.FromArgb(245, 255, 245);
            this.grpVehicle.Appearance.BackColor2 = System.Drawing.Color.FromArgb(192, 255, 192);
            this.grpVehicle.Appearance.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.Vertical;
            this.grpVehicle.Appearance.Options.UseBackColor = true;
            this.grpVehicle.AppearanceCaption.BackColor = System.Drawing.Color.FromArgb(192, 255, 192);
            this.grpVehicle.AppearanceCaption.ForeColor = System.Drawing.Color.Black;
            this.grpVehicle.AppearanceCaption.Options.UseBackColor = true;
            this.grpVehicle.AppearanceCaption.Options.UseForeColor = true;
            this.grpVehicle.Controls.Add(this.txtVehicleRegoNum);
            this.grpVehicle.Controls.Add(this.label12);
            this.grpVehicle.Controls.Add(this.label11);
            this.grpVehicle.Controls.Add(this.dteVehicleRego);
            this.grpVehicle.Controls.Add(this.label7);
            this.grpVehicle.Controls.Add(this.txtEngineNum);
            this.grpVehicle.Controls.Add(this.txtVINNum);
            this.grpVehicle.Controls.Add(this.label10);
            this.grpVehicle.Location = new System.Drawing.Point(278, 195);
            this.grpVehicle.LookAndFeel.Style = DevExpress.LookAndFeel.LookAndFeelStyle.Office2003;
            this.grpVehicle.LookAndFeel.UseDefaultLookAndFeel = false;
            this.grpVehicle.Name = "grpVehicle";
            this.grpVehicle.Size = new System.Drawing.Size(342, 112);
            this.grpVehicle.TabIndex = 6;
            this.grpVehicle.Text = "Vehicle Details";
            // 
            // txtVehicleRegoNum
            // 
            this.txtVehicleRegoNum.EditValue = "";
            this.txtVehicleRegoNum.Location = new System.Drawing.Point(234, 75);
            this.txtVehicleRegoNum.Name = "txtVehicleRegoNum";
            this.txtVehicleRegoNum.Properties.AppearanceFocused.BackColor = System.Drawing.Color.FromArgb(192, 255, 192);
            this.txtVehicleRegoNum.Properties.AppearanceFocused.Options.UseBackColor = true;
            this.txtVehicleRegoNum.Properties.ReadOnly = true;
            this.txtVehicleRegoNum.Size = new System.Drawing.Size(97, 20);
            this.txtVehicleRegoNum.TabIndex = 3;
            this.txtVehicleRegoNum.EditValueChanged += new System.EventHandler(this.txtVehicleRegoNum_EditValueChanged);
            // 
            // label12
            // 
            this.label12.BackColor = System.Drawing.Color.Transparent;
            this.label12.Location = new System.Drawing.Point(173, 75);
            this.label12.Name = "label12";
            this.label12.Size = new System.Drawing.Size(58, 18);
            this.label12.TabIndex = 34;
            this.label12.Text = "Rego #: ";
            this.label12.TextAlign = System.Drawing.ContentAlignment.MiddleRight;
            // 
            // label11
            // 
            this.label11.BackColor = System.Drawing.Color.Transparent;
            this.label11.Location = new System.Drawing.Point(1, 74);
            this.label11.Name = "label11";
            this.label11.Size = new System.Drawing.Size(74, 18);
            this.label11.TabIndex = 34;
            this.label11.Text = "Rego Date: ";
            this.label11.TextAlign = System.Drawing.ContentAlignment.MiddleRight;
            // 
            // dteVehicleRego
            // 
            this.dteVehicleRego.EditValue = new System.DateTime(0L);
            this.dteVehicleRego.Location = new System.Drawing.Point(80, 75);
            this.dteVehicleRego.Name = "dteVehicleRego";
            this.dteVehicleRego.Properties.AppearanceFocused.BackColor = System.Drawing.Color.FromArgb(192, 255, 192);
            this.dteVehicleRego.Properties.AppearanceFocused.Options.UseBackColor = true;
            this.dteVehicleRego.Properties.Buttons.AddRange(new DevExpress.XtraEditors.Controls.EditorButton[] { new DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo) });
            this.dteVehicleRego.Properties.CalendarTimeProperties.Buttons.AddRange(new DevExpress.XtraEditors.Controls.EditorButton[] {new DevExpress.XtraEditors.Controls.EditorButton()});
            this.dteVehicleRego.Properties.ReadOnly = true;
            this.dteVehicleRego.Size = new System.Drawing.Size(84, 20);
            this.dteVehicleRego.TabIndex = 2;
            this.dteVehicleRego.EditValueChanged += new System.EventHandler(this.dteVehicleRego_EditValueChanged);
            // 
            // label7
            // 
            this.label7.BackColor = System.Drawing.Color.Transparent;
            this.label7.Location = new System.Drawing.Point(18, 49);
            this.label7.Name = "label7";
            this.label7.Size = new System.Drawing.Size(56, 18);
            this.label7.TabIndex = 23;
            this.label7.Text = "VIN #: ";
            this.label7.TextAlign = System.Drawing.ContentAlignment.MiddleRight;
            // 
            // txtEngineNum
            // 
            this.txtEngineNum.EditValue = "";
            this.txtEngineNum.Location = new System.Drawing.Point(80, 24);
            this.txtEngineNum.Name = "txtEngineNum";
            this.txtEngineNum.Properties.AppearanceFocused.BackColor = System.Drawing.Color.FromArgb(192, 255, 192);
            this.txtEngineNum.Properties.AppearanceFocused.Options.UseBackColor = true;
            this.txtEngineNum.Properties.ReadOnly = true;
            this.txtEngineNum.Size = new System.Drawing.Size(251, 20);
            this.txtEngineNum.TabIndex = 0;
            // 
            // txtVINNum
            // 
            this.txtVINNum.EditValue = "";
            this.txtVINNum.Location = new System.Drawing.Point(80, 49);
            this.txtVINNum.Name = "txtVINNum";
            this.txtVINNum.Properties.AppearanceFocused.BackColor = System.Drawing.Color.FromArgb(192, 255, 192);
            this.txtVINNum.Properties.AppearanceFocused.Options.UseBackColor = true;
            this.txtVINNum.Properties.ReadOnly = true;
            this.txtVINNum.Size = new System.Drawing.Size(251, 20);
            this.txtVINNum.TabIndex = 1;
            // 
            // label10
            // 
            this.label10.BackColor = System.Drawing.Color.Transparent;
            this.label10.Location = new System.Drawing.Point(15, 23);
            this.label10.Name = "label10";
            this.label10.Size = new System.Drawing.Size(59, 18);
            this.label10.TabIndex = 20;
            this.label10.Text = "Engine #: ";
            this.label10.TextAlign = System.Drawing.ContentAlignment.MiddleRight;
            // 
            // grpEquipSupplier
            // 
            this.grpEquipSupplier.Appearance.BackColor = System.Drawing.Color.FromArgb(245, 255, 245);
            this.grpEquipSupplier.Appearance.BackColor2 = System.Drawing.Color.FromArgb(192, 255, 192);
            this.grpEquipSupplier.Appearance.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.Vertical;
            this.grpEquipSupplier.Appearance.Options.UseBackColor = true;
            this.grpEquipSupplier.AppearanceCaption.BackColor = System.Drawing.Color.FromArgb(192, 255, 192);
            this.grpEquipSupplier.AppearanceCaption.ForeColor = System.Drawing.Color.Black;
            this.grpEquipSupplier.AppearanceCaption.Options.UseBackColor = true;
            this.grpEquipSupplier.AppearanceCaption.Options.UseForeColor = true;
            this.grpEquipSupplier.Controls.Add(this.xcbSuppliers);
            this.grpEquipSupplier.Controls.Add(this.txtSupplierInvoice);
            this.grpEquipSupplier.Controls.Add(this.label18);
            this.grpEquipSupplier.Controls.Add(this.label17);
            this.grpEquipSupplier.Controls.Add(this.label15);
            this.grpEquipSupplier.Controls.Add(this.dteInvDate);
            this.grpEquipSupplier.Location = new System.Drawing.Point(7, 195);
            this.grpEquipSupplier.LookAndFeel.Style = DevExpress.LookAndFeel.LookAndFeelStyle.Office2003;
            this.grpEquipSupplier.LookAndFeel.UseDefaultLookAndFeel = false;
            this.grpEquipSupplier.Name = "grpEquipSupplier";
            this.grpEquipSupplier.Size = new System.Drawing.Size(249, 98);
            this.grpEquipSupplier.TabIndex = 5;
            this.grpEquipSupplier.Text = "Supplier";
            // 
            // xcbSuppliers
            // 
            this.xcbSuppliers.Location = new System.Drawing.Point(88, 24);
            this.xcbSuppliers.Name = "xcbSuppliers";
            this.xcbSuppliers.Properties.AppearanceFocused.BackColor = System.Drawing.Color.FromArgb(192, 255, 192);
            this.xcbSuppliers.Properties.AppearanceFocused.Options.UseBackColor = true;
            this.xcbSuppliers.Properties.Buttons.AddRange(new DevExpress.XtraEditors.Controls.EditorButton[] { new DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo) });
            this.xcbSuppliers.Properties.Columns.AddRange(new DevExpress.XtraEditors.Controls.LookUpColumnInfo[] {new DevExpress.XtraEditors.Controls.LookUpColumnInfo("ID", "ID", 34, DevExpress.Utils.FormatType.Numeric, "", false, DevExpress.Utils.HorzAlignment.Far),new DevExpress.XtraEditors.Controls.LookUpColumnInfo("SupplierCode", "Supplier Code", 75, DevExpress.Utils.FormatType.None, "", true, DevExpress.Utils.HorzAlignment.Near),new DevExpress.XtraEditors.Controls.LookUpColumnInfo("SupplierName", "Supplier Name", 200, DevExpress.Utils.FormatType.None, "", true, DevExpress.Utils.HorzAlignment.Near)});
            this.xcbSuppliers.Properties.DataSource = this.bsSuppliers;
            this.xcbSuppliers.Properties.DisplayMember = "SupplierName";
            this.xcbSuppliers.Properties.DropDownRows = 10;
            this.xcbSuppliers.Properties.NullText = "";
            this.xcbSuppliers.Properties.PopupWidth = 350;
            this.xcbSuppliers.Properties.ReadOnly = true;
            this.xcbSuppliers.Properties.ValueMember = "ID";
            this.xcbSuppliers.Size = new System.Drawing.Size(145, 20);
            this.xcbSuppliers.TabIndex = 0;

            // 
            // bsSuppliers
            // 
            this.bsSuppliers.DataSource = typeof(NorlaVio.BusinessEntities.Supplier);
            // 
            // txtSupplierInvoice
            // 
            this.txtSupplierInvoice.EditValue = "";
            this.txtSupplierInvoice.Location = new System.Drawing.Point(88, 47);
            this.txtSupplierInvoice.Name = "txtSupplierInvoice";
            this.txtSupplierInvoice.Properties.AppearanceFocused.BackColor = System.Drawing.Color.FromArgb(192, 255, 192);
            this.txtSupplierInvoice.Properties.AppearanceFocused.Options.UseBackColor = true;
            this.txtSupplierInvoice.Properties.ReadOnly = true;
            this.txtSupplierInvoice.Size = new System.Drawing.Size(106, 20);
            this.txtSupplierInvoice.TabIndex = 1;
            // 
            // label18
            // 
            this.label18.BackColor = System.Drawing.Color.Transparent;
            this.label18.Location = new System.Drawing.Point(5, 70);
            this.label18.Name = "label18";
            this.label18.Size = new System.Drawing.Size(77, 20);
            this.label18.TabIndex = 4;
            this.label18.Text = "Invoice Date: ";
            this.label18.TextAlign = System.Drawing.ContentAlignment.MiddleRight;
            // 
            // label17
            // 
            this.label17.BackColor = System.Drawing.Color.Transparent;
            this.label17.Location = new System.Drawing.Point(23, 46);
            this.label17.Name = "label17";
            this.label17.Size = new System.Drawing.Size(62, 20);
            this.label17.TabIndex = 2;
            this.label17.Text = "Invoice #: ";
            this.label17.TextAlign = System.Drawing.ContentAlignment.MiddleRight;
            // 
            // label15
            // 
            this.label15.BackColor = System.Drawing.Color.Transparent;
            this.label15.Location = new System.Drawing.Point(5, 24);
            this.label15.Name = "label15";
            this.label15.Size = new System.Drawing.Size(80, 20);
            this.label15.TabIndex = 0;
            this.label15.Text = "Supplier Code: ";
            this.label15.TextAlign = System.Drawing.ContentAlignment.MiddleRight;
            // 
            // dteInvDate
            // 
            this.dteInvDate.EditValue = "";
            this.dteInvDate.Location = new System.Drawing.Point(88, 70);
            this.dteInvDate.Name = "dteInvDate";
            this.dteInvDate.Properties.AppearanceFocused.BackColor = System.Drawing.Color.FromArgb(192, 255, 192);
            this.dteInvDate.Properties.AppearanceFocused.Options.UseBackColor = true;
            this.dteInvDate.Properties.Buttons.AddRange(new DevExpress.XtraEditors.Controls.EditorButton[] { new DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo) });
            this.dteInvDate.Properties.CalendarTimeProperties.Buttons.AddRange(new DevExpress.XtraEditors.Controls.EditorButton[] {new DevExpress.XtraEditors.Controls.EditorButton()});
            this.dteInvDate.Properties.Mask.EditMask = "";
            this.dteInvDate.Properties.Mask.MaskType = DevExpress.XtraEditors.Mask.MaskType.None;
            this.dteInvDate.Properties.ReadOnly = true;
            this.dteInvDate.Size = new System.Drawing.Size(105, 20);
            this.dteInvDate.TabIndex = 2;

            // 
            // grpAssetDates
            // 
            this.grpAssetDates.Controls.Add(this.spinPurchaseValue);
            this.grpAssetDates.Controls.Add(this.spinSaleValue);
            this.grpAssetDates.Controls.Add(this.label35);
            this.grpAssetDates.Controls.Add(this.label34);
            this.grpAssetDates.Controls.Add(this.dteDestroyed);
            this.grpAssetDates.Controls.Add(this.dteAcquired);
            this.grpAssetDates.Controls.Add(this.label28);
            this.grpAssetDates.Controls.Add(this.label27);
            this.grpAssetDates.Location = new System.Drawing.Point(7, 117);
            this.grpAssetDates.Name = "grpAssetDates";
            this.grpAssetDates.ShowCaption = false;
            this.grpAssetDates.Size = new System.Drawing.Size(322, 61);
            this.grpAssetDates.TabIndex = 4;
            // 
            // spinPurchaseValue
            // 
            this.spinPurchaseValue.EditValue = new decimal(new int[] { 0, 0, 0, 0 });
            this.spinPurchaseValue.Location = new System.Drawing.Point(235, 8);
            this.spinPurchaseValue.Name = "spinPurchaseValue";
            this.spinPurchaseValue.Properties.AppearanceFocused.BackColor = System.Drawing.Color.FromArgb(192, 255, 192);
            this.spinPurchaseValue.Properties.AppearanceFocused.Options.UseBackColor = true;
            this.spinPurchaseValue.Properties.Buttons.AddRange(new DevExpress.XtraEditors.Controls.EditorButton[] {new DevExpress.XtraEditors.Controls.EditorButton()});
            this.spinPurchaseValue.Properties.DisplayFormat.FormatString = "0.00";
            this.spinPurchaseValue.Properties.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric;
            this.spinPurchaseValue.Properties.ReadOnly = true;
            this.spinPurchaseValue.Size = new System.Drawing.Size(79, 20);
            this.spinPurchaseValue.TabIndex = 2;
            // 
            // spinSaleValue
            // 
            this.spinSaleValue.EditValue = new decimal(new int[] { 0, 0, 0, 0 });
            this.spinSaleValue.Location = new System.Drawing.Point(235, 30);
            this.spinSaleValue.MenuManager = this.barManager;
            this.spinSaleValue.Name = "spinSaleValue";
            this.spinSaleValue.Properties.AppearanceFocused.BackColor = System.Drawing.Color.FromArgb(192, 255, 192);
            this.spinSaleValue.Properties.AppearanceFocused.Options.UseBackColor = true;
            this.spinSaleValue.Properties.Buttons.AddRange(new DevExpress.XtraEditors.Controls.EditorButton[] {new DevExpress.XtraEditors.Controls.EditorButton()});
            this.spinSaleValue.Properties.DisplayFormat.FormatString = "0.00";
            this.spinSaleValue.Properties.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric;
            this.spinSaleValue.Properties.ReadOnly = true;
            this.spinSaleValue.Size = new System.Drawing.Size(79, 20);
            this.spinSaleValue.TabIndex = 3;
            // 
            // label35
            // 
            this.label35.BackColor = System.Drawing.Color.Transparent;
            this.label35.Location = new System.Drawing.Point(193, 30);
            this.label35.Name = "label35";
            this.label35.Size = new System.Drawing.Size(40, 20);
            this.label35.TabIndex = 18;
            this.label35.Text = "Value:";
            this.label35.TextAlign = System.Drawing.ContentAlignment.MiddleRight;
            // 
            // label34
            // 
            this.label34.BackColor = System.Drawing.Color.Transparent;
            this.label34.Location = new System.Drawing.Point(193, 8);
            this.label34.Name = "label34";
            this.label34.Size = new System.Drawing.Size(40, 20);
            this.label34.TabIndex = 16;
            this.label34.Text = "Value: ";
            this.label34.TextAlign = System.Drawing.ContentAlignment.MiddleRight;
            // 
            // dteDestroyed
            // 
            this.dteDestroyed.EditValue = new System.DateTime(0L);
            this.dteDestroyed.Location = new System.Drawing.Point(93, 30);
            this.dteDestroyed.Name = "dteDestroyed";
            this.dteDestroyed.Properties.AppearanceFocused.BackColor = System.Drawing.Color.FromArgb(192, 255, 192);
            this.dteDestroyed.Properties.AppearanceFocused.Options.UseBackColor = true;
            this.dteDestroyed.Properties.Buttons.AddRange(new DevExpress.XtraEditors.Controls.EditorButton[] { new DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo) });
            this.dteDestroyed.Properties.CalendarTimeProperties.Buttons.AddRange(new DevExpress.XtraEditors.Controls.EditorButton[] {new DevExpress.XtraEditors.Controls.EditorButton()});
            this.dteDestroyed.Properties.ReadOnly = true;
            this.dteDestroyed.Size = new System.Drawing.Size(84, 20);
            this.dteDestroyed.TabIndex = 1;

            // 
            // dteAcquired
            // 
            this.dteAcquired.EditValue = new System.DateTime(0L);
            this.dteAcquired.Location = new System.Drawing.Point(93, 8);
            this.dteAcquired.Name = "dteAcquired";
            this.dteAcquired.Properties.AppearanceFocused.BackColor = System.Drawing.Color.FromArgb(192, 255, 192);
            this.dteAcquired.Properties.AppearanceFocused.Options.UseBackColor = true;
            this.dteAcquired.Properties.Buttons.AddRange(new DevExpress.XtraEditors.Controls.EditorButton[] { new DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo) });
            this.dteAcquired.Properties.CalendarTimeProperties.Buttons.AddRange(new DevExpress.XtraEditors.Controls.EditorButton[] {new DevExpress.XtraEditors.Controls.EditorButton()});
            this.dteAcquired.Properties.ReadOnly = true;
            this.dteAcquired.Size = new System.Drawing.Size(84, 20);
            this.dteAcquired.TabIndex = 0;
            this.dteAcquired.Leave += new System.EventHandler(this.dteAcquired_Leave);
            // 
            // label28
            // 
            this.label28.BackColor = System.Drawing.Color.Transparent;
            this.label28.Location = new System.Drawing.Point(5, 30);
            this.label28.Name = "label28";
            this.label28.Size = new System.Drawing.Size(87, 20);
            this.label28.TabIndex = 17;
            this.label28.Text = "Date Destroyed: ";
            this.label28.TextAlign = System.Drawing.ContentAlignment.MiddleRight;
            // 
            // label27
            // 
            this.label27.BackColor = System.Drawing.Color.Transparent;
            this.label27.Location = new System.Drawing.Point(5, 8);
            this.label27.Name = "label27";
            this.label27.Size = new System.Drawing.Size(85, 20);
            this.label27.TabIndex = 13;
            this.label27.Text = "Date Acquired: ";
            this.label27.TextAlign = System.Drawing.ContentAlignment.MiddleRight;

            // 
            // xcbGLCode
            // 
            this.xcbGLCode.Location = new System.Drawing.Point(114, 11);
            this.xcbGLCode.Name = "xcbGLCode";
            this.xcbGLCode.Properties.AppearanceFocused.BackColor = System.Drawing.Color.FromArgb(192, 255, 192);
            this.xcbGLCode.Properties.AppearanceFocused.Options.UseBackColor = true;
            this.xcbGLCode.Properties.Buttons.AddRange(new DevExpress.XtraEditors.Controls.EditorButton[] { new DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo) });
            this.xcbGLCode.Properties.Columns.AddRange(new DevExpress.XtraEditors.Controls.LookUpColumnInfo[] {new DevExpress.XtraEditors.Controls.LookUpColumnInfo("ID", "ID", 34, DevExpress.Utils.FormatType.Numeric, "", false, DevExpress.Utils.HorzAlignment.Far),new DevExpress.XtraEditors.Controls.LookUpColumnInfo("GLCode", "GL Code", 75, DevExpress.Utils.FormatType.None, "", true, DevExpress.Utils.HorzAlignment.Near),new DevExpress.XtraEditors.Controls.LookUpColumnInfo("GLDescrip", "GL Descrip", 200, DevExpress.Utils.FormatType.None, "", true, DevExpress.Utils.HorzAlignment.Near)});
            this.xcbGLCode.Properties.DataSource = this.bsCostCodes;
            this.xcbGLCode.Properties.DisplayMember = "GLDescrip";
            this.xcbGLCode.Properties.DropDownRows = 15;
            this.xcbGLCode.Properties.NullText = "";
            this.xcbGLCode.Properties.PopupWidth = 200;
            this.xcbGLCode.Properties.ReadOnly = true;
            this.xcbGLCode.Properties.ValueMember = "ID";
            this.xcbGLCode.Size = new System.Drawing.Size(100, 20);
            this.xcbGLCode.TabIndex = 0;

            //
            // bsCostCodes
            // 
            this.bsCostCodes.DataSource = typeof(NorlaVio.BusinessEntities.GLAccount);
            // 
            // label44
            // 
            this.label44.BackColor = System.Drawing.Color.Transparent;
            this.label44.Location = new System.Drawing.Point(20, 37);
            this.label44.Name = "label44";
            this.label44.Size = new System.Drawing.Size(84, 20);
            this.label44.TabIndex = 13;
            this.label44.Text = "Cost Centre:";
            this.label44.TextAlign = System.Drawing.ContentAlignment.MiddleRight;
            // 
            // txtCostCentre
            // 
            this.txtCostCentre.EditValue = "";
            this.txtCostCentre.Location = new System.Drawing.Point(114, 37);
            this.txtCostCentre.Name = "txtCostCentre";
            this.txtCostCentre.Properties.AppearanceFocused.BackColor = System.Drawing.Color.FromArgb(192, 255, 192);
            this.txtCostCentre.Properties.AppearanceFocused.Options.UseBackColor = true;
            this.txtCostCentre.Properties.ReadOnly = true;
            this.txtCostCentre.Size = new System.Drawing.Size(100, 20);
            this.txtCostCentre.TabIndex = 1;

            // 
            // label43
            // 
            this.label43.BackColor = System.Drawing.Color.Transparent;
            this.label43.Location = new System.Drawing.Point(49, 11);
            this.label43.Name = "label43";
            this.label43.Size = new System.Drawing.Size(59, 20);
            this.label43.TabIndex = 0;
            this.label43.Text = "G/L Code:";
            this.label43.TextAlign = System.Drawing.ContentAlignment.MiddleRight;
            // 
            // txtYearManufactured
            // 
            this.txtYearManufactured.EditValue = "";
            this.txtYearManufactured.Location = new System.Drawing.Point(114, 63);
            this.txtYearManufactured.Name = "txtYearManufactured";
            this.txtYearManufactured.Properties.AppearanceFocused.BackColor = System.Drawing.Color.FromArgb(192, 255, 192);
            this.txtYearManufactured.Properties.AppearanceFocused.Options.UseBackColor = true;
            this.txtYearManufactured.Properties.Mask.EditMask = "f0";
            this.txtYearManufactured.Properties.Mask.MaskType = DevExpress.XtraEditors.Mask.MaskType.Numeric;
            this.txtYearManufactured.Properties.ReadOnly = true;
            this.txtYearManufactured.Size = new System.Drawing.Size(52, 20);
            this.txtYearManufactured.TabIndex = 2;
            // 
            // label26
            // 
            this.label26.BackColor = System.Drawing.Color.Transparent;
            this.label26.Location = new System.Drawing.Point(4, 64);
            this.label26.Name = "label26";
            this.label26.Size = new System.Drawing.Size(104, 20);
            this.label26.TabIndex = 2;
            this.label26.Text = "Year Manufactured: ";
            this.label26.TextAlign = System.Drawing.ContentAlignment.MiddleRight;

            // 
            // colJobStatus
            // 
            this.colJobStatus.Caption = "Status";
            this.colJobStatus.FieldName = "JobStatus";
            this.colJobStatus.Name = "colJobStatus";
            this.colJobStatus.Visible = true;
            this.colJobStatus.VisibleIndex = 1;
            // 
            // colCustCode
            // 
            this.colCustCode.Caption = "Customer Code";
            this.colCustCode.FieldName = "CustCode";
            this.colCustCode.Name = "colCustCode";
            this.colCustCode.Visible = true;
            this.colCustCode.VisibleIndex = 2;
            this.colCustCode.Width = 105;
            // 
            // colCustJobNum
            // 
            this.colCustJobNum.Caption = "Customer Job #";
            this.colCustJobNum.FieldName = "CustJobNum";
            this.colCustJobNum.Name = "colCustJobNum";
            this.colCustJobNum.Visible = true;
            this.colCustJobNum.VisibleIndex = 3;
            this.colCustJobNum.Width = 118;
            // 
            // colClientCode
            // 
            this.colClientCode.Caption = "Client Code";
            this.colClientCode.FieldName = "ClientCode";
            this.colClientCode.Name = "colClientCode";
            this.colClientCode.Visible = true;
            this.colClientCode.VisibleIndex = 4;
            this.colClientCode.Width = 100;
            // 
            // colJobNum
            // 
            this.colJobNum.Caption = "Job #";
            this.colJobNum.FieldName = "JobNum";
            this.colJobNum.Name = "colJobNum";
            this.colJobNum.Visible = true;
            this.colJobNum.VisibleIndex = 0;
            // 
            // colJobID
            // 
            this.colJobID.Caption = "Job ID";
            this.colJobID.FieldName = "JobID";
            this.colJobID.Name = "colJobID";
            this.colJobID.OptionsColumn.ReadOnly = true;
            this.colJobID.Visible = true;
            this.colJobID.VisibleIndex = 10;
            // 
            // gvwEquipJobs
            // 
            this.gvwEquipJobs.Appearance.ColumnFilterButton.BackColor = System.Drawing.Color.DarkSeaGreen;
            this.gvwEquipJobs.Appearance.ColumnFilterButton.BackColor2 = System.Drawing.Color.FromArgb(163, 208, 159);
            this.gvwEquipJobs.Appearance.ColumnFilterButton.BorderColor = System.Drawing.Color.DarkSeaGreen;
            this.gvwEquipJobs.Appearance.ColumnFilterButton.Font = new System.Drawing.Font("Arial", 8F);
            this.gvwEquipJobs.Appearance.ColumnFilterButton.ForeColor = System.Drawing.Color.Gray;
            this.gvwEquipJobs.Appearance.ColumnFilterButton.Options.UseBackColor = true;
            this.gvwEquipJobs.Appearance.ColumnFilterButton.Options.UseBorderColor = true;
            this.gvwEquipJobs.Appearance.ColumnFilterButton.Options.UseFont = true;
            this.gvwEquipJobs.Appearance.ColumnFilterButton.Options.UseForeColor = true;
            this.gvwEquipJobs.Appearance.ColumnFilterButtonActive.BackColor = System.Drawing.Color.LightGray;
            this.gvwEquipJobs.Appearance.ColumnFilterButtonActive.BackColor2 = System.Drawing.Color.WhiteSmoke;
            this.gvwEquipJobs.Appearance.ColumnFilterButtonActive.BorderColor = System.Drawing.Color.LightGray;
            this.gvwEquipJobs.Appearance.ColumnFilterButtonActive.Font = new System.Drawing.Font("Arial", 8F);
            this.gvwEquipJobs.Appearance.ColumnFilterButtonActive.Options.UseBackColor = true;
            this.gvwEquipJobs.Appearance.ColumnFilterButtonActive.Options.UseBorderColor = true;
            this.gvwEquipJobs.Appearance.ColumnFilterButtonActive.Options.UseFont = true;
            this.gvwEquipJobs.Appearance.DetailTip.BackColor = System.Drawing.Color.FromArgb(255, 255, 225);
            this.gvwEquipJobs.Appearance.DetailTip.Font = new System.Drawing.Font("Tahoma", 8F);
            this.gvwEquipJobs.Appearance.DetailTip.ForeColor = System.Drawing.Color.Black;
            this.gvwEquipJobs.Appearance.DetailTip.Options.UseBackColor = true;
            this.gvwEquipJobs.Appearance.DetailTip.Options.UseFont = true;
            this.gvwEquipJobs.Appearance.DetailTip.Options.UseForeColor = true;
            this.gvwEquipJobs.Appearance.Empty.BackColor = System.Drawing.Color.FromArgb(255, 250, 160);
            this.gvwEquipJobs.Appearance.Empty.Font = new System.Drawing.Font("Arial", 8F);
            this.gvwEquipJobs.Appearance.Empty.ForeColor = System.Drawing.Color.White;
            this.gvwEquipJobs.Appearance.Empty.Options.UseBackColor = true;
            this.gvwEquipJobs.Appearance.Empty.Options.UseFont = true;
            this.gvwEquipJobs.Appearance.Empty.Options.UseForeColor = true;
            this.gvwEquipJobs.Appearance.EvenRow.BackColor = System.Drawing.Color.Khaki;
            this.gvwEquipJobs.Appearance.EvenRow.BackColor2 = System.Drawing.Color.GhostWhite;
            this.gvwEquipJobs.Appearance.EvenRow.Font = new System.Drawing.Font("Times New Roman", 9F, System.Drawing.FontStyle.Bold);
            this.gvwEquipJobs.Appearance.EvenRow.ForeColor = System.Drawing.Color.Black;
            this.gvwEquipJobs.Appearance.EvenRow.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.ForwardDiagonal;
            this.gvwEquipJobs.Appearance.EvenRow.Options.UseBackColor = true;
            this.gvwEquipJobs.Appearance.EvenRow.Options.UseFont = true;
            this.gvwEquipJobs.Appearance.EvenRow.Options.UseForeColor = true;
            this.gvwEquipJobs.Appearance.FilterCloseButton.BackColor = System.Drawing.Color.FromArgb(212, 208, 200);
            this.gvwEquipJobs.Appearance.FilterCloseButton.BackColor2 = System.Drawing.Color.FromArgb(106, 199, 147);
            this.gvwEquipJobs.Appearance.FilterCloseButton.BorderColor = System.Drawing.Color.FromArgb(212, 208, 200);
            this.gvwEquipJobs.Appearance.FilterCloseButton.Font = new System.Drawing.Font("Arial", 8F);
            this.gvwEquipJobs.Appearance.FilterCloseButton.ForeColor = System.Drawing.Color.Black;
            this.gvwEquipJobs.Appearance.FilterCloseButton.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.ForwardDiagonal;
            this.gvwEquipJobs.Appearance.FilterCloseButton.Options.UseBackColor = true;
            this.gvwEquipJobs.Appearance.FilterCloseButton.Options.UseBorderColor = true;
            this.gvwEquipJobs.Appearance.FilterCloseButton.Options.UseFont = true;
            this.gvwEquipJobs.Appearance.FilterCloseButton.Options.UseForeColor = true;
            this.gvwEquipJobs.Appearance.FilterPanel.BackColor = System.Drawing.Color.FromArgb(16, 109, 57);
            this.gvwEquipJobs.Appearance.FilterPanel.BackColor2 = System.Drawing.Color.FromArgb(212, 208, 200);
            this.gvwEquipJobs.Appearance.FilterPanel.Font = new System.Drawing.Font("Arial", 8F);
            this.gvwEquipJobs.Appearance.FilterPanel.ForeColor = System.Drawing.Color.White;
            this.gvwEquipJobs.Appearance.FilterPanel.Options.UseBackColor = true;
            this.gvwEquipJobs.Appearance.FilterPanel.Options.UseFont = true;
            this.gvwEquipJobs.Appearance.FilterPanel.Options.UseForeColor = true;
            this.gvwEquipJobs.Appearance.FixedLine.BackColor = System.Drawing.Color.FromArgb(32, 135, 100);
            this.gvwEquipJobs.Appearance.FixedLine.Font = new System.Drawing.Font("Arial", 8F);
            this.gvwEquipJobs.Appearance.FixedLine.ForeColor = System.Drawing.Color.Black;
            this.gvwEquipJobs.Appearance.FixedLine.Options.UseBackColor = true;
            this.gvwEquipJobs.Appearance.FixedLine.Options.UseFont = true;
            this.gvwEquipJobs.Appearance.FixedLine.Options.UseForeColor = true;
            this.gvwEquipJobs.Appearance.FocusedCell.BackColor = System.Drawing.Color.White;
            this.gvwEquipJobs.Appearance.FocusedCell.Font = new System.Drawing.Font("Tahoma", 8F);
            this.gvwEquipJobs.Appearance.FocusedCell.ForeColor = System.Drawing.Color.Black;
            this.gvwEquipJobs.Appearance.FocusedCell.Options.UseBackColor = true;
            this.gvwEquipJobs.Appearance.FocusedCell.Options.UseFont = true;
            this.gvwEquipJobs.Appearance.FocusedCell.Options.UseForeColor = true;
            this.gvwEquipJobs.Appearance.FocusedRow.BackColor = System.Drawing.Color.Red;
            this.gvwEquipJobs.Appearance.FocusedRow.BackColor2 = System.Drawing.Color.Yellow;
            this.gvwEquipJobs.Appearance.FocusedRow.Font = new System.Drawing.Font("Tahoma", 10F, System.Drawing.FontStyle.Bold);
            this.gvwEquipJobs.Appearance.FocusedRow.ForeColor = System.Drawing.Color.Black;
            this.gvwEquipJobs.Appearance.FocusedRow.Options.UseBackColor = true;
            this.gvwEquipJobs.Appearance.FocusedRow.Options.UseFont = true;
            this.gvwEquipJobs.Appearance.FocusedRow.Options.UseForeColor = true;
            this.gvwEquipJobs.Appearance.FooterPanel.BackColor = System.Drawing.Color.DarkSeaGreen;
            this.gvwEquipJobs.Appearance.FooterPanel.BorderColor = System.Drawing.Color.DarkSeaGreen;
            this.gvwEquipJobs.Appearance.FooterPanel.Font = new System.Drawing.Font("Tahoma", 8F);
            this.gvwEquipJobs.Appearance.FooterPanel.ForeColor = System.Drawing.Color.Black;
            this.gvwEquipJobs.Appearance.FooterPanel.Options.UseBackColor = true;
            this.gvwEquipJobs.Appearance.FooterPanel.Options.UseBorderColor = true;
            this.gvwEquipJobs.Appearance.FooterPanel.Options.UseFont = true;
            this.gvwEquipJobs.Appearance.FooterPanel.Options.UseForeColor = true;
            this.gvwEquipJobs.Appearance.GroupButton.BackColor = System.Drawing.Color.FromArgb(112, 215, 180);
            this.gvwEquipJobs.Appearance.GroupButton.BorderColor = System.Drawing.Color.FromArgb(112, 215, 180);
            this.gvwEquipJobs.Appearance.GroupButton.Font = new System.Drawing.Font("Tahoma", 8F);
            this.gvwEquipJobs.Appearance.GroupButton.ForeColor = System.Drawing.Color.Black;
            this.gvwEquipJobs.Appearance.GroupButton.Options.UseBackColor = true;
            this.gvwEquipJobs.Appearance.GroupButton.Options.UseBorderColor = true;
            this.gvwEquipJobs.Appearance.GroupButton.Options.UseFont = true;
            this.gvwEquipJobs.Appearance.GroupButton.Options.UseForeColor = true;
            this.gvwEquipJobs.Appearance.GroupFooter.BackColor = System.Drawing.Color.FromArgb(153, 198, 149);
            this.gvwEquipJobs.Appearance.GroupFooter.BorderColor = System.Drawing.Color.FromArgb(153, 198, 149);
            this.gvwEquipJobs.Appearance.GroupFooter.Font = new System.Drawing.Font("Tahoma", 8F);
            this.gvwEquipJobs.Appearance.GroupFooter.ForeColor = System.Drawing.Color.Black;
            this.gvwEquipJobs.Appearance.GroupFooter.Options.UseBackColor = true;
            this.gvwEquipJobs.Appearance.GroupFooter.Options.UseBorderColor = true;
            this.gvwEquipJobs.Appearance.GroupFooter.Options.UseFont = true;
            this.gvwEquipJobs.Appearance.GroupFooter.Options.UseForeColor = true;
            this.gvwEquipJobs.Appearance.GroupPanel.BackColor = System.Drawing.Color.SeaGreen;
            this.gvwEquipJobs.Appearance.GroupPanel.BackColor2 = System.Drawing.Color.White;
            this.gvwEquipJobs.Appearance.GroupPanel.Font = new System.Drawing.Font("Microsoft Sans Serif", 8F);
            this.gvwEquipJobs.Appearance.GroupPanel.ForeColor = System.Drawing.Color.Black;
            this.gvwEquipJobs.Appearance.GroupPanel.Options.UseBackColor = true;
            this.gvwEquipJobs.Appearance.GroupPanel.Options.UseFont = true;
            this.gvwEquipJobs.Appearance.GroupPanel.Options.UseForeColor = true;
            this.gvwEquipJobs.Appearance.GroupRow.BackColor = System.Drawing.Color.MediumAquamarine;
            this.gvwEquipJobs.Appearance.GroupRow.Font = new System.Drawing.Font("Times New Roman", 9F);
            this.gvwEquipJobs.Appearance.GroupRow.ForeColor = System.Drawing.Color.Black;
            this.gvwEquipJobs.Appearance.GroupRow.Options.UseBackColor = true;
            this.gvwEquipJobs.Appearance.GroupRow.Options.UseFont = true;
            this.gvwEquipJobs.Appearance.GroupRow.Options.UseForeColor = true;
            this.gvwEquipJobs.Appearance.HeaderPanel.BackColor = System.Drawing.Color.DarkSeaGreen;
            this.gvwEquipJobs.Appearance.HeaderPanel.BorderColor = System.Drawing.Color.DarkSeaGreen;
            this.gvwEquipJobs.Appearance.HeaderPanel.Font = new System.Drawing.Font("Tahoma", 8F);
            this.gvwEquipJobs.Appearance.HeaderPanel.ForeColor = System.Drawing.Color.Black;
            this.gvwEquipJobs.Appearance.HeaderPanel.Options.UseBackColor = true;
            this.gvwEquipJobs.Appearance.HeaderPanel.Options.UseBorderColor = true;
            this.gvwEquipJobs.Appearance.HeaderPanel.Options.UseFont = true;
            this.gvwEquipJobs.Appearance.HeaderPanel.Options.UseForeColor = true;
            this.gvwEquipJobs.Appearance.HideSelectionRow.BackColor = System.Drawing.Color.Gray;
            this.gvwEquipJobs.Appearance.HideSelectionRow.Font = new System.Drawing.Font("Tahoma", 8F);
            this.gvwEquipJobs.Appearance.HideSelectionRow.ForeColor = System.Drawing.Color.FromArgb(212, 208, 200);
            this.gvwEquipJobs.Appearance.HideSelectionRow.Options.UseBackColor = true;
            this.gvwEquipJobs.Appearance.HideSelectionRow.Options.UseFont = true;
            this.gvwEquipJobs.Appearance.HideSelectionRow.Options.UseForeColor = true;
            this.gvwEquipJobs.Appearance.HorzLine.BackColor = System.Drawing.Color.Gray;
            this.gvwEquipJobs.Appearance.HorzLine.Font = new System.Drawing.Font("Tahoma", 8F);
            this.gvwEquipJobs.Appearance.HorzLine.ForeColor = System.Drawing.Color.Gray;
            this.gvwEquipJobs.Appearance.HorzLine.Options.UseBackColor = true;
            this.gvwEquipJobs.Appearance.HorzLine.Options.UseFont = true;
            this.gvwEquipJobs.Appearance.HorzLine.Options.UseForeColor = true;
            this.gvwEquipJobs.Appearance.OddRow.BackColor = System.Drawing.Color.Wheat;
            this.gvwEquipJobs.Appearance.OddRow.BackColor2 = System.Drawing.Color.White;
            this.gvwEquipJobs.Appearance.OddRow.Font = new System.Drawing.Font("Arial", 8F, System.Drawing.FontStyle.Italic);
            this.gvwEquipJobs.Appearance.OddRow.ForeColor = System.Drawing.Color.Black;
            this.gvwEquipJobs.Appearance.OddRow.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.BackwardDiagonal;
            this.gvwEquipJobs.Appearance.OddRow.Options.UseBackColor = true;
            this.gvwEquipJobs.Appearance.OddRow.Options.UseFont = true;
            this.gvwEquipJobs.Appearance.OddRow.Options.UseForeColor = true;
            this.gvwEquipJobs.Appearance.Preview.BackColor = System.Drawing.Color.FromArgb(255, 255, 200);
            this.gvwEquipJobs.Appearance.Preview.BackColor2 = System.Drawing.Color.White;
            this.gvwEquipJobs.Appearance.Preview.Font = new System.Drawing.Font("Tahoma", 8F);
            this.gvwEquipJobs.Appearance.Preview.ForeColor = System.Drawing.Color.DarkGreen;
            this.gvwEquipJobs.Appearance.Preview.Options.UseBackColor = true;
            this.gvwEquipJobs.Appearance.Preview.Options.UseFont = true;
            this.gvwEquipJobs.Appearance.Preview.Options.UseForeColor = true;
            this.gvwEquipJobs.Appearance.Row.BackColor = System.Drawing.Color.White;
            this.gvwEquipJobs.Appearance.Row.Font = new System.Drawing.Font("Tahoma", 8F);
            this.gvwEquipJobs.Appearance.Row.ForeColor = System.Drawing.Color.Black;
            this.gvwEquipJobs.Appearance.Row.Options.UseBackColor = true;
            this.gvwEquipJobs.Appearance.Row.Options.UseFont = true;
            this.gvwEquipJobs.Appearance.Row.Options.UseForeColor = true;
            this.gvwEquipJobs.Appearance.RowSeparator.BackColor = System.Drawing.Color.White;
            this.gvwEquipJobs.Appearance.RowSeparator.BackColor2 = System.Drawing.Color.FromArgb(255, 250, 160);
            this.gvwEquipJobs.Appearance.RowSeparator.Font = new System.Drawing.Font("Arial", 8F);
            this.gvwEquipJobs.Appearance.RowSeparator.ForeColor = System.Drawing.Color.Gray;
            this.gvwEquipJobs.Appearance.RowSeparator.Options.UseBackColor = true;
            this.gvwEquipJobs.Appearance.RowSeparator.Options.UseFont = true;
            this.gvwEquipJobs.Appearance.RowSeparator.Options.UseForeColor = true;
            this.gvwEquipJobs.Appearance.SelectedRow.BackColor = System.Drawing.Color.FromArgb(56, 149, 97);
            this.gvwEquipJobs.Appearance.SelectedRow.Font = new System.Drawing.Font("Tahoma", 8F);
            this.gvwEquipJobs.Appearance.SelectedRow.ForeColor = System.Drawing.Color.White;
            this.gvwEquipJobs.Appearance.SelectedRow.Options.UseBackColor = true;
            this.gvwEquipJobs.Appearance.SelectedRow.Options.UseFont = true;
            this.gvwEquipJobs.Appearance.SelectedRow.Options.UseForeColor = true;
            this.gvwEquipJobs.Appearance.VertLine.BackColor = System.Drawing.Color.Gray;
            this.gvwEquipJobs.Appearance.VertLine.Font = new System.Drawing.Font("Tahoma", 8F);
            this.gvwEquipJobs.Appearance.VertLine.ForeColor = System.Drawing.Color.Gray;
            this.gvwEquipJobs.Appearance.VertLine.Options.UseBackColor = true;
            this.gvwEquipJobs.Appearance.VertLine.Options.UseFont = true;
            this.gvwEquipJobs.Appearance.VertLine.Options.UseForeColor = true;
            this.gvwEquipJobs.Columns.AddRange(new DevExpress.XtraGrid.Columns.GridColumn[] { this.colJobID, this.colJobNum, this.colJobStatus, this.colCustCode, this.colCustJobNum, this.colClientCode, this.colDescrip, this.colSerialNum, this.colCharge, this.colJobIn, this.colJobCompleted});
            this.gvwEquipJobs.Name = "gvwEquipJobs";
            this.gvwEquipJobs.OptionsBehavior.Editable = false;
            this.gvwEquipJobs.OptionsView.ColumnAutoWidth = false;
            // 
            // colDescrip
            // 
            this.colDescrip.Caption = "Description";
            this.colDescrip.FieldName = "Descript";
            this.colDescrip.Name = "colDescrip";
            this.colDescrip.Visible = true;
            this.colDescrip.VisibleIndex = 5;
            this.colDescrip.Width = 139;
            // 
            // colSerialNum
            // 
            this.colSerialNum.Caption = "Serial #";
            this.colSerialNum.FieldName = "SerialNum";
            this.colSerialNum.Name = "colSerialNum";
            this.colSerialNum.Visible = true;
            this.colSerialNum.VisibleIndex = 7;
            // 
            // colCharge
            // 
            this.colCharge.Caption = "Charge ?";
            this.colCharge.FieldName = "Charge";
            this.colCharge.Name = "colCharge";
            this.colCharge.Visible = true;
            this.colCharge.VisibleIndex = 6;
            // 
            // colJobIn
            // 
            this.colJobIn.Caption = "Job In";
            this.colJobIn.FieldName = "JobIn";
            this.colJobIn.Name = "colJobIn";
            this.colJobIn.Visible = true;
            this.colJobIn.VisibleIndex = 8;
            // 
            // colJobCompleted
            // 
            this.colJobCompleted.Caption = "Completed";
            this.colJobCompleted.FieldName = "JobCompleted";
            this.colJobCompleted.Name = "colJobCompleted";
            this.colJobCompleted.Visible = true;
            this.colJobCompleted.VisibleIndex = 9;
            this.colJobCompleted.Width = 91;

            // 
            // lblEquipUpdated
            // 
            this.lblEquipUpdated.BackColor = System.Drawing.Color.Transparent;
            this.lblEquipUpdated.Location = new System.Drawing.Point(467, 195);
            this.lblEquipUpdated.Name = "lblEquipUpdated";
            this.lblEquipUpdated.Size = new System.Drawing.Size(160, 15);
            this.lblEquipUpdated.TabIndex = 24;
            this.lblEquipUpdated.TextAlign = System.Drawing.ContentAlignment.MiddleLeft;

            //
            // bsParents
            // 
            this.bsParents.DataSource = typeof(NorlaVio.BusinessEntities.Equipment);


            //
            // xcbEquipStatus
            // 
            this.xcbEquipStatus.Location = new System.Drawing.Point(666, 82);
            this.xcbEquipStatus.Name = "xcbEquipStatus";
            this.xcbEquipStatus.Properties.AppearanceFocused.BackColor = System.Drawing.Color.FromArgb(192, 255, 192);
            this.xcbEquipStatus.Properties.AppearanceFocused.Options.UseBackColor = true;
        }


        #endregion
    }
}

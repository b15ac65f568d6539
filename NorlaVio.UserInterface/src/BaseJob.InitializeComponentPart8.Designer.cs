namespace NorlaVio.UserInterface
{
    partial class BaseJob
    {
          private void InitializeComponentPart8()
        {
            System.ComponentModel.ComponentResourceManager resources = new System.ComponentModel.ComponentResourceManager(typeof(BaseJob));
            DevExpress.Utils.SuperToolTip superToolTip13 = new DevExpress.Utils.SuperToolTip();
            DevExpress.Utils.ToolTipTitleItem toolTipTitleItem14 = new DevExpress.Utils.ToolTipTitleItem();
            DevExpress.Utils.ToolTipItem toolTipItem14 = new DevExpress.Utils.ToolTipItem();
            DevExpress.Utils.SuperToolTip superToolTip11 = new DevExpress.Utils.SuperToolTip();
            DevExpress.Utils.ToolTipTitleItem toolTipTitleItem12 = new DevExpress.Utils.ToolTipTitleItem();
            DevExpress.Utils.ToolTipItem toolTipItem12 = new DevExpress.Utils.ToolTipItem();
            DevExpress.Utils.ToolTipSeparatorItem toolTipSeparatorItem2 = new DevExpress.Utils.ToolTipSeparatorItem();
            DevExpress.Utils.ToolTipTitleItem toolTipTitleItem15 = new DevExpress.Utils.ToolTipTitleItem();
            DevExpress.Utils.SuperToolTip superToolTip9 = new DevExpress.Utils.SuperToolTip();
            DevExpress.Utils.ToolTipTitleItem toolTipTitleItem10 = new DevExpress.Utils.ToolTipTitleItem();
            DevExpress.Utils.ToolTipItem toolTipItem10 = new DevExpress.Utils.ToolTipItem();
            DevExpress.Utils.SuperToolTip superToolTip5 = new DevExpress.Utils.SuperToolTip();
            DevExpress.Utils.ToolTipTitleItem toolTipTitleItem6 = new DevExpress.Utils.ToolTipTitleItem();
            DevExpress.Utils.ToolTipItem toolTipItem6 = new DevExpress.Utils.ToolTipItem();
            DevExpress.Utils.SuperToolTip superToolTip14 = new DevExpress.Utils.SuperToolTip();
            DevExpress.Utils.ToolTipTitleItem toolTipTitleItem16 = new DevExpress.Utils.ToolTipTitleItem();
            DevExpress.Utils.ToolTipItem toolTipItem16 = new DevExpress.Utils.ToolTipItem();
            DevExpress.Utils.SuperToolTip superToolTip15 = new DevExpress.Utils.SuperToolTip();
            DevExpress.Utils.ToolTipTitleItem toolTipTitleItem18 = new DevExpress.Utils.ToolTipTitleItem();
            DevExpress.Utils.ToolTipItem toolTipItem17 = new DevExpress.Utils.ToolTipItem();
            DevExpress.Utils.SuperToolTip superToolTip16 = new DevExpress.Utils.SuperToolTip();
            DevExpress.Utils.ToolTipTitleItem toolTipTitleItem20 = new DevExpress.Utils.ToolTipTitleItem();
            DevExpress.Utils.ToolTipItem toolTipItem18 = new DevExpress.Utils.ToolTipItem();
            DevExpress.Utils.SuperToolTip superToolTip17 = new DevExpress.Utils.SuperToolTip();
            DevExpress.Utils.ToolTipTitleItem toolTipTitleItem23 = new DevExpress.Utils.ToolTipTitleItem();
            DevExpress.Utils.ToolTipItem toolTipItem19 = new DevExpress.Utils.ToolTipItem();
            DevExpress.Utils.SuperToolTip superToolTip18 = new DevExpress.Utils.SuperToolTip();
            DevExpress.Utils.ToolTipTitleItem toolTipTitleItem24 = new DevExpress.Utils.ToolTipTitleItem();
            DevExpress.Utils.ToolTipItem toolTipItem20 = new DevExpress.Utils.ToolTipItem();
            DevExpress.Utils.SuperToolTip superToolTip19 = new DevExpress.Utils.SuperToolTip();
            DevExpress.Utils.ToolTipTitleItem toolTipTitleItem22 = new DevExpress.Utils.ToolTipTitleItem();
            DevExpress.Utils.ToolTipItem toolTipItem21 = new DevExpress.Utils.ToolTipItem();
            DevExpress.Utils.SuperToolTip superToolTip20 = new DevExpress.Utils.SuperToolTip();
            DevExpress.Utils.ToolTipTitleItem toolTipTitleItem26 = new DevExpress.Utils.ToolTipTitleItem();
            DevExpress.Utils.ToolTipItem toolTipItem22 = new DevExpress.Utils.ToolTipItem();
            DevExpress.Utils.SuperToolTip superToolTip21 = new DevExpress.Utils.SuperToolTip();
            DevExpress.Utils.ToolTipTitleItem toolTipTitleItem28 = new DevExpress.Utils.ToolTipTitleItem();
            DevExpress.Utils.ToolTipItem toolTipItem23 = new DevExpress.Utils.ToolTipItem();
            DevExpress.Utils.SuperToolTip superToolTip22 = new DevExpress.Utils.SuperToolTip();
            DevExpress.Utils.ToolTipTitleItem toolTipTitleItem27 = new DevExpress.Utils.ToolTipTitleItem();
            DevExpress.Utils.ToolTipItem toolTipItem24 = new DevExpress.Utils.ToolTipItem();
            this.lblAssetType.Appearance.ForeColor = System.Drawing.Color.Black;
            this.lblAssetType.Location = new System.Drawing.Point(13, 57);
            this.lblAssetType.Name = "lblAssetType";
            this.lblAssetType.Size = new System.Drawing.Size(61, 13);
            this.lblAssetType.TabIndex = 38;
            this.lblAssetType.Text = "Asset Type: ";
            // 
            // txtEquipDescrip
            // 
            this.txtEquipDescrip.EditValue = "";
            this.txtEquipDescrip.Location = new System.Drawing.Point(5, 28);
            this.txtEquipDescrip.Name = "txtEquipDescrip";
            this.txtEquipDescrip.Properties.Appearance.Font = new System.Drawing.Font("Microsoft Sans Serif", 10F, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.txtEquipDescrip.Properties.Appearance.Options.UseFont = true;
            this.txtEquipDescrip.Properties.AppearanceFocused.BackColor = System.Drawing.Color.FromArgb(((int)(((byte)(255)))), ((int)(((byte)(255)))), ((int)(((byte)(192)))));
            this.txtEquipDescrip.Properties.AppearanceFocused.Options.UseBackColor = true;
            this.txtEquipDescrip.Properties.ReadOnly = true;
            this.txtEquipDescrip.Size = new System.Drawing.Size(264, 22);
            this.txtEquipDescrip.TabIndex = 1;
            // 
            // btnEquipment
            // 
            this.btnEquipment.Appearance.BackColor = System.Drawing.Color.PaleTurquoise;
            this.btnEquipment.Appearance.BackColor2 = System.Drawing.Color.MediumTurquoise;
            this.btnEquipment.Appearance.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.Vertical;
            this.btnEquipment.Appearance.Options.UseBackColor = true;
            this.btnEquipment.Location = new System.Drawing.Point(5, 3);
            this.btnEquipment.LookAndFeel.Style = DevExpress.LookAndFeel.LookAndFeelStyle.Style3D;
            this.btnEquipment.LookAndFeel.UseDefaultLookAndFeel = false;
            this.btnEquipment.Name = "btnEquipment";
            this.btnEquipment.Size = new System.Drawing.Size(70, 23);
            this.btnEquipment.TabIndex = 10;
            this.btnEquipment.Text = "Asset";
            this.btnEquipment.Click += new System.EventHandler(this.btnEquipment_Click);
            // 
            // xcbEquipType
            // 
            this.xcbEquipType.Location = new System.Drawing.Point(78, 54);
            this.xcbEquipType.Name = "xcbEquipType";
            this.xcbEquipType.Properties.AppearanceFocused.BackColor = System.Drawing.Color.FromArgb(((int)(((byte)(255)))), ((int)(((byte)(255)))), ((int)(((byte)(192)))));
            this.xcbEquipType.Properties.AppearanceFocused.Options.UseBackColor = true;
            this.xcbEquipType.Properties.Buttons.AddRange(new DevExpress.XtraEditors.Controls.EditorButton[] {
            new DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)});
            this.xcbEquipType.Properties.Columns.AddRange(new DevExpress.XtraEditors.Controls.LookUpColumnInfo[] {
            new DevExpress.XtraEditors.Controls.LookUpColumnInfo("Description", "Description", 100, DevExpress.Utils.FormatType.None, "", true, DevExpress.Utils.HorzAlignment.Near),
            new DevExpress.XtraEditors.Controls.LookUpColumnInfo("TypeID", "Type ID", 50, DevExpress.Utils.FormatType.Numeric, "", false, DevExpress.Utils.HorzAlignment.Far)});
            this.xcbEquipType.Properties.DataSource = this.bsAssetTypes;
            this.xcbEquipType.Properties.DisplayMember = "Description";
            this.xcbEquipType.Properties.DropDownRows = 50;
            this.xcbEquipType.Properties.NullText = "";
            this.xcbEquipType.Properties.ReadOnly = true;
            this.xcbEquipType.Properties.SearchMode = DevExpress.XtraEditors.Controls.SearchMode.AutoComplete;
            this.xcbEquipType.Properties.ValueMember = "ID";
            this.xcbEquipType.Size = new System.Drawing.Size(191, 20);
            this.xcbEquipType.TabIndex = 2;
            // 
            // xcbEquipment
            // 
            this.xcbEquipment.Location = new System.Drawing.Point(78, 4);
            this.xcbEquipment.Name = "xcbEquipment";
            this.xcbEquipment.Properties.AppearanceFocused.BackColor = System.Drawing.Color.FromArgb(((int)(((byte)(255)))), ((int)(((byte)(255)))), ((int)(((byte)(192)))));
            this.xcbEquipment.Properties.AppearanceFocused.Options.UseBackColor = true;
            this.xcbEquipment.Properties.Buttons.AddRange(new DevExpress.XtraEditors.Controls.EditorButton[] {
            new DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)});
            this.xcbEquipment.Properties.Columns.AddRange(new DevExpress.XtraEditors.Controls.LookUpColumnInfo[] {
            new DevExpress.XtraEditors.Controls.LookUpColumnInfo("PlantID", "Plant ID", 100, DevExpress.Utils.FormatType.None, "", true, DevExpress.Utils.HorzAlignment.Near, DevExpress.Data.ColumnSortOrder.Ascending),
            new DevExpress.XtraEditors.Controls.LookUpColumnInfo("SerialNum", "Serial #", 100, DevExpress.Utils.FormatType.None, "", true, DevExpress.Utils.HorzAlignment.Near),
            new DevExpress.XtraEditors.Controls.LookUpColumnInfo("Descrip", "Description", 200, DevExpress.Utils.FormatType.None, "", true, DevExpress.Utils.HorzAlignment.Near),
            new DevExpress.XtraEditors.Controls.LookUpColumnInfo("Brand", "Brand", 100, DevExpress.Utils.FormatType.None, "", true, DevExpress.Utils.HorzAlignment.Near),
            new DevExpress.XtraEditors.Controls.LookUpColumnInfo("Model", "Model", 100, DevExpress.Utils.FormatType.None, "", true, DevExpress.Utils.HorzAlignment.Near),
            new DevExpress.XtraEditors.Controls.LookUpColumnInfo("EquipID", "EquipID", 50, DevExpress.Utils.FormatType.Numeric, "", false, DevExpress.Utils.HorzAlignment.Far)});
            this.xcbEquipment.Properties.DataSource = this.bsAssets;
            this.xcbEquipment.Properties.DisplayMember = "PlantID";
            this.xcbEquipment.Properties.DropDownRows = 50;
            this.xcbEquipment.Properties.NullText = "";
            this.xcbEquipment.Properties.PopupWidth = 600;
            this.xcbEquipment.Properties.ReadOnly = true;
            this.xcbEquipment.Properties.SearchMode = DevExpress.XtraEditors.Controls.SearchMode.AutoComplete;
            this.xcbEquipment.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.Standard;
            this.xcbEquipment.Properties.ValueMember = "ID";
            this.xcbEquipment.Size = new System.Drawing.Size(191, 20);
            this.xcbEquipment.TabIndex = 0;
            this.xcbEquipment.Closed += new DevExpress.XtraEditors.Controls.ClosedEventHandler(this.xcbEquipment_Closed);
            // 
            // panelClient
            // 
            this.panelClient.Appearance.BackColor = System.Drawing.Color.White;
            this.panelClient.Appearance.BackColor2 = System.Drawing.Color.FromArgb(((int)(((byte)(192)))), ((int)(((byte)(255)))), ((int)(((byte)(255)))));
            this.panelClient.Appearance.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.Vertical;
            this.panelClient.Appearance.Options.UseBackColor = true;
            this.panelClient.Controls.Add(this.labelControl2);
            this.panelClient.Controls.Add(this.labelControl3);
            this.panelClient.Controls.Add(this.btnClientEmail);
            this.panelClient.Controls.Add(this.labelControl5);
            this.panelClient.Controls.Add(this.txtQuoteNum);
            this.panelClient.Controls.Add(this.txtDebtorCode);
            this.panelClient.Controls.Add(this.txtClientOrder);
            this.panelClient.Controls.Add(this.btnClientSMS);
            this.panelClient.Controls.Add(this.btnClientSkype);
            this.panelClient.Controls.Add(this.btnClient);
            this.panelClient.Controls.Add(this.xcbClients);
            this.panelClient.Location = new System.Drawing.Point(644, 38);
            this.panelClient.LookAndFeel.Style = DevExpress.LookAndFeel.LookAndFeelStyle.Style3D;
            this.panelClient.LookAndFeel.UseDefaultLookAndFeel = false;
            this.panelClient.Name = "panelClient";
            this.panelClient.Size = new System.Drawing.Size(234, 146);
            this.panelClient.TabIndex = 47;
            // 
            // labelControl2
            // 
            this.labelControl2.Appearance.Font = new System.Drawing.Font("Tahoma", 8.25F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.labelControl2.Appearance.ForeColor = System.Drawing.Color.Black;
            this.labelControl2.Location = new System.Drawing.Point(4, 115);
            this.labelControl2.Name = "labelControl2";
            this.labelControl2.Size = new System.Drawing.Size(76, 13);
            this.labelControl2.TabIndex = 58;
            this.labelControl2.Text = "Client Order #: ";
            // 
            // labelControl3
            // 
            this.labelControl3.Appearance.Font = new System.Drawing.Font("Tahoma", 8.25F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.labelControl3.Appearance.ForeColor = System.Drawing.Color.Black;
            this.labelControl3.Location = new System.Drawing.Point(30, 89);
            this.labelControl3.Name = "labelControl3";
            this.labelControl3.Size = new System.Drawing.Size(48, 13);
            this.labelControl3.TabIndex = 58;
            this.labelControl3.Text = "Quote #: ";
            // 
            // btnClientEmail
            // 
            this.btnClientEmail.Appearance.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.Vertical;
            this.btnClientEmail.Enabled = false;
            this.btnClientEmail.Image = global::NorlaVio.UserInterface.Properties.Resources.mail_16x16;
            this.btnClientEmail.ImageLocation = DevExpress.XtraEditors.ImageLocation.MiddleCenter;
            this.btnClientEmail.Location = new System.Drawing.Point(72, 6);
            this.btnClientEmail.LookAndFeel.Style = DevExpress.LookAndFeel.LookAndFeelStyle.Office2003;
            this.btnClientEmail.LookAndFeel.UseDefaultLookAndFeel = false;
            this.btnClientEmail.Name = "btnClientEmail";
            this.btnClientEmail.Size = new System.Drawing.Size(18, 16);
            toolTipTitleItem14.Text = "Email";
            toolTipItem14.LeftIndent = 6;
            toolTipItem14.Text = "Email this Client";
            superToolTip13.Items.Add(toolTipTitleItem14);
            superToolTip13.Items.Add(toolTipItem14);
            this.btnClientEmail.SuperTip = superToolTip13;
            this.btnClientEmail.TabIndex = 4;
            this.btnClientEmail.Click += new System.EventHandler(this.btnEmail_Click);
            // 
            // labelControl5
            // 
            this.labelControl5.Appearance.Font = new System.Drawing.Font("Tahoma", 8.25F, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.labelControl5.Appearance.ForeColor = System.Drawing.Color.Red;
            this.labelControl5.Location = new System.Drawing.Point(4, 57);
            this.labelControl5.Name = "labelControl5";
            this.labelControl5.Size = new System.Drawing.Size(76, 13);
            this.labelControl5.TabIndex = 14;
            this.labelControl5.Text = "Debtor Code: ";
            // 
            // txtQuoteNum
            // 
            this.txtQuoteNum.EditValue = "";
            this.txtQuoteNum.Location = new System.Drawing.Point(82, 85);
            this.txtQuoteNum.Name = "txtQuoteNum";
            this.txtQuoteNum.Properties.AppearanceFocused.BackColor = System.Drawing.Color.FromArgb(((int)(((byte)(255)))), ((int)(((byte)(255)))), ((int)(((byte)(192)))));
            this.txtQuoteNum.Properties.AppearanceFocused.Options.UseBackColor = true;
            this.txtQuoteNum.Properties.ReadOnly = true;
            this.txtQuoteNum.Size = new System.Drawing.Size(140, 20);
            this.txtQuoteNum.TabIndex = 1;
            // 
            // txtDebtorCode
            // 
            this.txtDebtorCode.EditValue = "";
            this.txtDebtorCode.Location = new System.Drawing.Point(82, 54);
            this.txtDebtorCode.Name = "txtDebtorCode";
            this.txtDebtorCode.Properties.AppearanceFocused.BackColor = System.Drawing.Color.FromArgb(((int)(((byte)(255)))), ((int)(((byte)(255)))), ((int)(((byte)(192)))));
            this.txtDebtorCode.Properties.AppearanceFocused.Options.UseBackColor = true;
            this.txtDebtorCode.Properties.ReadOnly = true;
            this.txtDebtorCode.Size = new System.Drawing.Size(140, 20);
            toolTipTitleItem12.Text = "Debtor Code";
            toolTipItem12.LeftIndent = 6;
            toolTipItem12.Text = "The accounting debtor code to which this job will be allocated. If this field remains blank the customer record is not properly completed.";
            toolTipTitleItem15.LeftIndent = 6;
            toolTipTitleItem15.Text = "MANDATORY";
            superToolTip11.Items.Add(toolTipTitleItem12);
            superToolTip11.Items.Add(toolTipItem12);
            superToolTip11.Items.Add(toolTipSeparatorItem2);
            superToolTip11.Items.Add(toolTipTitleItem15);
            this.txtDebtorCode.SuperTip = superToolTip11;
            this.txtDebtorCode.TabIndex = 7;
            // 
            // txtClientOrder
            // 
            this.txtClientOrder.EditValue = "";
            this.txtClientOrder.Location = new System.Drawing.Point(82, 112);
            this.txtClientOrder.Name = "txtClientOrder";
            this.txtClientOrder.Properties.AppearanceFocused.BackColor = System.Drawing.Color.FromArgb(((int)(((byte)(255)))), ((int)(((byte)(255)))), ((int)(((byte)(192)))));
            this.txtClientOrder.Properties.AppearanceFocused.Options.UseBackColor = true;
            this.txtClientOrder.Properties.ReadOnly = true;
            this.txtClientOrder.Size = new System.Drawing.Size(140, 20);
            this.txtClientOrder.TabIndex = 2;
            // 
            // btnClientSMS
            // 
            this.btnClientSMS.Appearance.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.Vertical;
            this.btnClientSMS.Image = ((System.Drawing.Image)(resources.GetObject("btnClientSMS.Image")));
            this.btnClientSMS.ImageLocation = DevExpress.XtraEditors.ImageLocation.MiddleCenter;
            this.btnClientSMS.Location = new System.Drawing.Point(105, 6);
            this.btnClientSMS.LookAndFeel.Style = DevExpress.LookAndFeel.LookAndFeelStyle.Office2003;
            this.btnClientSMS.LookAndFeel.UseDefaultLookAndFeel = false;
            this.btnClientSMS.Name = "btnClientSMS";
            this.btnClientSMS.Size = new System.Drawing.Size(16, 17);
            toolTipTitleItem10.Text = "SMS";
            toolTipItem10.LeftIndent = 6;
            toolTipItem10.Text = "Send SMS to Client";
            superToolTip9.Items.Add(toolTipTitleItem10);
            superToolTip9.Items.Add(toolTipItem10);
            this.btnClientSMS.SuperTip = superToolTip9;
            this.btnClientSMS.TabIndex = 5;
            this.btnClientSMS.Click += new System.EventHandler(this.btnCustomerSMS_Click);
            // 
            // btnClientSkype
            // 
            this.btnClientSkype.Appearance.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.Vertical;
            this.btnClientSkype.Enabled = false;
            this.btnClientSkype.Image = global::NorlaVio.UserInterface.Properties.Resources.Skype_Small;
            this.btnClientSkype.ImageLocation = DevExpress.XtraEditors.ImageLocation.MiddleCenter;
            this.btnClientSkype.Location = new System.Drawing.Point(137, 6);
            this.btnClientSkype.LookAndFeel.Style = DevExpress.LookAndFeel.LookAndFeelStyle.Office2003;
            this.btnClientSkype.LookAndFeel.UseDefaultLookAndFeel = false;
            this.btnClientSkype.Name = "btnClientSkype";
            this.btnClientSkype.Size = new System.Drawing.Size(16, 16);
            toolTipTitleItem6.Text = "Skype";
            toolTipItem6.LeftIndent = 6;
            toolTipItem6.Text = "Call this Client on Skype";
            superToolTip5.Items.Add(toolTipTitleItem6);
            superToolTip5.Items.Add(toolTipItem6);
            this.btnClientSkype.SuperTip = superToolTip5;
            this.btnClientSkype.TabIndex = 6;
            this.btnClientSkype.Visible = false;
            this.btnClientSkype.Click += new System.EventHandler(this.btnCustomerSkype_Click);
            // 
            // btnClient
            // 
            this.btnClient.Appearance.BackColor = System.Drawing.Color.PaleTurquoise;
            this.btnClient.Appearance.BackColor2 = System.Drawing.Color.MediumTurquoise;
            this.btnClient.Appearance.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.Vertical;
            this.btnClient.Appearance.Options.UseBackColor = true;
            this.btnClient.Location = new System.Drawing.Point(5, 3);
            this.btnClient.LookAndFeel.Style = DevExpress.LookAndFeel.LookAndFeelStyle.Style3D;
            this.btnClient.LookAndFeel.UseDefaultLookAndFeel = false;
            this.btnClient.Name = "btnClient";
            this.btnClient.Size = new System.Drawing.Size(58, 23);
            this.btnClient.TabIndex = 3;
            this.btnClient.Text = "C&lient";
            this.btnClient.Click += new System.EventHandler(this.btnClient_Click);
            // 
            // xcbClients
            // 
            this.xcbClients.Location = new System.Drawing.Point(7, 29);
            this.xcbClients.Name = "xcbClients";
            this.xcbClients.Properties.Appearance.Font = new System.Drawing.Font("Tahoma", 8.25F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.xcbClients.Properties.Appearance.Options.UseFont = true;
            this.xcbClients.Properties.AppearanceFocused.BackColor = System.Drawing.Color.FromArgb(((int)(((byte)(255)))), ((int)(((byte)(255)))), ((int)(((byte)(192)))));
            this.xcbClients.Properties.AppearanceFocused.Options.UseBackColor = true;
            this.xcbClients.Properties.Buttons.AddRange(new DevExpress.XtraEditors.Controls.EditorButton[] {
            new DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)});
            this.xcbClients.Properties.Columns.AddRange(new DevExpress.XtraEditors.Controls.LookUpColumnInfo[] {
            new DevExpress.XtraEditors.Controls.LookUpColumnInfo("MainName", "MainName", 200, DevExpress.Utils.FormatType.None, "", true, DevExpress.Utils.HorzAlignment.Near, DevExpress.Data.ColumnSortOrder.Ascending),
            new DevExpress.XtraEditors.Controls.LookUpColumnInfo("CustCode", "Cust Code", 75, DevExpress.Utils.FormatType.None, "", true, DevExpress.Utils.HorzAlignment.Near),
            new DevExpress.XtraEditors.Controls.LookUpColumnInfo("CustomerID", "Customer ID", 50, DevExpress.Utils.FormatType.Numeric, "", false, DevExpress.Utils.HorzAlignment.Far)});
            this.xcbClients.Properties.DataSource = this.bsCustomers;
            this.xcbClients.Properties.DisplayMember = "MainName";
            this.xcbClients.Properties.DropDownRows = 50;
            this.xcbClients.Properties.NullText = "";
            this.xcbClients.Properties.PopupWidth = 400;
            this.xcbClients.Properties.ReadOnly = true;
            this.xcbClients.Properties.SearchMode = DevExpress.XtraEditors.Controls.SearchMode.AutoComplete;
            this.xcbClients.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.Standard;
            this.xcbClients.Properties.ValueMember = "ID";
            this.xcbClients.Size = new System.Drawing.Size(215, 20);
            this.xcbClients.TabIndex = 0;
            this.xcbClients.Closed += new DevExpress.XtraEditors.Controls.ClosedEventHandler(this.xcbClients_Closed);
            // 
            // btnAI
            // 
            this.btnAI.Appearance.ForeColor = System.Drawing.Color.Black;
            this.btnAI.Appearance.Options.UseForeColor = true;
            this.btnAI.Image = global::NorlaVio.UserInterface.Properties.Resources.AI_Logo_105x35;
            this.btnAI.ImageLocation = DevExpress.XtraEditors.ImageLocation.MiddleLeft;
            this.btnAI.Location = new System.Drawing.Point(879, 311);
            this.btnAI.LookAndFeel.Style = DevExpress.LookAndFeel.LookAndFeelStyle.Style3D;
            this.btnAI.LookAndFeel.UseDefaultLookAndFeel = false;
            this.btnAI.Name = "btnAI";
            this.btnAI.Size = new System.Drawing.Size(113, 34);
            this.btnAI.TabIndex = 50;
            this.btnAI.Text = "JalnoLor";
            this.btnAI.Visible = false;
            this.btnAI.Click += new System.EventHandler(this.btnAI_Click);
            // 
            // popupCustomer
            // 
            this.popupCustomer.Location = new System.Drawing.Point(1161, 300);
            this.popupCustomer.MenuManager = this.barManager;
            this.popupCustomer.Name = "popupCustomer";
            this.popupCustomer.Properties.Buttons.AddRange(new DevExpress.XtraEditors.Controls.EditorButton[] {
            new DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)});
            this.popupCustomer.Properties.PopupControl = this.popCustomer;
            this.popupCustomer.Size = new System.Drawing.Size(63, 20);
            this.popupCustomer.TabIndex = 56;
            this.popupCustomer.Visible = false;
            // 
            // popCustomer
            // 
            this.popCustomer.Location = new System.Drawing.Point(1163, 350);
            this.popCustomer.Name = "popCustomer";
            this.popCustomer.Size = new System.Drawing.Size(61, 23);
            this.popCustomer.TabIndex = 57;
            // 
            // popupClient
            // 
            this.popupClient.Location = new System.Drawing.Point(1230, 300);
            this.popupClient.Name = "popupClient";
            this.popupClient.Properties.Buttons.AddRange(new DevExpress.XtraEditors.Controls.EditorButton[] {
            new DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)});
            this.popupClient.Properties.PopupControl = this.popClient;
            this.popupClient.Size = new System.Drawing.Size(63, 20);
            this.popupClient.TabIndex = 56;
            this.popupClient.Visible = false;
            // 
            // popClient
            // 
            this.popClient.Location = new System.Drawing.Point(1230, 349);
            this.popClient.Name = "popClient";
            this.popClient.Size = new System.Drawing.Size(61, 23);
            this.popClient.TabIndex = 57;
            // 
            // popupAsset
            // 
            this.popupAsset.Location = new System.Drawing.Point(1299, 300);
            this.popupAsset.Name = "popupAsset";
            this.popupAsset.Properties.Buttons.AddRange(new DevExpress.XtraEditors.Controls.EditorButton[] {
            new DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)});
            this.popupAsset.Properties.PopupControl = this.popAsset;
            this.popupAsset.Size = new System.Drawing.Size(63, 20);
            this.popupAsset.TabIndex = 56;
            this.popupAsset.Visible = false;
            // 
            // popAsset
            // 
            this.popAsset.Location = new System.Drawing.Point(1299, 349);
            this.popAsset.Name = "popAsset";
            this.popAsset.Size = new System.Drawing.Size(61, 23);
            this.popAsset.TabIndex = 57;
            // 
            // popupDates
            // 
            this.popupDates.Location = new System.Drawing.Point(1161, 323);
            this.popupDates.Name = "popupDates";
            this.popupDates.Properties.Buttons.AddRange(new DevExpress.XtraEditors.Controls.EditorButton[] {
            new DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)});
            this.popupDates.Properties.PopupControl = this.popDates;
            this.popupDates.Size = new System.Drawing.Size(63, 20);
            this.popupDates.TabIndex = 56;
            this.popupDates.Visible = false;
            // 
            // popDates
            // 
            this.popDates.Location = new System.Drawing.Point(1163, 376);
            this.popDates.Name = "popDates";
            this.popDates.Size = new System.Drawing.Size(61, 23);
            this.popDates.TabIndex = 57;
            // 
            // popupMeta
            // 
            this.popupMeta.Location = new System.Drawing.Point(1230, 323);
            this.popupMeta.Name = "popupMeta";
            this.popupMeta.Properties.Buttons.AddRange(new DevExpress.XtraEditors.Controls.EditorButton[] {
            new DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)});
            this.popupMeta.Properties.PopupControl = this.popMeta;
            this.popupMeta.Size = new System.Drawing.Size(63, 20);
            this.popupMeta.TabIndex = 56;
            this.popupMeta.Visible = false;
            // 
            // popMeta
            // 
            this.popMeta.Location = new System.Drawing.Point(1230, 375);
            this.popMeta.Name = "popMeta";
            this.popMeta.Size = new System.Drawing.Size(61, 23);
            this.popMeta.TabIndex = 57;
            // 
            // popupPeople
            // 
            this.popupPeople.Location = new System.Drawing.Point(1299, 323);
            this.popupPeople.Name = "popupPeople";
            this.popupPeople.Properties.Buttons.AddRange(new DevExpress.XtraEditors.Controls.EditorButton[] {
            new DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)});
            this.popupPeople.Properties.PopupControl = this.popPeople;
            this.popupPeople.Size = new System.Drawing.Size(63, 20);
            this.popupPeople.TabIndex = 56;
            this.popupPeople.Visible = false;
            // 
            // popPeople
            // 
            this.popPeople.Location = new System.Drawing.Point(1299, 375);
            this.popPeople.Name = "popPeople";
            this.popPeople.Size = new System.Drawing.Size(61, 23);
            this.popPeople.TabIndex = 57;
            // 
            // panelPeople
            // 
            this.panelPeople.Appearance.BackColor = System.Drawing.Color.FromArgb(((int)(((byte)(255)))), ((int)(((byte)(255)))), ((int)(((byte)(192)))));
            this.panelPeople.Appearance.BackColor2 = System.Drawing.Color.FromArgb(((int)(((byte)(255)))), ((int)(((byte)(255)))), ((int)(((byte)(128)))));
            this.panelPeople.Appearance.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.Vertical;
            this.panelPeople.Appearance.Options.UseBackColor = true;
            this.panelPeople.Controls.Add(this.labelControl18);
            this.panelPeople.Controls.Add(this.labelControl17);
            this.panelPeople.Controls.Add(this.labelControl19);
            this.panelPeople.Controls.Add(this.labelControl21);
            this.panelPeople.Controls.Add(this.labelControl22);
            this.panelPeople.Controls.Add(this.btnRaisedByEmail);
            this.panelPeople.Controls.Add(this.btnRequestedByEmail);
            this.panelPeople.Controls.Add(this.btnRaisedBySMS);
            this.panelPeople.Controls.Add(this.btnRequestedBySMS);
            this.panelPeople.Controls.Add(this.btnSuperEmail);
            this.panelPeople.Controls.Add(this.btnTech2Email);
            this.panelPeople.Controls.Add(this.btnAllocatedEmail);
            this.panelPeople.Controls.Add(this.btnSuperSMS);
            this.panelPeople.Controls.Add(this.btnTech2SMS);
            this.panelPeople.Controls.Add(this.btnAllocatedSMS);
            this.panelPeople.Controls.Add(this.xcb2ndTech);
            this.panelPeople.Controls.Add(this.xcbSupervisor);
            this.panelPeople.Controls.Add(this.xcbAllocated);
            this.panelPeople.Controls.Add(this.xcbRequestedBy);
            this.panelPeople.Controls.Add(this.xcbBookedInBy);
            this.panelPeople.Location = new System.Drawing.Point(506, 273);
            this.panelPeople.LookAndFeel.Style = DevExpress.LookAndFeel.LookAndFeelStyle.Office2003;
            this.panelPeople.LookAndFeel.UseDefaultLookAndFeel = false;
            this.panelPeople.Name = "panelPeople";
            this.panelPeople.Size = new System.Drawing.Size(369, 130);
            this.panelPeople.TabIndex = 36;
            // 
            // labelControl18
            // 
            this.labelControl18.Appearance.Font = new System.Drawing.Font("Tahoma", 8.25F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.labelControl18.Appearance.ForeColor = System.Drawing.Color.Black;
            this.labelControl18.Location = new System.Drawing.Point(6, 106);
            this.labelControl18.Name = "labelControl18";
            this.labelControl18.Size = new System.Drawing.Size(58, 13);
            this.labelControl18.TabIndex = 35;
            this.labelControl18.Text = "Supervisor: ";
            // 
            // labelControl17
            // 
            this.labelControl17.Appearance.Font = new System.Drawing.Font("Tahoma", 8.25F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.labelControl17.Appearance.ForeColor = System.Drawing.Color.Black;
            this.labelControl17.Location = new System.Drawing.Point(6, 82);
            this.labelControl17.Name = "labelControl17";
            this.labelControl17.Size = new System.Drawing.Size(51, 13);
            this.labelControl17.TabIndex = 33;
            this.labelControl17.Text = "2nd Tech: ";
            // 
            // labelControl19
            // 
            this.labelControl19.Appearance.Font = new System.Drawing.Font("Tahoma", 8.25F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.labelControl19.Appearance.ForeColor = System.Drawing.Color.Black;
            this.labelControl19.Location = new System.Drawing.Point(6, 58);
            this.labelControl19.Name = "labelControl19";
            this.labelControl19.Size = new System.Drawing.Size(48, 13);
            this.labelControl19.TabIndex = 32;
            this.labelControl19.Text = "1st Tech: ";
            // 
            // labelControl21
            // 
            this.labelControl21.Appearance.Font = new System.Drawing.Font("Tahoma", 8.25F, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.labelControl21.Appearance.ForeColor = System.Drawing.Color.Red;
            this.labelControl21.Location = new System.Drawing.Point(6, 9);
            this.labelControl21.Name = "labelControl21";
            this.labelControl21.Size = new System.Drawing.Size(61, 13);
            this.labelControl21.TabIndex = 31;
            this.labelControl21.Text = "Raised By: ";
            // 
            // labelControl22
            // 
            this.labelControl22.Appearance.Font = new System.Drawing.Font("Tahoma", 8.25F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.labelControl22.Appearance.ForeColor = System.Drawing.Color.Black;
            this.labelControl22.Location = new System.Drawing.Point(6, 35);
            this.labelControl22.Name = "labelControl22";
            this.labelControl22.Size = new System.Drawing.Size(74, 13);
            this.labelControl22.TabIndex = 34;
            this.labelControl22.Text = "Requested By: ";
            // 
            // btnRaisedByEmail
            // 
            this.btnRaisedByEmail.Appearance.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.Vertical;
            this.btnRaisedByEmail.Enabled = false;
            this.btnRaisedByEmail.Image = ((System.Drawing.Image)(resources.GetObject("btnRaisedByEmail.Image")));
            this.btnRaisedByEmail.ImageLocation = DevExpress.XtraEditors.ImageLocation.MiddleCenter;
            this.btnRaisedByEmail.Location = new System.Drawing.Point(344, 9);
            this.btnRaisedByEmail.LookAndFeel.Style = DevExpress.LookAndFeel.LookAndFeelStyle.Office2003;
            this.btnRaisedByEmail.LookAndFeel.UseDefaultLookAndFeel = false;
            this.btnRaisedByEmail.Name = "btnRaisedByEmail";
            this.btnRaisedByEmail.Size = new System.Drawing.Size(18, 16);
            toolTipTitleItem16.Text = "Email";
            toolTipItem16.LeftIndent = 6;
            toolTipItem16.Text = "Email Tech 1\r\n";
            superToolTip14.Items.Add(toolTipTitleItem16);
            superToolTip14.Items.Add(toolTipItem16);
            this.btnRaisedByEmail.SuperTip = superToolTip14;
            this.btnRaisedByEmail.TabIndex = 22;
            this.btnRaisedByEmail.Click += new System.EventHandler(this.btnRaisedByEmail_Click);
            // 
            // btnRequestedByEmail
            // 
            this.btnRequestedByEmail.Appearance.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.Vertical;
            this.btnRequestedByEmail.Enabled = false;
            this.btnRequestedByEmail.Image = ((System.Drawing.Image)(resources.GetObject("btnRequestedByEmail.Image")));
            this.btnRequestedByEmail.ImageLocation = DevExpress.XtraEditors.ImageLocation.MiddleCenter;
            this.btnRequestedByEmail.Location = new System.Drawing.Point(344, 34);
            this.btnRequestedByEmail.LookAndFeel.Style = DevExpress.LookAndFeel.LookAndFeelStyle.Office2003;
            this.btnRequestedByEmail.LookAndFeel.UseDefaultLookAndFeel = false;
            this.btnRequestedByEmail.Name = "btnRequestedByEmail";
            this.btnRequestedByEmail.Size = new System.Drawing.Size(18, 16);
            toolTipTitleItem18.Text = "Email";
            toolTipItem17.LeftIndent = 6;
            toolTipItem17.Text = "Email Tech 1\r\n";
            superToolTip15.Items.Add(toolTipTitleItem18);
            superToolTip15.Items.Add(toolTipItem17);
            this.btnRequestedByEmail.SuperTip = superToolTip15;
            this.btnRequestedByEmail.TabIndex = 24;
            this.btnRequestedByEmail.Click += new System.EventHandler(this.btnRequestedByEmail_Click);
            // 
            // btnRaisedBySMS
            // 
            this.btnRaisedBySMS.Appearance.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.Vertical;
            this.btnRaisedBySMS.Enabled = false;
            this.btnRaisedBySMS.Image = ((System.Drawing.Image)(resources.GetObject("btnRaisedBySMS.Image")));
            this.btnRaisedBySMS.ImageLocation = DevExpress.XtraEditors.ImageLocation.MiddleCenter;
            this.btnRaisedBySMS.Location = new System.Drawing.Point(314, 8);
            this.btnRaisedBySMS.LookAndFeel.Style = DevExpress.LookAndFeel.LookAndFeelStyle.Office2003;
            this.btnRaisedBySMS.LookAndFeel.UseDefaultLookAndFeel = false;
            this.btnRaisedBySMS.Name = "btnRaisedBySMS";
            this.btnRaisedBySMS.Size = new System.Drawing.Size(16, 17);
            toolTipTitleItem20.Text = "SMS";
            toolTipItem18.LeftIndent = 6;
            toolTipItem18.Text = "Send SMS to Tech1";
            superToolTip16.Items.Add(toolTipTitleItem20);
            superToolTip16.Items.Add(toolTipItem18);
            this.btnRaisedBySMS.SuperTip = superToolTip16;
            this.btnRaisedBySMS.TabIndex = 21;
            this.btnRaisedBySMS.Click += new System.EventHandler(this.btnRaisedBySMS_Click);
            // 
            // btnRequestedBySMS
            // 
            this.btnRequestedBySMS.Appearance.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.Vertical;
            this.btnRequestedBySMS.Enabled = false;
            this.btnRequestedBySMS.Image = ((System.Drawing.Image)(resources.GetObject("btnRequestedBySMS.Image")));
            this.btnRequestedBySMS.ImageLocation = DevExpress.XtraEditors.ImageLocation.MiddleCenter;
            this.btnRequestedBySMS.Location = new System.Drawing.Point(314, 33);
            this.btnRequestedBySMS.LookAndFeel.Style = DevExpress.LookAndFeel.LookAndFeelStyle.Office2003;
            this.btnRequestedBySMS.LookAndFeel.UseDefaultLookAndFeel = false;
            this.btnRequestedBySMS.Name = "btnRequestedBySMS";
            this.btnRequestedBySMS.Size = new System.Drawing.Size(16, 17);
            toolTipTitleItem23.Text = "SMS";
            toolTipItem19.LeftIndent = 6;
            toolTipItem19.Text = "Send SMS to Tech1";
            superToolTip17.Items.Add(toolTipTitleItem23);
            superToolTip17.Items.Add(toolTipItem19);
            this.btnRequestedBySMS.SuperTip = superToolTip17;
            this.btnRequestedBySMS.TabIndex = 23;
            this.btnRequestedBySMS.Click += new System.EventHandler(this.btnRequestedBySMS_Click);
            // 
            // btnSuperEmail
            // 
            this.btnSuperEmail.Appearance.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.Vertical;
            this.btnSuperEmail.Enabled = false;
            this.btnSuperEmail.Image = ((System.Drawing.Image)(resources.GetObject("btnSuperEmail.Image")));
            this.btnSuperEmail.ImageLocation = DevExpress.XtraEditors.ImageLocation.MiddleCenter;
            this.btnSuperEmail.Location = new System.Drawing.Point(344, 106);
            this.btnSuperEmail.LookAndFeel.Style = DevExpress.LookAndFeel.LookAndFeelStyle.Office2003;
            this.btnSuperEmail.LookAndFeel.UseDefaultLookAndFeel = false;
            this.btnSuperEmail.Name = "btnSuperEmail";
            this.btnSuperEmail.Size = new System.Drawing.Size(18, 16);
            toolTipTitleItem24.Text = "Email";
            toolTipItem20.LeftIndent = 6;
            toolTipItem20.Text = "Email Supervisor\r\n";
            superToolTip18.Items.Add(toolTipTitleItem24);
            superToolTip18.Items.Add(toolTipItem20);
            this.btnSuperEmail.SuperTip = superToolTip18;
            this.btnSuperEmail.TabIndex = 30;
            this.btnSuperEmail.Click += new System.EventHandler(this.btnSuperEmail_Click);
            // 
            // btnTech2Email
            // 
            this.btnTech2Email.Appearance.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.Vertical;
            this.btnTech2Email.Enabled = false;
            this.btnTech2Email.Image = ((System.Drawing.Image)(resources.GetObject("btnTech2Email.Image")));
            this.btnTech2Email.ImageLocation = DevExpress.XtraEditors.ImageLocation.MiddleCenter;
            this.btnTech2Email.Location = new System.Drawing.Point(344, 82);
            this.btnTech2Email.LookAndFeel.Style = DevExpress.LookAndFeel.LookAndFeelStyle.Office2003;
            this.btnTech2Email.LookAndFeel.UseDefaultLookAndFeel = false;
            this.btnTech2Email.Name = "btnTech2Email";
            this.btnTech2Email.Size = new System.Drawing.Size(18, 16);
            toolTipTitleItem22.Text = "Email";
            toolTipItem21.LeftIndent = 6;
            toolTipItem21.Text = "Email Tech 2";
            superToolTip19.Items.Add(toolTipTitleItem22);
            superToolTip19.Items.Add(toolTipItem21);
            this.btnTech2Email.SuperTip = superToolTip19;
            this.btnTech2Email.TabIndex = 28;
            this.btnTech2Email.Click += new System.EventHandler(this.btnTech2Email_Click);
            // 
            // btnAllocatedEmail
            // 
            this.btnAllocatedEmail.Appearance.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.Vertical;
            this.btnAllocatedEmail.Enabled = false;
            this.btnAllocatedEmail.Image = ((System.Drawing.Image)(resources.GetObject("btnAllocatedEmail.Image")));
            this.btnAllocatedEmail.ImageLocation = DevExpress.XtraEditors.ImageLocation.MiddleCenter;
            this.btnAllocatedEmail.Location = new System.Drawing.Point(344, 58);
            this.btnAllocatedEmail.LookAndFeel.Style = DevExpress.LookAndFeel.LookAndFeelStyle.Office2003;
            this.btnAllocatedEmail.LookAndFeel.UseDefaultLookAndFeel = false;
            this.btnAllocatedEmail.Name = "btnAllocatedEmail";
            this.btnAllocatedEmail.Size = new System.Drawing.Size(18, 16);
            toolTipTitleItem26.Text = "Email";
            toolTipItem22.LeftIndent = 6;
            toolTipItem22.Text = "Email Tech 1\r\n";
            superToolTip20.Items.Add(toolTipTitleItem26);
            superToolTip20.Items.Add(toolTipItem22);
            this.btnAllocatedEmail.SuperTip = superToolTip20;
            this.btnAllocatedEmail.TabIndex = 26;
            this.btnAllocatedEmail.Click += new System.EventHandler(this.btnAllocatedEmail_Click);
            // 
            // btnSuperSMS
            // 
            this.btnSuperSMS.Appearance.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.Vertical;
            this.btnSuperSMS.Enabled = false;
            this.btnSuperSMS.Image = ((System.Drawing.Image)(resources.GetObject("btnSuperSMS.Image")));
            this.btnSuperSMS.ImageLocation = DevExpress.XtraEditors.ImageLocation.MiddleCenter;
            this.btnSuperSMS.Location = new System.Drawing.Point(314, 105);
            this.btnSuperSMS.LookAndFeel.Style = DevExpress.LookAndFeel.LookAndFeelStyle.Office2003;
            this.btnSuperSMS.LookAndFeel.UseDefaultLookAndFeel = false;
            this.btnSuperSMS.Name = "btnSuperSMS";
            this.btnSuperSMS.Size = new System.Drawing.Size(16, 17);
            toolTipTitleItem28.Text = "SMS";
            toolTipItem23.LeftIndent = 6;
            toolTipItem23.Text = "Send SMS to Supervisor";
            superToolTip21.Items.Add(toolTipTitleItem28);
            superToolTip21.Items.Add(toolTipItem23);
            this.btnSuperSMS.SuperTip = superToolTip21;
            this.btnSuperSMS.TabIndex = 29;
            this.btnSuperSMS.Click += new System.EventHandler(this.btnSuperSMS_Click);
            // 
            // btnTech2SMS
            // 
            this.btnTech2SMS.Appearance.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.Vertical;
            this.btnTech2SMS.Enabled = false;
            this.btnTech2SMS.Image = ((System.Drawing.Image)(resources.GetObject("btnTech2SMS.Image")));
            this.btnTech2SMS.ImageLocation = DevExpress.XtraEditors.ImageLocation.MiddleCenter;
            this.btnTech2SMS.Location = new System.Drawing.Point(314, 81);
            this.btnTech2SMS.LookAndFeel.Style = DevExpress.LookAndFeel.LookAndFeelStyle.Office2003;
            this.btnTech2SMS.LookAndFeel.UseDefaultLookAndFeel = false;
            this.btnTech2SMS.Name = "btnTech2SMS";
            this.btnTech2SMS.Size = new System.Drawing.Size(16, 17);
            toolTipTitleItem27.Text = "SMS";
            toolTipItem24.LeftIndent = 6;
            toolTipItem24.Text = "Send SMS to Tech 2\r\n";
            superToolTip22.Items.Add(toolTipTitleItem27);
            superToolTip22.Items.Add(toolTipItem24);
            this.btnTech2SMS.SuperTip = superToolTip22;
            this.btnTech2SMS.TabIndex = 27;
            this.btnTech2SMS.Click += new System.EventHandler(this.btn2ndTechSMS_Click);
            // 
            // btnAllocatedSMS
            // 
            this.btnAllocatedSMS.Appearance.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.Vertical;
            this.btnAllocatedSMS.Enabled = false;
            this.btnAllocatedSMS.Image = ((System.Drawing.Image)(resources.GetObject("btnAllocatedSMS.Image")));
            this.btnAllocatedSMS.ImageLocation = DevExpress.XtraEditors.ImageLocation.MiddleCenter;
            this.btnAllocatedSMS.Location = new System.Drawing.Point(314, 57);
            this.btnAllocatedSMS.LookAndFeel.Style = DevExpress.LookAndFeel.LookAndFeelStyle.Office2003;
            this.btnAllocatedSMS.LookAndFeel.UseDefaultLookAndFeel = false;
            this.btnAllocatedSMS.Name = "btnAllocatedSMS";
            this.btnAllocatedSMS.Size = new System.Drawing.Size(16, 17);
        }

       
    }
}

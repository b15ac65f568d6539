namespace NorlaVio.UserInterface
{
    partial class Preferences
    {
        private void InitializeComponentPart6()
        {
            DevExpress.Utils.SuperToolTip superToolTip4 = new DevExpress.Utils.SuperToolTip();
            DevExpress.Utils.ToolTipTitleItem toolTipTitleItem7 = new DevExpress.Utils.ToolTipTitleItem();
            DevExpress.Utils.ToolTipItem toolTipItem4 = new DevExpress.Utils.ToolTipItem();
            DevExpress.Utils.ToolTipSeparatorItem toolTipSeparatorItem4 = new DevExpress.Utils.ToolTipSeparatorItem();
            DevExpress.Utils.ToolTipTitleItem toolTipTitleItem8 = new DevExpress.Utils.ToolTipTitleItem();
            DevExpress.Utils.SuperToolTip superToolTip5 = new DevExpress.Utils.SuperToolTip();
            DevExpress.Utils.ToolTipTitleItem toolTipTitleItem9 = new DevExpress.Utils.ToolTipTitleItem();
            DevExpress.Utils.ToolTipItem toolTipItem5 = new DevExpress.Utils.ToolTipItem();
            DevExpress.Utils.ToolTipSeparatorItem toolTipSeparatorItem5 = new DevExpress.Utils.ToolTipSeparatorItem();
            DevExpress.Utils.ToolTipTitleItem toolTipTitleItem10 = new DevExpress.Utils.ToolTipTitleItem();
            DevExpress.Utils.SuperToolTip superToolTip6 = new DevExpress.Utils.SuperToolTip();
            DevExpress.Utils.ToolTipTitleItem toolTipTitleItem11 = new DevExpress.Utils.ToolTipTitleItem();
            DevExpress.Utils.ToolTipItem toolTipItem6 = new DevExpress.Utils.ToolTipItem();
            DevExpress.Utils.ToolTipSeparatorItem toolTipSeparatorItem6 = new DevExpress.Utils.ToolTipSeparatorItem();
            DevExpress.Utils.ToolTipTitleItem toolTipTitleItem12 = new DevExpress.Utils.ToolTipTitleItem();
            // 
            // spinJobForm
            // 
            this.spinJobForm.Properties.MaxValue = new decimal(new int[] {
            5,
            0,
            0,
            0});
            this.spinJobForm.Properties.MinValue = new decimal(new int[] {
            1,
            0,
            0,
            0});
            this.spinJobForm.Properties.ReadOnly = true;
            this.spinJobForm.Size = new System.Drawing.Size(38, 20);
            toolTipTitleItem7.Text = "Job Form";
            toolTipItem4.LeftIndent = 6;
            toolTipItem4.Text = "Select from the three (3) form layouts provided.\r\n1 = Horizontal\r\n2 = Vertical\r" +
    "\n3 = Compact\r\n4 = No Customer/Client (Asset focus)";
            toolTipTitleItem8.LeftIndent = 6;
            toolTipTitleItem8.Text = "Refer to HELP for details about each job form layout.";
            superToolTip4.Items.Add(toolTipTitleItem7);
            superToolTip4.Items.Add(toolTipItem4);
            superToolTip4.Items.Add(toolTipSeparatorItem4);
            superToolTip4.Items.Add(toolTipTitleItem8);
            this.spinJobForm.SuperTip = superToolTip4;
            this.spinJobForm.TabIndex = 3;
            this.spinJobForm.ToolTip = "1 = Horizontal Work Order Form, 2 = Unused, 3 = Compact Job Form";
            this.spinJobForm.EditValueChanged += new System.EventHandler(this.spinJobForm_EditValueChanged);
            // 
            // groupControl6
            // 
            this.groupControl6.Controls.Add(this.tATTargetLabel);
            this.groupControl6.Controls.Add(this.spinTAT);
            this.groupControl6.Controls.Add(this.fTFTargetLabel);
            this.groupControl6.Controls.Add(this.spinFTF);
            this.groupControl6.Controls.Add(this.rRUWTargetLabel);
            this.groupControl6.Controls.Add(this.spinRRUW);
            this.groupControl6.Location = new System.Drawing.Point(219, 116);
            this.groupControl6.Name = "groupControl6";
            this.groupControl6.Size = new System.Drawing.Size(166, 100);
            this.groupControl6.TabIndex = 2;
            this.groupControl6.Text = "Performance Targets";
            // 
            // spinTAT
            // 
            this.spinTAT.EditValue = new decimal(new int[] {
            10,
            0,
            0,
            131072});
            this.spinTAT.Location = new System.Drawing.Point(86, 24);
            this.spinTAT.Name = "spinTAT";
            this.spinTAT.Properties.Buttons.AddRange(new DevExpress.XtraEditors.Controls.EditorButton[] {
            new DevExpress.XtraEditors.Controls.EditorButton()});
            this.spinTAT.Properties.Mask.EditMask = "p";
            this.spinTAT.Properties.MaxValue = new decimal(new int[] {
            100,
            0,
            0,
            0});
            this.spinTAT.Properties.MinValue = new decimal(new int[] {
            10,
            0,
            0,
            131072});
            this.spinTAT.Properties.ReadOnly = true;
            this.spinTAT.Size = new System.Drawing.Size(63, 20);
            this.spinTAT.TabIndex = 0;
            // 
            // spinFTF
            // 
            this.spinFTF.EditValue = new decimal(new int[] {
            10,
            0,
            0,
            131072});
            this.spinFTF.Location = new System.Drawing.Point(86, 48);
            this.spinFTF.Name = "spinFTF";
            this.spinFTF.Properties.Buttons.AddRange(new DevExpress.XtraEditors.Controls.EditorButton[] {
            new DevExpress.XtraEditors.Controls.EditorButton()});
            this.spinFTF.Properties.Mask.EditMask = "p";
            this.spinFTF.Properties.MaxValue = new decimal(new int[] {
            100,
            0,
            0,
            0});
            this.spinFTF.Properties.MinValue = new decimal(new int[] {
            10,
            0,
            0,
            131072});
            this.spinFTF.Properties.ReadOnly = true;
            this.spinFTF.Size = new System.Drawing.Size(63, 20);
            this.spinFTF.TabIndex = 1;
            // 
            // spinRRUW
            // 
            this.spinRRUW.EditValue = new decimal(new int[] {
            10,
            0,
            0,
            131072});
            this.spinRRUW.Location = new System.Drawing.Point(86, 72);
            this.spinRRUW.Name = "spinRRUW";
            this.spinRRUW.Properties.Buttons.AddRange(new DevExpress.XtraEditors.Controls.EditorButton[] {
            new DevExpress.XtraEditors.Controls.EditorButton()});
            this.spinRRUW.Properties.Mask.EditMask = "p";
            this.spinRRUW.Properties.MaxValue = new decimal(new int[] {
            100,
            0,
            0,
            0});
            this.spinRRUW.Properties.MinValue = new decimal(new int[] {
            10,
            0,
            0,
            131072});
            this.spinRRUW.Properties.ReadOnly = true;
            this.spinRRUW.Size = new System.Drawing.Size(63, 20);
            this.spinRRUW.TabIndex = 2;
            // 
            // grpEmail
            // 
            this.grpEmail.Controls.Add(this.chkAutoEmail);
            this.grpEmail.Controls.Add(this.chkEveryChange);
            this.grpEmail.Controls.Add(this.chkNotifyClient);
            this.grpEmail.Controls.Add(this.chkNotifyCustomer);
            this.grpEmail.Controls.Add(this.chkNotifySupervisor);
            this.grpEmail.Controls.Add(this.chkNotifyTech);
            this.grpEmail.Location = new System.Drawing.Point(391, 7);
            this.grpEmail.Name = "grpEmail";
            this.grpEmail.Size = new System.Drawing.Size(150, 209);
            this.grpEmail.TabIndex = 3;
            this.grpEmail.Text = "Email Settings";
            // 
            // chkAutoEmail
            // 
            this.chkAutoEmail.Location = new System.Drawing.Point(8, 25);
            this.chkAutoEmail.Name = "chkAutoEmail";
            this.chkAutoEmail.Properties.Appearance.Font = new System.Drawing.Font("Tahoma", 9.75F);
            this.chkAutoEmail.Properties.Appearance.Options.UseFont = true;
            this.chkAutoEmail.Properties.Caption = "Auto Email";
            this.chkAutoEmail.Properties.ReadOnly = true;
            this.chkAutoEmail.Size = new System.Drawing.Size(100, 20);
            this.chkAutoEmail.TabIndex = 0;
            this.chkAutoEmail.CheckedChanged += new System.EventHandler(this.chkAutoEmail_CheckedChanged);
            // 
            // chkEveryChange
            // 
            this.chkEveryChange.Location = new System.Drawing.Point(8, 53);
            this.chkEveryChange.Name = "chkEveryChange";
            this.chkEveryChange.Properties.Appearance.Font = new System.Drawing.Font("Tahoma", 9.75F);
            this.chkEveryChange.Properties.Appearance.Options.UseFont = true;
            this.chkEveryChange.Properties.Caption = "Every Change";
            this.chkEveryChange.Properties.ReadOnly = true;
            this.chkEveryChange.Size = new System.Drawing.Size(111, 20);
            this.chkEveryChange.TabIndex = 1;
            this.chkEveryChange.CheckedChanged += new System.EventHandler(this.chkEveryChange_CheckedChanged);
            // 
            // chkNotifyClient
            // 
            this.chkNotifyClient.Location = new System.Drawing.Point(8, 82);
            this.chkNotifyClient.Name = "chkNotifyClient";
            this.chkNotifyClient.Properties.Appearance.Font = new System.Drawing.Font("Tahoma", 9.75F);
            this.chkNotifyClient.Properties.Appearance.Options.UseFont = true;
            this.chkNotifyClient.Properties.Caption = "Notifiy Client";
            this.chkNotifyClient.Properties.ReadOnly = true;
            this.chkNotifyClient.Size = new System.Drawing.Size(100, 20);
            this.chkNotifyClient.TabIndex = 2;
            // 
            // chkNotifyCustomer
            // 
            this.chkNotifyCustomer.Location = new System.Drawing.Point(8, 111);
            this.chkNotifyCustomer.Name = "chkNotifyCustomer";
            this.chkNotifyCustomer.Properties.Appearance.Font = new System.Drawing.Font("Tahoma", 9.75F);
            this.chkNotifyCustomer.Properties.Appearance.Options.UseFont = true;
            this.chkNotifyCustomer.Properties.Caption = "Notify Customer";
            this.chkNotifyCustomer.Properties.ReadOnly = true;
            this.chkNotifyCustomer.Size = new System.Drawing.Size(135, 20);
            this.chkNotifyCustomer.TabIndex = 3;
            // 
            // chkNotifySupervisor
            // 
            this.chkNotifySupervisor.Location = new System.Drawing.Point(8, 140);
            this.chkNotifySupervisor.Name = "chkNotifySupervisor";
            this.chkNotifySupervisor.Properties.Appearance.Font = new System.Drawing.Font("Tahoma", 9.75F);
            this.chkNotifySupervisor.Properties.Appearance.Options.UseFont = true;
            this.chkNotifySupervisor.Properties.Caption = "Notify Supervisor";
            this.chkNotifySupervisor.Properties.ReadOnly = true;
            this.chkNotifySupervisor.Size = new System.Drawing.Size(135, 20);
            this.chkNotifySupervisor.TabIndex = 4;
            // 
            // chkNotifyTech
            // 
            this.chkNotifyTech.Location = new System.Drawing.Point(8, 169);
            this.chkNotifyTech.Name = "chkNotifyTech";
            this.chkNotifyTech.Properties.Appearance.Font = new System.Drawing.Font("Tahoma", 9.75F);
            this.chkNotifyTech.Properties.Appearance.Options.UseFont = true;
            this.chkNotifyTech.Properties.Caption = "Notify Technician";
            this.chkNotifyTech.Properties.ReadOnly = true;
            this.chkNotifyTech.Size = new System.Drawing.Size(135, 20);
            this.chkNotifyTech.TabIndex = 5;
            // 
            // spinGoodsTime
            // 
            this.spinGoodsTime.EditValue = new decimal(new int[] {
            60,
            0,
            0,
            0});
            this.spinGoodsTime.Location = new System.Drawing.Point(671, 17);
            this.spinGoodsTime.Name = "spinGoodsTime";
            this.spinGoodsTime.Properties.Buttons.AddRange(new DevExpress.XtraEditors.Controls.EditorButton[] {
            new DevExpress.XtraEditors.Controls.EditorButton()});
            this.spinGoodsTime.Properties.IsFloatValue = false;
            this.spinGoodsTime.Properties.Mask.EditMask = "N00";
            this.spinGoodsTime.Properties.MaxValue = new decimal(new int[] {
            366,
            0,
            0,
            0});
            this.spinGoodsTime.Properties.MinValue = new decimal(new int[] {
            30,
            0,
            0,
            0});
            this.spinGoodsTime.Properties.ReadOnly = true;
            this.spinGoodsTime.Size = new System.Drawing.Size(51, 20);
            this.spinGoodsTime.TabIndex = 4;
            // 
            // chkTaskUpdatesJob
            // 
            this.chkTaskUpdatesJob.Location = new System.Drawing.Point(559, 58);
            this.chkTaskUpdatesJob.Name = "chkTaskUpdatesJob";
            this.chkTaskUpdatesJob.Properties.Appearance.Font = new System.Drawing.Font("Tahoma", 9.75F);
            this.chkTaskUpdatesJob.Properties.Appearance.Options.UseFont = true;
            this.chkTaskUpdatesJob.Properties.Caption = "Changes to Tasks updates parent Job";
            this.chkTaskUpdatesJob.Properties.FullFocusRect = true;
            this.chkTaskUpdatesJob.Properties.GlyphAlignment = DevExpress.Utils.HorzAlignment.Far;
            this.chkTaskUpdatesJob.Properties.ReadOnly = true;
            this.chkTaskUpdatesJob.Size = new System.Drawing.Size(243, 20);
            this.chkTaskUpdatesJob.TabIndex = 5;
            // 
            // updateUserTextEdit
            // 
            this.updateUserTextEdit.Enabled = false;
            this.updateUserTextEdit.Location = new System.Drawing.Point(684, 288);
            this.updateUserTextEdit.Name = "updateUserTextEdit";
            this.updateUserTextEdit.Properties.ReadOnly = true;
            this.updateUserTextEdit.Size = new System.Drawing.Size(100, 20);
            this.updateUserTextEdit.TabIndex = 12;
            this.updateUserTextEdit.Visible = false;
            // 
            // updatedDateEdit
            // 
            this.updatedDateEdit.EditValue = null;
            this.updatedDateEdit.Enabled = false;
            this.updatedDateEdit.Location = new System.Drawing.Point(812, 288);
            this.updatedDateEdit.Name = "updatedDateEdit";
            this.updatedDateEdit.Properties.Buttons.AddRange(new DevExpress.XtraEditors.Controls.EditorButton[] {
            new DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)});
            this.updatedDateEdit.Properties.CalendarTimeProperties.Buttons.AddRange(new DevExpress.XtraEditors.Controls.EditorButton[] {
            new DevExpress.XtraEditors.Controls.EditorButton()});
            this.updatedDateEdit.Properties.ReadOnly = true;
            this.updatedDateEdit.Size = new System.Drawing.Size(100, 20);
            this.updatedDateEdit.TabIndex = 13;
            this.updatedDateEdit.Visible = false;
            // 
            // xcbNewJobStatus
            // 
            this.xcbNewJobStatus.Location = new System.Drawing.Point(671, 190);
            this.xcbNewJobStatus.Name = "xcbNewJobStatus";
            this.xcbNewJobStatus.Properties.Buttons.AddRange(new DevExpress.XtraEditors.Controls.EditorButton[] {
            new DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)});
            this.xcbNewJobStatus.Properties.Columns.AddRange(new DevExpress.XtraEditors.Controls.LookUpColumnInfo[] {
            new DevExpress.XtraEditors.Controls.LookUpColumnInfo("ID", "ID", 34, DevExpress.Utils.FormatType.Numeric, "", false, DevExpress.Utils.HorzAlignment.Far),
            new DevExpress.XtraEditors.Controls.LookUpColumnInfo("StatusCode", "Status Code", 50, DevExpress.Utils.FormatType.None, "", true, DevExpress.Utils.HorzAlignment.Near),
            new DevExpress.XtraEditors.Controls.LookUpColumnInfo("JobStatus", "Job Status", 150, DevExpress.Utils.FormatType.None, "", true, DevExpress.Utils.HorzAlignment.Near)});
            this.xcbNewJobStatus.Properties.DataSource = this.bsJobStatus;
            this.xcbNewJobStatus.Properties.DisplayFormat.FormatString = "d";
            this.xcbNewJobStatus.Properties.DisplayFormat.FormatType = DevExpress.Utils.FormatType.DateTime;
            this.xcbNewJobStatus.Properties.DisplayMember = "JobStatus";
            this.xcbNewJobStatus.Properties.DropDownRows = 15;
            this.xcbNewJobStatus.Properties.EditFormat.FormatString = "d";
            this.xcbNewJobStatus.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.DateTime;
            this.xcbNewJobStatus.Properties.NullText = "";
            this.xcbNewJobStatus.Properties.PopupWidth = 250;
            this.xcbNewJobStatus.Properties.ReadOnly = true;
            this.xcbNewJobStatus.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.Standard;
            this.xcbNewJobStatus.Properties.ValueMember = "ID";
            this.xcbNewJobStatus.Size = new System.Drawing.Size(179, 20);
            this.xcbNewJobStatus.TabIndex = 9;
            // 
            // bsJobStatus
            // 
            this.bsJobStatus.DataSource = typeof(NorlaVio.BusinessEntities.JobStatuses);
            // 
            // xtabMaps
            // 
            this.xtabMaps.Controls.Add(this.txtMarkerImage);
            this.xtabMaps.Controls.Add(this.btnSetLatLongs);
            this.xtabMaps.Controls.Add(this.labelControl45);
            this.xtabMaps.Controls.Add(this.labelControl44);
            this.xtabMaps.Controls.Add(this.labelControl42);
            this.xtabMaps.Controls.Add(this.spinZoom);
            this.xtabMaps.Controls.Add(this.chkAutoCalcGeo);
            this.xtabMaps.Controls.Add(this.chkUseCustomerAddressForGeo);
            this.xtabMaps.Controls.Add(this.chkUseAssetAddressForGeo);
            this.xtabMaps.Controls.Add(this.cbMapProvider);
            this.xtabMaps.Name = "xtabMaps";
            this.xtabMaps.Size = new System.Drawing.Size(1035, 318);
            this.xtabMaps.Text = "Maps/Geo";
            // 
            // txtMarkerImage
            // 
            this.txtMarkerImage.Location = new System.Drawing.Point(174, 203);
            this.txtMarkerImage.MenuManager = this.barManager;
            this.txtMarkerImage.Name = "txtMarkerImage";
            this.txtMarkerImage.Properties.Buttons.AddRange(new DevExpress.XtraEditors.Controls.EditorButton[] {
            new DevExpress.XtraEditors.Controls.EditorButton()});
            this.txtMarkerImage.Size = new System.Drawing.Size(431, 20);
            this.txtMarkerImage.TabIndex = 4;
            this.txtMarkerImage.ButtonClick += new DevExpress.XtraEditors.Controls.ButtonPressedEventHandler(this.txtMarkerImage_ButtonClick);
            // 
            // btnSetLatLongs
            // 
            this.btnSetLatLongs.Appearance.Options.UseTextOptions = true;
            this.btnSetLatLongs.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center;
            this.btnSetLatLongs.Appearance.TextOptions.WordWrap = DevExpress.Utils.WordWrap.Wrap;
            this.btnSetLatLongs.Location = new System.Drawing.Point(509, 26);
            this.btnSetLatLongs.Name = "btnSetLatLongs";
            this.btnSetLatLongs.Size = new System.Drawing.Size(96, 47);
            toolTipTitleItem9.Text = "Calculate asset Geos now";
            toolTipItem5.LeftIndent = 6;
            toolTipItem5.Text = "Calculates the Latitude and Longitude of every asset with an address.";
            toolTipTitleItem10.LeftIndent = 6;
            toolTipTitleItem10.Text = "Does not change any existing geo data.";
            superToolTip5.Items.Add(toolTipTitleItem9);
            superToolTip5.Items.Add(toolTipItem5);
            superToolTip5.Items.Add(toolTipSeparatorItem5);
            superToolTip5.Items.Add(toolTipTitleItem10);
            this.btnSetLatLongs.SuperTip = superToolTip5;
            this.btnSetLatLongs.TabIndex = 3;
            this.btnSetLatLongs.Text = "Calculate Asset Geo\'s now";
            this.btnSetLatLongs.Click += new System.EventHandler(this.btnSetLatLongs_Click);
            // 
            // labelControl45
            // 
            this.labelControl45.Location = new System.Drawing.Point(73, 206);
            this.labelControl45.Name = "labelControl45";
            this.labelControl45.Size = new System.Drawing.Size(96, 13);
            this.labelControl45.TabIndex = 2;
            this.labelControl45.Text = "Map Marker Image: ";
            // 
            // labelControl44
            // 
            this.labelControl44.Location = new System.Drawing.Point(42, 173);
            this.labelControl44.Name = "labelControl44";
            this.labelControl44.Size = new System.Drawing.Size(128, 13);
            this.labelControl44.TabIndex = 2;
            this.labelControl44.Text = "Mapping Service Provider: ";
            // 
            // labelControl42
            // 
            this.labelControl42.Location = new System.Drawing.Point(52, 138);
            this.labelControl42.Name = "labelControl42";
            this.labelControl42.Size = new System.Drawing.Size(118, 13);
            this.labelControl42.TabIndex = 2;
            this.labelControl42.Text = "Default map zoom level: ";
            // 
            // spinZoom
            // 
            this.spinZoom.EditValue = new decimal(new int[] {
            7,
            0,
            0,
            0});
            this.spinZoom.Location = new System.Drawing.Point(174, 135);
            this.spinZoom.MenuManager = this.barManager;
            this.spinZoom.Name = "spinZoom";
            this.spinZoom.Properties.Buttons.AddRange(new DevExpress.XtraEditors.Controls.EditorButton[] {
            new DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)});
            this.spinZoom.Properties.MaxValue = new decimal(new int[] {
            20,
            0,
            0,
            0});
            this.spinZoom.Size = new System.Drawing.Size(46, 20);
            this.spinZoom.TabIndex = 1;
            // 
            // chkAutoCalcGeo
            // 
            this.chkAutoCalcGeo.Location = new System.Drawing.Point(38, 24);
            this.chkAutoCalcGeo.Name = "chkAutoCalcGeo";
            this.chkAutoCalcGeo.Properties.Caption = "Auto-calculate geo location information where possible";
            this.chkAutoCalcGeo.Size = new System.Drawing.Size(355, 17);
            this.chkAutoCalcGeo.TabIndex = 0;
            // 
            // chkUseCustomerAddressForGeo
            // 
            this.chkUseCustomerAddressForGeo.Location = new System.Drawing.Point(38, 73);
            this.chkUseCustomerAddressForGeo.Name = "chkUseCustomerAddressForGeo";
            this.chkUseCustomerAddressForGeo.Properties.Caption = "Use customer address for geo location when asset address is missing";
            this.chkUseCustomerAddressForGeo.Size = new System.Drawing.Size(355, 17);
            this.chkUseCustomerAddressForGeo.TabIndex = 0;
            // 
            // chkUseAssetAddressForGeo
            // 
            this.chkUseAssetAddressForGeo.Location = new System.Drawing.Point(38, 49);
            this.chkUseAssetAddressForGeo.MenuManager = this.barManager;
            this.chkUseAssetAddressForGeo.Name = "chkUseAssetAddressForGeo";
            this.chkUseAssetAddressForGeo.Properties.Caption = "Use asset address for geo location";
            this.chkUseAssetAddressForGeo.Size = new System.Drawing.Size(201, 17);
            this.chkUseAssetAddressForGeo.TabIndex = 0;
            // 
            // cbMapProvider
            // 
            this.cbMapProvider.EditValue = "";
            this.cbMapProvider.Location = new System.Drawing.Point(174, 170);
            this.cbMapProvider.Name = "cbMapProvider";
            this.cbMapProvider.Properties.Buttons.AddRange(new DevExpress.XtraEditors.Controls.EditorButton[] {
            new DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)});
            this.cbMapProvider.Properties.Items.AddRange(new object[] {
            "Google Maps",
            "Google Satellite maps",
            "Google Terrain Maps",
            "Bing Maps",
            "Bing Hybrid Maps",
            "Bing Satellite Maps",
            "Open Cycle Landscape Maps",
            "Open Cycle Transportation Maps",
            "Open Streets Maps",
            "Open Street Quest Maps",
            "Open Street Quest Hybrid Maps",
            "WikiMapia ",
            "Yahoo Maps",
            "Yahoo Hybrid Maps",
            "Yahoo Satelite Maps"});
            this.cbMapProvider.Size = new System.Drawing.Size(270, 20);
            this.cbMapProvider.TabIndex = 1;
            // 
            // xtabPhone
            // 
            this.xtabPhone.Controls.Add(this.chkAutoEmailCalls);
            this.xtabPhone.Controls.Add(this.chkEmailToCustomer);
            this.xtabPhone.Controls.Add(this.chkEmailToReferred);
            this.xtabPhone.Controls.Add(this.checkEdit4);
            this.xtabPhone.Controls.Add(this.txtPhoneNotificationEmails);
            this.xtabPhone.Controls.Add(this.lblNotificationEmails);
            this.xtabPhone.Name = "xtabPhone";
            this.xtabPhone.Size = new System.Drawing.Size(1035, 318);
            this.xtabPhone.Text = "Phone Calls";
            // 
            // chkAutoEmailCalls
            // 
            this.chkAutoEmailCalls.Location = new System.Drawing.Point(111, 17);
            this.chkAutoEmailCalls.MenuManager = this.barManager;
            this.chkAutoEmailCalls.Name = "chkAutoEmailCalls";
            this.chkAutoEmailCalls.Properties.Caption = "Auto Email";
            this.chkAutoEmailCalls.Properties.ReadOnly = true;
            this.chkAutoEmailCalls.Size = new System.Drawing.Size(100, 17);
            this.chkAutoEmailCalls.TabIndex = 0;
            // 
            // chkEmailToCustomer
            // 
            this.chkEmailToCustomer.Location = new System.Drawing.Point(111, 42);
            this.chkEmailToCustomer.MenuManager = this.barManager;
            this.chkEmailToCustomer.Name = "chkEmailToCustomer";
            this.chkEmailToCustomer.Properties.Caption = "Email To Customer";
            this.chkEmailToCustomer.Properties.ReadOnly = true;
            this.chkEmailToCustomer.Size = new System.Drawing.Size(132, 17);
            this.chkEmailToCustomer.TabIndex = 1;
            // 
            // chkEmailToReferred
            // 
            this.chkEmailToReferred.Location = new System.Drawing.Point(111, 67);
            this.chkEmailToReferred.MenuManager = this.barManager;
            this.chkEmailToReferred.Name = "chkEmailToReferred";
            this.chkEmailToReferred.Properties.Caption = "Email To Referred";
            this.chkEmailToReferred.Properties.ReadOnly = true;
            this.chkEmailToReferred.Size = new System.Drawing.Size(132, 17);
            this.chkEmailToReferred.TabIndex = 2;
            // 
            // checkEdit4
            // 
            this.checkEdit4.Location = new System.Drawing.Point(111, 92);
            this.checkEdit4.MenuManager = this.barManager;
            this.checkEdit4.Name = "checkEdit4";
            this.checkEdit4.Properties.Caption = "Enforce QA";
            this.checkEdit4.Properties.ReadOnly = true;
            this.checkEdit4.Size = new System.Drawing.Size(100, 17);
            this.checkEdit4.TabIndex = 3;
            // 
            // txtPhoneNotificationEmails
            // 
            this.txtPhoneNotificationEmails.EditValue = "";
            this.txtPhoneNotificationEmails.Location = new System.Drawing.Point(111, 117);
            this.txtPhoneNotificationEmails.MenuManager = this.barManager;
            this.txtPhoneNotificationEmails.Name = "txtPhoneNotificationEmails";
            this.txtPhoneNotificationEmails.Properties.ReadOnly = true;
            this.txtPhoneNotificationEmails.Size = new System.Drawing.Size(297, 20);
            this.txtPhoneNotificationEmails.TabIndex = 4;
            // 
            // lblNotificationEmails
            // 
            this.lblNotificationEmails.Location = new System.Drawing.Point(12, 120);
            this.lblNotificationEmails.Name = "lblNotificationEmails";
            this.lblNotificationEmails.Size = new System.Drawing.Size(93, 13);
            this.lblNotificationEmails.TabIndex = 14;
            this.lblNotificationEmails.Text = "Notification Emails: ";
            // 
            // xtabProjects
            // 
            this.xtabProjects.Controls.Add(this.chkProjectStores);
            this.xtabProjects.Controls.Add(this.chkComplexCalcs);
            this.xtabProjects.Controls.Add(this.labelControl36);
            this.xtabProjects.Controls.Add(this.labelControl35);
            this.xtabProjects.Controls.Add(this.memoProjectTerms);
            this.xtabProjects.Controls.Add(this.txtProjectNotificationEmails);
            this.xtabProjects.Controls.Add(this.grpProjectControl);
            this.xtabProjects.Controls.Add(this.grpProjectEmails);
            this.xtabProjects.Name = "xtabProjects";
            this.xtabProjects.Size = new System.Drawing.Size(1035, 318);
            this.xtabProjects.Text = "Projects";
            // 
            // chkProjectStores
            // 
            this.chkProjectStores.Location = new System.Drawing.Point(27, 165);
            this.chkProjectStores.Name = "chkProjectStores";
            this.chkProjectStores.Properties.Appearance.Font = new System.Drawing.Font("Tahoma", 9.75F);
            this.chkProjectStores.Properties.Appearance.Options.UseFont = true;
            this.chkProjectStores.Properties.Caption = "Use Project Stores";
            this.chkProjectStores.Properties.ReadOnly = true;
            this.chkProjectStores.Size = new System.Drawing.Size(162, 20);
            this.chkProjectStores.TabIndex = 4;
            this.chkProjectStores.ToolTip = "ON = Use a specific project store for each project. OFF = use Main Store.";
            // 
            // chkComplexCalcs
            // 
            this.chkComplexCalcs.Location = new System.Drawing.Point(27, 138);
            this.chkComplexCalcs.Name = "chkComplexCalcs";
            this.chkComplexCalcs.Properties.Appearance.Font = new System.Drawing.Font("Tahoma", 9.75F);
            this.chkComplexCalcs.Properties.Appearance.Options.UseFont = true;
            this.chkComplexCalcs.Properties.Caption = "Complex Calculations?";
            this.chkComplexCalcs.Properties.ReadOnly = true;
            this.chkComplexCalcs.Size = new System.Drawing.Size(162, 20);
            this.chkComplexCalcs.TabIndex = 3;
            this.chkComplexCalcs.ToolTip = "ON = Use Complex Calculations module to calculate charges. OFF = Use basic calcul" +
    "ations for charging.";
            // 
            // labelControl36
            // 
            this.labelControl36.Appearance.Font = new System.Drawing.Font("Tahoma", 9.75F);
            this.labelControl36.Location = new System.Drawing.Point(19, 194);
            this.labelControl36.Name = "labelControl36";
            this.labelControl36.Size = new System.Drawing.Size(104, 16);
            this.labelControl36.TabIndex = 7;
            this.labelControl36.Text = "Notification Emails";
            // 
            // labelControl35
            // 
            this.labelControl35.Appearance.Font = new System.Drawing.Font("Tahoma", 9.75F);
            this.labelControl35.Location = new System.Drawing.Point(603, 7);
            this.labelControl35.Name = "labelControl35";
            this.labelControl35.Size = new System.Drawing.Size(157, 16);
            this.labelControl35.TabIndex = 7;
            this.labelControl35.Text = "Project Terms && Conditions";
            // 
            // memoProjectTerms
            // 
            this.memoProjectTerms.Location = new System.Drawing.Point(599, 26);
            this.memoProjectTerms.Name = "memoProjectTerms";
            this.memoProjectTerms.Properties.ReadOnly = true;
            this.memoProjectTerms.Size = new System.Drawing.Size(386, 267);
            this.memoProjectTerms.TabIndex = 2;
            this.memoProjectTerms.UseOptimizedRendering = true;
            // 
            // txtProjectNotificationEmails
            // 
            this.txtProjectNotificationEmails.Location = new System.Drawing.Point(18, 214);
            this.txtProjectNotificationEmails.Name = "txtProjectNotificationEmails";
            this.txtProjectNotificationEmails.Properties.ReadOnly = true;
            this.txtProjectNotificationEmails.Size = new System.Drawing.Size(546, 20);
            this.txtProjectNotificationEmails.TabIndex = 5;
            // 
            // grpProjectControl
            // 
            this.grpProjectControl.Controls.Add(this.label44);
            this.grpProjectControl.Controls.Add(this.spinProjectForm);
            this.grpProjectControl.Controls.Add(this.label41);
            this.grpProjectControl.Controls.Add(this.txtLastProjectNum);
            this.grpProjectControl.Controls.Add(this.label42);
            this.grpProjectControl.Controls.Add(this.dteLastProject);
            this.grpProjectControl.Controls.Add(this.label43);
            this.grpProjectControl.Controls.Add(this.txtProjectPrefix);
            this.grpProjectControl.Controls.Add(this.chkAutoProjectNum);
            this.grpProjectControl.Location = new System.Drawing.Point(18, 27);
            this.grpProjectControl.Name = "grpProjectControl";
            this.grpProjectControl.Size = new System.Drawing.Size(389, 105);
            this.grpProjectControl.TabIndex = 0;
            this.grpProjectControl.Text = "Project Number Control";
            // 
            // spinProjectForm
            // 
            this.spinProjectForm.EditValue = new decimal(new int[] {
            1,
            0,
            0,
            0});
            this.spinProjectForm.Location = new System.Drawing.Point(334, 23);
            this.spinProjectForm.Name = "spinProjectForm";
            this.spinProjectForm.Properties.Buttons.AddRange(new DevExpress.XtraEditors.Controls.EditorButton[] {
            new DevExpress.XtraEditors.Controls.EditorButton()});
            this.spinProjectForm.Properties.IsFloatValue = false;
            this.spinProjectForm.Properties.Mask.EditMask = "N00";
            this.spinProjectForm.Properties.MaxValue = new decimal(new int[] {
            1,
            0,
            0,
            0});
            this.spinProjectForm.Properties.MinValue = new decimal(new int[] {
            1,
            0,
            0,
            0});
            this.spinProjectForm.Properties.ReadOnly = true;
            this.spinProjectForm.Size = new System.Drawing.Size(38, 20);
            toolTipTitleItem11.Text = "Job Form";
            toolTipItem6.LeftIndent = 6;
            toolTipItem6.Text = "Select from the three (3) form layouts provided.\r\n1 = Horizontal\r\n2 = Vertical\r" +
    "\n3 = Compact";
            toolTipTitleItem12.LeftIndent = 6;
            toolTipTitleItem12.Text = "Form layout selection is not available in Demonstration and Evaluation versions";
            superToolTip6.Items.Add(toolTipTitleItem11);
            superToolTip6.Items.Add(toolTipItem6);
            superToolTip6.Items.Add(toolTipSeparatorItem6);
            superToolTip6.Items.Add(toolTipTitleItem12);
            this.spinProjectForm.SuperTip = superToolTip6;
            this.spinProjectForm.TabIndex = 3;
            // 
            // txtLastProjectNum
            // 
            this.txtLastProjectNum.Location = new System.Drawing.Point(124, 23);
            this.txtLastProjectNum.Name = "txtLastProjectNum";
            this.txtLastProjectNum.Properties.ReadOnly = true;
            this.txtLastProjectNum.Size = new System.Drawing.Size(100, 20);
            this.txtLastProjectNum.TabIndex = 0;
            // 
            // dteLastProject
            // 
            this.dteLastProject.EditValue = null;
            this.dteLastProject.Location = new System.Drawing.Point(124, 49);
            this.dteLastProject.Name = "dteLastProject";
            this.dteLastProject.Properties.Buttons.AddRange(new DevExpress.XtraEditors.Controls.EditorButton[] {
            new DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)});
            this.dteLastProject.Properties.CalendarTimeProperties.Buttons.AddRange(new DevExpress.XtraEditors.Controls.EditorButton[] {
            new DevExpress.XtraEditors.Controls.EditorButton()});
            this.dteLastProject.Properties.ReadOnly = true;
            this.dteLastProject.Size = new System.Drawing.Size(100, 20);
            this.dteLastProject.TabIndex = 1;
            // 
            // txtProjectPrefix
            // 
            this.txtProjectPrefix.Location = new System.Drawing.Point(334, 49);
            this.txtProjectPrefix.Name = "txtProjectPrefix";
            this.txtProjectPrefix.Properties.MaxLength = 1;
            this.txtProjectPrefix.Properties.ReadOnly = true;
            this.txtProjectPrefix.Size = new System.Drawing.Size(23, 20);
            this.txtProjectPrefix.TabIndex = 4;
            // 
            // chkAutoProjectNum
            // 
            this.chkAutoProjectNum.EditValue = true;
            this.chkAutoProjectNum.Location = new System.Drawing.Point(75, 75);
            this.chkAutoProjectNum.Name = "chkAutoProjectNum";
            this.chkAutoProjectNum.Properties.Appearance.Font = new System.Drawing.Font("Tahoma", 9.75F);
            this.chkAutoProjectNum.Properties.Appearance.Options.UseFont = true;
            this.chkAutoProjectNum.Properties.Caption = "Auto Project Number";
            this.chkAutoProjectNum.Properties.GlyphAlignment = DevExpress.Utils.HorzAlignment.Far;
            this.chkAutoProjectNum.Properties.ReadOnly = true;
            this.chkAutoProjectNum.Size = new System.Drawing.Size(149, 20);
            this.chkAutoProjectNum.TabIndex = 2;
            this.chkAutoProjectNum.ToolTip = "ON = Automatically apply the next project number to each new project. OFF = Manu" +
    "ally enter all project numbers.";
            // 
            // grpProjectEmails
            // 
            this.grpProjectEmails.Controls.Add(this.chkProjectAutoEmail);
            this.grpProjectEmails.Controls.Add(this.chkProjectEveryChange);
            this.grpProjectEmails.Controls.Add(this.chkProjectClientNotify);
            this.grpProjectEmails.Controls.Add(this.chkProjectCustomerNotify);
            this.grpProjectEmails.Controls.Add(this.chkProjectSuperNotify);
            this.grpProjectEmails.Enabled = false;
            this.grpProjectEmails.Location = new System.Drawing.Point(426, 27);
            this.grpProjectEmails.Name = "grpProjectEmails";
            this.grpProjectEmails.Size = new System.Drawing.Size(150, 159);
            this.grpProjectEmails.TabIndex = 1;
            this.grpProjectEmails.Text = "Email Settings";
            // 
            // chkProjectAutoEmail
            // 
            this.chkProjectAutoEmail.Location = new System.Drawing.Point(8, 25);
            this.chkProjectAutoEmail.Name = "chkProjectAutoEmail";
            this.chkProjectAutoEmail.Properties.Appearance.Font = new System.Drawing.Font("Tahoma", 9.75F);
            this.chkProjectAutoEmail.Properties.Appearance.Options.UseFont = true;
            this.chkProjectAutoEmail.Properties.Caption = "Auto Email";
            this.chkProjectAutoEmail.Properties.ReadOnly = true;
            this.chkProjectAutoEmail.Size = new System.Drawing.Size(100, 20);
            this.chkProjectAutoEmail.TabIndex = 0;
            // 
            // chkProjectEveryChange
            // 
            this.chkProjectEveryChange.Location = new System.Drawing.Point(8, 51);
            this.chkProjectEveryChange.Name = "chkProjectEveryChange";
            this.chkProjectEveryChange.Properties.Appearance.Font = new System.Drawing.Font("Tahoma", 9.75F);
            this.chkProjectEveryChange.Properties.Appearance.Options.UseFont = true;
            this.chkProjectEveryChange.Properties.Caption = "Every Change";
            this.chkProjectEveryChange.Properties.ReadOnly = true;
            this.chkProjectEveryChange.Size = new System.Drawing.Size(111, 20);
            this.chkProjectEveryChange.TabIndex = 1;
            // 
            // chkProjectClientNotify
            // 
            this.chkProjectClientNotify.Location = new System.Drawing.Point(8, 77);
            this.chkProjectClientNotify.Name = "chkProjectClientNotify";
            this.chkProjectClientNotify.Properties.Appearance.Font = new System.Drawing.Font("Tahoma", 9.75F);
            this.chkProjectClientNotify.Properties.Appearance.Options.UseFont = true;
            this.chkProjectClientNotify.Properties.Caption = "Notifiy Client";
            this.chkProjectClientNotify.Properties.ReadOnly = true;
            this.chkProjectClientNotify.Size = new System.Drawing.Size(100, 20);
            this.chkProjectClientNotify.TabIndex = 2;
            // 
            // chkProjectCustomerNotify
            // 
            this.chkProjectCustomerNotify.Location = new System.Drawing.Point(8, 103);
            this.chkProjectCustomerNotify.Name = "chkProjectCustomerNotify";
            this.chkProjectCustomerNotify.Properties.Appearance.Font = new System.Drawing.Font("Tahoma", 9.75F);
            this.chkProjectCustomerNotify.Properties.Appearance.Options.UseFont = true;
            this.chkProjectCustomerNotify.Properties.Caption = "Notify Customer";
            this.chkProjectCustomerNotify.Properties.ReadOnly = true;
            this.chkProjectCustomerNotify.Size = new System.Drawing.Size(135, 20);
            this.chkProjectCustomerNotify.TabIndex = 3;
            // 
            // chkProjectSuperNotify
            // 
            this.chkProjectSuperNotify.Location = new System.Drawing.Point(8, 129);
            this.chkProjectSuperNotify.Name = "chkProjectSuperNotify";
            this.chkProjectSuperNotify.Properties.Appearance.Font = new System.Drawing.Font("Tahoma", 9.75F);
            this.chkProjectSuperNotify.Properties.Appearance.Options.UseFont = true;
            this.chkProjectSuperNotify.Properties.Caption = "Notify Supervisor";
            this.chkProjectSuperNotify.Properties.ReadOnly = true;
            this.chkProjectSuperNotify.Size = new System.Drawing.Size(135, 20);
            this.chkProjectSuperNotify.TabIndex = 4;
            // 
            // xTabQA
            // 
            this.xTabQA.Appearance.PageClient.BackColor = System.Drawing.Color.White;
            this.xTabQA.Appearance.PageClient.BackColor2 = System.Drawing.Color.RosyBrown;
            this.xTabQA.Appearance.PageClient.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.Vertical;
            this.xTabQA.Appearance.PageClient.Options.UseBackColor = true;
            this.xTabQA.Controls.Add(this.chkEnforceQA);
            this.xTabQA.Controls.Add(this.grpQA);
            this.xTabQA.Name = "xTabQA";
            this.xTabQA.Size = new System.Drawing.Size(1035, 318);
            this.xTabQA.Text = "QA";
            // 
            // chkEnforceQA
            // 
            this.chkEnforceQA.Location = new System.Drawing.Point(9, 7);
            this.chkEnforceQA.Name = "chkEnforceQA";
            this.chkEnforceQA.Properties.Appearance.Font = new System.Drawing.Font("Tahoma", 9.75F);
            this.chkEnforceQA.Properties.Appearance.Options.UseFont = true;
            this.chkEnforceQA.Properties.Caption = "Enforce QA";
            this.chkEnforceQA.Properties.ReadOnly = true;
            this.chkEnforceQA.Size = new System.Drawing.Size(100, 20);
            this.chkEnforceQA.TabIndex = 9;
            // 
            // grpQA
            // 
            this.grpQA.Controls.Add(this.checkEdit2);
            this.grpQA.Controls.Add(this.checkEdit1);
            this.grpQA.Controls.Add(this.chkEquipmentCustomer);
            this.grpQA.Controls.Add(this.chkJobEmployee);
            this.grpQA.Controls.Add(this.chkJobTask);
            this.grpQA.Controls.Add(this.chkFillAllFields);
            this.grpQA.Controls.Add(this.xhkJobEquip);
            this.grpQA.Controls.Add(this.chkJobLocation);
            this.grpQA.Controls.Add(this.chkJobCause);
            this.grpQA.Enabled = false;
            this.grpQA.Location = new System.Drawing.Point(8, 32);
            this.grpQA.Name = "grpQA";
            this.grpQA.Size = new System.Drawing.Size(404, 260);
            this.grpQA.TabIndex = 0;
            this.grpQA.Text = "QA Controls";
            // 
            // checkEdit2
            // 
            this.checkEdit2.Enabled = false;
            this.checkEdit2.Location = new System.Drawing.Point(8, 196);
        }
    }
}

using System;
using System.Collections.Generic;

using NorlaVio.BusinessEntities;
using NorlaVio.BusinessLogicLayer;
using System.Net.Mail;

using System.Windows.Forms;
using DevExpress.XtraTreeList;
using DevExpress.XtraTreeList.Nodes;
using DevExpress.XtraGrid.Views.Grid;

namespace NorlaVio.UserInterface
{
    public partial class Preferences : DevExpress.XtraEditors.XtraForm
    {
        #region Methods

        /// <summary>
        /// Lays out the company, accounts, assets and communications tabs; GST decimals use scale
        /// 2, so 10 means 0.10, shown as 10%.
        /// </summary>
        private void InitializeComponentPart3()
        {
            DevExpress.Utils.SuperToolTip superToolTip1 = new DevExpress.Utils.SuperToolTip();
            DevExpress.Utils.ToolTipTitleItem toolTipTitleItem1 = new DevExpress.Utils.ToolTipTitleItem();
            DevExpress.Utils.ToolTipItem toolTipItem1 = new DevExpress.Utils.ToolTipItem();
            DevExpress.Utils.ToolTipSeparatorItem toolTipSeparatorItem1 = new DevExpress.Utils.ToolTipSeparatorItem();
            DevExpress.Utils.ToolTipTitleItem toolTipTitleItem2 = new DevExpress.Utils.ToolTipTitleItem();
            this.txtWork.Properties.ReadOnly = true;
            this.txtWork.Size = new System.Drawing.Size(139, 20);
            this.txtWork.TabIndex = 0;
            // 
            // txtFax
            // 
            this.txtFax.Location = new System.Drawing.Point(79, 54);
            this.txtFax.Name = "txtFax";
            this.txtFax.Properties.ReadOnly = true;
            this.txtFax.Size = new System.Drawing.Size(139, 20);
            this.txtFax.TabIndex = 1;
            // 
            // txtEmail
            // 
            this.txtEmail.Location = new System.Drawing.Point(79, 80);
            this.txtEmail.Name = "txtEmail";
            this.txtEmail.Properties.ReadOnly = true;
            this.txtEmail.Size = new System.Drawing.Size(178, 20);
            this.txtEmail.TabIndex = 2;
            // 
            // groupControl2
            // 
            this.groupControl2.Controls.Add(this.picClientLogo);
            this.groupControl2.Controls.Add(this.label17);
            this.groupControl2.Controls.Add(this.txtABN);
            this.groupControl2.Controls.Add(this.txtTradingAs);
            this.groupControl2.Controls.Add(this.txtCompany);
            this.groupControl2.Controls.Add(this.label10);
            this.groupControl2.Controls.Add(this.label9);
            this.groupControl2.Controls.Add(this.label8);
            this.groupControl2.Location = new System.Drawing.Point(12, 10);
            this.groupControl2.Name = "groupControl2";
            this.groupControl2.ShowCaption = false;
            this.groupControl2.Size = new System.Drawing.Size(469, 109);
            this.groupControl2.TabIndex = 0;
            // 
            // picClientLogo
            // 
            this.picClientLogo.Location = new System.Drawing.Point(287, 54);
            this.picClientLogo.Name = "picClientLogo";
            this.picClientLogo.Properties.ReadOnly = true;
            this.picClientLogo.Properties.SizeMode = DevExpress.XtraEditors.Controls.PictureSizeMode.Zoom;
            this.picClientLogo.Size = new System.Drawing.Size(171, 47);
            this.picClientLogo.TabIndex = 7;
            // 
            // label17
            // 
            this.label17.Location = new System.Drawing.Point(235, 51);
            this.label17.Name = "label17";
            this.label17.Size = new System.Drawing.Size(46, 38);
            this.label17.TabIndex = 6;
            this.label17.Text = "Client Logo:";
            this.label17.TextAlign = System.Drawing.ContentAlignment.MiddleRight;
            // 
            // txtABN
            // 
            this.txtABN.Location = new System.Drawing.Point(84, 54);
            this.txtABN.Name = "txtABN";
            this.txtABN.Properties.ReadOnly = true;
            this.txtABN.Size = new System.Drawing.Size(139, 20);
            this.txtABN.TabIndex = 2;
            // 
            // txtTradingAs
            // 
            this.txtTradingAs.Location = new System.Drawing.Point(84, 28);
            this.txtTradingAs.Name = "txtTradingAs";
            this.txtTradingAs.Properties.ReadOnly = true;
            this.txtTradingAs.Size = new System.Drawing.Size(374, 20);
            this.txtTradingAs.TabIndex = 1;
            // 
            // txtCompany
            // 
            this.txtCompany.Location = new System.Drawing.Point(84, 4);
            this.txtCompany.Name = "txtCompany";
            this.txtCompany.Properties.ReadOnly = true;
            this.txtCompany.Size = new System.Drawing.Size(374, 20);
            this.txtCompany.TabIndex = 0;
            // 
            // label10
            // 
            this.label10.Location = new System.Drawing.Point(33, 54);
            this.label10.Name = "label10";
            this.label10.Size = new System.Drawing.Size(47, 21);
            this.label10.TabIndex = 5;
            this.label10.Text = "ABN:";
            this.label10.TextAlign = System.Drawing.ContentAlignment.MiddleRight;
            // 
            // label9
            // 
            this.label9.Location = new System.Drawing.Point(11, 30);
            this.label9.Name = "label9";
            this.label9.Size = new System.Drawing.Size(69, 21);
            this.label9.TabIndex = 4;
            this.label9.Text = "Trading As:";
            this.label9.TextAlign = System.Drawing.ContentAlignment.MiddleRight;
            // 
            // label8
            // 
            this.label8.Location = new System.Drawing.Point(14, 6);
            this.label8.Name = "label8";
            this.label8.Size = new System.Drawing.Size(66, 21);
            this.label8.TabIndex = 3;
            this.label8.Text = "Company:";
            this.label8.TextAlign = System.Drawing.ContentAlignment.MiddleRight;
            // 
            // xTabAccounts
            // 
            this.xTabAccounts.Appearance.PageClient.BackColor = System.Drawing.Color.White;
            this.xTabAccounts.Appearance.PageClient.BackColor2 = System.Drawing.Color.RosyBrown;
            this.xTabAccounts.Appearance.PageClient.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.Vertical;
            this.xTabAccounts.Appearance.PageClient.Options.UseBackColor = true;
            this.xTabAccounts.Controls.Add(this.chkFlagExportedAsPaid);
            this.xTabAccounts.Controls.Add(this.chkAccountsActive);
            this.xTabAccounts.Controls.Add(this.chkCreditHold);
            this.xTabAccounts.Controls.Add(this.gSTRateLabel);
            this.xTabAccounts.Controls.Add(this.spinGST);
            this.xTabAccounts.Controls.Add(this.grpExternal);
            this.xTabAccounts.Controls.Add(this.grpDefaultAccouts);
            this.xTabAccounts.Name = "xTabAccounts";
            this.xTabAccounts.Size = new System.Drawing.Size(1035, 318);
            this.xTabAccounts.Text = "Accounts";
            // 
            // chkFlagExportedAsPaid
            // 
            this.chkFlagExportedAsPaid.Location = new System.Drawing.Point(498, 9);
            this.chkFlagExportedAsPaid.Name = "chkFlagExportedAsPaid";
            this.chkFlagExportedAsPaid.Properties.Appearance.Options.UseTextOptions = true;
            this.chkFlagExportedAsPaid.Properties.Appearance.TextOptions.WordWrap = DevExpress.Utils.WordWrap.Wrap;
            this.chkFlagExportedAsPaid.Properties.AutoHeight = false;
            this.chkFlagExportedAsPaid.Properties.Caption = "Flag exported as paid.";
            this.chkFlagExportedAsPaid.Size = new System.Drawing.Size(131, 28);
            this.chkFlagExportedAsPaid.TabIndex = 2;
            this.chkFlagExportedAsPaid.ToolTip = "Sets the \'exported as paid\' flag to true for all accounting transactions";
            // 
            // chkAccountsActive
            // 
            this.chkAccountsActive.Location = new System.Drawing.Point(84, 9);
            this.chkAccountsActive.Name = "chkAccountsActive";
            this.chkAccountsActive.Properties.Appearance.Options.UseTextOptions = true;
            this.chkAccountsActive.Properties.Appearance.TextOptions.WordWrap = DevExpress.Utils.WordWrap.Wrap;
            this.chkAccountsActive.Properties.AutoHeight = false;
            this.chkAccountsActive.Properties.Caption = "Active";
            this.chkAccountsActive.Size = new System.Drawing.Size(75, 28);
            this.chkAccountsActive.TabIndex = 0;
            this.chkAccountsActive.ToolTip = "Turns the Accounting module On/Off.";
            // 
            // chkCreditHold
            // 
            this.chkCreditHold.Location = new System.Drawing.Point(274, 9);
            this.chkCreditHold.Name = "chkCreditHold";
            this.chkCreditHold.Properties.Appearance.Options.UseTextOptions = true;
            this.chkCreditHold.Properties.Appearance.TextOptions.WordWrap = DevExpress.Utils.WordWrap.Wrap;
            this.chkCreditHold.Properties.AutoHeight = false;
            this.chkCreditHold.Properties.Caption = "Enforce Credit Hold";
            this.chkCreditHold.Size = new System.Drawing.Size(131, 28);
            this.chkCreditHold.TabIndex = 1;
            this.chkCreditHold.ToolTip = "Invoices, Jobs, projects, and Purchase orders cannot be raised against a Client on" +
                " credit hold.";
            // 
            // spinGST
            // 
            this.spinGST.EditValue = new decimal(new int[] {
            10,
            0,
            0,
            131072});
            this.spinGST.Location = new System.Drawing.Point(383, 55);
            this.spinGST.Name = "spinGST";
            this.spinGST.Properties.Buttons.AddRange(new DevExpress.XtraEditors.Controls.EditorButton[] {
            new DevExpress.XtraEditors.Controls.EditorButton()});
            this.spinGST.Properties.Mask.EditMask = "p";
            this.spinGST.Properties.MaxValue = new decimal(new int[] {
            35,
            0,
            0,
            131072});
            this.spinGST.Properties.MinValue = new decimal(new int[] {
            1,
            0,
            0,
            131072});
            this.spinGST.Properties.ReadOnly = true;
            this.spinGST.Size = new System.Drawing.Size(51, 20);
            this.spinGST.TabIndex = 4;
            // 
            // grpExternal
            // 
            this.grpExternal.Appearance.BackColor = System.Drawing.Color.White;
            this.grpExternal.Appearance.Options.UseBackColor = true;
            this.grpExternal.Controls.Add(this.rgExtAccounting);
            this.grpExternal.Enabled = false;
            this.grpExternal.Location = new System.Drawing.Point(500, 48);
            this.grpExternal.Name = "grpExternal";
            this.grpExternal.Size = new System.Drawing.Size(127, 131);
            this.grpExternal.TabIndex = 5;
            this.grpExternal.Text = "External Accounting";
            // 
            // rgExtAccounting
            // 
            this.rgExtAccounting.Location = new System.Drawing.Point(13, 26);
            this.rgExtAccounting.MenuManager = this.barManager;
            this.rgExtAccounting.Name = "rgExtAccounting";
            this.rgExtAccounting.Properties.Items.AddRange(new DevExpress.XtraEditors.Controls.RadioGroupItem[] {
            new DevExpress.XtraEditors.Controls.RadioGroupItem(null, "Arrow"),
            new DevExpress.XtraEditors.Controls.RadioGroupItem(null, "MYOB"),
            new DevExpress.XtraEditors.Controls.RadioGroupItem(null, "Quicken"),
            new DevExpress.XtraEditors.Controls.RadioGroupItem(null, "Xero")});
            this.rgExtAccounting.Size = new System.Drawing.Size(100, 96);
            this.rgExtAccounting.TabIndex = 59;
            // 
            // barManager
            // 
            this.barManager.Bars.AddRange(new DevExpress.XtraBars.Bar[] {
            this.bar1});
            this.barManager.DockControls.Add(this.barDockControlTop);
            this.barManager.DockControls.Add(this.barDockControlBottom);
            this.barManager.DockControls.Add(this.barDockControlLeft);
            this.barManager.DockControls.Add(this.barDockControlRight);
            this.barManager.Form = this;
            this.barManager.HideBarsWhenMerging = false;
            this.barManager.Items.AddRange(new DevExpress.XtraBars.BarItem[] {
            this.btnEdit,
            this.btnSave,
            this.btnClose});
            this.barManager.MaxItemId = 4;
            // 
            // bar1
            // 
            this.bar1.BarName = "Tools";
            this.bar1.DockCol = 0;
            this.bar1.DockRow = 0;
            this.bar1.DockStyle = DevExpress.XtraBars.BarDockStyle.Top;
            this.bar1.LinksPersistInfo.AddRange(new DevExpress.XtraBars.LinkPersistInfo[] {
            new DevExpress.XtraBars.LinkPersistInfo(this.btnEdit),
            new DevExpress.XtraBars.LinkPersistInfo(this.btnSave),
            new DevExpress.XtraBars.LinkPersistInfo(this.btnClose)});
            this.bar1.OptionsBar.AllowQuickCustomization = false;
            this.bar1.OptionsBar.DrawDragBorder = false;
            this.bar1.OptionsBar.UseWholeRow = true;
            this.bar1.Text = "Tools";
            // 
            // btnEdit
            // 
            this.btnEdit.Caption = "Edit";
            this.btnEdit.Glyph = global::NorlaVio.UserInterface.Properties.Resources.edit_16x16;
            this.btnEdit.Id = 0;
            this.btnEdit.LargeGlyph = global::NorlaVio.UserInterface.Properties.Resources.edit_32x32;
            this.btnEdit.Name = "btnEdit";
            this.btnEdit.ItemClick += new DevExpress.XtraBars.ItemClickEventHandler(this.btnEdit_ItemClick);
            // 
            // btnSave
            // 
            this.btnSave.Caption = "Save";
            this.btnSave.Glyph = global::NorlaVio.UserInterface.Properties.Resources.save_16x16;
            this.btnSave.Id = 1;
            this.btnSave.LargeGlyph = global::NorlaVio.UserInterface.Properties.Resources.save_32x32;
            this.btnSave.Name = "btnSave";
            this.btnSave.Visibility = DevExpress.XtraBars.BarItemVisibility.Always;
            this.btnSave.ItemClick += new DevExpress.XtraBars.ItemClickEventHandler(this.btnSave_ItemClick);
            // 
            // btnClose
            // 
            this.btnClose.Alignment = DevExpress.XtraBars.BarItemLinkAlignment.Right;
            this.btnClose.Caption = "Close";
            this.btnClose.Glyph = global::NorlaVio.UserInterface.Properties.Resources.close_32x32;
            this.btnClose.Id = 2;
            this.btnClose.Name = "btnClose";
            this.btnClose.ItemClick += new DevExpress.XtraBars.ItemClickEventHandler(this.btnClose_ItemClick);
            // 
            // barDockControlTop
            // 
            this.barDockControlTop.CausesValidation = false;
            this.barDockControlTop.Dock = System.Windows.Forms.DockStyle.Top;
            this.barDockControlTop.Location = new System.Drawing.Point(0, 0);
            this.barDockControlTop.Size = new System.Drawing.Size(1038, 42);
            // 
            // barDockControlBottom
            // 
            this.barDockControlBottom.CausesValidation = false;
            this.barDockControlBottom.Dock = System.Windows.Forms.DockStyle.Bottom;
            this.barDockControlBottom.Location = new System.Drawing.Point(0, 452);
            this.barDockControlBottom.Size = new System.Drawing.Size(1038, 0);
            // 
            // barDockControlLeft
            // 
            this.barDockControlLeft.CausesValidation = false;
            this.barDockControlLeft.Dock = System.Windows.Forms.DockStyle.Left;
            this.barDockControlLeft.Location = new System.Drawing.Point(0, 42);
            this.barDockControlLeft.Size = new System.Drawing.Size(0, 410);
            // 
            // barDockControlRight
            // 
            this.barDockControlRight.CausesValidation = false;
            this.barDockControlRight.Dock = System.Windows.Forms.DockStyle.Right;
            this.barDockControlRight.Location = new System.Drawing.Point(1038, 42);
            this.barDockControlRight.Size = new System.Drawing.Size(0, 410);
            // 
            // grpDefaultAccouts
            // 
            this.grpDefaultAccouts.Appearance.BackColor = System.Drawing.Color.White;
            this.grpDefaultAccouts.Appearance.Options.UseBackColor = true;
            this.grpDefaultAccouts.Controls.Add(this.label14);
            this.grpDefaultAccouts.Controls.Add(this.label13);
            this.grpDefaultAccouts.Controls.Add(this.label12);
            this.grpDefaultAccouts.Controls.Add(this.label11);
            this.grpDefaultAccouts.Controls.Add(this.txtExpenses);
            this.grpDefaultAccouts.Controls.Add(this.txtCOGS);
            this.grpDefaultAccouts.Controls.Add(this.txtSales);
            this.grpDefaultAccouts.Controls.Add(this.txtCreditor);
            this.grpDefaultAccouts.Controls.Add(this.label1);
            this.grpDefaultAccouts.Controls.Add(this.txtDebtor);
            this.grpDefaultAccouts.Enabled = false;
            this.grpDefaultAccouts.Location = new System.Drawing.Point(11, 48);
            this.grpDefaultAccouts.Name = "grpDefaultAccouts";
            this.grpDefaultAccouts.Size = new System.Drawing.Size(234, 144);
            this.grpDefaultAccouts.TabIndex = 3;
            this.grpDefaultAccouts.Text = "Default Accounts";
            // 
            // label14
            // 
            this.label14.Location = new System.Drawing.Point(48, 115);
            this.label14.Name = "label14";
            this.label14.Size = new System.Drawing.Size(71, 20);
            this.label14.TabIndex = 9;
            this.label14.Text = "Expenses: ";
            this.label14.TextAlign = System.Drawing.ContentAlignment.MiddleRight;
            // 
            // label13
            // 
            this.label13.Location = new System.Drawing.Point(4, 92);
            this.label13.Name = "label13";
            this.label13.Size = new System.Drawing.Size(115, 20);
            this.label13.TabIndex = 8;
            this.label13.Text = "Cost of Goods: ";
            this.label13.TextAlign = System.Drawing.ContentAlignment.MiddleRight;
            // 
            // label12
            // 
            this.label12.Location = new System.Drawing.Point(72, 69);
            this.label12.Name = "label12";
            this.label12.Size = new System.Drawing.Size(47, 20);
            this.label12.TabIndex = 7;
            this.label12.Text = "Sales: ";
            this.label12.TextAlign = System.Drawing.ContentAlignment.MiddleRight;
            // 
            // label11
            // 
            this.label11.Location = new System.Drawing.Point(16, 47);
            this.label11.Name = "label11";
            this.label11.Size = new System.Drawing.Size(103, 18);
            this.label11.TabIndex = 6;
            this.label11.Text = "Supplier/Creditor: ";
            this.label11.TextAlign = System.Drawing.ContentAlignment.MiddleRight;
            // 
            // txtExpenses
            // 
            this.txtExpenses.EditValue = "";
            this.txtExpenses.Location = new System.Drawing.Point(123, 115);
            this.txtExpenses.Name = "txtExpenses";
            this.txtExpenses.Size = new System.Drawing.Size(100, 20);
            this.txtExpenses.TabIndex = 5;
            // 
            // txtCOGS
            // 
            this.txtCOGS.EditValue = "";
            this.txtCOGS.Location = new System.Drawing.Point(123, 92);
            this.txtCOGS.Name = "txtCOGS";
            this.txtCOGS.Size = new System.Drawing.Size(100, 20);
            this.txtCOGS.TabIndex = 4;
            // 
            // txtSales
            // 
            this.txtSales.EditValue = "";
            this.txtSales.Location = new System.Drawing.Point(123, 69);
            this.txtSales.Name = "txtSales";
            this.txtSales.Size = new System.Drawing.Size(100, 20);
            this.txtSales.TabIndex = 3;
            // 
            // txtCreditor
            // 
            this.txtCreditor.EditValue = "";
            this.txtCreditor.Location = new System.Drawing.Point(123, 46);
            this.txtCreditor.Name = "txtCreditor";
            this.txtCreditor.Size = new System.Drawing.Size(100, 20);
            this.txtCreditor.TabIndex = 2;
            // 
            // label1
            // 
            this.label1.Location = new System.Drawing.Point(24, 23);
            this.label1.Name = "label1";
            this.label1.Size = new System.Drawing.Size(95, 20);
            this.label1.TabIndex = 1;
            this.label1.Text = "Client/Debtor:";
            this.label1.TextAlign = System.Drawing.ContentAlignment.MiddleRight;
            // 
            // txtDebtor
            // 
            this.txtDebtor.EditValue = "";
            this.txtDebtor.Location = new System.Drawing.Point(123, 23);
            this.txtDebtor.Name = "txtDebtor";
            this.txtDebtor.Size = new System.Drawing.Size(100, 20);
            this.txtDebtor.TabIndex = 0;
            // 
            // xtabAssets
            // 
            this.xtabAssets.Appearance.PageClient.BackColor = System.Drawing.Color.FromArgb(((int)(((byte)(192)))), ((int)(((byte)(255)))), ((int)(((byte)(192)))));
            this.xtabAssets.Appearance.PageClient.BackColor2 = System.Drawing.Color.Green;
            this.xtabAssets.Appearance.PageClient.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.Vertical;
            this.xtabAssets.Appearance.PageClient.Options.UseBackColor = true;
            this.xtabAssets.Controls.Add(this.labelControl6);
            this.xtabAssets.Controls.Add(this.txtAssetDefaultTab);
            this.xtabAssets.Controls.Add(this.chkLocationSpecific);
            this.xtabAssets.Controls.Add(this.chkUseMetrics);
            this.xtabAssets.Controls.Add(this.chkEquipRoundHours);
            this.xtabAssets.Controls.Add(this.chkSingleCustomer);
            this.xtabAssets.Controls.Add(this.dteLastContact);
            this.xtabAssets.Controls.Add(this.chkAutomaticUpdates);
            this.xtabAssets.Controls.Add(this.chkEnforceServicing);
            this.xtabAssets.Controls.Add(this.chkEnforceCertifications);
            this.xtabAssets.Controls.Add(this.label39);
            this.xtabAssets.Controls.Add(this.label38);
            this.xtabAssets.Controls.Add(this.plantPrefixLabel);
            this.xtabAssets.Controls.Add(this.txtLastPlantID);
            this.xtabAssets.Controls.Add(this.txtPlantPrefix);
            this.xtabAssets.Controls.Add(this.label73);
            this.xtabAssets.Controls.Add(this.label40);
            this.xtabAssets.Controls.Add(this.label37);
            this.xtabAssets.Controls.Add(this.label36);
            this.xtabAssets.Controls.Add(this.cRUDFormLabel);
            this.xtabAssets.Controls.Add(this.spinDefaultServiceInterval);
            this.xtabAssets.Controls.Add(this.spinPrestartDays);
            this.xtabAssets.Controls.Add(this.spinContactDays);
            this.xtabAssets.Controls.Add(this.spinCRUDForm);
            this.xtabAssets.Controls.Add(this.cbServiceBase);
            this.xtabAssets.Name = "xtabAssets";
            this.xtabAssets.Size = new System.Drawing.Size(1035, 318);
            this.xtabAssets.Text = "Assets";
            // 
            // labelControl6
            // 
            this.labelControl6.Location = new System.Drawing.Point(152, 217);
            this.labelControl6.Name = "labelControl6";
            this.labelControl6.Size = new System.Drawing.Size(63, 13);
            this.labelControl6.TabIndex = 14;
            this.labelControl6.Text = "Default Tab: ";
            // 
            // txtAssetDefaultTab
            // 
            this.txtAssetDefaultTab.Location = new System.Drawing.Point(221, 214);
            this.txtAssetDefaultTab.MenuManager = this.barManager;
            this.txtAssetDefaultTab.Name = "txtAssetDefaultTab";
            this.txtAssetDefaultTab.Properties.MaxLength = 50;
            this.txtAssetDefaultTab.Properties.ReadOnly = true;
            this.txtAssetDefaultTab.Size = new System.Drawing.Size(275, 20);
            this.txtAssetDefaultTab.TabIndex = 5;
            this.txtAssetDefaultTab.ToolTip = "Enter the caption of the tab that should display when the asset detailsform is in" +
                "itially opened.";
            // 
            // chkLocationSpecific
            // 
            this.chkLocationSpecific.DataBindings.Add(new System.Windows.Forms.Binding("EditValue", this.bsEquipPrefs, "LocationSpecific", true));
            this.chkLocationSpecific.Location = new System.Drawing.Point(479, 114);
            this.chkLocationSpecific.Name = "chkLocationSpecific";
            this.chkLocationSpecific.Properties.Caption = "Location Specific";
            this.chkLocationSpecific.Properties.ReadOnly = true;
            this.chkLocationSpecific.Size = new System.Drawing.Size(135, 17);
            this.chkLocationSpecific.TabIndex = 9;
            // 
            // bsEquipPrefs
            // 
            this.bsEquipPrefs.DataSource = typeof(NorlaVio.BusinessEntities.Equipment_Pref);
            // 
            // chkUseMetrics
            // 
            this.chkUseMetrics.DataBindings.Add(new System.Windows.Forms.Binding("EditValue", this.bsEquipPrefs, "UseMetrics", true));
            this.chkUseMetrics.Location = new System.Drawing.Point(479, 89);
            this.chkUseMetrics.Name = "chkUseMetrics";
            this.chkUseMetrics.Properties.Caption = "Use Metrics";
            this.chkUseMetrics.Properties.ReadOnly = true;
            this.chkUseMetrics.Size = new System.Drawing.Size(75, 17);
            this.chkUseMetrics.TabIndex = 8;
            // 
            // chkEquipRoundHours
            // 
            this.chkEquipRoundHours.DataBindings.Add(new System.Windows.Forms.Binding("EditValue", this.bsEquipPrefs, "RoundHours", true));
            this.chkEquipRoundHours.Location = new System.Drawing.Point(479, 64);
            this.chkEquipRoundHours.Name = "chkEquipRoundHours";
            this.chkEquipRoundHours.Properties.Caption = "Round Hours";
            this.chkEquipRoundHours.Properties.ReadOnly = true;
            this.chkEquipRoundHours.Size = new System.Drawing.Size(97, 17);
            this.chkEquipRoundHours.TabIndex = 7;
            this.chkEquipRoundHours.ToolTip = "Round hours worked to nearest whole hour";
            // 
            // chkSingleCustomer
            // 
            this.chkSingleCustomer.DataBindings.Add(new System.Windows.Forms.Binding("EditValue", this.bsEquipPrefs, "SingleCustomer", true));
            this.chkSingleCustomer.Location = new System.Drawing.Point(479, 39);
            this.chkSingleCustomer.Name = "chkSingleCustomer";
            this.chkSingleCustomer.Properties.Caption = "Single Customer";
            this.chkSingleCustomer.Properties.ReadOnly = true;
            this.chkSingleCustomer.Size = new System.Drawing.Size(97, 17);
            this.chkSingleCustomer.TabIndex = 6;
            // 
            // dteLastContact
            // 
            this.dteLastContact.EditValue = null;
            this.dteLastContact.Location = new System.Drawing.Point(767, 93);
            this.dteLastContact.Name = "dteLastContact";
            this.dteLastContact.Properties.Buttons.AddRange(new DevExpress.XtraEditors.Controls.EditorButton[] {
            new DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)});
            this.dteLastContact.Properties.CalendarTimeProperties.Buttons.AddRange(new DevExpress.XtraEditors.Controls.EditorButton[] {
            new DevExpress.XtraEditors.Controls.EditorButton()});
            this.dteLastContact.Properties.ReadOnly = true;
            this.dteLastContact.Size = new System.Drawing.Size(100, 20);
            this.dteLastContact.TabIndex = 15;
            // 
            // chkAutomaticUpdates
            // 
            this.chkAutomaticUpdates.Location = new System.Drawing.Point(479, 187);
            this.chkAutomaticUpdates.Name = "chkAutomaticUpdates";
            this.chkAutomaticUpdates.Properties.Caption = "Automatic Updates";
            this.chkAutomaticUpdates.Properties.ReadOnly = true;
            this.chkAutomaticUpdates.Size = new System.Drawing.Size(167, 17);
            this.chkAutomaticUpdates.TabIndex = 12;
            this.chkAutomaticUpdates.ToolTip = "Turns system updating of fields (like Next Service Date) On/Off";
            // 
            // chkEnforceServicing
            // 
            this.chkEnforceServicing.Location = new System.Drawing.Point(479, 164);
            this.chkEnforceServicing.Name = "chkEnforceServicing";
            this.chkEnforceServicing.Properties.Caption = "Enforce Service Monitoring";
            this.chkEnforceServicing.Properties.ReadOnly = true;
            this.chkEnforceServicing.Size = new System.Drawing.Size(167, 17);
            this.chkEnforceServicing.TabIndex = 11;
            this.chkEnforceServicing.ToolTip = "Turns asset service monitoring On/Off";
            // 
            // chkEnforceCertifications
            // 
            this.chkEnforceCertifications.Location = new System.Drawing.Point(479, 139);
            this.chkEnforceCertifications.Name = "chkEnforceCertifications";
            this.chkEnforceCertifications.Properties.Caption = "Enforce Asset Certifications";
            this.chkEnforceCertifications.Properties.ReadOnly = true;
            this.chkEnforceCertifications.Size = new System.Drawing.Size(167, 17);
            this.chkEnforceCertifications.TabIndex = 10;
            this.chkEnforceCertifications.ToolTip = "Turns asset certification monitoring On/Off";
            // 
            // txtLastPlantID
            // 
            this.txtLastPlantID.Location = new System.Drawing.Point(767, 67);
            this.txtLastPlantID.Name = "txtLastPlantID";
            this.txtLastPlantID.Properties.ReadOnly = true;
            this.txtLastPlantID.Size = new System.Drawing.Size(100, 20);
            this.txtLastPlantID.TabIndex = 14;
            this.txtLastPlantID.ToolTip = "The last plant ID used.";
            // 
            // txtPlantPrefix
            // 
            this.txtPlantPrefix.Location = new System.Drawing.Point(767, 41);
            this.txtPlantPrefix.Name = "txtPlantPrefix";
            this.txtPlantPrefix.Properties.MaxLength = 1;
            this.txtPlantPrefix.Properties.ReadOnly = true;
            this.txtPlantPrefix.Size = new System.Drawing.Size(23, 20);
            this.txtPlantPrefix.TabIndex = 13;
            this.txtPlantPrefix.ToolTip = "Any aphabet character to be used as a prefix to the asset\'s Plant ID.";
            // 
            // label73
            // 
            this.label73.AutoSize = true;
            this.label73.BackColor = System.Drawing.Color.Transparent;
            this.label73.Location = new System.Drawing.Point(140, 146);
            this.label73.Name = "label73";
            this.label73.Size = new System.Drawing.Size(75, 13);
            this.label73.TabIndex = 0;
            this.label73.Text = "Service Base: ";
            this.label73.TextAlign = System.Drawing.ContentAlignment.MiddleRight;
            // 
            // spinDefaultServiceInterval
            // 
            this.spinDefaultServiceInterval.EditValue = new decimal(new int[] {
            0,
            0,
            0,
            0});
            this.spinDefaultServiceInterval.Location = new System.Drawing.Point(221, 119);
            this.spinDefaultServiceInterval.Name = "spinDefaultServiceInterval";
            this.spinDefaultServiceInterval.Properties.Buttons.AddRange(new DevExpress.XtraEditors.Controls.EditorButton[] {
            new DevExpress.XtraEditors.Controls.EditorButton()});
            this.spinDefaultServiceInterval.Properties.IsFloatValue = false;
            this.spinDefaultServiceInterval.Properties.Mask.EditMask = "N00";
            this.spinDefaultServiceInterval.Properties.ReadOnly = true;
            this.spinDefaultServiceInterval.Size = new System.Drawing.Size(100, 20);
            this.spinDefaultServiceInterval.TabIndex = 3;
            this.spinDefaultServiceInterval.ToolTip = "The number of days used to set service intervals if a service interval is not set" +
                " in the individual asset records.";
            // 
            // spinPrestartDays
            // 
            this.spinPrestartDays.EditValue = new decimal(new int[] {
            0,
            0,
            0,
            0});
            this.spinPrestartDays.Location = new System.Drawing.Point(221, 93);
            this.spinPrestartDays.Name = "spinPrestartDays";
            this.spinPrestartDays.Properties.Buttons.AddRange(new DevExpress.XtraEditors.Controls.EditorButton[] {
            new DevExpress.XtraEditors.Controls.EditorButton()});
            this.spinPrestartDays.Properties.ReadOnly = true;
            this.spinPrestartDays.Size = new System.Drawing.Size(100, 20);
            this.spinPrestartDays.TabIndex = 2;
            // 
            // spinContactDays
            // 
            this.spinContactDays.EditValue = new decimal(new int[] {
            0,
            0,
            0,
            0});
            this.spinContactDays.Location = new System.Drawing.Point(221, 67);
            this.spinContactDays.Name = "spinContactDays";
            this.spinContactDays.Properties.Buttons.AddRange(new DevExpress.XtraEditors.Controls.EditorButton[] {
            new DevExpress.XtraEditors.Controls.EditorButton()});
            this.spinContactDays.Properties.ReadOnly = true;
            this.spinContactDays.Size = new System.Drawing.Size(100, 20);
            this.spinContactDays.TabIndex = 1;
            // 
            // spinCRUDForm
            // 
            this.spinCRUDForm.EditValue = new decimal(new int[] {
            0,
            0,
            0,
            0});
            this.spinCRUDForm.Location = new System.Drawing.Point(221, 41);
            this.spinCRUDForm.Name = "spinCRUDForm";
            this.spinCRUDForm.Properties.Buttons.AddRange(new DevExpress.XtraEditors.Controls.EditorButton[] {
            new DevExpress.XtraEditors.Controls.EditorButton()});
            this.spinCRUDForm.Properties.ReadOnly = true;
            this.spinCRUDForm.Size = new System.Drawing.Size(38, 20);
            this.spinCRUDForm.TabIndex = 0;
            // 
            // cbServiceBase
            // 
            this.cbServiceBase.EditValue = "Chronological (Months)";
            this.cbServiceBase.Location = new System.Drawing.Point(221, 142);
            this.cbServiceBase.Name = "cbServiceBase";
            this.cbServiceBase.Properties.Buttons.AddRange(new DevExpress.XtraEditors.Controls.EditorButton[] {
            new DevExpress.XtraEditors.Controls.EditorButton()});
            this.cbServiceBase.Properties.Items.AddRange(new object[] {
            "Chronological (Months)",
            "Hour Meter",
            "Odometer"});
            this.cbServiceBase.Properties.ReadOnly = true;
            this.cbServiceBase.Size = new System.Drawing.Size(132, 20);
            this.cbServiceBase.TabIndex = 4;
            this.cbServiceBase.ToolTip = "The method used to set service intervals\r\n.";
            // 
            // xTabComms
            // 
            this.xTabComms.Appearance.PageClient.BackColor = System.Drawing.Color.White;
            this.xTabComms.Appearance.PageClient.BackColor2 = System.Drawing.Color.RosyBrown;
            this.xTabComms.Appearance.PageClient.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.Vertical;
            this.xTabComms.Appearance.PageClient.Options.UseBackColor = true;
            this.xTabComms.Controls.Add(this.xtraTabControl1);
            this.xTabComms.Controls.Add(this.chkHasEmail);
            this.xTabComms.Controls.Add(this.chkHasSMS);
            this.xTabComms.Controls.Add(this.chkHasSkype);
            this.xTabComms.Controls.Add(this.chkLinkedIn);
            this.xTabComms.Controls.Add(this.chkHasTwitter);
            this.xTabComms.Name = "xTabComms";
            this.xTabComms.Size = new System.Drawing.Size(1035, 318);
            this.xTabComms.Text = "Communications";
            // 
            // xtraTabControl1
            // 
            this.xtraTabControl1.Location = new System.Drawing.Point(11, 44);
            this.xtraTabControl1.Name = "xtraTabControl1";
            this.xtraTabControl1.SelectedTabPage = this.xtabEmail;
            this.xtraTabControl1.Size = new System.Drawing.Size(792, 249);
            this.xtraTabControl1.TabIndex = 10;
            this.xtraTabControl1.TabPages.AddRange(new DevExpress.XtraTab.XtraTabPage[] {
            this.xtabEmail,
            this.xtabSMS,
            this.xtabTwitter,
            this.xtabLinkedIn,
            this.xtabPorts});
            // 
            // xtabEmail
            // 
            this.xtabEmail.Controls.Add(this.txtBCCEmail);
            this.xtabEmail.Controls.Add(this.txtSenderEmail);
            this.xtabEmail.Controls.Add(this.label3);
            this.xtabEmail.Controls.Add(this.sMTPServerLabel);
            this.xtabEmail.Controls.Add(this.senderEmailLabel);
            this.xtabEmail.Controls.Add(this.txtSMTPServer);
            this.xtabEmail.Name = "xtabEmail";
            this.xtabEmail.Size = new System.Drawing.Size(790, 225);
            this.xtabEmail.Text = "Email";
            // 
            // txtBCCEmail
            // 
            this.txtBCCEmail.Location = new System.Drawing.Point(114, 95);
            this.txtBCCEmail.Name = "txtBCCEmail";
            this.txtBCCEmail.Size = new System.Drawing.Size(349, 20);
            // 
            // superToolTip1
            // 
            superToolTip1.Items.Add(toolTipTitleItem1);

            toolTipTitleItem1.Text = "BCC Email";
            superToolTip1.Items.Add(toolTipItem1);
            toolTipItem1.LeftIndent = 6;
            toolTipItem1.Text = "The BCC email for ALL email notifications sent by NorlaVio.";
            superToolTip1.Items.Add(toolTipSeparatorItem1);
            toolTipTitleItem2.LeftIndent = 6;
            toolTipTitleItem2.Text = "This allows an archival copy of all emails to be stored outside of NorlaVio\'s dat" +
                "abase.";
            superToolTip1.Items.Add(toolTipTitleItem2);

            // 
            // txtBCCEmail.SuperTip
            // 
            this.txtBCCEmail.SuperTip = superToolTip1;
            this.txtBCCEmail.TabIndex = 1;
            // 
            // txtSenderEmail
            // 
            this.txtSenderEmail.Location = new System.Drawing.Point(114, 60);
            this.txtSenderEmail.Name = "txtSenderEmail";
            this.txtSenderEmail.Size = new System.Drawing.Size(349, 20);
            this.txtSenderEmail.TabIndex = 1;
            // 
            // label3
            // 
            this.label3.AutoSize = true;
            this.label3.Location = new System.Drawing.Point(49, 98);
            this.label3.Name = "label3";
            this.label3.Size = new System.Drawing.Size(61, 13);
            this.label3.TabIndex = 8;
            this.label3.Text = "BCC Email: ";
            this.label3.TextAlign = System.Drawing.ContentAlignment.MiddleRight;
            // 
            // txtSMTPServer
            // 
            this.txtSMTPServer.Location = new System.Drawing.Point(114, 30);
            this.txtSMTPServer.Name = "txtSMTPServer";
            this.txtSMTPServer.Size = new System.Drawing.Size(231, 20);
            this.txtSMTPServer.TabIndex = 0;
            // 
            // xtabSMS
            // 
            this.xtabSMS.Controls.Add(this.txtSMSURL);
            this.xtabSMS.Controls.Add(this.label19);
            this.xtabSMS.Controls.Add(this.txtSMSPassword);
            this.xtabSMS.Controls.Add(this.label18);
            this.xtabSMS.Controls.Add(this.sMSCarrierEmailLabel);
            this.xtabSMS.Controls.Add(this.txtSMSOriginator);
            this.xtabSMS.Controls.Add(this.sMSPhoneNumLabel);
            this.xtabSMS.Controls.Add(this.txtSMSUsername);
            this.xtabSMS.Name = "xtabSMS";
            this.xtabSMS.Size = new System.Drawing.Size(790, 225);
            this.xtabSMS.Text = "SMS";
            // 
            // txtSMSURL
            // 
            this.txtSMSURL.Location = new System.Drawing.Point(122, 109);
            this.txtSMSURL.Name = "txtSMSURL";
            this.txtSMSURL.Properties.PasswordChar = '*';
            this.txtSMSURL.Size = new System.Drawing.Size(301, 20);
            this.txtSMSURL.TabIndex = 3;
            // 
            // txtSMSPassword
            // 
            this.txtSMSPassword.Location = new System.Drawing.Point(122, 55);
            this.txtSMSPassword.Name = "txtSMSPassword";
            this.txtSMSPassword.Properties.PasswordChar = '*';
            this.txtSMSPassword.Size = new System.Drawing.Size(119, 20);
            this.txtSMSPassword.TabIndex = 1;
            // 
            // txtSMSOriginator
            // 
            this.txtSMSOriginator.Location = new System.Drawing.Point(122, 83);
            this.txtSMSOriginator.Name = "txtSMSOriginator";
            this.txtSMSOriginator.Size = new System.Drawing.Size(119, 20);
            this.txtSMSOriginator.TabIndex = 2;
            // 
            // txtSMSUsername
            // 
            this.txtSMSUsername.Location = new System.Drawing.Point(122, 27);
            this.txtSMSUsername.Name = "txtSMSUsername";
            this.txtSMSUsername.Size = new System.Drawing.Size(119, 20);
            this.txtSMSUsername.TabIndex = 0;
            // 
            // xtabTwitter
            // 
            this.xtabTwitter.Controls.Add(this.txtTwitterConsumerKey);
            this.xtabTwitter.Controls.Add(this.label27);
            this.xtabTwitter.Controls.Add(this.label20);
            this.xtabTwitter.Controls.Add(this.txtTwitterPassword);
            this.xtabTwitter.Controls.Add(this.txtTwitterUsername);
            this.xtabTwitter.Controls.Add(this.txtTwitterURI);
            this.xtabTwitter.Controls.Add(this.txtTwitterComsumerSecret);
            this.xtabTwitter.Controls.Add(this.label26);
            this.xtabTwitter.Controls.Add(this.label21);
            this.xtabTwitter.Controls.Add(this.label25);
            this.xtabTwitter.Controls.Add(this.label22);
            this.xtabTwitter.Controls.Add(this.label24);
            this.xtabTwitter.Controls.Add(this.txtTwitterTokenSecret);
            this.xtabTwitter.Controls.Add(this.txtTwitterAccessToken);
            this.xtabTwitter.Controls.Add(this.label23);
            this.xtabTwitter.Controls.Add(this.txtTwitterAPIKey);
            this.xtabTwitter.Name = "xtabTwitter";
            this.xtabTwitter.Size = new System.Drawing.Size(790, 225);
            this.xtabTwitter.Text = "Twitter";
            // 
            // txtTwitterConsumerKey
            // 
            this.txtTwitterConsumerKey.Location = new System.Drawing.Point(142, 90);
            this.txtTwitterConsumerKey.Name = "txtTwitterConsumerKey";
            this.txtTwitterConsumerKey.Properties.PasswordChar = '*';
            this.txtTwitterConsumerKey.Size = new System.Drawing.Size(309, 20);
            this.txtTwitterConsumerKey.TabIndex = 3;
            // 
            // txtTwitterPassword
            // 
            this.txtTwitterPassword.Location = new System.Drawing.Point(142, 182);
            this.txtTwitterPassword.Name = "txtTwitterPassword";
            this.txtTwitterPassword.Properties.PasswordChar = '*';
            this.txtTwitterPassword.Size = new System.Drawing.Size(148, 20);
            this.txtTwitterPassword.TabIndex = 7;
            // 
            // txtTwitterUsername
            // 
            this.txtTwitterUsername.Location = new System.Drawing.Point(142, 159);
            this.txtTwitterUsername.Name = "txtTwitterUsername";
            this.txtTwitterUsername.Properties.PasswordChar = '*';
            this.txtTwitterUsername.Size = new System.Drawing.Size(148, 20);
            this.txtTwitterUsername.TabIndex = 6;
            // 
            // txtTwitterURI
            // 
            this.txtTwitterURI.Location = new System.Drawing.Point(142, 136);
            this.txtTwitterURI.Name = "txtTwitterURI";
            this.txtTwitterURI.Properties.PasswordChar = '*';
            this.txtTwitterURI.Size = new System.Drawing.Size(309, 20);
            this.txtTwitterURI.TabIndex = 5;
            // 
            // txtTwitterComsumerSecret
            // 
            this.txtTwitterComsumerSecret.Location = new System.Drawing.Point(142, 113);
            this.txtTwitterComsumerSecret.Name = "txtTwitterComsumerSecret";
            this.txtTwitterComsumerSecret.Properties.PasswordChar = '*';
            this.txtTwitterComsumerSecret.Size = new System.Drawing.Size(309, 20);
            this.txtTwitterComsumerSecret.TabIndex = 4;
            // 
            // txtTwitterTokenSecret
            // 
            this.txtTwitterTokenSecret.Location = new System.Drawing.Point(142, 66);
            this.txtTwitterTokenSecret.Name = "txtTwitterTokenSecret";
            this.txtTwitterTokenSecret.Size = new System.Drawing.Size(309, 20);
            this.txtTwitterTokenSecret.TabIndex = 2;
            // 
            // txtTwitterAccessToken
            // 
            this.txtTwitterAccessToken.Location = new System.Drawing.Point(142, 43);
            this.txtTwitterAccessToken.Name = "txtTwitterAccessToken";
            this.txtTwitterAccessToken.Size = new System.Drawing.Size(309, 20);
            this.txtTwitterAccessToken.TabIndex = 1;
            // 
            // txtTwitterAPIKey
            // 
            this.txtTwitterAPIKey.Location = new System.Drawing.Point(142, 20);
            this.txtTwitterAPIKey.Name = "txtTwitterAPIKey";
            this.txtTwitterAPIKey.Size = new System.Drawing.Size(309, 20);
            this.txtTwitterAPIKey.TabIndex = 0;
            // 
            // xtabLinkedIn
            // 
            this.xtabLinkedIn.Controls.Add(this.txtLinkedInConsumerKey);
            this.xtabLinkedIn.Controls.Add(this.label28);
            this.xtabLinkedIn.Controls.Add(this.label29);
            this.xtabLinkedIn.Controls.Add(this.txtLinkedInPassword);
            this.xtabLinkedIn.Controls.Add(this.txtLinkedInUsername);
            this.xtabLinkedIn.Controls.Add(this.txtLinkedInURI);
            this.xtabLinkedIn.Controls.Add(this.txtLinkedInConsumerSecret);
            this.xtabLinkedIn.Controls.Add(this.label30);
            this.xtabLinkedIn.Controls.Add(this.label31);
            this.xtabLinkedIn.Controls.Add(this.label32);
            this.xtabLinkedIn.Controls.Add(this.label33);
            this.xtabLinkedIn.Controls.Add(this.label34);
            this.xtabLinkedIn.Controls.Add(this.txtLinkedInTokenSecret);
            this.xtabLinkedIn.Controls.Add(this.txtLinkedInAccessToken);
            this.xtabLinkedIn.Controls.Add(this.label35);
            this.xtabLinkedIn.Controls.Add(this.txtLinkedInAPIKey);
            this.xtabLinkedIn.Name = "xtabLinkedIn";
            this.xtabLinkedIn.Size = new System.Drawing.Size(790, 225);
            this.xtabLinkedIn.Text = "LinkedIn";
            // 
            // txtLinkedInConsumerKey
            // 
            this.txtLinkedInConsumerKey.Location = new System.Drawing.Point(156, 83);
            this.txtLinkedInConsumerKey.Name = "txtLinkedInConsumerKey";
            this.txtLinkedInConsumerKey.Properties.PasswordChar = '*';
            this.txtLinkedInConsumerKey.Size = new System.Drawing.Size(262, 20);
            this.txtLinkedInConsumerKey.TabIndex = 3;
            // 
            // txtLinkedInPassword
            // 
            this.txtLinkedInPassword.Location = new System.Drawing.Point(156, 175);
            this.txtLinkedInPassword.Name = "txtLinkedInPassword";
            this.txtLinkedInPassword.Properties.PasswordChar = '*';
            this.txtLinkedInPassword.Size = new System.Drawing.Size(148, 20);
            this.txtLinkedInPassword.TabIndex = 7;
            // 
            // txtLinkedInUsername
            // 
            this.txtLinkedInUsername.Location = new System.Drawing.Point(156, 152);
            this.txtLinkedInUsername.Name = "txtLinkedInUsername";
            this.txtLinkedInUsername.Properties.PasswordChar = '*';
            this.txtLinkedInUsername.Size = new System.Drawing.Size(148, 20);
            this.txtLinkedInUsername.TabIndex = 6;
            // 
            // txtLinkedInURI
            // 
            this.txtLinkedInURI.Location = new System.Drawing.Point(156, 129);
            this.txtLinkedInURI.Name = "txtLinkedInURI";
            this.txtLinkedInURI.Properties.PasswordChar = '*';
            this.txtLinkedInURI.Size = new System.Drawing.Size(262, 20);
            this.txtLinkedInURI.TabIndex = 5;
            // 
            // txtLinkedInConsumerSecret
            // 
            this.txtLinkedInConsumerSecret.Location = new System.Drawing.Point(156, 106);
            this.txtLinkedInConsumerSecret.Name = "txtLinkedInConsumerSecret";
            this.txtLinkedInConsumerSecret.Properties.PasswordChar = '*';
            this.txtLinkedInConsumerSecret.Size = new System.Drawing.Size(262, 20);
            this.txtLinkedInConsumerSecret.TabIndex = 4;
            // 
            // txtLinkedInTokenSecret
            // 
            this.txtLinkedInTokenSecret.Location = new System.Drawing.Point(156, 59);
            this.txtLinkedInTokenSecret.Name = "txtLinkedInTokenSecret";
            this.txtLinkedInTokenSecret.Size = new System.Drawing.Size(262, 20);
            this.txtLinkedInTokenSecret.TabIndex = 2;
            // 
            // txtLinkedInAccessToken
            // 
            this.txtLinkedInAccessToken.Location = new System.Drawing.Point(156, 36);
            this.txtLinkedInAccessToken.Name = "txtLinkedInAccessToken";
            this.txtLinkedInAccessToken.Size = new System.Drawing.Size(262, 20);
            this.txtLinkedInAccessToken.TabIndex = 1;
            // 
            // txtLinkedInAPIKey
            // 
            this.txtLinkedInAPIKey.Location = new System.Drawing.Point(156, 13);
            this.txtLinkedInAPIKey.Name = "txtLinkedInAPIKey";
            this.txtLinkedInAPIKey.Size = new System.Drawing.Size(262, 20);
            this.txtLinkedInAPIKey.TabIndex = 0;
            // 
            // xtabPorts
            // 
            this.xtabPorts.Controls.Add(this.spinPoleDisplayPort);
        }
        #endregion
    }
}

#region Using Directives

using System;
using System.Collections.Generic;
using System.ComponentModel;
using System.Drawing;
using System.Windows.Forms;

using DevExpress.XtraBars;
using DevExpress.XtraEditors;
using DevExpress.XtraEditors.Controls;
using DevExpress.XtraEditors.Repository;

using DevExpress.XtraGrid;
using DevExpress.XtraGrid.Views.Grid;
using DevExpress.XtraGrid.Columns;

using DevExpress.XtraMap;

using NorlaVio.BusinessLogicLayer;
using NorlaVio.BusinessEntities;
using NorlaVio.Presentation.PL;
using NorlaVio.Presentation.PE;
using UpdateTablets;

#endregion

namespace NorlaVio.UserInterface {
    /// <summary>
    ///    User Interface Class for entity: StockItem
    /// </summary>
    public partial class CRUDStockItem : DevExpress.XtraEditors.XtraForm {
        /// <summary>
        /// Lays out the Web and Buying &amp; Selling tabs; most editors start read-only, and
        /// reserved and on-hand quantities share the same change and leave handlers.
        /// </summary>
        private void InitializeComponentPart2() {
            DevExpress.Utils.SuperToolTip superToolTip1 = new DevExpress.Utils.SuperToolTip();
            DevExpress.Utils.ToolTipTitleItem toolTipTitleItem1 = new DevExpress.Utils.ToolTipTitleItem();
            DevExpress.Utils.ToolTipItem toolTipItem1 = new DevExpress.Utils.ToolTipItem();
            this.xcbCategories.TabIndex = 12;
            this.xcbCategories.EditValueChanged += new System.EventHandler(this.xcbCategory_EditValueChanged);
            // 
            // xtabWeb
            // 
            this.xtabWeb.Controls.Add(this.xcbWebCategory);
            this.xtabWeb.Controls.Add(this.spinWebSitePrice);
            this.xtabWeb.Controls.Add(this.lblFullDesc);
            this.xtabWeb.Controls.Add(this.chkDisplayOnWeb);
            this.xtabWeb.Controls.Add(this.spinWebID);
            this.xtabWeb.Controls.Add(this.labelControl2);
            this.xtabWeb.Controls.Add(this.labelControl1);
            this.xtabWeb.Controls.Add(this.lblWebID);
            this.xtabWeb.Controls.Add(this.chkUpdateToWeb);
            this.xtabWeb.Controls.Add(this.memoFullDesc);
            this.xtabWeb.Name = "xtabWeb";
            this.xtabWeb.Size = new System.Drawing.Size(976, 316);
            this.xtabWeb.Text = "Web";
            // 
            // xcbWebCategory
            // 
            this.xcbWebCategory.Location = new System.Drawing.Point(597, 6);
            this.xcbWebCategory.MenuManager = this.barManager;
            this.xcbWebCategory.Name = "xcbWebCategory";
            this.xcbWebCategory.Properties.Buttons.AddRange(new DevExpress.XtraEditors.Controls.EditorButton[] {
            new DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)});
            this.xcbWebCategory.Properties.Columns.AddRange(new DevExpress.XtraEditors.Controls.LookUpColumnInfo[] {
            new DevExpress.XtraEditors.Controls.LookUpColumnInfo("ID", "ID", 34, DevExpress.Utils.FormatType.Numeric, "", false, DevExpress.Utils.HorzAlignment.Far),
            new DevExpress.XtraEditors.Controls.LookUpColumnInfo("Description", "Description", 200, DevExpress.Utils.FormatType.None, "", true, DevExpress.Utils.HorzAlignment.Near)});
            this.xcbWebCategory.Properties.DataSource = this.bsProductCategories;
            this.xcbWebCategory.Properties.DisplayMember = "Description";
            this.xcbWebCategory.Properties.NullText = "";
            this.xcbWebCategory.Properties.PopupWidth = 200;
            this.xcbWebCategory.Properties.ValueMember = "ID";
            this.xcbWebCategory.Size = new System.Drawing.Size(135, 20);
            this.xcbWebCategory.TabIndex = 3;
            // 
            // spinWebSitePrice
            // 
            this.spinWebSitePrice.EditValue = new decimal(new int[] {
            0,
            0,
            0,
            0});
            this.spinWebSitePrice.Location = new System.Drawing.Point(817, 7);
            this.spinWebSitePrice.MenuManager = this.barManager;
            this.spinWebSitePrice.Name = "spinWebSitePrice";
            this.spinWebSitePrice.Properties.Appearance.BackColor = System.Drawing.Color.FromArgb(((int)(((byte)(192)))), ((int)(((byte)(192)))), ((int)(((byte)(255)))));
            this.spinWebSitePrice.Properties.Appearance.Options.UseBackColor = true;
            this.spinWebSitePrice.Properties.Buttons.AddRange(new DevExpress.XtraEditors.Controls.EditorButton[] {
            new DevExpress.XtraEditors.Controls.EditorButton()});
            this.spinWebSitePrice.Properties.DisplayFormat.FormatString = "{0:c}";
            this.spinWebSitePrice.Properties.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Custom;
            this.spinWebSitePrice.Size = new System.Drawing.Size(100, 20);
            this.spinWebSitePrice.TabIndex = 4;
            this.spinWebSitePrice.EditValueChanged += new System.EventHandler(this.txtWebSitePrice_EditValueChanged);
            // 
            // lblFullDesc
            // 
            this.lblFullDesc.Location = new System.Drawing.Point(5, 39);
            this.lblFullDesc.Name = "lblFullDesc";
            this.lblFullDesc.Size = new System.Drawing.Size(105, 13);
            this.lblFullDesc.TabIndex = 76;
            this.lblFullDesc.Text = "Full Description (Web)";
            // 
            // chkDisplayOnWeb
            // 
            this.chkDisplayOnWeb.Location = new System.Drawing.Point(217, 7);
            this.chkDisplayOnWeb.MenuManager = this.barManager;
            this.chkDisplayOnWeb.Name = "chkDisplayOnWeb";
            this.chkDisplayOnWeb.Properties.Caption = "Display On Web";
            this.chkDisplayOnWeb.Properties.ReadOnly = true;
            this.chkDisplayOnWeb.Size = new System.Drawing.Size(100, 17);
            this.chkDisplayOnWeb.TabIndex = 1;
            // 
            // spinWebID
            // 
            this.spinWebID.EditValue = new decimal(new int[] {
            1,
            0,
            0,
            0});
            this.spinWebID.Location = new System.Drawing.Point(389, 6);
            this.spinWebID.MenuManager = this.barManager;
            this.spinWebID.Name = "spinWebID";
            this.spinWebID.Properties.Buttons.AddRange(new DevExpress.XtraEditors.Controls.EditorButton[] {
            new DevExpress.XtraEditors.Controls.EditorButton()});
            this.spinWebID.Properties.IsFloatValue = false;
            this.spinWebID.Properties.Mask.EditMask = "N00";
            this.spinWebID.Properties.ReadOnly = true;
            this.spinWebID.Size = new System.Drawing.Size(100, 20);
            this.spinWebID.TabIndex = 2;
            // 
            // labelControl2
            // 
            this.labelControl2.Location = new System.Drawing.Point(755, 10);
            this.labelControl2.Name = "labelControl2";
            this.labelControl2.Size = new System.Drawing.Size(55, 13);
            this.labelControl2.TabIndex = 81;
            this.labelControl2.Text = "Web Price: ";
            // 
            // labelControl1
            // 
            this.labelControl1.Location = new System.Drawing.Point(516, 9);
            this.labelControl1.Name = "labelControl1";
            this.labelControl1.Size = new System.Drawing.Size(77, 13);
            this.labelControl1.TabIndex = 81;
            this.labelControl1.Text = "Web Category: ";
            // 
            // lblWebID
            // 
            this.lblWebID.Location = new System.Drawing.Point(341, 9);
            this.lblWebID.Name = "lblWebID";
            this.lblWebID.Size = new System.Drawing.Size(43, 13);
            this.lblWebID.TabIndex = 81;
            this.lblWebID.Text = "Web ID: ";
            // 
            // chkUpdateToWeb
            // 
            this.chkUpdateToWeb.Location = new System.Drawing.Point(91, 7);
            this.chkUpdateToWeb.MenuManager = this.barManager;
            this.chkUpdateToWeb.Name = "chkUpdateToWeb";
            this.chkUpdateToWeb.Properties.Caption = "Update to Web";
            this.chkUpdateToWeb.Properties.ReadOnly = true;
            this.chkUpdateToWeb.Size = new System.Drawing.Size(100, 17);
            this.chkUpdateToWeb.TabIndex = 0;
            // 
            // memoFullDesc
            // 
            this.memoFullDesc.Anchor = ((System.Windows.Forms.AnchorStyles)((((System.Windows.Forms.AnchorStyles.Top | System.Windows.Forms.AnchorStyles.Bottom) 
            | System.Windows.Forms.AnchorStyles.Left) 
            | System.Windows.Forms.AnchorStyles.Right)));
            this.memoFullDesc.EditValue = "FullDesc";
            this.memoFullDesc.Location = new System.Drawing.Point(6, 58);
            this.memoFullDesc.MenuManager = this.barManager;
            this.memoFullDesc.Name = "memoFullDesc";
            this.memoFullDesc.Properties.Appearance.BackColor = System.Drawing.Color.FromArgb(((int)(((byte)(192)))), ((int)(((byte)(192)))), ((int)(((byte)(255)))));
            this.memoFullDesc.Properties.Appearance.Options.UseBackColor = true;
            this.memoFullDesc.Properties.ReadOnly = true;
            this.memoFullDesc.Size = new System.Drawing.Size(992, 264);
            this.memoFullDesc.TabIndex = 5;
            this.memoFullDesc.UseOptimizedRendering = true;
            this.memoFullDesc.EditValueChanged += new System.EventHandler(this.memoFullDescription_EditValueChanged);
            // 
            // xtabPrices
            // 
            this.xtabPrices.Controls.Add(this.btnAddMSDS);
            this.xtabPrices.Controls.Add(this.dteUseBy);
            this.xtabPrices.Controls.Add(this.labelControl11);
            this.xtabPrices.Controls.Add(this.labelControl5);
            this.xtabPrices.Controls.Add(this.spinAdjustPercentage);
            this.xtabPrices.Controls.Add(this.lblAutoAdjustPrice);
            this.xtabPrices.Controls.Add(this.spinAdjustPrice);
            this.xtabPrices.Controls.Add(this.grpBuy);
            this.xtabPrices.Controls.Add(this.grpQty);
            this.xtabPrices.Controls.Add(this.grpPrices);
            this.xtabPrices.Name = "xtabPrices";
            this.xtabPrices.Size = new System.Drawing.Size(976, 316);
            this.xtabPrices.Text = "Buying && Selling";
            // 
            // btnAddMSDS
            // 
            this.btnAddMSDS.Location = new System.Drawing.Point(462, 283);
            this.btnAddMSDS.Name = "btnAddMSDS";
            this.btnAddMSDS.Size = new System.Drawing.Size(75, 23);
            this.btnAddMSDS.TabIndex = 113;
            this.btnAddMSDS.Text = "Add to MSDS";
            this.btnAddMSDS.ToolTip = "Add this stock item to the MSDS Register";
            this.btnAddMSDS.Click += new System.EventHandler(this.btnAddMSDS_Click);
            // 
            // dteUseBy
            // 
            this.dteUseBy.EditValue = null;
            this.dteUseBy.Location = new System.Drawing.Point(462, 246);
            this.dteUseBy.MenuManager = this.barManager;
            this.dteUseBy.Name = "dteUseBy";
            this.dteUseBy.Properties.Buttons.AddRange(new DevExpress.XtraEditors.Controls.EditorButton[] {
            new DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)});
            this.dteUseBy.Properties.CalendarTimeProperties.Buttons.AddRange(new DevExpress.XtraEditors.Controls.EditorButton[] {
            new DevExpress.XtraEditors.Controls.EditorButton(),
            new DevExpress.XtraEditors.Controls.EditorButton()});
            this.dteUseBy.Properties.CalendarTimeProperties.CloseUpKey = new DevExpress.Utils.KeyShortcut(System.Windows.Forms.Keys.F4);
            this.dteUseBy.Properties.CalendarTimeProperties.PopupBorderStyle = DevExpress.XtraEditors.Controls.PopupBorderStyles.Default;
            this.dteUseBy.Properties.ReadOnly = true;
            this.dteUseBy.Size = new System.Drawing.Size(100, 20);
            this.dteUseBy.TabIndex = 5;
            // 
            // labelControl11
            // 
            this.labelControl11.Location = new System.Drawing.Point(391, 249);
            this.labelControl11.Name = "labelControl11";
            this.labelControl11.Size = new System.Drawing.Size(66, 13);
            this.labelControl11.TabIndex = 111;
            this.labelControl11.Text = "Use By Date: ";
            // 
            // labelControl5
            // 
            this.labelControl5.Location = new System.Drawing.Point(365, 224);
            this.labelControl5.Name = "labelControl5";
            this.labelControl5.Size = new System.Drawing.Size(92, 13);
            this.labelControl5.TabIndex = 85;
            this.labelControl5.Text = "Percentage adjust:";
            // 
            // spinAdjustPercentage
            // 
            this.spinAdjustPercentage.EditValue = new decimal(new int[] {
            0,
            0,
            0,
            0});
            this.spinAdjustPercentage.Location = new System.Drawing.Point(462, 221);
            this.spinAdjustPercentage.MenuManager = this.barManager;
            this.spinAdjustPercentage.Name = "spinAdjustPercentage";
            this.spinAdjustPercentage.Properties.Buttons.AddRange(new DevExpress.XtraEditors.Controls.EditorButton[] {
            new DevExpress.XtraEditors.Controls.EditorButton()});
            this.spinAdjustPercentage.Properties.DisplayFormat.FormatString = "p";
            this.spinAdjustPercentage.Properties.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Custom;
            this.spinAdjustPercentage.Properties.Mask.EditMask = "p";
            this.spinAdjustPercentage.Properties.ReadOnly = true;
            this.spinAdjustPercentage.Size = new System.Drawing.Size(100, 20);
            this.spinAdjustPercentage.TabIndex = 4;
            this.spinAdjustPercentage.Leave += new System.EventHandler(this.spinAdjustPercentage_Leave);
            // 
            // lblAutoAdjustPrice
            // 
            this.lblAutoAdjustPrice.Location = new System.Drawing.Point(367, 198);
            this.lblAutoAdjustPrice.Name = "lblAutoAdjustPrice";
            this.lblAutoAdjustPrice.Size = new System.Drawing.Size(90, 13);
            this.lblAutoAdjustPrice.TabIndex = 83;
            this.lblAutoAdjustPrice.Text = "Auto-adjust Price: ";
            // 
            // spinAdjustPrice
            // 
            this.spinAdjustPrice.EditValue = new decimal(new int[] {
            1,
            0,
            0,
            0});
            this.spinAdjustPrice.Location = new System.Drawing.Point(462, 195);
            this.spinAdjustPrice.MenuManager = this.barManager;
            this.spinAdjustPrice.Name = "spinAdjustPrice";
            this.spinAdjustPrice.Properties.Buttons.AddRange(new DevExpress.XtraEditors.Controls.EditorButton[] {
            new DevExpress.XtraEditors.Controls.EditorButton()});
            this.spinAdjustPrice.Properties.DisplayFormat.FormatString = "{0:c}";
            this.spinAdjustPrice.Properties.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Custom;
            this.spinAdjustPrice.Properties.Mask.EditMask = "c2";
            this.spinAdjustPrice.Properties.ReadOnly = true;
            this.spinAdjustPrice.Size = new System.Drawing.Size(100, 20);
            this.spinAdjustPrice.TabIndex = 3;
            // 
            // grpBuy
            // 
            this.grpBuy.Appearance.BackColor = System.Drawing.Color.PapayaWhip;
            this.grpBuy.Appearance.BackColor2 = System.Drawing.Color.PapayaWhip;
            this.grpBuy.Appearance.Options.UseBackColor = true;
            this.grpBuy.AppearanceCaption.BackColor = System.Drawing.Color.SkyBlue;
            this.grpBuy.AppearanceCaption.BackColor2 = System.Drawing.Color.RoyalBlue;
            this.grpBuy.AppearanceCaption.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.Vertical;
            this.grpBuy.AppearanceCaption.Options.UseBackColor = true;
            this.grpBuy.Controls.Add(this.lblTotalValue);
            this.grpBuy.Controls.Add(this.standaloneBarDockControl);
            this.grpBuy.Controls.Add(this.xcbSupplier);
            this.grpBuy.Controls.Add(this.btnSupplier);
            this.grpBuy.Controls.Add(this.txtSupplier);
            this.grpBuy.Controls.Add(this.txtSupplierCode);
            this.grpBuy.Controls.Add(this.lblSupplierCode);
            this.grpBuy.Controls.Add(this.spinProductCost);
            this.grpBuy.Controls.Add(this.lblProductCost);
            this.grpBuy.Controls.Add(this.spinLastCost);
            this.grpBuy.Controls.Add(this.lblLastCost);
            this.grpBuy.Controls.Add(this.spinAverageCost);
            this.grpBuy.Controls.Add(this.lblAverageCost);
            this.grpBuy.Controls.Add(this.lblSellUnit);
            this.grpBuy.Controls.Add(this.lblBuyUnit);
            this.grpBuy.Controls.Add(this.spinSellBuyUnits);
            this.grpBuy.Controls.Add(this.lblSellBuyUnits);
            this.grpBuy.Controls.Add(this.xcbBuyUnits);
            this.grpBuy.Controls.Add(this.xcbSellUnits);
            this.grpBuy.Location = new System.Drawing.Point(635, 6);
            this.grpBuy.LookAndFeel.Style = DevExpress.LookAndFeel.LookAndFeelStyle.Office2003;
            this.grpBuy.LookAndFeel.UseDefaultLookAndFeel = false;
            this.grpBuy.Name = "grpBuy";
            this.grpBuy.Size = new System.Drawing.Size(331, 283);
            this.grpBuy.TabIndex = 2;
            this.grpBuy.Text = "Buying";
            // 
            // lblTotalValue
            // 
            this.lblTotalValue.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.Horizontal;
            this.lblTotalValue.Location = new System.Drawing.Point(207, 102);
            this.lblTotalValue.Name = "lblTotalValue";
            this.lblTotalValue.Size = new System.Drawing.Size(45, 20);
            toolTipTitleItem1.Text = "Total Value";
            toolTipItem1.LeftIndent = 6;
            toolTipItem1.Text = "On Hand Quantity x Product Cost";
            superToolTip1.Items.Add(toolTipTitleItem1);
            superToolTip1.Items.Add(toolTipItem1);
            this.lblTotalValue.SuperTip = superToolTip1;
            this.lblTotalValue.TabIndex = 108;
            // 
            // xcbSupplier
            // 
            this.xcbSupplier.Location = new System.Drawing.Point(98, 49);
            this.xcbSupplier.MenuManager = this.barManager;
            this.xcbSupplier.Name = "xcbSupplier";
            this.xcbSupplier.Properties.Buttons.AddRange(new DevExpress.XtraEditors.Controls.EditorButton[] {
            new DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)});
            this.xcbSupplier.Properties.DataSource = this.bsSupplierItems;
            this.xcbSupplier.Properties.DisplayMember = "SupplierStockCode";
            this.xcbSupplier.Properties.NullText = "";
            this.xcbSupplier.Properties.PopupFormSize = new System.Drawing.Size(550, 0);
            this.xcbSupplier.Properties.RepositoryItems.AddRange(new DevExpress.XtraEditors.Repository.RepositoryItem[] {
            this.lupSupp});
            this.xcbSupplier.Properties.ValueMember = "ID";
            this.xcbSupplier.Properties.View = this.gvwSuppliers;
            this.xcbSupplier.Size = new System.Drawing.Size(228, 20);
            this.xcbSupplier.TabIndex = 0;
            this.xcbSupplier.EditValueChanged += new System.EventHandler(this.xcbSupplier_EditValueChanged);
            this.xcbSupplier.Leave += new System.EventHandler(this.xcbSupplier_Leave);
            // 
            // bsSupplierItems
            // 
            this.bsSupplierItems.DataSource = typeof(NorlaVio.BusinessEntities.SupplierItem);
            // 
            // lupSupp
            // 
            this.lupSupp.AutoHeight = false;
            this.lupSupp.Buttons.AddRange(new DevExpress.XtraEditors.Controls.EditorButton[] {
            new DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)});
            this.lupSupp.DataSource = this.bsSuppliers;
            this.lupSupp.DisplayMember = "SupplierName";
            this.lupSupp.DropDownRows = 20;
            this.lupSupp.Name = "lupSupp";
            this.lupSupp.NullText = "";
            this.lupSupp.PopupWidth = 250;
            this.lupSupp.ValueMember = "ID";
            // 
            // gvwSuppliers
            // 
            this.gvwSuppliers.Columns.AddRange(new DevExpress.XtraGrid.Columns.GridColumn[] {
            this.colID2,
            this.colSupplierID1,
            this.colStockItemID1,
            this.colSupplierStockCode});
            this.gvwSuppliers.FocusRectStyle = DevExpress.XtraGrid.Views.Grid.DrawFocusRectStyle.RowFocus;
            this.gvwSuppliers.GroupFormat = "[#image]{1} {2}";
            this.gvwSuppliers.Name = "gvwSuppliers";
            this.gvwSuppliers.OptionsBehavior.AllowIncrementalSearch = true;
            this.gvwSuppliers.OptionsBehavior.Editable = false;
            this.gvwSuppliers.OptionsBehavior.ReadOnly = true;
            this.gvwSuppliers.OptionsSelection.EnableAppearanceFocusedCell = false;
            this.gvwSuppliers.OptionsView.ColumnAutoWidth = false;
            this.gvwSuppliers.OptionsView.EnableAppearanceEvenRow = true;
            this.gvwSuppliers.OptionsView.EnableAppearanceOddRow = true;
            this.gvwSuppliers.OptionsView.ShowGroupPanel = false;
            // 
            // colID2
            // 
            this.colID2.FieldName = "ID";
            this.colID2.Name = "colID2";
            // 
            // colSupplierID1
            // 
            this.colSupplierID1.Caption = "Supplier";
            this.colSupplierID1.ColumnEdit = this.lupSupp;
            this.colSupplierID1.FieldName = "SupplierID";
            this.colSupplierID1.Name = "colSupplierID1";
            this.colSupplierID1.Visible = true;
            this.colSupplierID1.VisibleIndex = 0;
            // 
            // colStockItemID1
            // 
            this.colStockItemID1.Caption = "Stock ID";
            this.colStockItemID1.FieldName = "StockItemID";
            this.colStockItemID1.Name = "colStockItemID1";
            this.colStockItemID1.Visible = true;
            this.colStockItemID1.VisibleIndex = 1;
            // 
            // colSupplierStockCode
            // 
            this.colSupplierStockCode.Caption = "Stock Code";
            this.colSupplierStockCode.FieldName = "SupplierStockCode";
            this.colSupplierStockCode.Name = "colSupplierStockCode";
            this.colSupplierStockCode.Visible = true;
            this.colSupplierStockCode.VisibleIndex = 2;
            // 
            // btnSupplier
            // 
            this.btnSupplier.Location = new System.Drawing.Point(12, 48);
            this.btnSupplier.LookAndFeel.SkinName = "DevExpress Dark Style";
            this.btnSupplier.Name = "btnSupplier";
            this.btnSupplier.Size = new System.Drawing.Size(80, 23);
            this.btnSupplier.TabIndex = 9;
            this.btnSupplier.Text = "Supplier:";
            this.btnSupplier.Click += new System.EventHandler(this.btnSupplier_Click);
            // 
            // txtSupplier
            // 
            this.txtSupplier.EditValue = "";
            this.txtSupplier.Location = new System.Drawing.Point(12, 76);
            this.txtSupplier.Name = "txtSupplier";
            this.txtSupplier.Properties.Appearance.Font = new System.Drawing.Font("Tahoma", 8.25F, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.txtSupplier.Properties.Appearance.Options.UseFont = true;
            this.txtSupplier.Properties.ReadOnly = true;
            this.txtSupplier.Size = new System.Drawing.Size(314, 20);
            this.txtSupplier.TabIndex = 1;
            this.txtSupplier.Leave += new System.EventHandler(this.txtSupplierCode_Leave);
            // 
            // txtSupplierCode
            // 
            this.txtSupplierCode.EditValue = "";
            this.txtSupplierCode.Location = new System.Drawing.Point(98, 246);
            this.txtSupplierCode.MenuManager = this.barManager;
            this.txtSupplierCode.Name = "txtSupplierCode";
            this.txtSupplierCode.Properties.ReadOnly = true;
            this.txtSupplierCode.Size = new System.Drawing.Size(178, 20);
            this.txtSupplierCode.TabIndex = 8;
            this.txtSupplierCode.Visible = false;
            this.txtSupplierCode.Leave += new System.EventHandler(this.txtSupplierCode_Leave);
            // 
            // lblSupplierCode
            // 
            this.lblSupplierCode.Location = new System.Drawing.Point(12, 250);
            this.lblSupplierCode.Name = "lblSupplierCode";
            this.lblSupplierCode.Size = new System.Drawing.Size(80, 13);
            this.lblSupplierCode.TabIndex = 107;
            this.lblSupplierCode.Text = "Supplier\'s Code: ";
            this.lblSupplierCode.Visible = false;
            // 
            // spinProductCost
            // 
            this.spinProductCost.EditValue = new decimal(new int[] {
            1,
            0,
            0,
            0});
            this.spinProductCost.Location = new System.Drawing.Point(98, 102);
            this.spinProductCost.MenuManager = this.barManager;
            this.spinProductCost.Name = "spinProductCost";
            this.spinProductCost.Properties.Buttons.AddRange(new DevExpress.XtraEditors.Controls.EditorButton[] {
            new DevExpress.XtraEditors.Controls.EditorButton()});
            this.spinProductCost.Properties.DisplayFormat.FormatString = "{0:c}";
            this.spinProductCost.Properties.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Custom;
            this.spinProductCost.Properties.Mask.EditMask = "c2";
            this.spinProductCost.Properties.ReadOnly = true;
            this.spinProductCost.Size = new System.Drawing.Size(100, 20);
            this.spinProductCost.TabIndex = 2;
            this.spinProductCost.EditValueChanged += new System.EventHandler(this.spinProductCost_EditValueChanged);
            this.spinProductCost.Leave += new System.EventHandler(this.txtProductCost_Leave);
            // 
            // lblProductCost
            // 
            this.lblProductCost.Location = new System.Drawing.Point(25, 106);
            this.lblProductCost.Name = "lblProductCost";
            this.lblProductCost.Size = new System.Drawing.Size(69, 13);
            this.lblProductCost.TabIndex = 100;
            this.lblProductCost.Text = "Product Cost: ";
            // 
            // spinLastCost
            // 
            this.spinLastCost.EditValue = new decimal(new int[] {
            1,
            0,
            0,
            0});
            this.spinLastCost.Location = new System.Drawing.Point(98, 126);
            this.spinLastCost.MenuManager = this.barManager;
            this.spinLastCost.Name = "spinLastCost";
            this.spinLastCost.Properties.Buttons.AddRange(new DevExpress.XtraEditors.Controls.EditorButton[] {
            new DevExpress.XtraEditors.Controls.EditorButton()});
            this.spinLastCost.Properties.DisplayFormat.FormatString = "{0:c}";
            this.spinLastCost.Properties.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Custom;
            this.spinLastCost.Properties.Mask.EditMask = "c2";
            this.spinLastCost.Properties.ReadOnly = true;
            this.spinLastCost.Size = new System.Drawing.Size(100, 20);
            this.spinLastCost.TabIndex = 3;
            // 
            // lblLastCost
            // 
            this.lblLastCost.Location = new System.Drawing.Point(42, 130);
            this.lblLastCost.Name = "lblLastCost";
            this.lblLastCost.Size = new System.Drawing.Size(52, 13);
            this.lblLastCost.TabIndex = 102;
            this.lblLastCost.Text = "Last Cost: ";
            // 
            // spinAverageCost
            // 
            this.spinAverageCost.EditValue = new decimal(new int[] {
            1,
            0,
            0,
            0});
            this.spinAverageCost.Location = new System.Drawing.Point(98, 150);
            this.spinAverageCost.MenuManager = this.barManager;
            this.spinAverageCost.Name = "spinAverageCost";
            this.spinAverageCost.Properties.Buttons.AddRange(new DevExpress.XtraEditors.Controls.EditorButton[] {
            new DevExpress.XtraEditors.Controls.EditorButton()});
            this.spinAverageCost.Properties.DisplayFormat.FormatString = "{0:c}";
            this.spinAverageCost.Properties.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Custom;
            this.spinAverageCost.Properties.Mask.EditMask = "c2";
            this.spinAverageCost.Properties.ReadOnly = true;
            this.spinAverageCost.Size = new System.Drawing.Size(100, 20);
            this.spinAverageCost.TabIndex = 4;
            // 
            // lblAverageCost
            // 
            this.lblAverageCost.Location = new System.Drawing.Point(21, 154);
            this.lblAverageCost.Name = "lblAverageCost";
            this.lblAverageCost.Size = new System.Drawing.Size(73, 13);
            this.lblAverageCost.TabIndex = 103;
            this.lblAverageCost.Text = "Average Cost: ";
            // 
            // lblSellUnit
            // 
            this.lblSellUnit.Location = new System.Drawing.Point(47, 180);
            this.lblSellUnit.Name = "lblSellUnit";
            this.lblSellUnit.Size = new System.Drawing.Size(45, 13);
            this.lblSellUnit.TabIndex = 94;
            this.lblSellUnit.Text = "Sell Unit: ";
            // 
            // lblBuyUnit
            // 
            this.lblBuyUnit.Location = new System.Drawing.Point(45, 202);
            this.lblBuyUnit.Name = "lblBuyUnit";
            this.lblBuyUnit.Size = new System.Drawing.Size(47, 13);
            this.lblBuyUnit.TabIndex = 96;
            this.lblBuyUnit.Text = "Buy Unit: ";
            // 
            // spinSellBuyUnits
            // 
            this.spinSellBuyUnits.EditValue = new decimal(new int[] {
            1,
            0,
            0,
            0});
            this.spinSellBuyUnits.Location = new System.Drawing.Point(98, 222);
            this.spinSellBuyUnits.MenuManager = this.barManager;
            this.spinSellBuyUnits.Name = "spinSellBuyUnits";
            this.spinSellBuyUnits.Properties.Buttons.AddRange(new DevExpress.XtraEditors.Controls.EditorButton[] {
            new DevExpress.XtraEditors.Controls.EditorButton()});
            this.spinSellBuyUnits.Properties.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric;
            this.spinSellBuyUnits.Properties.Mask.EditMask = "c2";
            this.spinSellBuyUnits.Properties.ReadOnly = true;
            this.spinSellBuyUnits.Size = new System.Drawing.Size(100, 20);
            this.spinSellBuyUnits.TabIndex = 7;
            // 
            // lblSellBuyUnits
            // 
            this.lblSellBuyUnits.Location = new System.Drawing.Point(20, 226);
            this.lblSellBuyUnits.Name = "lblSellBuyUnits";
            this.lblSellBuyUnits.Size = new System.Drawing.Size(72, 13);
            this.lblSellBuyUnits.TabIndex = 97;
            this.lblSellBuyUnits.Text = "Sell/Buy Units: ";
            // 
            // xcbBuyUnits
            // 
            this.xcbBuyUnits.EditValue = new decimal(new int[] {
            1,
            0,
            0,
            0});
            this.xcbBuyUnits.Location = new System.Drawing.Point(98, 198);
            this.xcbBuyUnits.MenuManager = this.barManager;
            this.xcbBuyUnits.Name = "xcbBuyUnits";
            this.xcbBuyUnits.Properties.Buttons.AddRange(new DevExpress.XtraEditors.Controls.EditorButton[] {
            new DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)});
            this.xcbBuyUnits.Properties.Columns.AddRange(new DevExpress.XtraEditors.Controls.LookUpColumnInfo[] {
            new DevExpress.XtraEditors.Controls.LookUpColumnInfo("ID", "ID", 34, DevExpress.Utils.FormatType.Numeric, "", false, DevExpress.Utils.HorzAlignment.Far),
            new DevExpress.XtraEditors.Controls.LookUpColumnInfo("UnitDesc", "Unit Desc", 150, DevExpress.Utils.FormatType.None, "", true, DevExpress.Utils.HorzAlignment.Near),
            new DevExpress.XtraEditors.Controls.LookUpColumnInfo("UnitValue", "Unit Value", 75, DevExpress.Utils.FormatType.Numeric, "", true, DevExpress.Utils.HorzAlignment.Far)});
            this.xcbBuyUnits.Properties.DataSource = this.bsUnits;
            this.xcbBuyUnits.Properties.DisplayMember = "UnitDesc";
            this.xcbBuyUnits.Properties.NullText = "";
            this.xcbBuyUnits.Properties.ReadOnly = true;
            this.xcbBuyUnits.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.Standard;
            this.xcbBuyUnits.Properties.ValueMember = "ID";
            this.xcbBuyUnits.Size = new System.Drawing.Size(100, 20);
            this.xcbBuyUnits.TabIndex = 6;
            this.xcbBuyUnits.EditValueChanged += new System.EventHandler(this.xcbBuyUnits_EditValueChanged);
            // 
            // xcbSellUnits
            // 
            this.xcbSellUnits.EditValue = new decimal(new int[] {
            1,
            0,
            0,
            0});
            this.xcbSellUnits.Location = new System.Drawing.Point(98, 174);
            this.xcbSellUnits.MenuManager = this.barManager;
            this.xcbSellUnits.Name = "xcbSellUnits";
            this.xcbSellUnits.Properties.Buttons.AddRange(new DevExpress.XtraEditors.Controls.EditorButton[] {
            new DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)});
            this.xcbSellUnits.Properties.Columns.AddRange(new DevExpress.XtraEditors.Controls.LookUpColumnInfo[] {
            new DevExpress.XtraEditors.Controls.LookUpColumnInfo("ID", "ID", 34, DevExpress.Utils.FormatType.Numeric, "", false, DevExpress.Utils.HorzAlignment.Far),
            new DevExpress.XtraEditors.Controls.LookUpColumnInfo("UnitDesc", "Unit Desc", 150, DevExpress.Utils.FormatType.None, "", true, DevExpress.Utils.HorzAlignment.Near),
            new DevExpress.XtraEditors.Controls.LookUpColumnInfo("UnitValue", "Unit Value", 75, DevExpress.Utils.FormatType.Numeric, "", true, DevExpress.Utils.HorzAlignment.Far)});
            this.xcbSellUnits.Properties.DataSource = this.bsUnits;
            this.xcbSellUnits.Properties.DisplayMember = "UnitDesc";
            this.xcbSellUnits.Properties.NullText = "";
            this.xcbSellUnits.Properties.ReadOnly = true;
            this.xcbSellUnits.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.Standard;
            this.xcbSellUnits.Properties.ValueMember = "ID";
            this.xcbSellUnits.Size = new System.Drawing.Size(100, 20);
            this.xcbSellUnits.TabIndex = 5;
            // 
            // grpQty
            // 
            this.grpQty.Appearance.BackColor = System.Drawing.Color.White;
            this.grpQty.Appearance.BackColor2 = System.Drawing.Color.FromArgb(((int)(((byte)(192)))), ((int)(((byte)(192)))), ((int)(((byte)(255)))));
            this.grpQty.Appearance.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.Vertical;
            this.grpQty.Appearance.Options.UseBackColor = true;
            this.grpQty.Controls.Add(this.chkTrackStock);
            this.grpQty.Controls.Add(this.chkAutoReOrder);
            this.grpQty.Controls.Add(this.spinReservedQty);
            this.grpQty.Controls.Add(this.labelControl12);
            this.grpQty.Controls.Add(this.spinOnHandQty);
            this.grpQty.Controls.Add(this.lblOnHandQty);
            this.grpQty.Controls.Add(this.spinOnOrderQty);
            this.grpQty.Controls.Add(this.lblOnOrderQty);
            this.grpQty.Controls.Add(this.spinReOrderQty);
            this.grpQty.Controls.Add(this.lblReOrderQty);
            this.grpQty.Controls.Add(this.spinLeadTime);
            this.grpQty.Controls.Add(this.labelControl13);
            this.grpQty.Controls.Add(this.spinReOrderLevel);
            this.grpQty.Controls.Add(this.lblReOrderLevel);
            this.grpQty.Location = new System.Drawing.Point(317, 6);
            this.grpQty.LookAndFeel.Style = DevExpress.LookAndFeel.LookAndFeelStyle.Office2003;
            this.grpQty.LookAndFeel.UseDefaultLookAndFeel = false;
            this.grpQty.Name = "grpQty";
            this.grpQty.Size = new System.Drawing.Size(312, 181);
            this.grpQty.TabIndex = 1;
            this.grpQty.Text = "Quantities";
            // 
            // chkTrackStock
            // 
            this.chkTrackStock.Location = new System.Drawing.Point(210, 26);
            this.chkTrackStock.MenuManager = this.barManager;
            this.chkTrackStock.Name = "chkTrackStock";
            this.chkTrackStock.Properties.Caption = "Track Stock";
            this.chkTrackStock.Properties.ReadOnly = true;
            this.chkTrackStock.Size = new System.Drawing.Size(100, 17);
            this.chkTrackStock.TabIndex = 1;
            // 
            // chkAutoReOrder
            // 
            this.chkAutoReOrder.Location = new System.Drawing.Point(210, 101);
            this.chkAutoReOrder.MenuManager = this.barManager;
            this.chkAutoReOrder.Name = "chkAutoReOrder";
            this.chkAutoReOrder.Properties.Caption = "Auto Re-order";
            this.chkAutoReOrder.Properties.ReadOnly = true;
            this.chkAutoReOrder.Size = new System.Drawing.Size(100, 17);
            this.chkAutoReOrder.TabIndex = 5;
            // 
            // spinReservedQty
            // 
            this.spinReservedQty.EditValue = new decimal(new int[] {
            1,
            0,
            0,
            0});
            this.spinReservedQty.Location = new System.Drawing.Point(103, 50);
            this.spinReservedQty.Name = "spinReservedQty";
            this.spinReservedQty.Properties.Buttons.AddRange(new DevExpress.XtraEditors.Controls.EditorButton[] {
            new DevExpress.XtraEditors.Controls.EditorButton()});
            this.spinReservedQty.Properties.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric;
            this.spinReservedQty.Properties.Mask.EditMask = "n";
            this.spinReservedQty.Properties.ReadOnly = true;
            this.spinReservedQty.Size = new System.Drawing.Size(100, 20);
            this.spinReservedQty.TabIndex = 2;
            this.spinReservedQty.EditValueChanged += new System.EventHandler(this.spinOnHandQty_EditValueChanged);
            this.spinReservedQty.Leave += new System.EventHandler(this.spinOnHandQty_Leave);
            // 
            // labelControl12
            // 
            this.labelControl12.Location = new System.Drawing.Point(24, 54);
            this.labelControl12.Name = "labelControl12";
            this.labelControl12.Size = new System.Drawing.Size(74, 13);
            this.labelControl12.TabIndex = 83;
            this.labelControl12.Text = "Reserved Qty: ";
            // 
            // spinOnHandQty
            // 
            this.spinOnHandQty.EditValue = new decimal(new int[] {
            1,
            0,
            0,
            0});
            this.spinOnHandQty.Location = new System.Drawing.Point(103, 25);
            this.spinOnHandQty.MenuManager = this.barManager;
            this.spinOnHandQty.Name = "spinOnHandQty";
            this.spinOnHandQty.Properties.Buttons.AddRange(new DevExpress.XtraEditors.Controls.EditorButton[] {
            new DevExpress.XtraEditors.Controls.EditorButton()});
            this.spinOnHandQty.Properties.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric;
            this.spinOnHandQty.Properties.Mask.EditMask = "n";
            this.spinOnHandQty.Properties.ReadOnly = true;
            this.spinOnHandQty.Size = new System.Drawing.Size(100, 20);
            this.spinOnHandQty.TabIndex = 0;
            this.spinOnHandQty.EditValueChanged += new System.EventHandler(this.spinOnHandQty_EditValueChanged);
            this.spinOnHandQty.Leave += new System.EventHandler(this.spinOnHandQty_Leave);
            // 
            // lblOnHandQty
            // 
            this.lblOnHandQty.Location = new System.Drawing.Point(28, 29);
            this.lblOnHandQty.Name = "lblOnHandQty";
            this.lblOnHandQty.Size = new System.Drawing.Size(70, 13);
            this.lblOnHandQty.TabIndex = 83;
            this.lblOnHandQty.Text = "On Hand Qty: ";
            // 
            // spinOnOrderQty
            // 
            this.spinOnOrderQty.EditValue = new decimal(new int[] {
            1,
            0,
            0,
            0});
            this.spinOnOrderQty.Location = new System.Drawing.Point(103, 74);
            this.spinOnOrderQty.MenuManager = this.barManager;
            this.spinOnOrderQty.Name = "spinOnOrderQty";
            this.spinOnOrderQty.Properties.Buttons.AddRange(new DevExpress.XtraEditors.Controls.EditorButton[] {
            new DevExpress.XtraEditors.Controls.EditorButton()});
            this.spinOnOrderQty.Properties.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric;
            this.spinOnOrderQty.Properties.Mask.EditMask = "n";
            this.spinOnOrderQty.Properties.ReadOnly = true;
            this.spinOnOrderQty.Size = new System.Drawing.Size(100, 20);
            this.spinOnOrderQty.TabIndex = 3;
            // 
            // lblOnOrderQty
            // 
            this.lblOnOrderQty.Location = new System.Drawing.Point(25, 78);
            this.lblOnOrderQty.Name = "lblOnOrderQty";
            this.lblOnOrderQty.Size = new System.Drawing.Size(73, 13);
            this.lblOnOrderQty.TabIndex = 76;
            this.lblOnOrderQty.Text = "On Order Qty: ";
            // 
            // spinReOrderQty
            // 
            this.spinReOrderQty.EditValue = new decimal(new int[] {
            1,
            0,
            0,
            0});
            this.spinReOrderQty.Location = new System.Drawing.Point(103, 100);
            this.spinReOrderQty.MenuManager = this.barManager;
            this.spinReOrderQty.Name = "spinReOrderQty";
            this.spinReOrderQty.Properties.Buttons.AddRange(new DevExpress.XtraEditors.Controls.EditorButton[] {
            new DevExpress.XtraEditors.Controls.EditorButton()});
            this.spinReOrderQty.Properties.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric;
            this.spinReOrderQty.Properties.Mask.EditMask = "n";
            this.spinReOrderQty.Properties.ReadOnly = true;
            this.spinReOrderQty.Size = new System.Drawing.Size(100, 20);
            this.spinReOrderQty.TabIndex = 4;
            // 
            // lblReOrderQty
            // 
            this.lblReOrderQty.Location = new System.Drawing.Point(29, 104);
            this.lblReOrderQty.Name = "lblReOrderQty";
            this.lblReOrderQty.Size = new System.Drawing.Size(69, 13);
            this.lblReOrderQty.TabIndex = 78;
            this.lblReOrderQty.Text = "ReOrder Qty: ";
            // 
            // spinLeadTime
            // 
            this.spinLeadTime.EditValue = new decimal(new int[] {
            1,
            0,
            0,
            0});
            this.spinLeadTime.Location = new System.Drawing.Point(103, 150);
            this.spinLeadTime.Name = "spinLeadTime";
            this.spinLeadTime.Properties.Buttons.AddRange(new DevExpress.XtraEditors.Controls.EditorButton[] {
            new DevExpress.XtraEditors.Controls.EditorButton()});
            this.spinLeadTime.Properties.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric;
            this.spinLeadTime.Properties.Mask.EditMask = "f0";
            this.spinLeadTime.Properties.ReadOnly = true;
            this.spinLeadTime.Size = new System.Drawing.Size(65, 20);
            this.spinLeadTime.TabIndex = 7;
            // 
            // labelControl13
            // 
            this.labelControl13.Location = new System.Drawing.Point(42, 154);
            this.labelControl13.Name = "labelControl13";
            this.labelControl13.Size = new System.Drawing.Size(55, 13);
            this.labelControl13.TabIndex = 79;
            this.labelControl13.Text = "Lead Time: ";
            // 
            // spinReOrderLevel
            // 
            this.spinReOrderLevel.EditValue = new decimal(new int[] {
            1,
            0,
            0,
            0});
            this.spinReOrderLevel.Location = new System.Drawing.Point(103, 125);
            this.spinReOrderLevel.MenuManager = this.barManager;
            this.spinReOrderLevel.Name = "spinReOrderLevel";
            this.spinReOrderLevel.Properties.Buttons.AddRange(new DevExpress.XtraEditors.Controls.EditorButton[] {
            new DevExpress.XtraEditors.Controls.EditorButton()});
            this.spinReOrderLevel.Properties.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric;
            this.spinReOrderLevel.Properties.Mask.EditMask = "n";
            this.spinReOrderLevel.Properties.ReadOnly = true;
            this.spinReOrderLevel.Size = new System.Drawing.Size(100, 20);
            this.spinReOrderLevel.TabIndex = 6;
            // 
            // lblReOrderLevel
            // 
            this.lblReOrderLevel.Location = new System.Drawing.Point(22, 129);
            this.lblReOrderLevel.Name = "lblReOrderLevel";
            this.lblReOrderLevel.Size = new System.Drawing.Size(76, 13);
            this.lblReOrderLevel.TabIndex = 79;
            this.lblReOrderLevel.Text = "ReOrder Level: ";
            // 
            // grpPrices
            // 
            this.grpPrices.Appearance.BackColor = System.Drawing.Color.PapayaWhip;
            this.grpPrices.Appearance.BackColor2 = System.Drawing.Color.PapayaWhip;
            this.grpPrices.Appearance.Options.UseBackColor = true;
            this.grpPrices.AppearanceCaption.BackColor = System.Drawing.Color.SkyBlue;
            this.grpPrices.AppearanceCaption.BackColor2 = System.Drawing.Color.RoyalBlue;
            this.grpPrices.AppearanceCaption.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.Vertical;
            this.grpPrices.AppearanceCaption.Options.UseBackColor = true;
            this.grpPrices.Controls.Add(this.chkSoldByWeight);
        }
    }
}

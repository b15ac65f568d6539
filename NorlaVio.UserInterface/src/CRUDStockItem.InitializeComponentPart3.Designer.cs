namespace NorlaVio.UserInterface
{
    public partial class CRUDStockItem : DevExpress.XtraEditors.XtraForm
    {
        #region Methods

        private void InitializeComponentPart3()
        {
                    this.chkSoldByWeight.Location = new System.Drawing.Point(82, 25);
                    this.chkSoldByWeight.MenuManager = this.barManager;
                    this.chkSoldByWeight.Name = "chkSoldByWeight";
                    this.chkSoldByWeight.Properties.Caption = "Sold By Weight";
                    this.chkSoldByWeight.Properties.ReadOnly = true;
                    this.chkSoldByWeight.Size = new System.Drawing.Size(139, 17);
                    this.chkSoldByWeight.TabIndex = 0;
                    //
                    // grpPrices
                    //
                    this.grpPrices.Controls.Add(this.chkOnSpecial);
                    this.grpPrices.Controls.Add(this.chkNoGST);
                    this.grpPrices.Controls.Add(this.chkAutoAdjustPrice);
                    this.grpPrices.Controls.Add(this.spinRRPPrice);
                    this.grpPrices.Controls.Add(this.lblRRPPrice);
                    this.grpPrices.Controls.Add(this.spinSellPrice);
                    this.grpPrices.Controls.Add(this.lblSellPrice);
                    this.grpPrices.Controls.Add(this.spinPrice4);
                    this.grpPrices.Controls.Add(this.lblPrice4);
                    this.grpPrices.Controls.Add(this.spinPrice5);
                    this.grpPrices.Controls.Add(this.lblPrice5);
                    this.grpPrices.Controls.Add(this.spinPrice6);
                    this.grpPrices.Controls.Add(this.lblPrice6);
                    this.grpPrices.Controls.Add(this.spinDiscountPrice);
                    this.grpPrices.Controls.Add(this.lblDiscountPrice);
                    this.grpPrices.Controls.Add(this.spinSpecialPrice);
                    this.grpPrices.Controls.Add(this.lblSpecialPrice);
                    this.grpPrices.Controls.Add(this.spinWebPrice);
                    this.grpPrices.Controls.Add(this.lblWebPrice);
                    this.grpPrices.Location = new System.Drawing.Point(6, 6);
                    this.grpPrices.LookAndFeel.Style = DevExpress.LookAndFeel.LookAndFeelStyle.Office2003;
                    this.grpPrices.LookAndFeel.UseDefaultLookAndFeel = false;
                    this.grpPrices.Name = "grpPrices";
                    this.grpPrices.Size = new System.Drawing.Size(305, 259);
                    this.grpPrices.TabIndex = 0;
                    this.grpPrices.Text = "Sell Prices";
                    //
                    // chkOnSpecial
                    //
                    this.chkOnSpecial.Location = new System.Drawing.Point(190, 203);
                    this.chkOnSpecial.MenuManager = this.barManager;
                    this.chkOnSpecial.Name = "chkOnSpecial";
                    this.chkOnSpecial.Properties.Caption = "On Special";
                    this.chkOnSpecial.Properties.ReadOnly = true;
                    this.chkOnSpecial.Size = new System.Drawing.Size(85, 17);
                    this.chkOnSpecial.TabIndex = 10;
                    this.chkOnSpecial.CheckedChanged += new System.EventHandler(this.chkOnSpecial_CheckedChanged);
                    //
                    // chkNoGST
                    //
                    this.chkNoGST.Location = new System.Drawing.Point(190, 52);
                    this.chkNoGST.MenuManager = this.barManager;
                    this.chkNoGST.Name = "chkNoGST";
                    this.chkNoGST.Properties.Caption = "Not taxable";
                    this.chkNoGST.Properties.ReadOnly = true;
                    this.chkNoGST.Size = new System.Drawing.Size(100, 17);
                    this.chkNoGST.TabIndex = 2;
                    //
                    // chkAutoAdjustPrice
                    //
                    this.chkAutoAdjustPrice.Location = new System.Drawing.Point(190, 76);
                    this.chkAutoAdjustPrice.MenuManager = this.barManager;
                    this.chkAutoAdjustPrice.Name = "chkAutoAdjustPrice";
                    this.chkAutoAdjustPrice.Properties.Caption = "Auto Adjust Price";
                    this.chkAutoAdjustPrice.Properties.ReadOnly = true;
                    this.chkAutoAdjustPrice.Size = new System.Drawing.Size(107, 17);
                    this.chkAutoAdjustPrice.TabIndex = 4;
                    //
                    // spinRRPPrice
                    //
                    this.spinRRPPrice.EditValue = new decimal(new int[] {
                    1,
                    0,
                    0,
                    0});
                    this.spinRRPPrice.Location = new System.Drawing.Point(84, 51);
                    this.spinRRPPrice.MenuManager = this.barManager;
                    this.spinRRPPrice.Name = "spinRRPPrice";
                    this.spinRRPPrice.Properties.Buttons.AddRange(new DevExpress.XtraEditors.Controls.EditorButton[] {
            new DevExpress.XtraEditors.Controls.EditorButton()});
                    this.spinRRPPrice.Properties.DisplayFormat.FormatString = "{0:c}";
                    this.spinRRPPrice.Properties.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Custom;
                    this.spinRRPPrice.Properties.Mask.EditMask = "c2";
                    this.spinRRPPrice.Properties.ReadOnly = true;
                    this.spinRRPPrice.Size = new System.Drawing.Size(100, 20);
                    this.spinRRPPrice.TabIndex = 1;
                    this.spinRRPPrice.Leave += new System.EventHandler(this.txtRRP_Leave);
                    //
                    // lblRRPPrice
                    //
                    this.lblRRPPrice.Location = new System.Drawing.Point(26, 54);
                    this.lblRRPPrice.Name = "lblRRPPrice";
                    this.lblRRPPrice.Size = new System.Drawing.Size(53, 13);
                    this.lblRRPPrice.TabIndex = 74;
                    this.lblRRPPrice.Text = "RRP Price: ";
                    //
                    // spinSellPrice
                    //
                    this.spinSellPrice.EditValue = new decimal(new int[] {
                    1,
                    0,
                    0,
                    0});
                    this.spinSellPrice.Location = new System.Drawing.Point(84, 76);
                    this.spinSellPrice.MenuManager = this.barManager;
                    this.spinSellPrice.Name = "spinSellPrice";
                    this.spinSellPrice.Properties.Buttons.AddRange(new DevExpress.XtraEditors.Controls.EditorButton[] {
            new DevExpress.XtraEditors.Controls.EditorButton()});
                    this.spinSellPrice.Properties.DisplayFormat.FormatString = "{0:c}";
                    this.spinSellPrice.Properties.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Custom;
                    this.spinSellPrice.Properties.Mask.EditMask = "c2";
                    this.spinSellPrice.Properties.ReadOnly = true;
                    this.spinSellPrice.Size = new System.Drawing.Size(100, 20);
                    this.spinSellPrice.TabIndex = 3;
                    this.spinSellPrice.Leave += new System.EventHandler(this.txtSellPrice_Leave);
                    //
                    // lblSellPrice
                    //
                    this.lblSellPrice.Location = new System.Drawing.Point(30, 79);
                    this.lblSellPrice.Name = "lblSellPrice";
                    this.lblSellPrice.Size = new System.Drawing.Size(49, 13);
                    this.lblSellPrice.TabIndex = 76;
                    this.lblSellPrice.Text = "Sell Price: ";
                    //
                    // spinPrice4
                    //
                    this.spinPrice4.EditValue = new decimal(new int[] {
                    1,
                    0,
                    0,
                    0});
                    this.spinPrice4.Location = new System.Drawing.Point(84, 101);
                    this.spinPrice4.MenuManager = this.barManager;
                    this.spinPrice4.Name = "spinPrice4";
                    this.spinPrice4.Properties.Buttons.AddRange(new DevExpress.XtraEditors.Controls.EditorButton[] {
            new DevExpress.XtraEditors.Controls.EditorButton()});
                    this.spinPrice4.Properties.DisplayFormat.FormatString = "{0:c}";
                    this.spinPrice4.Properties.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Custom;
                    this.spinPrice4.Properties.Mask.EditMask = "c2";
                    this.spinPrice4.Properties.ReadOnly = true;
                    this.spinPrice4.Size = new System.Drawing.Size(100, 20);
                    this.spinPrice4.TabIndex = 5;
                    //
                    // lblPrice4
                    //
                    this.lblPrice4.Location = new System.Drawing.Point(40, 104);
                    this.lblPrice4.Name = "lblPrice4";
                    this.lblPrice4.Size = new System.Drawing.Size(39, 13);
                    this.lblPrice4.TabIndex = 78;
                    this.lblPrice4.Text = "Price 4: ";
                    //
                    // spinPrice5
                    //
                    this.spinPrice5.EditValue = new decimal(new int[] {
                    1,
                    0,
                    0,
                    0});
                    this.spinPrice5.Location = new System.Drawing.Point(84, 126);
                    this.spinPrice5.MenuManager = this.barManager;
                    this.spinPrice5.Name = "spinPrice5";
                    this.spinPrice5.Properties.Buttons.AddRange(new DevExpress.XtraEditors.Controls.EditorButton[] {
            new DevExpress.XtraEditors.Controls.EditorButton()});
                    this.spinPrice5.Properties.DisplayFormat.FormatString = "{0:c}";
                    this.spinPrice5.Properties.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Custom;
                    this.spinPrice5.Properties.Mask.EditMask = "c2";
                    this.spinPrice5.Properties.ReadOnly = true;
                    this.spinPrice5.Size = new System.Drawing.Size(100, 20);
                    this.spinPrice5.TabIndex = 6;
                    //
                    // lblPrice5
                    //
                    this.lblPrice5.Location = new System.Drawing.Point(40, 129);
                    this.lblPrice5.Name = "lblPrice5";
                    this.lblPrice5.Size = new System.Drawing.Size(39, 13);
                    this.lblPrice5.TabIndex = 80;
                    this.lblPrice5.Text = "Price 5: ";
                    //
                    // spinPrice6
                    //
                    this.spinPrice6.EditValue = new decimal(new int[] {
                    1,
                    0,
                    0,
                    0});
                    this.spinPrice6.Location = new System.Drawing.Point(84, 151);
                    this.spinPrice6.MenuManager = this.barManager;
                    this.spinPrice6.Name = "spinPrice6";
                    this.spinPrice6.Properties.Buttons.AddRange(new DevExpress.XtraEditors.Controls.EditorButton[] {
            new DevExpress.XtraEditors.Controls.EditorButton()});
                    this.spinPrice6.Properties.DisplayFormat.FormatString = "{0:c}";
                    this.spinPrice6.Properties.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Custom;
                    this.spinPrice6.Properties.Mask.EditMask = "c2";
                    this.spinPrice6.Properties.ReadOnly = true;
                    this.spinPrice6.Size = new System.Drawing.Size(100, 20);
                    this.spinPrice6.TabIndex = 7;
                    //
                    // lblPrice6
                    //
                    this.lblPrice6.Location = new System.Drawing.Point(40, 154);
                    this.lblPrice6.Name = "lblPrice6";
                    this.lblPrice6.Size = new System.Drawing.Size(39, 13);
                    this.lblPrice6.TabIndex = 82;
                    this.lblPrice6.Text = "Price 6: ";
                    //
                    // spinDiscountPrice
                    //
                    this.spinDiscountPrice.EditValue = new decimal(new int[] {
                    1,
                    0,
                    0,
                    0});
                    this.spinDiscountPrice.Location = new System.Drawing.Point(84, 176);
                    this.spinDiscountPrice.MenuManager = this.barManager;
                    this.spinDiscountPrice.Name = "spinDiscountPrice";
                    this.spinDiscountPrice.Properties.Buttons.AddRange(new DevExpress.XtraEditors.Controls.EditorButton[] {
            new DevExpress.XtraEditors.Controls.EditorButton()});
                    this.spinDiscountPrice.Properties.DisplayFormat.FormatString = "{0:c}";
                    this.spinDiscountPrice.Properties.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Custom;
                    this.spinDiscountPrice.Properties.Mask.EditMask = "c2";
                    this.spinDiscountPrice.Properties.ReadOnly = true;
                    this.spinDiscountPrice.Size = new System.Drawing.Size(100, 20);
                    this.spinDiscountPrice.TabIndex = 8;
                    //
                    // lblDiscountPrice
                    //
                    this.lblDiscountPrice.Location = new System.Drawing.Point(5, 179);
                    this.lblDiscountPrice.Name = "lblDiscountPrice";
                    this.lblDiscountPrice.Size = new System.Drawing.Size(74, 13);
                    this.lblDiscountPrice.TabIndex = 84;
                    this.lblDiscountPrice.Text = "Discount Price: ";
                    //
                    // spinSpecialPrice
                    //
                    this.spinSpecialPrice.EditValue = new decimal(new int[] {
                    1,
                    0,
                    0,
                    0});
                    this.spinSpecialPrice.Location = new System.Drawing.Point(84, 202);
                    this.spinSpecialPrice.MenuManager = this.barManager;
                    this.spinSpecialPrice.Name = "spinSpecialPrice";
                    this.spinSpecialPrice.Properties.Appearance.BackColor = System.Drawing.Color.FromArgb(((int)(((byte)(255)))), ((int)(((byte)(255)))), ((int)(((byte)(192)))));
                    this.spinSpecialPrice.Properties.Appearance.Options.UseBackColor = true;
                    this.spinSpecialPrice.Properties.Buttons.AddRange(new DevExpress.XtraEditors.Controls.EditorButton[] {
            new DevExpress.XtraEditors.Controls.EditorButton()});
                    this.spinSpecialPrice.Properties.DisplayFormat.FormatString = "{0:c}";
                    this.spinSpecialPrice.Properties.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Custom;
                    this.spinSpecialPrice.Properties.Mask.EditMask = "c2";
                    this.spinSpecialPrice.Properties.ReadOnly = true;
                    this.spinSpecialPrice.Size = new System.Drawing.Size(100, 20);
                    this.spinSpecialPrice.TabIndex = 9;
                    //
                    // lblSpecialPrice
                    //
                    this.lblSpecialPrice.Location = new System.Drawing.Point(13, 205);
                    this.lblSpecialPrice.Name = "lblSpecialPrice";
                    this.lblSpecialPrice.Size = new System.Drawing.Size(66, 13);
                    this.lblSpecialPrice.TabIndex = 86;
                    this.lblSpecialPrice.Text = "Special Price: ";
                    //
                    // spinWebPrice
                    //
                    this.spinWebPrice.EditValue = new decimal(new int[] {
                    1,
                    0,
                    0,
                    0});
                    this.spinWebPrice.Location = new System.Drawing.Point(84, 228);
                    this.spinWebPrice.MenuManager = this.barManager;
                    this.spinWebPrice.Name = "spinWebPrice";
                    this.spinWebPrice.Properties.Appearance.BackColor = System.Drawing.Color.FromArgb(((int)(((byte)(192)))), ((int)(((byte)(192)))), ((int)(((byte)(255)))));
                    this.spinWebPrice.Properties.Appearance.Options.UseBackColor = true;
                    this.spinWebPrice.Properties.Buttons.AddRange(new DevExpress.XtraEditors.Controls.EditorButton[] {
            new DevExpress.XtraEditors.Controls.EditorButton()});
                    this.spinWebPrice.Properties.DisplayFormat.FormatString = "{0:c}";
                    this.spinWebPrice.Properties.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Custom;
                    this.spinWebPrice.Properties.Mask.EditMask = "c2";
                    this.spinWebPrice.Properties.ReadOnly = true;
                    this.spinWebPrice.Size = new System.Drawing.Size(100, 20);
                    this.spinWebPrice.TabIndex = 11;
                    //
                    // lblWebPrice
                    //
                    this.lblWebPrice.Location = new System.Drawing.Point(24, 230);
                    this.lblWebPrice.Name = "lblWebPrice";
                    this.lblWebPrice.Size = new System.Drawing.Size(55, 13);
                    this.lblWebPrice.TabIndex = 87;
                    this.lblWebPrice.Text = "Web Price: ";
                    //
                    // xtabProducts
                    //
                    this.xtabProducts.Anchor = ((System.Windows.Forms.AnchorStyles)((((System.Windows.Forms.AnchorStyles.Top | System.Windows.Forms.AnchorStyles.Bottom) 
            | System.Windows.Forms.AnchorStyles.Left) 
            | System.Windows.Forms.AnchorStyles.Right)));
                    this.xtabProducts.Location = new System.Drawing.Point(0, 220);
                    this.xtabProducts.Name = "xtabProducts";
                    this.xtabProducts.SelectedTabPage = this.xtabPrices;
                    this.xtabProducts.Size = new System.Drawing.Size(984, 344);
                    this.xtabProducts.TabIndex = 14;
                    this.xtabProducts.TabPages.AddRange(new DevExpress.XtraTab.XtraTabPage[] {
            this.xtabPrices,
            this.xtabWeb,
            this.xtabMisc,
            this.xtabPOs,
            this.xtabSerials,
            this.xtabLocations,
            this.xtabTransfers});
                    //
                    // xtabMisc
                    //
                    this.xtabMisc.Controls.Add(this.grpLocation);
                    this.xtabMisc.Controls.Add(this.btnAltItem);
                    this.xtabMisc.Controls.Add(this.labelControl10);
                    this.xtabMisc.Controls.Add(this.xcbAltProducts);
                    this.xtabMisc.Controls.Add(this.lblGroupID);
                    this.xtabMisc.Controls.Add(this.xcbAreas);
                    this.xtabMisc.Controls.Add(this.grpLink);
                    this.xtabMisc.Controls.Add(this.grpStats);
                    this.xtabMisc.Controls.Add(this.chkExtras);
                    this.xtabMisc.Controls.Add(this.chkCountDown);
                    this.xtabMisc.Controls.Add(this.spinCountDownNum);
                    this.xtabMisc.Controls.Add(this.lblCountDownNum);
                    this.xtabMisc.Controls.Add(this.lblComments);
                    this.xtabMisc.Controls.Add(this.memoComments);
                    this.xtabMisc.Name = "xtabMisc";
                    this.xtabMisc.Size = new System.Drawing.Size(976, 316);
                    this.xtabMisc.Text = "Misc";
                    //
                    // grpLocation
                    //
                    this.grpLocation.Appearance.BackColor = System.Drawing.Color.White;
                    this.grpLocation.Appearance.BackColor2 = System.Drawing.Color.MediumPurple;
                    this.grpLocation.Appearance.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.Vertical;
                    this.grpLocation.Appearance.Options.UseBackColor = true;
                    this.grpLocation.Controls.Add(this.spinLocationRow);
                    this.grpLocation.Controls.Add(this.labelControl6);
                    this.grpLocation.Controls.Add(this.spinLocationBin);
                    this.grpLocation.Controls.Add(this.labelControl7);
                    this.grpLocation.Controls.Add(this.txtLocationBay);
                    this.grpLocation.Controls.Add(this.labelControl8);
                    this.grpLocation.Controls.Add(this.standaloneBarDockControl1);
                    this.grpLocation.Location = new System.Drawing.Point(253, 180);
                    this.grpLocation.LookAndFeel.Style = DevExpress.LookAndFeel.LookAndFeelStyle.Office2003;
                    this.grpLocation.LookAndFeel.UseDefaultLookAndFeel = false;
                    this.grpLocation.Name = "grpLocation";
                    this.grpLocation.Size = new System.Drawing.Size(205, 119);
                    this.grpLocation.TabIndex = 124;
                    this.grpLocation.Text = "Location";
                    //
                    // spinLocationRow
                    //
                    this.spinLocationRow.EditValue = new decimal(new int[] {
                    1,
                    0,
                    0,
                    0});
                    this.spinLocationRow.Location = new System.Drawing.Point(84, 32);
                    this.spinLocationRow.MenuManager = this.barManager;
                    this.spinLocationRow.Name = "spinLocationRow";
                    this.spinLocationRow.Properties.Buttons.AddRange(new DevExpress.XtraEditors.Controls.EditorButton[] {
            new DevExpress.XtraEditors.Controls.EditorButton()});
                    this.spinLocationRow.Properties.IsFloatValue = false;
                    this.spinLocationRow.Properties.Mask.EditMask = "N00";
                    this.spinLocationRow.Properties.ReadOnly = true;
                    this.spinLocationRow.Size = new System.Drawing.Size(100, 20);
                    this.spinLocationRow.TabIndex = 0;
                    this.spinLocationRow.EditValueChanged += new System.EventHandler(this.spinLocationRow_EditValueChanged);
                    //
                    // labelControl6
                    //
                    this.labelControl6.Location = new System.Drawing.Point(11, 35);
                    this.labelControl6.Name = "labelControl6";
                    this.labelControl6.Size = new System.Drawing.Size(71, 13);
                    this.labelControl6.TabIndex = 116;
                    this.labelControl6.Text = "Location Row: ";
                    //
                    // spinLocationBin
                    //
                    this.spinLocationBin.EditValue = new decimal(new int[] {
                    1,
                    0,
                    0,
                    0});
                    this.spinLocationBin.Location = new System.Drawing.Point(84, 58);
                    this.spinLocationBin.MenuManager = this.barManager;
                    this.spinLocationBin.Name = "spinLocationBin";
                    this.spinLocationBin.Properties.Buttons.AddRange(new DevExpress.XtraEditors.Controls.EditorButton[] {
            new DevExpress.XtraEditors.Controls.EditorButton()});
                    this.spinLocationBin.Properties.IsFloatValue = false;
                    this.spinLocationBin.Properties.Mask.EditMask = "N00";
                    this.spinLocationBin.Properties.ReadOnly = true;
                    this.spinLocationBin.Size = new System.Drawing.Size(100, 20);
                    this.spinLocationBin.TabIndex = 1;
                    this.spinLocationBin.EditValueChanged += new System.EventHandler(this.spinLocationBin_EditValueChanged);
                    //
                    // labelControl7
                    //
                    this.labelControl7.Location = new System.Drawing.Point(11, 61);
                    this.labelControl7.Name = "labelControl7";
                    this.labelControl7.Size = new System.Drawing.Size(64, 13);
                    this.labelControl7.TabIndex = 118;
                    this.labelControl7.Text = "Location Bin: ";
                    //
                    // txtLocationBay
                    //
                    this.txtLocationBay.EditValue = "";
                    this.txtLocationBay.Location = new System.Drawing.Point(84, 84);
                    this.txtLocationBay.MenuManager = this.barManager;
                    this.txtLocationBay.Name = "txtLocationBay";
                    this.txtLocationBay.Properties.ReadOnly = true;
                    this.txtLocationBay.Size = new System.Drawing.Size(100, 20);
                    this.txtLocationBay.TabIndex = 2;
                    this.txtLocationBay.EditValueChanged += new System.EventHandler(this.txtLocationBay_EditValueChanged);
                    //
                    // labelControl8
                    //
                    this.labelControl8.Location = new System.Drawing.Point(11, 87);
                    this.labelControl8.Name = "labelControl8";
                    this.labelControl8.Size = new System.Drawing.Size(68, 13);
                    this.labelControl8.TabIndex = 119;
                    this.labelControl8.Text = "Location Bay: ";
                    //
                    // btnAltItem
                    //
                    this.btnAltItem.Location = new System.Drawing.Point(355, 133);
                    this.btnAltItem.Name = "btnAltItem";
                    this.btnAltItem.Size = new System.Drawing.Size(104, 20);
                    this.btnAltItem.TabIndex = 123;
                    this.btnAltItem.Text = "Alternative Product";
                    this.btnAltItem.Visible = false;
                    this.btnAltItem.Click += new System.EventHandler(this.btnAltItem_Click);
                    //
                    // labelControl10
                    //
                    this.labelControl10.Location = new System.Drawing.Point(256, 136);
                    this.labelControl10.Name = "labelControl10";
                    this.labelControl10.Size = new System.Drawing.Size(93, 13);
                    this.labelControl10.TabIndex = 122;
                    this.labelControl10.Text = "Alternative Product";
                    //
                    // xcbAltProducts
                    //
                    this.xcbAltProducts.EditValue = new decimal(new int[] {
                    1,
                    0,
                    0,
                    0});
                    this.xcbAltProducts.Location = new System.Drawing.Point(253, 154);
                    this.xcbAltProducts.MenuManager = this.barManager;
                    this.xcbAltProducts.Name = "xcbAltProducts";
                    this.xcbAltProducts.Properties.Buttons.AddRange(new DevExpress.XtraEditors.Controls.EditorButton[] {
            new DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)});
                    this.xcbAltProducts.Properties.Columns.AddRange(new DevExpress.XtraEditors.Controls.LookUpColumnInfo[] {
            new DevExpress.XtraEditors.Controls.LookUpColumnInfo("ID", "ID", 34, DevExpress.Utils.FormatType.Numeric, "", false, DevExpress.Utils.HorzAlignment.Far),
            new DevExpress.XtraEditors.Controls.LookUpColumnInfo("ItemNum", "Item Num", 100, DevExpress.Utils.FormatType.Numeric, "", true, DevExpress.Utils.HorzAlignment.Far),
            new DevExpress.XtraEditors.Controls.LookUpColumnInfo("Description", "Description", 200, DevExpress.Utils.FormatType.None, "", true, DevExpress.Utils.HorzAlignment.Near),
            new DevExpress.XtraEditors.Controls.LookUpColumnInfo("Brand", "Brand", 100, DevExpress.Utils.FormatType.None, "", true, DevExpress.Utils.HorzAlignment.Near),
            new DevExpress.XtraEditors.Controls.LookUpColumnInfo("Model", "Model", 100, DevExpress.Utils.FormatType.None, "", true, DevExpress.Utils.HorzAlignment.Near),
            new DevExpress.XtraEditors.Controls.LookUpColumnInfo("Size", "Size", 100, DevExpress.Utils.FormatType.None, "", true, DevExpress.Utils.HorzAlignment.Near),
            new DevExpress.XtraEditors.Controls.LookUpColumnInfo("IsActive", "Is Active", 50, DevExpress.Utils.FormatType.None, "", true, DevExpress.Utils.HorzAlignment.Near)});
                    this.xcbAltProducts.Properties.DataSource = this.bsLinkedProducts;
                    this.xcbAltProducts.Properties.DisplayMember = "Description";
                    this.xcbAltProducts.Properties.NullText = "";
                    this.xcbAltProducts.Properties.PopupWidth = 650;
                    this.xcbAltProducts.Properties.ReadOnly = true;
                    this.xcbAltProducts.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.Standard;
                    this.xcbAltProducts.Properties.ValueMember = "ID";
                    this.xcbAltProducts.Size = new System.Drawing.Size(206, 20);
                    this.xcbAltProducts.TabIndex = 6;
                    this.xcbAltProducts.Leave += new System.EventHandler(this.xcbAltProducts_Leave);
                    //
                    // lblGroupID
                    //
                    this.lblGroupID.Location = new System.Drawing.Point(551, 12);
                    this.lblGroupID.Name = "lblGroupID";
                    this.lblGroupID.Size = new System.Drawing.Size(30, 13);
                    this.lblGroupID.TabIndex = 108;
                    this.lblGroupID.Text = "Area: ";
                    //
                    // xcbAreas
                    //
                    this.xcbAreas.EditValue = new decimal(new int[] {
                    1,
                    0,
                    0,
                    0});
                    this.xcbAreas.Location = new System.Drawing.Point(587, 9);
                    this.xcbAreas.MenuManager = this.barManager;
                    this.xcbAreas.Name = "xcbAreas";
                    this.xcbAreas.Properties.Buttons.AddRange(new DevExpress.XtraEditors.Controls.EditorButton[] {
            new DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)});
                    this.xcbAreas.Properties.Columns.AddRange(new DevExpress.XtraEditors.Controls.LookUpColumnInfo[] {
            new DevExpress.XtraEditors.Controls.LookUpColumnInfo("ID", "ID", 34, DevExpress.Utils.FormatType.Numeric, "", false, DevExpress.Utils.HorzAlignment.Far),
            new DevExpress.XtraEditors.Controls.LookUpColumnInfo("AreaDesc", "Area Desc", 150, DevExpress.Utils.FormatType.None, "", true, DevExpress.Utils.HorzAlignment.Near)});
                    this.xcbAreas.Properties.DataSource = this.bsAreas;
                    this.xcbAreas.Properties.DisplayMember = "AreaDesc";
                    this.xcbAreas.Properties.DropDownRows = 10;
                    this.xcbAreas.Properties.NullText = "";
                    this.xcbAreas.Properties.PopupWidth = 150;
                    this.xcbAreas.Properties.ReadOnly = true;
                    this.xcbAreas.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.Standard;
                    this.xcbAreas.Properties.ValueMember = "ID";
                    this.xcbAreas.Size = new System.Drawing.Size(164, 20);
                    this.xcbAreas.TabIndex = 2;
                    //
                    // grpLink
                    //
                    this.grpLink.Appearance.BackColor = System.Drawing.Color.PapayaWhip;
                    this.grpLink.Appearance.BackColor2 = System.Drawing.Color.PapayaWhip;
                    this.grpLink.Appearance.Options.UseBackColor = true;
                    this.grpLink.Controls.Add(this.lblLinkedProductID);
                    this.grpLink.Controls.Add(this.spinLinkQty);
                    this.grpLink.Controls.Add(this.lblLinkQty);
                    this.grpLink.Controls.Add(this.xcbLinkedProducts);
                    this.grpLink.Location = new System.Drawing.Point(240, 12);
                    this.grpLink.LookAndFeel.Style = DevExpress.LookAndFeel.LookAndFeelStyle.Office2003;
                    this.grpLink.LookAndFeel.UseDefaultLookAndFeel = false;
                    this.grpLink.Name = "grpLink";
                    this.grpLink.Size = new System.Drawing.Size(241, 94);
                    this.grpLink.TabIndex = 1;
                    this.grpLink.Text = "Linked Product";
                    //
                    // lblLinkedProductID
                    //
                    this.lblLinkedProductID.Location = new System.Drawing.Point(13, 60);
                    this.lblLinkedProductID.Name = "lblLinkedProductID";
                    this.lblLinkedProductID.Size = new System.Drawing.Size(77, 13);
                    this.lblLinkedProductID.TabIndex = 120;
                    this.lblLinkedProductID.Text = "Linked Product: ";
                    //
                    // spinLinkQty
                    //
                    this.spinLinkQty.EditValue = new decimal(new int[] {
                    1,
                    0,
                    0,
                    0});
                    this.spinLinkQty.Location = new System.Drawing.Point(95, 31);
                    this.spinLinkQty.MenuManager = this.barManager;
                    this.spinLinkQty.Name = "spinLinkQty";
                    this.spinLinkQty.Properties.Buttons.AddRange(new DevExpress.XtraEditors.Controls.EditorButton[] {
            new DevExpress.XtraEditors.Controls.EditorButton()});
                    this.spinLinkQty.Properties.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric;
                    this.spinLinkQty.Properties.Increment = new decimal(new int[] {
                    5,
                    0,
                    0,
                    65536});
                    this.spinLinkQty.Properties.Mask.EditMask = "f";
                    this.spinLinkQty.Properties.ReadOnly = true;
                    this.spinLinkQty.Size = new System.Drawing.Size(65, 20);
                    this.spinLinkQty.TabIndex = 118;
                    //
                    // lblLinkQty
                    //
                    this.lblLinkQty.Location = new System.Drawing.Point(44, 34);
                    this.lblLinkQty.Name = "lblLinkQty";
                    this.lblLinkQty.Size = new System.Drawing.Size(46, 13);
                    this.lblLinkQty.TabIndex = 121;
                    this.lblLinkQty.Text = "Link Qty: ";
                    //
                    // xcbLinkedProducts
                    //
                    this.xcbLinkedProducts.EditValue = new decimal(new int[] {
                    1,
                    0,
                    0,
                    0});
                    this.xcbLinkedProducts.Location = new System.Drawing.Point(95, 57);
                    this.xcbLinkedProducts.MenuManager = this.barManager;
                    this.xcbLinkedProducts.Name = "xcbLinkedProducts";
                    this.xcbLinkedProducts.Properties.Buttons.AddRange(new DevExpress.XtraEditors.Controls.EditorButton[] {
            new DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)});
                    this.xcbLinkedProducts.Properties.Columns.AddRange(new DevExpress.XtraEditors.Controls.LookUpColumnInfo[] {
            new DevExpress.XtraEditors.Controls.LookUpColumnInfo("ID", "ID", 34, DevExpress.Utils.FormatType.Numeric, "", false, DevExpress.Utils.HorzAlignment.Far),
            new DevExpress.XtraEditors.Controls.LookUpColumnInfo("ItemNum", "Item Num", 100, DevExpress.Utils.FormatType.Numeric, "", true, DevExpress.Utils.HorzAlignment.Far),
            new DevExpress.XtraEditors.Controls.LookUpColumnInfo("Description", "Description", 200, DevExpress.Utils.FormatType.None, "", true, DevExpress.Utils.HorzAlignment.Near),
            new DevExpress.XtraEditors.Controls.LookUpColumnInfo("Brand", "Brand", 100, DevExpress.Utils.FormatType.None, "", true, DevExpress.Utils.HorzAlignment.Near),
            new DevExpress.XtraEditors.Controls.LookUpColumnInfo("Model", "Model", 100, DevExpress.Utils.FormatType.None, "", true, DevExpress.Utils.HorzAlignment.Near),
            new DevExpress.XtraEditors.Controls.LookUpColumnInfo("Size", "Size", 100, DevExpress.Utils.FormatType.None, "", true, DevExpress.Utils.HorzAlignment.Near),
            new DevExpress.XtraEditors.Controls.LookUpColumnInfo("IsActive", "Is Active", 50, DevExpress.Utils.FormatType.None, "", true, DevExpress.Utils.HorzAlignment.Near)});
                    this.xcbLinkedProducts.Properties.DataSource = this.bsLinkedProducts;
                    this.xcbLinkedProducts.Properties.DisplayMember = "Description";
                    this.xcbLinkedProducts.Properties.NullText = "";
                    this.xcbLinkedProducts.Properties.PopupWidth = 650;
                    this.xcbLinkedProducts.Properties.ReadOnly = true;
                    this.xcbLinkedProducts.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.Standard;
                    this.xcbLinkedProducts.Properties.ValueMember = "ID";
                    this.xcbLinkedProducts.Size = new System.Drawing.Size(133, 20);
                    this.xcbLinkedProducts.TabIndex = 119;
                    //
                    // grpStats
                    //
                    this.grpStats.Controls.Add(this.spinTotalPurchased);
                    this.grpStats.Controls.Add(this.lblTotalPurchased);
                    this.grpStats.Controls.Add(this.spinAverageSellprice);
                    this.grpStats.Controls.Add(this.lblAverageSellprice);
                    this.grpStats.Controls.Add(this.dteLastPurchased);
                    this.grpStats.Controls.Add(this.lblLastPurchased);
                    this.grpStats.Controls.Add(this.dteLastSold);
                    this.grpStats.Controls.Add(this.lblLastSold);
                    this.grpStats.Controls.Add(this.spinTotalSold);
                    this.grpStats.Controls.Add(this.lblTotalSold);
                    this.grpStats.Location = new System.Drawing.Point(12, 12);
                    this.grpStats.LookAndFeel.Style = DevExpress.LookAndFeel.LookAndFeelStyle.Office2003;
                    this.grpStats.LookAndFeel.UseDefaultLookAndFeel = false;
                    this.grpStats.Name = "grpStats";
                    this.grpStats.Size = new System.Drawing.Size(222, 178);
                    this.grpStats.TabIndex = 0;
                    this.grpStats.Text = "Stats";
                    //
                    // spinTotalPurchased
                    //
                    this.spinTotalPurchased.EditValue = new decimal(new int[] {
                    1,
                    0,
                    0,
                    0});
                    this.spinTotalPurchased.Location = new System.Drawing.Point(108, 86);
                    this.spinTotalPurchased.MenuManager = this.barManager;
                    this.spinTotalPurchased.Name = "spinTotalPurchased";
                    this.spinTotalPurchased.Properties.Buttons.AddRange(new DevExpress.XtraEditors.Controls.EditorButton[] {
            new DevExpress.XtraEditors.Controls.EditorButton()});
                    this.spinTotalPurchased.Properties.Mask.EditMask = "N00";
                    this.spinTotalPurchased.Properties.ReadOnly = true;
                    this.spinTotalPurchased.Size = new System.Drawing.Size(100, 20);
                    this.spinTotalPurchased.TabIndex = 2;
                    this.spinTotalPurchased.Leave += new System.EventHandler(this.txtTotalPurchased_Leave);
                    //
                    // lblTotalPurchased
                    //
                    this.lblTotalPurchased.Location = new System.Drawing.Point(19, 89);
                    this.lblTotalPurchased.Name = "lblTotalPurchased";
                    this.lblTotalPurchased.Size = new System.Drawing.Size(84, 13);
                    this.lblTotalPurchased.TabIndex = 124;
                    this.lblTotalPurchased.Text = "Total Purchased: ";
                    //
                    // spinAverageSellprice
                    //
                    this.spinAverageSellprice.EditValue = new decimal(new int[] {
                    1,
                    0,
                    0,
                    0});
                    this.spinAverageSellprice.Location = new System.Drawing.Point(108, 30);
                    this.spinAverageSellprice.MenuManager = this.barManager;
                    this.spinAverageSellprice.Name = "spinAverageSellprice";
                    this.spinAverageSellprice.Properties.Buttons.AddRange(new DevExpress.XtraEditors.Controls.EditorButton[] {
            new DevExpress.XtraEditors.Controls.EditorButton()});
                    this.spinAverageSellprice.Properties.DisplayFormat.FormatString = "{0:c}";
                    this.spinAverageSellprice.Properties.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Custom;
                    this.spinAverageSellprice.Properties.Mask.EditMask = "N00";
                    this.spinAverageSellprice.Properties.ReadOnly = true;
                    this.spinAverageSellprice.Size = new System.Drawing.Size(100, 20);
                    this.spinAverageSellprice.TabIndex = 0;
                    //
                    // lblAverageSellprice
                    //
                    this.lblAverageSellprice.Location = new System.Drawing.Point(10, 33);
                    this.lblAverageSellprice.Name = "lblAverageSellprice";
                    this.lblAverageSellprice.Size = new System.Drawing.Size(93, 13);
                    this.lblAverageSellprice.TabIndex = 106;
                    this.lblAverageSellprice.Text = "Average Sell Price: ";
                    //
                    // dteLastPurchased
                    //
                    this.dteLastPurchased.EditValue = null;
                    this.dteLastPurchased.Location = new System.Drawing.Point(108, 56);
                    this.dteLastPurchased.MenuManager = this.barManager;
                    this.dteLastPurchased.Name = "dteLastPurchased";
                    this.dteLastPurchased.Properties.Buttons.AddRange(new DevExpress.XtraEditors.Controls.EditorButton[] {
            new DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)});
                    this.dteLastPurchased.Properties.CalendarTimeProperties.Buttons.AddRange(new DevExpress.XtraEditors.Controls.EditorButton[] {
            new DevExpress.XtraEditors.Controls.EditorButton(),
            new DevExpress.XtraEditors.Controls.EditorButton()});
                    this.dteLastPurchased.Properties.CalendarTimeProperties.CloseUpKey = new DevExpress.Utils.KeyShortcut(System.Windows.Forms.Keys.F4);
                    this.dteLastPurchased.Properties.CalendarTimeProperties.PopupBorderStyle = DevExpress.XtraEditors.Controls.PopupBorderStyles.Default;
                    this.dteLastPurchased.Properties.ReadOnly = true;
                    this.dteLastPurchased.Size = new System.Drawing.Size(100, 20);
                    this.dteLastPurchased.TabIndex = 1;
                    //
                    // lblLastPurchased
                    //
                    this.lblLastPurchased.Location = new System.Drawing.Point(23, 60);
                    this.lblLastPurchased.Name = "lblLastPurchased";
                    this.lblLastPurchased.Size = new System.Drawing.Size(80, 13);
                    this.lblLastPurchased.TabIndex = 109;
                    this.lblLastPurchased.Text = "Last Purchased: ";
                    //
                    // dteLastSold
                    //
                    this.dteLastSold.EditValue = null;
                    this.dteLastSold.Location = new System.Drawing.Point(108, 112);
                    this.dteLastSold.MenuManager = this.barManager;
                    this.dteLastSold.Name = "dteLastSold";
                    this.dteLastSold.Properties.Buttons.AddRange(new DevExpress.XtraEditors.Controls.EditorButton[] {
            new DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)});
                    this.dteLastSold.Properties.CalendarTimeProperties.Buttons.AddRange(new DevExpress.XtraEditors.Controls.EditorButton[] {
            new DevExpress.XtraEditors.Controls.EditorButton(),
            new DevExpress.XtraEditors.Controls.EditorButton()});
                    this.dteLastSold.Properties.CalendarTimeProperties.CloseUpKey = new DevExpress.Utils.KeyShortcut(System.Windows.Forms.Keys.F4);
                    this.dteLastSold.Properties.CalendarTimeProperties.PopupBorderStyle = DevExpress.XtraEditors.Controls.PopupBorderStyles.Default;
                    this.dteLastSold.Properties.ReadOnly = true;
                    this.dteLastSold.Size = new System.Drawing.Size(100, 20);
                    this.dteLastSold.TabIndex = 3;
                    //
                    // lblLastSold
                    //
                    this.lblLastSold.Location = new System.Drawing.Point(53, 115);
                    this.lblLastSold.Name = "lblLastSold";
                    this.lblLastSold.Size = new System.Drawing.Size(50, 13);
                    this.lblLastSold.TabIndex = 111;
                    this.lblLastSold.Text = "Last Sold: ";
                    //
                    // spinTotalSold
                    //
                    this.spinTotalSold.EditValue = new decimal(new int[] {
                    1,
                    0,
                    0,
                    0});
                    this.spinTotalSold.Location = new System.Drawing.Point(108, 142);
                    this.spinTotalSold.MenuManager = this.barManager;
                    this.spinTotalSold.Name = "spinTotalSold";
                    this.spinTotalSold.Properties.Buttons.AddRange(new DevExpress.XtraEditors.Controls.EditorButton[] {
            new DevExpress.XtraEditors.Controls.EditorButton()});
                    this.spinTotalSold.Properties.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric;
                    this.spinTotalSold.Properties.Mask.EditMask = "N00";
                    this.spinTotalSold.Properties.ReadOnly = true;
                    this.spinTotalSold.Size = new System.Drawing.Size(100, 20);
                    this.spinTotalSold.TabIndex = 4;
                    //
                    // lblTotalSold
                    //
                    this.lblTotalSold.Location = new System.Drawing.Point(49, 145);
                    this.lblTotalSold.Name = "lblTotalSold";
                    this.lblTotalSold.Size = new System.Drawing.Size(54, 13);
                    this.lblTotalSold.TabIndex = 112;
                    this.lblTotalSold.Text = "Total Sold: ";
                    //
                    // chkExtras
                    //
                    this.chkExtras.Location = new System.Drawing.Point(20, 196);
                    this.chkExtras.MenuManager = this.barManager;
                    this.chkExtras.Name = "chkExtras";
                    this.chkExtras.Properties.Caption = "Extras";
                    this.chkExtras.Properties.ReadOnly = true;
                    this.chkExtras.Size = new System.Drawing.Size(100, 17);
                    this.chkExtras.TabIndex = 7;
                    this.chkExtras.Visible = false;
                    //
                    // chkCountDown
                    //
                    this.chkCountDown.Location = new System.Drawing.Point(585, 39);
                    this.chkCountDown.MenuManager = this.barManager;
                    this.chkCountDown.Name = "chkCountDown";
                    this.chkCountDown.Properties.Caption = "Count Down";
                    this.chkCountDown.Properties.ReadOnly = true;
                    this.chkCountDown.Size = new System.Drawing.Size(100, 17);
                    this.chkCountDown.TabIndex = 3;
                    //
                    // spinCountDownNum
                    //
                    this.spinCountDownNum.EditValue = new decimal(new int[] {
                    1,
                    0,
                    0,
                    0});
        }

        #endregion Methods
    }
}

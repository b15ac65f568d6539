using System;
using System.Drawing;
using System.ComponentModel;
using System.Windows.Forms;
using DevExpress.Utils;
using DevExpress.XtraGrid;
using DevExpress.XtraGrid.Columns;
using DevExpress.XtraEditors.Repository;
using DevExpress.XtraEditors;
using DevExpress.XtraEditors.Controls;
using DevExpress.XtraTab;
using DevExpress.XtraGrid.Views.Grid;
using NorlaVio.BusinessLogicLayer;
using NorlaVio.BusinessEntities;
using DevExpress.XtraTreeList.Columns;
using DevExpress.XtraTreeList.Nodes;
using System.IO;

namespace NorlaVio.UserInterface
{
	public partial class CRUDEquipment : DevExpress.XtraEditors.XtraForm
    {
    #region Auto-generated stuff

        #region InitializeComponent()

        /// <summary>
        /// Sets up the fuel and document grids, newest first by TransID and DateIn, and the
        /// read-only servicing editors. The hours increment {1,0,0,65536} encodes a step of 0.1.
        /// </summary>
        private void InitializeComponentPart3()
		{
            SuperToolTip superToolTip5 = new SuperToolTip();
            ToolTipTitleItem toolTipTitleItem9 = new ToolTipTitleItem();
            ToolTipItem toolTipItem9 = new ToolTipItem();
            SuperToolTip superToolTip4 = new SuperToolTip();
            ToolTipTitleItem toolTipTitleItem7 = new ToolTipTitleItem();
            ToolTipItem toolTipItem7 = new ToolTipItem();
            GridColumnCollection gridColumnCollection4 = this.gvwEquipFuel.Columns;
            GridColumn[] gridColumns4 = new GridColumn[] {
            this.colTransDate,
            this.colLitres,
            this.colHours,
            this.colKilometres,
            this.colLocation,
            this.colEmployee,
            this.colKeyID,
            this.colBowser,
            this.colTransID};
            gridColumnCollection4.AddRange(gridColumns4);
            this.gvwEquipFuel.Name = "gvwEquipFuel";
            this.gvwEquipFuel.OptionsBehavior.Editable = false;
            this.gvwEquipFuel.OptionsView.ColumnAutoWidth = false;
            this.gvwEquipFuel.OptionsView.ShowFooter = true;
            GridColumnSortInfoCollection gridColumnSortInfoCollection3 = this.gvwEquipFuel.SortInfo;
            GridColumnSortInfo[] gridColumnSortInfos3 = new GridColumnSortInfo[] {
            new GridColumnSortInfo(this.colTransID, DevExpress.Data.ColumnSortOrder.Descending)};
            gridColumnSortInfoCollection3.AddRange(gridColumnSortInfos3);
            this.colTransDate.Caption = "Date";
            this.colTransDate.FieldName = "TransDate";
            this.colTransDate.Name = "colTransDate";
            this.colTransDate.Visible = true;
            this.colTransDate.VisibleIndex = 0;
            this.colLitres.Caption = "Litres";
            this.colLitres.FieldName = "Litres";
            this.colLitres.Name = "colLitres";
            this.colLitres.Visible = true;
            this.colLitres.VisibleIndex = 3;
            this.colHours.Caption = "Hours";
            this.colHours.FieldName = "Hours";
            this.colHours.Name = "colHours";
            this.colHours.Visible = true;
            this.colHours.VisibleIndex = 1;
            this.colKilometres.Caption = "Kilometres";
            this.colKilometres.FieldName = "Kilometres";
            this.colKilometres.Name = "colKilometres";
            this.colKilometres.Visible = true;
            this.colKilometres.VisibleIndex = 2;
            this.colKilometres.Width = 99;
            this.colLocation.Caption = "Location";
            this.colLocation.ColumnEdit = this.repositoryItemLookUpEdit1;
            this.colLocation.FieldName = "LocationID";
            this.colLocation.Name = "colLocation";
            this.colLocation.Visible = true;
            this.colLocation.VisibleIndex = 4;
            this.repositoryItemLookUpEdit1.AutoHeight = false;
            this.repositoryItemLookUpEdit1.Buttons.AddRange(new EditorButton[] {
            new EditorButton(ButtonPredefines.Combo)});
            this.repositoryItemLookUpEdit1.DisplayMember = "Location";
            this.repositoryItemLookUpEdit1.Name = "repositoryItemLookUpEdit1";
            this.repositoryItemLookUpEdit1.ValueMember = "LocationID";
            this.colEmployee.Caption = "Employee";
            this.colEmployee.ColumnEdit = this.repositoryItemLookUpEdit2;
            this.colEmployee.FieldName = "EmpID";
            this.colEmployee.Name = "colEmployee";
            this.colEmployee.Visible = true;
            this.colEmployee.VisibleIndex = 5;
            this.colEmployee.Width = 87;
            this.repositoryItemLookUpEdit2.AutoHeight = false;
            this.repositoryItemLookUpEdit2.Buttons.AddRange(new EditorButton[] {
            new EditorButton(ButtonPredefines.Combo)});
            this.repositoryItemLookUpEdit2.DisplayMember = "EmpCode";
            this.repositoryItemLookUpEdit2.Name = "repositoryItemLookUpEdit2";
            this.repositoryItemLookUpEdit2.ValueMember = "EmpID";
            this.colKeyID.Caption = "Key/Card";
            this.colKeyID.FieldName = "KeyID";
            this.colKeyID.Name = "colKeyID";
            this.colKeyID.Visible = true;
            this.colKeyID.VisibleIndex = 6;
            this.colKeyID.Width = 90;
            this.colBowser.Caption = "Bowser";
            this.colBowser.FieldName = "BowserReading";
            this.colBowser.Name = "colBowser";
            this.colBowser.Visible = true;
            this.colBowser.VisibleIndex = 7;
            this.colTransID.Caption = "Trans ID";
            this.colTransID.FieldName = "TransID";
            this.colTransID.Name = "colTransID";
            this.colTransID.OptionsColumn.ReadOnly = true;
            this.colTransID.Visible = true;
            this.colTransID.VisibleIndex = 8;
            this.colTransID.Width = 91;
            this.gridView2.Name = "gridView2";
            this.gridView1.Name = "gridView1";
            this.colCondition.Caption = "Condition";
            this.colCondition.FieldName = "Condition";
            this.colCondition.Name = "colCondition";
            this.colCondition.Visible = true;
            this.colCondition.VisibleIndex = 10;
            this.colID.Caption = "ID";
            this.colID.FieldName = "ID";
            this.colID.Name = "colID";
            this.colID.Visible = true;
            this.colID.VisibleIndex = 5;
            this.colID.Width = 37;
            this.colLOC.Caption = "LOC";
            this.colLOC.FieldName = "LOC";
            this.colLOC.Name = "colLOC";
            this.colLOC.Visible = true;
            this.colLOC.VisibleIndex = 6;
            this.colLOC.Width = 40;
            this.colLastPressureTest.Caption = "Last Pressure Test";
            this.colLastPressureTest.FieldName = "LastPressureTest";
            this.colLastPressureTest.Name = "colLastPressureTest";
            this.colLastPressureTest.Visible = true;
            this.colLastPressureTest.VisibleIndex = 7;
            this.colLastPressureTest.Width = 109;
            this.colNextPressureTest.Caption = "Next Pressure Test";
            this.colNextPressureTest.FieldName = "NextPressureTest";
            this.colNextPressureTest.Name = "colNextPressureTest";
            this.colNextPressureTest.Visible = true;
            this.colNextPressureTest.VisibleIndex = 8;
            this.colNextPressureTest.Width = 122;
            this.colServiceLevel.Caption = "Service Level";
            this.colServiceLevel.FieldName = "ServiceLevel";
            this.colServiceLevel.Name = "colServiceLevel";
            this.colServiceLevel.Visible = true;
            this.colServiceLevel.VisibleIndex = 9;
            this.colServiceLevel.Width = 85;
            this.colChangedBy.Caption = "Changed By";
            this.colChangedBy.FieldName = "ChangedBy";
            this.colChangedBy.Name = "colChangedBy";
            this.colChangedBy.Width = 83;
            this.colChangeDate.Caption = "Change Date";
            this.colChangeDate.FieldName = "ChangeDate";
            this.colChangeDate.Name = "colChangeDate";
            this.colChangeDate.Width = 86;
            this.bsDepartments.DataSource = typeof(NorlaVio.BusinessEntities.Department);
            this.colDateIn.Caption = "Issue Date";
            this.colDateIn.FieldName = "DateIn";
            this.colDateIn.Name = "colDateIn";
            this.colDateIn.Visible = true;
            this.colDateIn.VisibleIndex = 0;
            this.colDocType.Caption = "Type";
            this.colDocType.ColumnEdit = this.lupDocTypes;
            this.colDocType.FieldName = "DocType";
            this.colDocType.Name = "colDocType";
            this.colDocType.Visible = true;
            this.colDocType.VisibleIndex = 3;
            this.colDocType.Width = 126;
            this.lupDocTypes.AutoHeight = false;
            this.lupDocTypes.Buttons.AddRange(new EditorButton[] {
            new EditorButton(ButtonPredefines.Combo)});
            this.lupDocTypes.DataSource = this.bsDocTypes;
            this.lupDocTypes.DisplayMember = "Description";
            this.lupDocTypes.Name = "lupDocTypes";
            this.lupDocTypes.NullText = "";
            this.lupDocTypes.ValueMember = "ID";
            this.bsDocTypes.DataSource = typeof(NorlaVio.BusinessEntities.DocType);
            this.colDocPath.Caption = "Path";
            this.colDocPath.FieldName = "DocPath";
            this.colDocPath.Name = "colDocPath";
            this.colDocPath.Width = 351;
            this.colRevision.Caption = "Revision";
            this.colRevision.FieldName = "Revision";
            this.colRevision.Name = "colRevision";
            this.colSupervisor.Caption = "Supervisor";
            this.colSupervisor.FieldName = "Supervisor";
            this.colSupervisor.Name = "colSupervisor";
            this.colSupervisor.Width = 73;
            this.colDocID.Caption = "Doc ID";
            this.colDocID.FieldName = "DocID";
            this.colDocID.Name = "colDocID";
            this.colDocID.OptionsColumn.ReadOnly = true;
            this.colDocID.Width = 53;
            this.gvwDocManagement.Appearance.HeaderPanel.Options.UseTextOptions = true;
            this.gvwDocManagement.Appearance.HeaderPanel.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center;
            this.gvwDocManagement.Appearance.HeaderPanel.TextOptions.WordWrap = DevExpress.Utils.WordWrap.NoWrap;
            this.gvwDocManagement.ColumnPanelRowHeight = 35;
            GridColumnCollection gridColumnCollection6 = this.gvwDocManagement.Columns;
            GridColumn[] gridColumns6 = new GridColumn[] {
            this.colDocID,
            this.colDateIn,
            this.colDocTitle,
            this.colDocType,
            this.colDocCategory,
            this.colDocPath,
            this.colRevision,
            this.colSupervisor,
            this.colChangeDate,
            this.colChangedBy,
            this.colDocUsed,
            this.colCustomerID,
            this.colEquipID,
            this.colJobID2,
            this.colJobTypeID};
            gridColumnCollection6.AddRange(gridColumns6);
            this.gvwDocManagement.FocusRectStyle = DevExpress.XtraGrid.Views.Grid.DrawFocusRectStyle.RowFocus;
            this.gvwDocManagement.GridControl = this.xdgDocManagement;
            this.gvwDocManagement.GroupFormat = "[#image]{1} {2}";
            this.gvwDocManagement.Name = "gvwDocManagement";
            this.gvwDocManagement.OptionsBehavior.AllowIncrementalSearch = true;
            this.gvwDocManagement.OptionsBehavior.Editable = false;
            this.gvwDocManagement.OptionsView.ColumnAutoWidth = false;
            this.gvwDocManagement.OptionsView.EnableAppearanceEvenRow = true;
            this.gvwDocManagement.OptionsView.EnableAppearanceOddRow = true;
            this.gvwDocManagement.OptionsView.ShowFooter = true;
            GridColumnSortInfoCollection gridColumnSortInfoCollection4 = this.gvwDocManagement.SortInfo;
            GridColumnSortInfo[] gridColumnSortInfos4 = new GridColumnSortInfo[] {
            new GridColumnSortInfo(this.colDateIn, DevExpress.Data.ColumnSortOrder.Descending)};
            gridColumnSortInfoCollection4.AddRange(gridColumnSortInfos4);
            this.gvwDocManagement.DoubleClick += new EventHandler(this.gvwDocManagement_DoubleClick);
            this.colDocTitle.Caption = "Document";
            this.colDocTitle.FieldName = "DocTitle";
            this.colDocTitle.Name = "colDocTitle";
            this.colDocTitle.Visible = true;
            this.colDocTitle.VisibleIndex = 2;
            this.colDocTitle.Width = 381;
            this.colDocCategory.Caption = "Category";
            this.colDocCategory.ColumnEdit = this.lupDocCats;
            this.colDocCategory.FieldName = "DocCategory";
            this.colDocCategory.Name = "colDocCategory";
            this.colDocCategory.Visible = true;
            this.colDocCategory.VisibleIndex = 4;
            this.colDocCategory.Width = 120;
            this.lupDocCats.AutoHeight = false;
            this.lupDocCats.Buttons.AddRange(new EditorButton[] {
            new EditorButton(ButtonPredefines.Combo)});
            this.lupDocCats.DataSource = this.bsDocCats;
            this.lupDocCats.DisplayMember = "Description";
            this.lupDocCats.Name = "lupDocCats";
            this.lupDocCats.NullText = "";
            this.lupDocCats.ValueMember = "ID";
            this.bsDocCats.DataSource = typeof(NorlaVio.BusinessEntities.DocCategory);
            this.xdgDocManagement.DataSource = this.bsDocs;
            this.xdgDocManagement.Dock = System.Windows.Forms.DockStyle.Fill;
            this.xdgDocManagement.Location = new System.Drawing.Point(0, 0);
            this.xdgDocManagement.MainView = this.gvwDocManagement;
            this.xdgDocManagement.Name = "xdgDocManagement";
            this.xdgDocManagement.RepositoryItems.AddRange(new DevExpress.XtraEditors.Repository.RepositoryItem[] {
            this.lupJobs,
            this.lupJobTypes2,
            this.lupDocTypes,
            this.lupDocCats});
            this.xdgDocManagement.Size = new System.Drawing.Size(976, 327);
            this.xdgDocManagement.TabIndex = 0;
            this.xdgDocManagement.ViewCollection.AddRange(new DevExpress.XtraGrid.Views.Base.BaseView[] {
            this.gvwDocManagement});
            this.bsDocs.DataSource = typeof(NorlaVio.BusinessEntities.DocManagement);
            this.bsLocations.DataSource = typeof(NorlaVio.BusinessEntities.Location);
            this.txtDescrip.EditValue = "";
            this.txtDescrip.Location = new System.Drawing.Point(121, 82);
            this.txtDescrip.Name = "txtDescrip";
            this.txtDescrip.Properties.AppearanceFocused.BackColor = System.Drawing.Color.FromArgb(((System.Byte)(192)), ((System.Byte)(255)), ((System.Byte)(192)));
            this.txtDescrip.Properties.AppearanceFocused.Options.UseBackColor = true;
            this.txtDescrip.Properties.ReadOnly = true;
            this.txtDescrip.Size = new System.Drawing.Size(259, 20);
            this.txtDescrip.TabIndex = 3;
            this.txtModel.EditValue = "";
            this.txtModel.Location = new System.Drawing.Point(666, 59);
            this.txtModel.Name = "txtModel";
            this.txtModel.Properties.AppearanceFocused.BackColor = System.Drawing.Color.FromArgb(((System.Byte)(192)), ((System.Byte)(255)), ((System.Byte)(192)));
            this.txtModel.Properties.AppearanceFocused.Options.UseBackColor = true;
            this.txtModel.Properties.ReadOnly = true;
            this.txtModel.Size = new System.Drawing.Size(248, 20);
            this.txtModel.TabIndex = 14;
            this.bsCustomers.DataSource = typeof(NorlaVio.BusinessEntities.Customer);
            this.txtPlantID.EditValue = "";
            this.txtPlantID.Location = new System.Drawing.Point(121, 12);
            this.txtPlantID.Name = "txtPlantID";
            this.txtPlantID.Properties.Appearance.Font = new System.Drawing.Font("Tahoma", 8.25F, System.Drawing.FontStyle.Bold);
            this.txtPlantID.Properties.Appearance.Options.UseFont = true;
            this.txtPlantID.Properties.AppearanceFocused.BackColor = System.Drawing.Color.FromArgb(((System.Byte)(192)), ((System.Byte)(255)), ((System.Byte)(192)));
            this.txtPlantID.Properties.AppearanceFocused.Options.UseBackColor = true;
            this.txtPlantID.Properties.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper;
            this.txtPlantID.Properties.ReadOnly = true;
            this.txtPlantID.Size = new System.Drawing.Size(141, 20);
            toolTipTitleItem9.Text = "Plant ID\r\n";
            toolTipItem9.LeftIndent = 6;
            toolTipItem9.Text = "The unique ID number that identifies this particular, specific asset.\r\nNo two ite" +
                "ms may hold the same Plant ID.";
            superToolTip5.Items.Add(toolTipTitleItem9);
            superToolTip5.Items.Add(toolTipItem9);
            this.txtPlantID.SuperTip = superToolTip5;
            this.txtPlantID.TabIndex = 0;
            this.txtPlantID.EditValueChanged += new System.EventHandler(this.txtPlantID_EditValueChanged);
            this.xcbOwners.Location = new System.Drawing.Point(666, 12);
            this.xcbOwners.Name = "xcbOwners";
            this.xcbOwners.Properties.Appearance.Font = new System.Drawing.Font("Tahoma", 8.25F, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, ((System.Byte)(0)));
            this.xcbOwners.Properties.Appearance.Options.UseFont = true;
            this.xcbOwners.Properties.AppearanceFocused.BackColor = System.Drawing.Color.FromArgb(((System.Byte)(192)), ((System.Byte)(255)), ((System.Byte)(192)));
            this.xcbOwners.Properties.AppearanceFocused.Options.UseBackColor = true;
            this.xcbOwners.Properties.Buttons.AddRange(new DevExpress.XtraEditors.Controls.EditorButton[] {
            new DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)});
            this.xcbOwners.Properties.Columns.AddRange(new DevExpress.XtraEditors.Controls.LookUpColumnInfo[] {
            new DevExpress.XtraEditors.Controls.LookUpColumnInfo("ID", "ID", 34, DevExpress.Utils.FormatType.Numeric, "", false, DevExpress.Utils.HorzAlignment.Far),
            new DevExpress.XtraEditors.Controls.LookUpColumnInfo("MainName", "Main Name", 200, DevExpress.Utils.FormatType.None, "", true, DevExpress.Utils.HorzAlignment.Near),
            new DevExpress.XtraEditors.Controls.LookUpColumnInfo("AccountCode", 100, "Debtor Code"),
            new DevExpress.XtraEditors.Controls.LookUpColumnInfo("CustCode", "Cust Code", 75, DevExpress.Utils.FormatType.None, "", true, DevExpress.Utils.HorzAlignment.Near)});
            this.xcbOwners.Properties.DataSource = this.bsCustomers;
            this.xcbOwners.Properties.DisplayMember = "MainName";
            this.xcbOwners.Properties.DropDownRows = 15;
            this.xcbOwners.Properties.NullText = "";
            this.xcbOwners.Properties.PopupWidth = 450;
            this.xcbOwners.Properties.ReadOnly = true;
            this.xcbOwners.Properties.SearchMode = DevExpress.XtraEditors.Controls.SearchMode.AutoComplete;
            this.xcbOwners.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.Standard;
            this.xcbOwners.Properties.ValueMember = "ID";
            this.xcbOwners.Size = new System.Drawing.Size(248, 20);
            toolTipTitleItem7.Text = "Customer\r\n";
            toolTipItem7.LeftIndent = 6;
            toolTipItem7.Text = "The customer who \"owns\" this asset.";
            superToolTip4.Items.Add(toolTipTitleItem7);
            superToolTip4.Items.Add(toolTipItem7);
            this.xcbOwners.SuperTip = superToolTip4;
            this.xcbOwners.TabIndex = 12;
            this.xcbOwners.ProcessNewValue += new DevExpress.XtraEditors.Controls.ProcessNewValueEventHandler(this.xcbOwners_ProcessNewValue);
            this.xcbOwners.EditValueChanged += new System.EventHandler(this.xcbOwners_EditValueChanged);
            this.ofdEquipmentDocs.FileName = "ofdEquipmentDocs";
            this.label46.BackColor = System.Drawing.Color.Transparent;
            this.label46.Location = new System.Drawing.Point(601, 83);
            this.label46.Name = "label46";
            this.label46.Size = new System.Drawing.Size(61, 20);
            this.label46.TabIndex = 12;
            this.label46.Text = "Status:";
            this.label46.TextAlign = System.Drawing.ContentAlignment.MiddleRight;
            this.xtabEquipDetails.Appearance.PageClient.BackColor = System.Drawing.Color.FromArgb(((System.Byte)(245)), ((System.Byte)(255)), ((System.Byte)(245)));
            this.xtabEquipDetails.Appearance.PageClient.BackColor2 = System.Drawing.Color.FromArgb(((System.Byte)(192)), ((System.Byte)(255)), ((System.Byte)(192)));
            this.xtabEquipDetails.Appearance.PageClient.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.Vertical;
            this.xtabEquipDetails.Appearance.PageClient.Options.UseBackColor = true;
            this.xtabEquipDetails.AutoScroll = true;
            this.xtabEquipDetails.Controls.Add(this.grpMonthServicing);
            this.xtabEquipDetails.Controls.Add(this.grpHourServicing);
            this.xtabEquipDetails.Controls.Add(this.grpOdoServicing);
            this.xtabEquipDetails.Controls.Add(this.labelControl24);
            this.xtabEquipDetails.Controls.Add(this.labelControl23);
            this.xtabEquipDetails.Controls.Add(this.labelControl15);
            this.xtabEquipDetails.Controls.Add(this.labelControl14);
            this.xtabEquipDetails.Controls.Add(this.labelControl13);
            this.xtabEquipDetails.Controls.Add(this.labelControl12);
            this.xtabEquipDetails.Controls.Add(this.labelControl11);
            this.xtabEquipDetails.Controls.Add(this.labelControl10);
            this.xtabEquipDetails.Controls.Add(this.labelControl9);
            this.xtabEquipDetails.Controls.Add(this.txtRegoNum);
            this.xtabEquipDetails.Controls.Add(this.dteWarrantyExpires);
            this.xtabEquipDetails.Controls.Add(this.lblLastUpdated);
            this.xtabEquipDetails.Controls.Add(this.label23);
            this.xtabEquipDetails.Controls.Add(this.grpEquipContact);
            this.xtabEquipDetails.Controls.Add(this.txtWarrantyDuration);
            this.xtabEquipDetails.Controls.Add(this.dteInsurance);
            this.xtabEquipDetails.Controls.Add(this.dteTested);
            this.xtabEquipDetails.Controls.Add(this.label22);
            this.xtabEquipDetails.Controls.Add(this.dteCompliance);
            this.xtabEquipDetails.Controls.Add(this.dtePermit);
            this.xtabEquipDetails.Controls.Add(this.dteRego);
            this.xtabEquipDetails.Controls.Add(this.dteCertification);
            this.xtabEquipDetails.Controls.Add(this.dteInspection);
            this.xtabEquipDetails.Controls.Add(this.grpLocation);
            this.xtabEquipDetails.Name = "xtabEquipDetails";
            this.xtabEquipDetails.Size = new System.Drawing.Size(976, 327);
            this.xtabEquipDetails.Text = "Details";
            this.grpHourServicing.Appearance.BackColor = System.Drawing.Color.FromArgb(((System.Byte)(245)), ((System.Byte)(255)), ((System.Byte)(245)));
            this.grpHourServicing.Appearance.BackColor2 = System.Drawing.Color.FromArgb(((System.Byte)(192)), ((System.Byte)(255)), ((System.Byte)(192)));
            this.grpHourServicing.Appearance.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.Vertical;
            this.grpHourServicing.Appearance.Options.UseBackColor = true;
            this.grpHourServicing.AppearanceCaption.BackColor = System.Drawing.Color.FromArgb(((System.Byte)(192)), ((System.Byte)(255)), ((System.Byte)(192)));
            this.grpHourServicing.AppearanceCaption.ForeColor = System.Drawing.Color.Black;
            this.grpHourServicing.AppearanceCaption.Options.UseBackColor = true;
            this.grpHourServicing.AppearanceCaption.Options.UseForeColor = true;
            this.grpHourServicing.Controls.Add(this.spinNextServiceHours);
            this.grpHourServicing.Controls.Add(this.label50);
            this.grpHourServicing.Controls.Add(this.spinCurrentHours);
            this.grpHourServicing.Controls.Add(this.label5);
            this.grpHourServicing.Controls.Add(this.spinLastServicedHours);
            this.grpHourServicing.Controls.Add(this.label48);
            this.grpHourServicing.Controls.Add(this.lblHourNotif);
            this.grpHourServicing.Controls.Add(this.spinMaintIntervalHours);
            this.grpHourServicing.Controls.Add(this.label3);
            this.grpHourServicing.Location = new System.Drawing.Point(633, 53);
            this.grpHourServicing.LookAndFeel.Style = DevExpress.LookAndFeel.LookAndFeelStyle.Office2003;
            this.grpHourServicing.LookAndFeel.UseDefaultLookAndFeel = false;
            this.grpHourServicing.Name = "grpHourServicing";
            this.grpHourServicing.Size = new System.Drawing.Size(259, 126);
            this.grpHourServicing.TabIndex = 37;
            this.grpHourServicing.Text = "Hour Meter Servicing";
            this.spinNextServiceHours.EditValue = new decimal(new int[] {
            0,
            0,
            0,
            0});
            this.spinNextServiceHours.Location = new System.Drawing.Point(129, 99);
            this.spinNextServiceHours.Name = "spinNextServiceHours";
            this.spinNextServiceHours.Properties.Appearance.Font = new System.Drawing.Font("Tahoma", 8.25F, System.Drawing.FontStyle.Bold);
            this.spinNextServiceHours.Properties.Appearance.Options.UseFont = true;
            this.spinNextServiceHours.Properties.AppearanceFocused.BackColor = System.Drawing.Color.FromArgb(((System.Byte)(192)), ((System.Byte)(255)), ((System.Byte)(192)));
            this.spinNextServiceHours.Properties.AppearanceFocused.Options.UseBackColor = true;
            this.spinNextServiceHours.Properties.Buttons.AddRange(new DevExpress.XtraEditors.Controls.EditorButton[] {
            new DevExpress.XtraEditors.Controls.EditorButton()});
            this.spinNextServiceHours.Properties.ReadOnly = true;
            this.spinNextServiceHours.Size = new System.Drawing.Size(86, 20);
            this.spinNextServiceHours.TabIndex = 42;
            this.spinNextServiceHours.TabStop = false;
            this.label50.AutoSize = true;
            this.label50.BackColor = System.Drawing.Color.Transparent;
            this.label50.Location = new System.Drawing.Point(22, 102);
            this.label50.Name = "label50";
            this.label50.Size = new System.Drawing.Size(103, 13);
            this.label50.TabIndex = 41;
            this.label50.Text = "Next Service Hours:";
            this.label50.TextAlign = System.Drawing.ContentAlignment.MiddleRight;
            this.spinCurrentHours.EditValue = new decimal(new int[] {
            0,
            0,
            0,
            0});
            this.spinCurrentHours.Location = new System.Drawing.Point(129, 74);
            this.spinCurrentHours.Name = "spinCurrentHours";
            this.spinCurrentHours.Properties.AppearanceFocused.BackColor = System.Drawing.Color.FromArgb(((System.Byte)(192)), ((System.Byte)(255)), ((System.Byte)(192)));
            this.spinCurrentHours.Properties.AppearanceFocused.Options.UseBackColor = true;
            this.spinCurrentHours.Properties.Buttons.AddRange(new DevExpress.XtraEditors.Controls.EditorButton[] {
            new DevExpress.XtraEditors.Controls.EditorButton()});
            this.spinCurrentHours.Properties.DisplayFormat.FormatString = "f";
            this.spinCurrentHours.Properties.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric;
            this.spinCurrentHours.Properties.EditFormat.FormatString = "f";
            this.spinCurrentHours.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric;
            this.spinCurrentHours.Properties.Increment = new decimal(new int[] {
            1,
            0,
            0,
            65536});
            this.spinCurrentHours.Properties.Mask.EditMask = "f";
            this.spinCurrentHours.Properties.ReadOnly = true;
            this.spinCurrentHours.Size = new System.Drawing.Size(86, 20);
            this.spinCurrentHours.TabIndex = 39;
            this.label5.AutoSize = true;
            this.label5.BackColor = System.Drawing.Color.Transparent;
            this.label5.Location = new System.Drawing.Point(46, 77);
            this.label5.Name = "label5";
            this.label5.Size = new System.Drawing.Size(79, 13);
            this.label5.TabIndex = 40;
            this.label5.Text = "Current Hours:";
            this.label5.TextAlign = System.Drawing.ContentAlignment.MiddleRight;
            this.spinLastServicedHours.EditValue = new decimal(new int[] {
            0,
            0,
            0,
            0});
            this.spinLastServicedHours.Location = new System.Drawing.Point(129, 49);
            this.spinLastServicedHours.Name = "spinLastServicedHours";
            this.spinLastServicedHours.Properties.AppearanceFocused.BackColor = System.Drawing.Color.FromArgb(((System.Byte)(192)), ((System.Byte)(255)), ((System.Byte)(192)));
            this.spinLastServicedHours.Properties.AppearanceFocused.Options.UseBackColor = true;
            this.spinLastServicedHours.Properties.Buttons.AddRange(new DevExpress.XtraEditors.Controls.EditorButton[] {
            new DevExpress.XtraEditors.Controls.EditorButton()});
            this.spinLastServicedHours.Properties.IsFloatValue = false;
            this.spinLastServicedHours.Properties.Mask.EditMask = "f";
            this.spinLastServicedHours.Properties.ReadOnly = true;
            this.spinLastServicedHours.Size = new System.Drawing.Size(86, 20);
            this.spinLastServicedHours.TabIndex = 37;
            this.label48.AutoSize = true;
            this.label48.BackColor = System.Drawing.Color.Transparent;
            this.label48.Location = new System.Drawing.Point(19, 52);
            this.label48.Name = "label48";
            this.label48.Size = new System.Drawing.Size(106, 13);
            this.label48.TabIndex = 38;
            this.label48.Text = "Last Serviced Hours:";
            this.label48.TextAlign = System.Drawing.ContentAlignment.MiddleRight;
            this.lblHourNotif.Appearance.ForeColor = System.Drawing.Color.Red;
            this.lblHourNotif.Location = new System.Drawing.Point(220, 28);
            this.lblHourNotif.Name = "lblHourNotif";
            this.lblHourNotif.Size = new System.Drawing.Size(14, 13);
            this.lblHourNotif.TabIndex = 36;
            this.lblHourNotif.Text = "(0)";
            this.spinMaintIntervalHours.EditValue = new decimal(new int[] {
            0,
            0,
            0,
            0});
            this.spinMaintIntervalHours.Location = new System.Drawing.Point(129, 24);
            this.spinMaintIntervalHours.Name = "spinMaintIntervalHours";
            this.spinMaintIntervalHours.Properties.AppearanceFocused.BackColor = System.Drawing.Color.FromArgb(((System.Byte)(192)), ((System.Byte)(255)), ((System.Byte)(192)));
            this.spinMaintIntervalHours.Properties.AppearanceFocused.Options.UseBackColor = true;
            this.spinMaintIntervalHours.Properties.Buttons.AddRange(new DevExpress.XtraEditors.Controls.EditorButton[] {
            new DevExpress.XtraEditors.Controls.EditorButton()});
            this.spinMaintIntervalHours.Properties.DisplayFormat.FormatString = "f";
            this.spinMaintIntervalHours.Properties.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric;
            this.spinMaintIntervalHours.Properties.EditFormat.FormatString = "f";
            this.spinMaintIntervalHours.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric;
            this.spinMaintIntervalHours.Properties.Increment = new decimal(new int[] {
            1,
            0,
            0,
            65536});
            this.spinMaintIntervalHours.Properties.IsFloatValue = false;
            this.spinMaintIntervalHours.Properties.Mask.EditMask = "f";
            this.spinMaintIntervalHours.Properties.ReadOnly = true;
            this.spinMaintIntervalHours.Size = new System.Drawing.Size(86, 20);
            this.spinMaintIntervalHours.TabIndex = 34;
            this.label3.AutoSize = true;
            this.label3.BackColor = System.Drawing.Color.Transparent;
            this.label3.Location = new System.Drawing.Point(11, 28);
            this.label3.Name = "label3";
            this.label3.Size = new System.Drawing.Size(114, 13);
            this.label3.TabIndex = 35;
            this.label3.Text = "Maint Interval(Hours):";
            this.label3.TextAlign = System.Drawing.ContentAlignment.MiddleRight;
            this.grpOdoServicing.Appearance.BackColor = System.Drawing.Color.FromArgb(((System.Byte)(245)), ((System.Byte)(255)), ((System.Byte)(245)));
            this.grpOdoServicing.Appearance.BackColor2 = System.Drawing.Color.FromArgb(((System.Byte)(192)), ((System.Byte)(255)), ((System.Byte)(192)));
            this.grpOdoServicing.Appearance.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.Vertical;
            this.grpOdoServicing.Appearance.Options.UseBackColor = true;
            this.grpOdoServicing.AppearanceCaption.BackColor = System.Drawing.Color.FromArgb(((System.Byte)(192)), ((System.Byte)(255)), ((System.Byte)(192)));
            this.grpOdoServicing.AppearanceCaption.ForeColor = System.Drawing.Color.Black;
            this.grpOdoServicing.AppearanceCaption.Options.UseBackColor = true;
            this.grpOdoServicing.AppearanceCaption.Options.UseForeColor = true;
            this.grpOdoServicing.Controls.Add(this.spinCurrentKilometres);
            this.grpOdoServicing.Controls.Add(this.label6);
            this.grpOdoServicing.Controls.Add(this.spinNextServiceKilometres);
            this.grpOdoServicing.Controls.Add(this.label53);
            this.grpOdoServicing.Controls.Add(this.spinLastServicedKlms);
            this.grpOdoServicing.Controls.Add(this.label49);
            this.grpOdoServicing.Controls.Add(this.lblKlmsNotif);
            this.grpOdoServicing.Controls.Add(this.spinMaintIntervalKilometres);
            this.grpOdoServicing.Controls.Add(this.label4);
            this.grpOdoServicing.Location = new System.Drawing.Point(647, 32);
            this.grpOdoServicing.LookAndFeel.Style = DevExpress.LookAndFeel.LookAndFeelStyle.Office2003;
            this.grpOdoServicing.LookAndFeel.UseDefaultLookAndFeel = false;
            this.grpOdoServicing.Name = "grpOdoServicing";
            this.grpOdoServicing.Size = new System.Drawing.Size(279, 131);
            this.grpOdoServicing.TabIndex = 36;
            this.grpOdoServicing.Text = "Odometer Servicing";
            this.spinCurrentKilometres.EditValue = new decimal(new int[] {
            0,
            0,
            0,
            0});
            this.spinCurrentKilometres.Location = new System.Drawing.Point(147, 76);
            this.spinCurrentKilometres.Name = "spinCurrentKilometres";
            this.spinCurrentKilometres.Properties.AppearanceFocused.BackColor = System.Drawing.Color.FromArgb(((System.Byte)(192)), ((System.Byte)(255)), ((System.Byte)(192)));
            this.spinCurrentKilometres.Properties.AppearanceFocused.Options.UseBackColor = true;
            this.spinCurrentKilometres.Properties.Buttons.AddRange(new DevExpress.XtraEditors.Controls.EditorButton[] {
            new DevExpress.XtraEditors.Controls.EditorButton()});
            this.spinCurrentKilometres.Properties.IsFloatValue = false;
            this.spinCurrentKilometres.Properties.Mask.EditMask = "N00";
            this.spinCurrentKilometres.Properties.ReadOnly = true;
            this.spinCurrentKilometres.Size = new System.Drawing.Size(86, 20);
            this.spinCurrentKilometres.TabIndex = 41;
            this.label6.AutoSize = true;
            this.label6.BackColor = System.Drawing.Color.Transparent;
            this.label6.Location = new System.Drawing.Point(43, 79);
            this.label6.Name = "label6";
            this.label6.Size = new System.Drawing.Size(100, 13);
            this.label6.TabIndex = 42;
            this.label6.Text = "Current Kilometres:";
            this.label6.TextAlign = System.Drawing.ContentAlignment.MiddleRight;
            this.spinNextServiceKilometres.EditValue = new decimal(new int[] {
            0,
            0,
            0,
            0});
            this.spinNextServiceKilometres.Location = new System.Drawing.Point(147, 101);
            this.spinNextServiceKilometres.Name = "spinNextServiceKilometres";
            this.spinNextServiceKilometres.Properties.Appearance.Font = new System.Drawing.Font("Tahoma", 8.25F, System.Drawing.FontStyle.Bold);
            this.spinNextServiceKilometres.Properties.Appearance.Options.UseFont = true;
            this.spinNextServiceKilometres.Properties.AppearanceFocused.BackColor = System.Drawing.Color.FromArgb(((System.Byte)(192)), ((System.Byte)(255)), ((System.Byte)(192)));
            this.spinNextServiceKilometres.Properties.AppearanceFocused.Options.UseBackColor = true;
            this.spinNextServiceKilometres.Properties.Buttons.AddRange(new DevExpress.XtraEditors.Controls.EditorButton[] {
            new DevExpress.XtraEditors.Controls.EditorButton()});
            this.spinNextServiceKilometres.Properties.IsFloatValue = false;
            this.spinNextServiceKilometres.Properties.Mask.EditMask = "N00";
            this.spinNextServiceKilometres.Properties.ReadOnly = true;
            this.spinNextServiceKilometres.Size = new System.Drawing.Size(86, 20);
            this.spinNextServiceKilometres.TabIndex = 40;
            this.spinNextServiceKilometres.TabStop = false;
            this.label53.AutoSize = true;
            this.label53.BackColor = System.Drawing.Color.Transparent;
            this.label53.Location = new System.Drawing.Point(19, 104);
            this.label53.Name = "label53";
            this.label53.Size = new System.Drawing.Size(124, 13);
            this.label53.TabIndex = 39;
            this.label53.Text = "Next Service Kilometres:";
            this.label53.TextAlign = System.Drawing.ContentAlignment.MiddleRight;
            this.spinLastServicedKlms.EditValue = new decimal(new int[] {
            0,
            0,
            0,
            0});
            this.spinLastServicedKlms.Location = new System.Drawing.Point(147, 51);
            this.spinLastServicedKlms.Name = "spinLastServicedKlms";
            this.spinLastServicedKlms.Properties.AppearanceFocused.BackColor = System.Drawing.Color.FromArgb(((System.Byte)(192)), ((System.Byte)(255)), ((System.Byte)(192)));
            this.spinLastServicedKlms.Properties.AppearanceFocused.Options.UseBackColor = true;
            this.spinLastServicedKlms.Properties.Buttons.AddRange(new DevExpress.XtraEditors.Controls.EditorButton[] {
            new DevExpress.XtraEditors.Controls.EditorButton()});
            this.spinLastServicedKlms.Properties.IsFloatValue = false;
            this.spinLastServicedKlms.Properties.Mask.EditMask = "N00";
            this.spinLastServicedKlms.Properties.ReadOnly = true;
            this.spinLastServicedKlms.Size = new System.Drawing.Size(86, 20);
            this.spinLastServicedKlms.TabIndex = 37;
            this.label49.AutoSize = true;
            this.label49.BackColor = System.Drawing.Color.Transparent;
            this.label49.Location = new System.Drawing.Point(16, 54);
            this.label49.Name = "label49";
            this.label49.Size = new System.Drawing.Size(127, 13);
            this.label49.TabIndex = 38;
            this.label49.Text = "Last Serviced Kilometres:";
            this.label49.TextAlign = System.Drawing.ContentAlignment.MiddleRight;
            this.lblKlmsNotif.Appearance.ForeColor = System.Drawing.Color.Red;
            this.lblKlmsNotif.Location = new System.Drawing.Point(238, 29);
            this.lblKlmsNotif.Name = "lblKlmsNotif";
            this.lblKlmsNotif.Size = new System.Drawing.Size(14, 13);
            this.lblKlmsNotif.TabIndex = 36;
            this.lblKlmsNotif.Text = "(0)";
            this.spinMaintIntervalKilometres.EditValue = new decimal(new int[] {
            0,
            0,
            0,
            0});
            this.spinMaintIntervalKilometres.Location = new System.Drawing.Point(147, 26);
            this.spinMaintIntervalKilometres.Name = "spinMaintIntervalKilometres";
            this.spinMaintIntervalKilometres.Properties.AppearanceFocused.BackColor = System.Drawing.Color.FromArgb(((System.Byte)(192)), ((System.Byte)(255)), ((System.Byte)(192)));
            this.spinMaintIntervalKilometres.Properties.AppearanceFocused.Options.UseBackColor = true;
            this.spinMaintIntervalKilometres.Properties.Buttons.AddRange(new DevExpress.XtraEditors.Controls.EditorButton[] {
            new DevExpress.XtraEditors.Controls.EditorButton()});
            this.spinMaintIntervalKilometres.Properties.IsFloatValue = false;
            this.spinMaintIntervalKilometres.Properties.Mask.EditMask = "N00";
            this.spinMaintIntervalKilometres.Properties.ReadOnly = true;
            this.spinMaintIntervalKilometres.Size = new System.Drawing.Size(86, 20);
            this.spinMaintIntervalKilometres.TabIndex = 34;
            this.label4.AutoSize = true;
            this.label4.BackColor = System.Drawing.Color.Transparent;
            this.label4.Location = new System.Drawing.Point(5, 30);
            this.label4.Name = "label4";
            this.label4.Size = new System.Drawing.Size(138, 13);
            this.label4.TabIndex = 35;
            this.label4.Text = "Maint Interval (Kilometres):";
            this.label4.TextAlign = System.Drawing.ContentAlignment.MiddleRight;
            this.grpMonthServicing.Appearance.BackColor = System.Drawing.Color.FromArgb(((System.Byte)(245)), ((System.Byte)(255)), ((System.Byte)(245)));
            this.grpMonthServicing.Appearance.BackColor2 = System.Drawing.Color.FromArgb(((System.Byte)(192)), ((System.Byte)(255)), ((System.Byte)(192)));
            this.grpMonthServicing.Appearance.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.Vertical;
            this.grpMonthServicing.Appearance.Options.UseBackColor = true;
            this.grpMonthServicing.AppearanceCaption.BackColor = System.Drawing.Color.FromArgb(((System.Byte)(192)), ((System.Byte)(255)), ((System.Byte)(192)));
            this.grpMonthServicing.AppearanceCaption.ForeColor = System.Drawing.Color.Black;
            this.grpMonthServicing.AppearanceCaption.Options.UseBackColor = true;
            this.grpMonthServicing.AppearanceCaption.Options.UseForeColor = true;
            this.grpMonthServicing.Controls.Add(this.labelControl22);
            this.grpMonthServicing.Controls.Add(this.dteNextService);
            this.grpMonthServicing.Controls.Add(this.labelControl16);
            this.grpMonthServicing.Controls.Add(this.dteLastServiced);
            this.grpMonthServicing.Controls.Add(this.lblMonthNotif);
            this.grpMonthServicing.Controls.Add(this.spinMaintIntervalMonths);
            this.grpMonthServicing.Controls.Add(this.maintFrequencyLabel);
            this.grpMonthServicing.Location = new System.Drawing.Point(667, 12);
            this.grpMonthServicing.LookAndFeel.Style = DevExpress.LookAndFeel.LookAndFeelStyle.Office2003;
            this.grpMonthServicing.LookAndFeel.UseDefaultLookAndFeel = false;
            this.grpMonthServicing.Name = "grpMonthServicing";
            this.grpMonthServicing.Size = new System.Drawing.Size(259, 104);
            this.grpMonthServicing.TabIndex = 35;
            this.grpMonthServicing.Text = "Monthly Servicing";
            this.labelControl22.Location = new System.Drawing.Point(43, 79);
            this.labelControl22.Name = "labelControl22";
            this.labelControl22.Size = new System.Drawing.Size(94, 13);
            this.labelControl22.TabIndex = 40;
            this.labelControl22.Text = "Next Service Date: ";
            this.dteNextService.EditValue = new System.DateTime(((long)(0)));
            this.dteNextService.Location = new System.Drawing.Point(141, 76);
            this.dteNextService.Name = "dteNextService";
            this.dteNextService.Properties.Appearance.Font = new System.Drawing.Font("Tahoma", 8.25F, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, ((System.Byte)(0)));
            this.dteNextService.Properties.Appearance.Options.UseFont = true;
            this.dteNextService.Properties.AppearanceFocused.BackColor = System.Drawing.Color.FromArgb(((System.Byte)(192)), ((System.Byte)(255)), ((System.Byte)(192)));
            this.dteNextService.Properties.AppearanceFocused.Options.UseBackColor = true;
            this.dteNextService.Properties.Buttons.AddRange(new DevExpress.XtraEditors.Controls.EditorButton[] {
            new DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)});
            this.dteNextService.Properties.CalendarTimeProperties.Buttons.AddRange(new DevExpress.XtraEditors.Controls.EditorButton[] {
            new DevExpress.XtraEditors.Controls.EditorButton()});
            this.dteNextService.Properties.Mask.UseMaskAsDisplayFormat = true;
            this.dteNextService.Properties.ReadOnly = true;
            this.dteNextService.Size = new System.Drawing.Size(98, 20);
            this.dteNextService.TabIndex = 39;
            this.labelControl16.Location = new System.Drawing.Point(66, 51);
            this.labelControl16.Name = "labelControl16";
            this.labelControl16.Size = new System.Drawing.Size(71, 13);
            this.labelControl16.TabIndex = 38;
            this.labelControl16.Text = "Last Serviced: ";
            this.dteLastServiced.EditValue = new System.DateTime(((long)(0)));
            this.dteLastServiced.Location = new System.Drawing.Point(141, 48);
            this.dteLastServiced.Name = "dteLastServiced";
            this.dteLastServiced.Properties.AppearanceFocused.BackColor = System.Drawing.Color.FromArgb(((System.Byte)(192)), ((System.Byte)(255)), ((System.Byte)(192)));
            this.dteLastServiced.Properties.AppearanceFocused.Options.UseBackColor = true;
            this.dteLastServiced.Properties.Buttons.AddRange(new DevExpress.XtraEditors.Controls.EditorButton[] {
            new DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)});
            this.dteLastServiced.Properties.CalendarTimeProperties.Buttons.AddRange(new DevExpress.XtraEditors.Controls.EditorButton[] {
            new DevExpress.XtraEditors.Controls.EditorButton()});
            this.dteLastServiced.Properties.Mask.UseMaskAsDisplayFormat = true;
            this.dteLastServiced.Properties.ReadOnly = true;
            this.dteLastServiced.Size = new System.Drawing.Size(98, 20);
            this.dteLastServiced.TabIndex = 37;
            this.lblMonthNotif.Appearance.ForeColor = System.Drawing.Color.Red;
            this.lblMonthNotif.Location = new System.Drawing.Point(232, 27);
            this.lblMonthNotif.Name = "lblMonthNotif";
            this.lblMonthNotif.Size = new System.Drawing.Size(14, 13);
            this.lblMonthNotif.TabIndex = 36;
            this.lblMonthNotif.Text = "(0)";
        }

        #endregion

    #endregion
    }
}

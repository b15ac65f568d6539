/*
 * Builds the form's controls. Two GridLookUpEdit pickers, From and To, both draw from bsLocations,
 * display Name and store ID as their value. A read-only grid, xdgTo, shows bsToStockItems. The
 * setup runs between BeginInit/SuspendLayout and EndInit/ResumeLayout so bindings and columns are
 * applied together.
 */
namespace NorlaVio.UserInterface
{
    public partial class BulkTransfer
    {
        /// <summary>
        /// Required designer variable.
        /// </summary>
        private System.ComponentModel.IContainer components = null;

        /// <summary>
        /// Clean up any resources being used.
        /// </summary>
        /// <param name="disposing">true if managed resources should be disposed; otherwise, false.</param>
        protected override void Dispose(bool disposing)
        {
            // components holds only the four BindingSources created with it, so those are what get
            // disposed here.
            if (disposing && (components != null))
            {
                components.Dispose();
            }
            base.Dispose(disposing);
        }

        #region Windows Form Designer generated code

        /// <summary> 
        /// Required method for Designer support - do not modify 
        /// the contents of this method with the code editor.
        /// </summary>
        private void InitializeComponent()
        {
            this.components = new System.ComponentModel.Container();
            this.labelControl1 = new DevExpress.XtraEditors.LabelControl();
            this.labelControl2 = new DevExpress.XtraEditors.LabelControl();
            this.bsStores = new System.Windows.Forms.BindingSource(this.components);
            this.xdgTo = new DevExpress.XtraGrid.GridControl();
            this.bsToStockItems = new System.Windows.Forms.BindingSource(this.components);
            this.gvwTo = new DevExpress.XtraGrid.Views.Grid.GridView();
            this.colTransferQty = new DevExpress.XtraGrid.Columns.GridColumn();
            this.colID = new DevExpress.XtraGrid.Columns.GridColumn();
            this.colItemNum = new DevExpress.XtraGrid.Columns.GridColumn();
            this.colDescription = new DevExpress.XtraGrid.Columns.GridColumn();
            this.colStockLocation = new DevExpress.XtraGrid.Columns.GridColumn();
            this.colIsActive = new DevExpress.XtraGrid.Columns.GridColumn();
            this.colStockCode = new DevExpress.XtraGrid.Columns.GridColumn();
            this.colBrand = new DevExpress.XtraGrid.Columns.GridColumn();
            this.colModel = new DevExpress.XtraGrid.Columns.GridColumn();
            this.colSize = new DevExpress.XtraGrid.Columns.GridColumn();
            this.colTrackStock = new DevExpress.XtraGrid.Columns.GridColumn();
            this.colCategoryID = new DevExpress.XtraGrid.Columns.GridColumn();
            this.colTypeID = new DevExpress.XtraGrid.Columns.GridColumn();
            this.colOnHandQty = new DevExpress.XtraGrid.Columns.GridColumn();
            this.colOnOrderQty = new DevExpress.XtraGrid.Columns.GridColumn();
            this.colReOrderQty = new DevExpress.XtraGrid.Columns.GridColumn();
            this.colLocationRow = new DevExpress.XtraGrid.Columns.GridColumn();
            this.colLocationBin = new DevExpress.XtraGrid.Columns.GridColumn();
            this.colLocationBay = new DevExpress.XtraGrid.Columns.GridColumn();
            this.btnTransfer = new DevExpress.XtraEditors.SimpleButton();
            this.xcbFromLocation = new DevExpress.XtraEditors.GridLookUpEdit();
            this.bsLocations = new System.Windows.Forms.BindingSource(this.components);
            this.lupStockItems = new DevExpress.XtraEditors.Repository.RepositoryItemLookUpEdit();
            this.bsStockItems = new System.Windows.Forms.BindingSource(this.components);
            this.lupStores = new DevExpress.XtraEditors.Repository.RepositoryItemLookUpEdit();
            this.gridLookUpEdit1View = new DevExpress.XtraGrid.Views.Grid.GridView();
            this.colID1 = new DevExpress.XtraGrid.Columns.GridColumn();
            this.colName = new DevExpress.XtraGrid.Columns.GridColumn();
            this.colLocationCode = new DevExpress.XtraGrid.Columns.GridColumn();
            this.colFuelLocation = new DevExpress.XtraGrid.Columns.GridColumn();
            this.xcbToLocation = new DevExpress.XtraEditors.GridLookUpEdit();
            this.lupStoreLocs = new DevExpress.XtraEditors.Repository.RepositoryItemLookUpEdit();
            this.gridView1 = new DevExpress.XtraGrid.Views.Grid.GridView();
            this.colID2 = new DevExpress.XtraGrid.Columns.GridColumn();
            this.colToStoreName = new DevExpress.XtraGrid.Columns.GridColumn();
            this.colLocationCode1 = new DevExpress.XtraGrid.Columns.GridColumn();
            this.colFuelLocation1 = new DevExpress.XtraGrid.Columns.GridColumn();
            this.btnStopTransfer = new DevExpress.XtraEditors.SimpleButton();
            ((System.ComponentModel.ISupportInitialize)(this.bsStores)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.xdgTo)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.bsToStockItems)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.gvwTo)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.xcbFromLocation.Properties)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.bsLocations)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.lupStockItems)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.bsStockItems)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.lupStores)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.gridLookUpEdit1View)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.xcbToLocation.Properties)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.lupStoreLocs)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.gridView1)).BeginInit();
            this.SuspendLayout();
            // 
            // labelControl1
            // 
            this.labelControl1.Location = new System.Drawing.Point(16, 55);
            this.labelControl1.Name = "labelControl1";
            this.labelControl1.Size = new System.Drawing.Size(31, 13);
            this.labelControl1.TabIndex = 0;
            this.labelControl1.Text = "From: ";
            // 
            // labelControl2
            // 
            this.labelControl2.Location = new System.Drawing.Point(28, 82);
            this.labelControl2.Name = "labelControl2";
            this.labelControl2.Size = new System.Drawing.Size(19, 13);
            this.labelControl2.TabIndex = 0;
            this.labelControl2.Text = "To: ";
            // 
            // bsStores
            // 
            this.bsStores.DataSource = typeof(NorlaVio.BusinessEntities.StockLocation);
            // 
            // xdgTo
            // 
            this.xdgTo.Anchor = ((System.Windows.Forms.AnchorStyles)((((System.Windows.Forms.AnchorStyles.Top | System.Windows.Forms.AnchorStyles.Bottom)
                        | System.Windows.Forms.AnchorStyles.Left)
                        | System.Windows.Forms.AnchorStyles.Right)));
            this.xdgTo.DataSource = this.bsToStockItems;
            this.xdgTo.Location = new System.Drawing.Point(2, 105);
            this.xdgTo.MainView = this.gvwTo;
            this.xdgTo.Name = "xdgTo";
            this.xdgTo.Size = new System.Drawing.Size(580, 269);
            this.xdgTo.TabIndex = 2;
            this.xdgTo.ViewCollection.AddRange(new DevExpress.XtraGrid.Views.Base.BaseView[] {
            this.gvwTo});
            // 
            // bsToStockItems
            // 
            this.bsToStockItems.DataSource = typeof(NorlaVio.BusinessEntities.StockItem);
            // 
            // gvwTo
            // 
            this.gvwTo.Appearance.HeaderPanel.Options.UseTextOptions = true;
            this.gvwTo.Appearance.HeaderPanel.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center;
            this.gvwTo.Appearance.HeaderPanel.TextOptions.WordWrap = DevExpress.Utils.WordWrap.Wrap;
            this.gvwTo.ColumnPanelRowHeight = 40;
            this.gvwTo.Columns.AddRange(new DevExpress.XtraGrid.Columns.GridColumn[] {
            this.colTransferQty,
            this.colID,
            this.colItemNum,
            this.colDescription,
            this.colStockLocation,
            this.colIsActive,
            this.colStockCode,
            this.colBrand,
            this.colModel,
            this.colSize,
            this.colTrackStock,
            this.colCategoryID,
            this.colTypeID,
            this.colOnHandQty,
            this.colOnOrderQty,
            this.colReOrderQty,
            this.colLocationRow,
            this.colLocationBin,
            this.colLocationBay});
            this.gvwTo.FocusRectStyle = DevExpress.XtraGrid.Views.Grid.DrawFocusRectStyle.RowFocus;
            this.gvwTo.GridControl = this.xdgTo;
            this.gvwTo.Name = "gvwTo";
            this.gvwTo.OptionsBehavior.Editable = false;
            this.gvwTo.OptionsBehavior.ReadOnly = true;
            this.gvwTo.OptionsView.ColumnAutoWidth = false;
            this.gvwTo.OptionsView.EnableAppearanceEvenRow = true;
            // 
            // colTransferQty
            // 
            this.colTransferQty.AppearanceCell.Font = new System.Drawing.Font("Tahoma", 9.75F, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.colTransferQty.AppearanceCell.Options.UseFont = true;
            this.colTransferQty.Caption = "Qty";
            this.colTransferQty.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric;
            this.colTransferQty.FieldName = "OnHandQty";
            this.colTransferQty.Name = "colTransferQty";
            this.colTransferQty.ShowUnboundExpressionMenu = true;
            this.colTransferQty.UnboundType = DevExpress.Data.UnboundColumnType.Integer;
            this.colTransferQty.Visible = true;
            this.colTransferQty.VisibleIndex = 0;
            this.colTransferQty.Width = 57;
            // 
            // colID
            // 
            this.colID.FieldName = "ID";
            this.colID.Name = "colID";
            // 
            // colItemNum
            // 
            this.colItemNum.FieldName = "ItemNum";
            this.colItemNum.Name = "colItemNum";
            // 
            // colDescription
            // 
            this.colDescription.FieldName = "Description";
            this.colDescription.Name = "colDescription";
            this.colDescription.Visible = true;
            this.colDescription.VisibleIndex = 3;
            this.colDescription.Width = 270;
            // 
            // colStockLocation
            // 
            this.colStockLocation.FieldName = "StockLocation";
            this.colStockLocation.Name = "colStockLocation";
            // 
            // colIsActive
            // 
            this.colIsActive.FieldName = "IsActive";
            this.colIsActive.Name = "colIsActive";
            this.colIsActive.Visible = true;
            this.colIsActive.VisibleIndex = 1;
            this.colIsActive.Width = 48;
            // 
            // colStockCode
            // 
            this.colStockCode.FieldName = "StockCode";
            this.colStockCode.Name = "colStockCode";
            this.colStockCode.Visible = true;
            this.colStockCode.VisibleIndex = 2;
            this.colStockCode.Width = 88;
            // 
            // colBrand
            // 
            this.colBrand.FieldName = "Brand";
            this.colBrand.Name = "colBrand";
            this.colBrand.Visible = true;
            this.colBrand.VisibleIndex = 4;
            this.colBrand.Width = 53;
            // 
            // colModel
            // 
            this.colModel.FieldName = "Model";
            this.colModel.Name = "colModel";
            this.colModel.Visible = true;
            this.colModel.VisibleIndex = 5;
            this.colModel.Width = 53;
            // 
            // colSize
            // 
            this.colSize.FieldName = "Size";
            this.colSize.Name = "colSize";
            this.colSize.Visible = true;
            this.colSize.VisibleIndex = 6;
            this.colSize.Width = 53;
            // 
            // colTrackStock
            // 
            this.colTrackStock.FieldName = "TrackStock";
            this.colTrackStock.Name = "colTrackStock";
            this.colTrackStock.Visible = true;
            this.colTrackStock.VisibleIndex = 7;
            this.colTrackStock.Width = 62;
            // 
            // colCategoryID
            // 
            this.colCategoryID.FieldName = "CategoryID";
            this.colCategoryID.Name = "colCategoryID";
            this.colCategoryID.Width = 53;
            // 
            // colTypeID
            // 
            this.colTypeID.FieldName = "TypeID";
            this.colTypeID.Name = "colTypeID";
            this.colTypeID.Width = 53;
            // 
            // colOnHandQty
            // 
            this.colOnHandQty.FieldName = "OnHandQty";
            this.colOnHandQty.Name = "colOnHandQty";
            this.colOnHandQty.Width = 53;
            // 
            // colOnOrderQty
            // 
            this.colOnOrderQty.FieldName = "OnOrderQty";
            this.colOnOrderQty.Name = "colOnOrderQty";
            this.colOnOrderQty.Width = 73;
            // 
            // colReOrderQty
            // 
            this.colReOrderQty.FieldName = "ReOrderQty";
            this.colReOrderQty.Name = "colReOrderQty";
            this.colReOrderQty.Width = 59;
            // 
            // colLocationRow
            // 
            this.colLocationRow.FieldName = "LocationRow";
            this.colLocationRow.Name = "colLocationRow";
            this.colLocationRow.Visible = true;
            this.colLocationRow.VisibleIndex = 8;
            this.colLocationRow.Width = 60;
            // 
            // colLocationBin
            // 
            this.colLocationBin.FieldName = "LocationBin";
            this.colLocationBin.Name = "colLocationBin";
            this.colLocationBin.Visible = true;
            this.colLocationBin.VisibleIndex = 9;
            this.colLocationBin.Width = 53;
            // 
            // colLocationBay
            // 
            this.colLocationBay.FieldName = "LocationBay";
            this.colLocationBay.Name = "colLocationBay";
            this.colLocationBay.Visible = true;
            this.colLocationBay.VisibleIndex = 10;
            this.colLocationBay.Width = 52;
            // 
            // btnTransfer
            // 
            this.btnTransfer.Appearance.BackColor = System.Drawing.Color.FromArgb(((int)(((byte)(192)))), ((int)(((byte)(255)))), ((int)(((byte)(192)))));
            this.btnTransfer.Appearance.BackColor2 = System.Drawing.Color.FromArgb(((int)(((byte)(0)))), ((int)(((byte)(192)))), ((int)(((byte)(0)))));
            this.btnTransfer.Appearance.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.Vertical;
            this.btnTransfer.Appearance.Options.UseBackColor = true;
            this.btnTransfer.Location = new System.Drawing.Point(368, 55);
            this.btnTransfer.LookAndFeel.Style = DevExpress.LookAndFeel.LookAndFeelStyle.Style3D;
            this.btnTransfer.LookAndFeel.UseDefaultLookAndFeel = false;
            this.btnTransfer.Name = "btnTransfer";
            this.btnTransfer.Size = new System.Drawing.Size(89, 35);
            this.btnTransfer.TabIndex = 3;
            this.btnTransfer.Text = "Start Transfer";
            this.btnTransfer.Click += new System.EventHandler(this.btnTransfer_Click);
            // 
            // xcbFromLocation
            // 
            this.xcbFromLocation.Location = new System.Drawing.Point(53, 53);
            this.xcbFromLocation.Name = "xcbFromLocation";
            this.xcbFromLocation.Properties.Buttons.AddRange(new DevExpress.XtraEditors.Controls.EditorButton[] {
            new DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)});
            this.xcbFromLocation.Properties.DataSource = this.bsLocations;
            this.xcbFromLocation.Properties.DisplayMember = "Name";
            this.xcbFromLocation.Properties.NullText = "";
            this.xcbFromLocation.Properties.RepositoryItems.AddRange(new DevExpress.XtraEditors.Repository.RepositoryItem[] {
            this.lupStockItems,
            this.lupStores});
            this.xcbFromLocation.Properties.ValueMember = "ID";
            this.xcbFromLocation.Properties.View = this.gridLookUpEdit1View;
            this.xcbFromLocation.Size = new System.Drawing.Size(199, 20);
            this.xcbFromLocation.TabIndex = 4;
            // 
            // bsLocations
            // 
            this.bsLocations.DataSource = typeof(NorlaVio.BusinessEntities.Location);
            // 
            // lupStockItems
            // 
            this.lupStockItems.AutoHeight = false;
            this.lupStockItems.Buttons.AddRange(new DevExpress.XtraEditors.Controls.EditorButton[] {
            new DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)});
            this.lupStockItems.DataSource = this.bsStockItems;
            this.lupStockItems.DisplayMember = "Description";
            this.lupStockItems.DropDownRows = 50;
            this.lupStockItems.Name = "lupStockItems";
            this.lupStockItems.NullText = "";
            this.lupStockItems.ValueMember = "ID";
            // 
            // bsStockItems
            // 
            this.bsStockItems.DataSource = typeof(NorlaVio.BusinessEntities.StockItem);
            // 
            // lupStores
            // 
            this.lupStores.AutoHeight = false;
            this.lupStores.Buttons.AddRange(new DevExpress.XtraEditors.Controls.EditorButton[] {
            new DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)});
            this.lupStores.DataSource = this.bsLocations;
            this.lupStores.DisplayMember = "Name";
            this.lupStores.DropDownRows = 20;
            this.lupStores.Name = "lupStores";
            this.lupStores.NullText = "";
            this.lupStores.ValueMember = "ID";
            // 
            // gridLookUpEdit1View
            // 
            this.gridLookUpEdit1View.Columns.AddRange(new DevExpress.XtraGrid.Columns.GridColumn[] {
            this.colID1,
            this.colName,
            this.colLocationCode,
            this.colFuelLocation});
            this.gridLookUpEdit1View.FocusRectStyle = DevExpress.XtraGrid.Views.Grid.DrawFocusRectStyle.RowFocus;
            this.gridLookUpEdit1View.Name = "gridLookUpEdit1View";
            this.gridLookUpEdit1View.OptionsSelection.EnableAppearanceFocusedCell = false;
            this.gridLookUpEdit1View.OptionsView.ShowGroupPanel = false;
            // 
            // colID1
            // 
            this.colID1.FieldName = "ID";
            this.colID1.Name = "colID1";
            // 
            // colName
            // 
            this.colName.FieldName = "Name";
            this.colName.Name = "colName";
            this.colName.Visible = true;
            this.colName.VisibleIndex = 0;
            this.colName.Width = 337;
            // 
            // colLocationCode
            // 
            this.colLocationCode.FieldName = "LocationCode";
            this.colLocationCode.Name = "colLocationCode";
            this.colLocationCode.Visible = true;
            this.colLocationCode.VisibleIndex = 1;
            this.colLocationCode.Width = 140;
            // 
            // colFuelLocation
            // 
            this.colFuelLocation.FieldName = "FuelLocation";
            this.colFuelLocation.Name = "colFuelLocation";
            this.colFuelLocation.Visible = true;
            this.colFuelLocation.VisibleIndex = 2;
            this.colFuelLocation.Width = 535;
            // 
            // xcbToLocation
            // 
            this.xcbToLocation.Location = new System.Drawing.Point(53, 79);
            this.xcbToLocation.Name = "xcbToLocation";
            this.xcbToLocation.Properties.Buttons.AddRange(new DevExpress.XtraEditors.Controls.EditorButton[] {
            new DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)});
            this.xcbToLocation.Properties.DataSource = this.bsLocations;
            this.xcbToLocation.Properties.DisplayMember = "Name";
            this.xcbToLocation.Properties.NullText = "";
            this.xcbToLocation.Properties.RepositoryItems.AddRange(new DevExpress.XtraEditors.Repository.RepositoryItem[] {
            this.lupStoreLocs});
            this.xcbToLocation.Properties.ValueMember = "ID";
            this.xcbToLocation.Properties.View = this.gridView1;
            this.xcbToLocation.Size = new System.Drawing.Size(199, 20);
            this.xcbToLocation.TabIndex = 4;
            this.xcbToLocation.EditValueChanged += new System.EventHandler(this.xcbToLocation_EditValueChanged);
            // 
            // lupStoreLocs
            // 
            this.lupStoreLocs.AutoHeight = false;
            this.lupStoreLocs.Buttons.AddRange(new DevExpress.XtraEditors.Controls.EditorButton[] {
            new DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)});
            this.lupStoreLocs.DataSource = this.bsLocations;
            this.lupStoreLocs.DisplayMember = "Name";
            this.lupStoreLocs.DropDownRows = 10;
            this.lupStoreLocs.Name = "lupStoreLocs";
            this.lupStoreLocs.NullText = "";
            this.lupStoreLocs.ValueMember = "ID";
            // 
            // gridView1
            // 
            this.gridView1.Columns.AddRange(new DevExpress.XtraGrid.Columns.GridColumn[] {
            this.colID2,
            this.colToStoreName,
            this.colLocationCode1,
            this.colFuelLocation1});
            this.gridView1.FocusRectStyle = DevExpress.XtraGrid.Views.Grid.DrawFocusRectStyle.RowFocus;
            this.gridView1.Name = "gridView1";
            this.gridView1.OptionsSelection.EnableAppearanceFocusedCell = false;
            this.gridView1.OptionsView.ShowGroupPanel = false;
            // 
            // colID2
            // 
            this.colID2.FieldName = "ID";
            this.colID2.Name = "colID2";
            // 
            // colToStoreName
            // 
            this.colToStoreName.FieldName = "Name";
            this.colToStoreName.Name = "colToStoreName";
            this.colToStoreName.Visible = true;
            this.colToStoreName.VisibleIndex = 0;
            // 
            // colLocationCode1
            // 
            this.colLocationCode1.FieldName = "LocationCode";
            this.colLocationCode1.Name = "colLocationCode1";
            this.colLocationCode1.Visible = true;
            this.colLocationCode1.VisibleIndex = 1;
            // 
            // colFuelLocation1
            // 
            this.colFuelLocation1.FieldName = "FuelLocation";
            this.colFuelLocation1.Name = "colFuelLocation1";
            this.colFuelLocation1.Visible = true;
            this.colFuelLocation1.VisibleIndex = 2;
            // 
            // btnStopTransfer
            // 
            this.btnStopTransfer.Appearance.BackColor = System.Drawing.Color.FromArgb(((int)(((byte)(255)))), ((int)(((byte)(192)))), ((int)(((byte)(192)))));
            this.btnStopTransfer.Appearance.BackColor2 = System.Drawing.Color.Red;
            this.btnStopTransfer.Appearance.ForeColor = System.Drawing.Color.White;
            this.btnStopTransfer.Appearance.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.Vertical;
            this.btnStopTransfer.Appearance.Options.UseBackColor = true;
            this.btnStopTransfer.Appearance.Options.UseForeColor = true;
            this.btnStopTransfer.Location = new System.Drawing.Point(368, 55);
            this.btnStopTransfer.LookAndFeel.Style = DevExpress.LookAndFeel.LookAndFeelStyle.Style3D;
            this.btnStopTransfer.LookAndFeel.UseDefaultLookAndFeel = false;
            this.btnStopTransfer.Name = "btnStopTransfer";
            this.btnStopTransfer.Size = new System.Drawing.Size(89, 35);
            this.btnStopTransfer.TabIndex = 3;
            this.btnStopTransfer.Text = "Stop Transfer";
            this.btnStopTransfer.Click += new System.EventHandler(this.btnStopTransfer_Click);
            // 
            // BulkTransfer
            // 
            this.AutoScaleDimensions = new System.Drawing.SizeF(6F, 13F);
            this.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font;
            this.ClientSize = new System.Drawing.Size(583, 375);
            this.Controls.Add(this.xcbToLocation);
            this.Controls.Add(this.xcbFromLocation);
            this.Controls.Add(this.btnTransfer);
            this.Controls.Add(this.xdgTo);
            this.Controls.Add(this.labelControl2);
            this.Controls.Add(this.labelControl1);
            this.Controls.Add(this.btnStopTransfer);
            this.Name = "BulkTransfer";
            this.Text = "Stock Bulk Transfer";
            this.Load += new System.EventHandler(this.BulkTransfer_Load);
            this.Controls.SetChildIndex(this.btnStopTransfer, 0);
            this.Controls.SetChildIndex(this.labelControl1, 0);
            this.Controls.SetChildIndex(this.labelControl2, 0);
            this.Controls.SetChildIndex(this.xdgTo, 0);
            this.Controls.SetChildIndex(this.btnTransfer, 0);
            this.Controls.SetChildIndex(this.xcbFromLocation, 0);
            this.Controls.SetChildIndex(this.xcbToLocation, 0);
            ((System.ComponentModel.ISupportInitialize)(this.bsStores)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.xdgTo)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.bsToStockItems)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.gvwTo)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.xcbFromLocation.Properties)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.bsLocations)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.lupStockItems)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.bsStockItems)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.lupStores)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.gridLookUpEdit1View)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.xcbToLocation.Properties)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.lupStoreLocs)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.gridView1)).EndInit();
            this.ResumeLayout(false);
            this.PerformLayout();

        }

        #endregion

        private DevExpress.XtraEditors.LabelControl labelControl1;
        private DevExpress.XtraEditors.LabelControl labelControl2;
        /// <summary>
        /// RefreshData fills this with the stock-location list.
        /// </summary>
        private System.Windows.Forms.BindingSource bsStores;
        private DevExpress.XtraGrid.GridControl xdgTo;
        /// <summary>
        /// Editable is false and ReadOnly is true, so the grid only displays the destination's
        /// items.
        /// </summary>
        private DevExpress.XtraGrid.Views.Grid.GridView gvwTo;
        /// <summary>
        /// RefreshStoreItems replaces this source's list each time, and the grid follows it.
        /// </summary>
        private System.Windows.Forms.BindingSource bsToStockItems;
        /// <summary>
        /// Sits at the same point and size as btnStopTransfer. The click handlers toggle Visible so
        /// the two swap places.
        /// </summary>
        private DevExpress.XtraEditors.SimpleButton btnTransfer;
        private DevExpress.XtraGrid.Columns.GridColumn colID;
        private DevExpress.XtraGrid.Columns.GridColumn colItemNum;
        private DevExpress.XtraGrid.Columns.GridColumn colDescription;
        private DevExpress.XtraGrid.Columns.GridColumn colStockLocation;
        private DevExpress.XtraGrid.Columns.GridColumn colIsActive;
        private DevExpress.XtraGrid.Columns.GridColumn colStockCode;
        private DevExpress.XtraGrid.Columns.GridColumn colBrand;
        private DevExpress.XtraGrid.Columns.GridColumn colModel;
        private DevExpress.XtraGrid.Columns.GridColumn colSize;
        private DevExpress.XtraGrid.Columns.GridColumn colTrackStock;
        private DevExpress.XtraGrid.Columns.GridColumn colCategoryID;
        private DevExpress.XtraGrid.Columns.GridColumn colTypeID;
        private DevExpress.XtraGrid.Columns.GridColumn colOnHandQty;
        private DevExpress.XtraGrid.Columns.GridColumn colOnOrderQty;
        private DevExpress.XtraGrid.Columns.GridColumn colReOrderQty;
        private DevExpress.XtraGrid.Columns.GridColumn colLocationRow;
        private DevExpress.XtraGrid.Columns.GridColumn colLocationBin;
        private DevExpress.XtraGrid.Columns.GridColumn colLocationBay;
        /// <summary>
        /// ValueMember is ID, so EditValue is a location ID. No change handler is wired, so picking
        /// a source reloads nothing.
        /// </summary>
        private DevExpress.XtraEditors.GridLookUpEdit xcbFromLocation;
        private DevExpress.XtraGrid.Views.Grid.GridView gridLookUpEdit1View;
        /// <summary>
        /// Registered on the From picker together with lupStores. It shows item Description, looked
        /// up by ID from bsStockItems.
        /// </summary>
        private DevExpress.XtraEditors.Repository.RepositoryItemLookUpEdit lupStockItems;
        /// <summary>
        /// RefreshData fills this with every stock item. It feeds lupStockItems.
        /// </summary>
        private System.Windows.Forms.BindingSource bsStockItems;
        private DevExpress.XtraEditors.Repository.RepositoryItemLookUpEdit lupStores;
        /// <summary>
        /// Shared by both pickers, lupStores and lupStoreLocs, so the one assignment in RefreshData
        /// supplies all four.
        /// </summary>
        private System.Windows.Forms.BindingSource bsLocations;
        /// <summary>
        /// Captioned Qty but bound to OnHandQty, so it shows the same value as the hidden
        /// colOnHandQty, in bold as the first visible column.
        /// </summary>
        private DevExpress.XtraGrid.Columns.GridColumn colTransferQty;
        /// <summary>
        /// Its EditValueChanged handler calls RefreshStoreItems, so each new destination reloads
        /// the grid.
        /// </summary>
        private DevExpress.XtraEditors.GridLookUpEdit xcbToLocation;
        private DevExpress.XtraGrid.Views.Grid.GridView gridView1;
        private DevExpress.XtraEditors.Repository.RepositoryItemLookUpEdit lupStoreLocs;
        private DevExpress.XtraGrid.Columns.GridColumn colID1;
        private DevExpress.XtraGrid.Columns.GridColumn colName;
        private DevExpress.XtraGrid.Columns.GridColumn colLocationCode;
        private DevExpress.XtraGrid.Columns.GridColumn colFuelLocation;
        private DevExpress.XtraGrid.Columns.GridColumn colID2;
        private DevExpress.XtraGrid.Columns.GridColumn colToStoreName;
        private DevExpress.XtraGrid.Columns.GridColumn colLocationCode1;
        private DevExpress.XtraGrid.Columns.GridColumn colFuelLocation1;
        private DevExpress.XtraEditors.SimpleButton btnStopTransfer;
    }
}

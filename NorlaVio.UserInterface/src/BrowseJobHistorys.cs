/*
 * Loads job history entries from the business layer into a binding source that feeds a read-only
 * grid, and reloads them on form load, on Refresh and after each delete attempt. New opens the
 * edit form for ID 0 without waiting, while double-clicking a row opens it modally for the focused
 * row's ID. Delete asks for confirmation, looks up the focused row's entry by ID, deletes it and
 * writes an audit line on success. Print applies the grid view's print options and opens a ribbon
 * print preview.
 */
using System;
using System.Windows.Forms;
using System.Collections.Generic;
using DevExpress.XtraBars;
using DevExpress.XtraEditors;
using DevExpress.XtraGrid;
using DevExpress.XtraGrid.Columns;
using DevExpress.XtraGrid.Views.BandedGrid;
using DevExpress.XtraGrid.Views.Base;
using DevExpress.XtraGrid.Views.Grid;
using DevExpress.XtraPrinting;

using BusinessEntities=NorlaVio.BusinessEntities;
using BusinessLogicLayer=NorlaVio.BusinessLogicLayer;

namespace NorlaVio.UserInterface
{
	/// <summary>
	/// Browse window for job history entries: lists them in a grid and lets the user add, edit,
	/// delete and print them.
	/// </summary>
	public class BrowseJobHistorys : DevExpress.XtraEditors.XtraForm
	{
		/// <summary>
		/// Set from the focused row's ID cell just before each delete or edit, and read right after
		/// by the same handler.
		/// </summary>
		private int intID;
		/// <summary>
		/// The list last returned by Find; it is the binding source's data source, so the grid
		/// shows exactly this list until the next RefreshData.
		/// </summary>
		private List<BusinessEntities.JobHistory> JobHistorys;

		private System.ComponentModel.IContainer components;
		/// <summary>
		/// Sits between the list and the grid; it is first typed to JobHistory so the grid's
		/// columns can bind by field name before any data is loaded.
		/// </summary>
		private System.Windows.Forms.BindingSource bsJobHistorys;
		private DevExpress.XtraBars.BarManager barManager;
		private DevExpress.XtraBars.Bar bar1;
		private DevExpress.XtraBars.BarButtonItem btnRefresh;
		private DevExpress.XtraBars.BarButtonItem btnNew;
		private DevExpress.XtraBars.BarButtonItem btnDelete;
		private DevExpress.XtraBars.BarButtonItem btnPrint;
		private DevExpress.XtraBars.BarButtonItem btnClose;
		private DevExpress.XtraBars.BarDockControl barDockControlTop;
		private DevExpress.XtraBars.BarDockControl barDockControlBottom;
		private DevExpress.XtraBars.BarDockControl barDockControlLeft;
		private DevExpress.XtraBars.BarDockControl barDockControlRight;
		private DevExpress.XtraGrid.GridControl xdg;
		private DevExpress.XtraGrid.Views.Grid.GridView gvw;
		private DevExpress.XtraGrid.Columns.GridColumn colID;
		private DevExpress.XtraGrid.Columns.GridColumn colJobID;
		private DevExpress.XtraGrid.Columns.GridColumn colCustomerID;
		private DevExpress.XtraGrid.Columns.GridColumn colEquipmentID;
		private DevExpress.XtraGrid.Columns.GridColumn colEmpID;
		private DevExpress.XtraGrid.Columns.GridColumn colContactWhen;
		private DevExpress.XtraGrid.Columns.GridColumn colNewStatus;
		private DevExpress.XtraGrid.Columns.GridColumn colDetails;
		
		/// <summary>
		/// Builds the controls only; entries are first loaded by the Load handler.
		/// </summary>
		public BrowseJobHistorys()
		{
			InitializeComponent();

			return;
		}

		private void BrowseJobHistorys_Load(object sender, System.EventArgs e)
		{
			RefreshData();

			return;
		}
		
		/// <summary>
		/// Shared by the Load handler, the Refresh button and the delete handler.
		/// </summary>
		private void RefreshData()
		{
			// Commits any pending edit on the binding source before the list behind it is
			// replaced.
			bsJobHistorys.EndEdit();

			// The list is fetched again from the business layer each time, so the grid shows the
			// stored state rather than a cached copy.
			JobHistorys = BusinessLogicLayer.JobHistorys.Find();
			bsJobHistorys.DataSource = JobHistorys;

			return;
		}

		private void btnRefresh_ItemClick(object sender, DevExpress.XtraBars.ItemClickEventArgs e)
		{
			RefreshData();
				
			return;
		}

		private void btnAdd_ItemClick(object sender, DevExpress.XtraBars.ItemClickEventArgs e)
		{
            // Passes 0 where the edit path passes the focused row's ID.
            CRUDJobHistory frmCrudOrg = new CRUDJobHistory(0);
            // Opened modeless, so this list is not reloaded when the form closes; Refresh picks up
            // the change.
            frmCrudOrg.Show();

            return;
		}

		/// <summary>
		/// Works on the focused row only, not on a multi-row selection.
		/// </summary>
		private void btnDelete_ItemClick(object sender, DevExpress.XtraBars.ItemClickEventArgs e)
		{
            // The second button (No) is the default, so pressing Enter does not delete.
            if (XtraMessageBox.Show("Are you sure you want to delete this area?", "Are you sure", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button2) == DialogResult.Yes)
            {
                // get the ID of the selcted row
                intID = Convert.ToInt32(gvw.GetFocusedRowCellValue("ID"));

                // find it
                BusinessEntities.JobHistory obj = BusinessLogicLayer.JobHistorys.FindByID(intID);

                // get rid of it
                if (BusinessLogicLayer.JobHistorys.Delete(obj))
                {
                    // The audit line is written only when Delete reports success, tagged with the
                    // entry's TimeStart and the current user's ID.
                    BusinessLogicLayer.Utils.UpdateAudit("DELETE JobHistory: " + obj.TimeStart, BusinessLogicLayer.GlobalVars.gintUserID);

                }

                // Reloads whether or not the delete succeeded, so the grid matches what is stored.
                RefreshData();
            }

            return;
		}

		/// <summary>
		/// These options are set on every click, just before the preview is built from the grid
		/// view.
		/// </summary>
		private void btnPrint_ItemClick(object sender, DevExpress.XtraBars.ItemClickEventArgs e)
		{
			gvw.OptionsPrint.AllowCancelPrintExport = true;
			// Rebuilds the print document on each preview, so it reflects the grid's current sort
			// and filter.
			gvw.OptionsPrint.AutoResetPrintDocument = true;
			// Columns keep their grid widths instead of being squeezed to the page width.
			gvw.OptionsPrint.AutoWidth = false;
			gvw.OptionsPrint.PrintDetails = true;
			gvw.OptionsPrint.PrintFilterInfo = true;
			gvw.OptionsPrint.PrintFooter = true;
			gvw.OptionsPrint.PrintGroupFooter = true;
			gvw.OptionsPrint.PrintHeader = true;
			gvw.OptionsPrint.PrintHorzLines = true;
			gvw.OptionsPrint.ShowPrintExportProgress = true;
			gvw.OptionsPrint.UsePrintStyles = true;

			gvw.ShowRibbonPrintPreview();
			
			return;
		}

		private void btnClose_ItemClick(object sender, DevExpress.XtraBars.ItemClickEventArgs e)
		{
			this.Close();
			
			return;
		}

		private void gvw_DoubleClick(object sender, System.EventArgs e)
		{
			CrudJobHistory(sender, e);
			
			return;
		}
		
		/// <summary>
		/// Reached from the grid's double-click handler, whose sender is the grid view.
		/// </summary>
		private void CrudJobHistory(Object sender, EventArgs e)
		{
			// Acts only when the event came from a grid view.
			if (sender is BaseView)
			{
				// With no focused row the cell value is null, and Convert.ToInt32 turns that into
				// 0.
				intID = Convert.ToInt32(gvw.GetFocusedRowCellValue("ID"));
                // No RefreshData follows the dialog, so changes made there show only after
                // Refresh.
                CRUDJobHistory frmCrudOrg = new CRUDJobHistory(intID);
                // Opened modally, so this window waits until the edit form closes.
                frmCrudOrg.ShowDialog();
			}

			return;
		}

		/// <summary>
		/// The components container owns the binding source and bar manager, since both were
		/// created with it.
		/// </summary>
		protected override void Dispose(bool disposing)
		{
			if (disposing && components != null)
			{
				components.Dispose();
			}
			base.Dispose(disposing);
		}

		/// <summary>
		/// The ID column's field name must stay "ID", because the delete and edit handlers read the
		/// focused row's cell by that name. The view is set non-editable, so a double-click opens
		/// the edit form rather than a cell editor.
		/// </summary>
		private void InitializeComponent()
		{
			components = new System.ComponentModel.Container();
			bsJobHistorys = new System.Windows.Forms.BindingSource(components);
			barManager = new DevExpress.XtraBars.BarManager(components);
			bar1 = new DevExpress.XtraBars.Bar();
			btnRefresh = new DevExpress.XtraBars.BarButtonItem();
			btnNew = new DevExpress.XtraBars.BarButtonItem();
			btnDelete = new DevExpress.XtraBars.BarButtonItem();
			btnPrint = new DevExpress.XtraBars.BarButtonItem();
			btnClose = new DevExpress.XtraBars.BarButtonItem();
			barDockControlTop = new DevExpress.XtraBars.BarDockControl();
			barDockControlBottom = new DevExpress.XtraBars.BarDockControl();
			barDockControlLeft = new DevExpress.XtraBars.BarDockControl();
			barDockControlRight = new DevExpress.XtraBars.BarDockControl();
			xdg = new DevExpress.XtraGrid.GridControl();
			gvw = new DevExpress.XtraGrid.Views.Grid.GridView();
			colID = new DevExpress.XtraGrid.Columns.GridColumn();
			colJobID = new DevExpress.XtraGrid.Columns.GridColumn();
			colCustomerID = new DevExpress.XtraGrid.Columns.GridColumn();
			colEquipmentID = new DevExpress.XtraGrid.Columns.GridColumn();
			colEmpID = new DevExpress.XtraGrid.Columns.GridColumn();
			colContactWhen = new DevExpress.XtraGrid.Columns.GridColumn();
			colNewStatus = new DevExpress.XtraGrid.Columns.GridColumn();
			colDetails = new DevExpress.XtraGrid.Columns.GridColumn();
			((System.ComponentModel.ISupportInitialize)(bsJobHistorys)).BeginInit();
			((System.ComponentModel.ISupportInitialize)(barManager)).BeginInit();
			((System.ComponentModel.ISupportInitialize)(xdg)).BeginInit();
			((System.ComponentModel.ISupportInitialize)(gvw)).BeginInit();
			this.SuspendLayout();
			// 
			// bsJobHistorys
			// 
			bsJobHistorys.DataSource = typeof(BusinessEntities.JobHistory);
			// 
			// barManager
			// 
			barManager.Bars.AddRange(new DevExpress.XtraBars.Bar[] { bar1 });
			barManager.DockControls.Add(barDockControlTop);
			barManager.DockControls.Add(barDockControlBottom);
			barManager.DockControls.Add(barDockControlLeft);
			barManager.DockControls.Add(barDockControlRight);
			barManager.Form = this;
			barManager.HideBarsWhenMerging = false;
			barManager.Items.AddRange(new DevExpress.XtraBars.BarItem[] { btnRefresh, btnNew, btnDelete, btnPrint, btnClose });
			barManager.MaxItemId = 6;
			// 
			// bar1
			// 
			bar1.BarName = "Tools";
			bar1.DockCol = 0;
			bar1.DockRow = 0;
			bar1.DockStyle = DevExpress.XtraBars.BarDockStyle.Top;
			bar1.LinksPersistInfo.AddRange(new DevExpress.XtraBars.LinkPersistInfo[] {
				new DevExpress.XtraBars.LinkPersistInfo(btnRefresh),
				new DevExpress.XtraBars.LinkPersistInfo(btnNew),
				new DevExpress.XtraBars.LinkPersistInfo(btnDelete),
				new DevExpress.XtraBars.LinkPersistInfo(btnPrint),
				new DevExpress.XtraBars.LinkPersistInfo(btnClose)});
			bar1.OptionsBar.UseWholeRow = true;
			bar1.Text = "Tools";
			// 
			// btnRefresh
			// 
			btnRefresh.Caption = "Refresh";
			btnRefresh.Glyph = Properties.Resources.Refresh;
			btnRefresh.Id = 0;
			btnRefresh.Name = "btnRefresh";
			btnRefresh.ItemClick += new DevExpress.XtraBars.ItemClickEventHandler(btnRefresh_ItemClick);
			// 
			// btnNew
			// 
			btnNew.Caption = "New";
			btnNew.Glyph = Properties.Resources.Add;
			btnNew.Id = 0;
			btnNew.Name = "btnNew";
			btnNew.ItemClick += new DevExpress.XtraBars.ItemClickEventHandler(btnAdd_ItemClick);
			// 
			// btnDelete
			// 
			btnDelete.Caption = "Delete";
			btnDelete.Glyph = Properties.Resources.Delete;
			btnDelete.Id = 0;
			btnDelete.Name = "btnDelete";
			btnDelete.ItemClick += new DevExpress.XtraBars.ItemClickEventHandler(btnDelete_ItemClick);
			// 
			// btnPrint
			// 
			btnPrint.Caption = "Print";
			btnPrint.Glyph = Properties.Resources.Print;
			btnPrint.Id = 0;
			btnPrint.Name = "btnPrint";
			btnPrint.ItemClick += new DevExpress.XtraBars.ItemClickEventHandler(btnPrint_ItemClick);
			// 
			// btnClose
			// 
			btnClose.Alignment = DevExpress.XtraBars.BarItemLinkAlignment.Right;
			btnClose.Caption = "Close";
			btnClose.Glyph = Properties.Resources.Exit;
			btnClose.Id = 0;
			btnClose.Name = "btnClose";
			btnClose.ItemClick += new DevExpress.XtraBars.ItemClickEventHandler(btnClose_ItemClick);
			// 
			// barDockControlTop
			// 
			barDockControlTop.CausesValidation = false;
			barDockControlTop.Dock = System.Windows.Forms.DockStyle.Top;
			barDockControlTop.Location = new System.Drawing.Point(0, 0);
			barDockControlTop.Size = new System.Drawing.Size(800, 39);
			// 
			// barDockControlBottom
			// 
			barDockControlBottom.CausesValidation = false;
			barDockControlBottom.Dock = System.Windows.Forms.DockStyle.Bottom;
			barDockControlBottom.Location = new System.Drawing.Point(0, 600);
			barDockControlBottom.Size = new System.Drawing.Size(800, 0);
			// 
			// barDockControlLeft
			// 
			barDockControlLeft.CausesValidation = false;
			barDockControlLeft.Dock = System.Windows.Forms.DockStyle.Left;
			barDockControlLeft.Location = new System.Drawing.Point(0, 39);
			barDockControlLeft.Size = new System.Drawing.Size(0, 561);
			// 
			// barDockControlRight
			// 
			barDockControlRight.CausesValidation = false;
			barDockControlRight.Dock = System.Windows.Forms.DockStyle.Right;
			barDockControlRight.Location = new System.Drawing.Point(800, 39);
			barDockControlRight.Size = new System.Drawing.Size(0, 561);
			// 
			// xdg
			// 
			xdg.DataSource = bsJobHistorys;
			xdg.Dock = System.Windows.Forms.DockStyle.Fill;
			xdg.Location = new System.Drawing.Point(0, 39);
			xdg.MainView = gvw;
			xdg.MenuManager = barManager;
			xdg.Name = "xdg";
			xdg.Size = new System.Drawing.Size(800, 561);
			xdg.TabIndex = 10;
			xdg.ViewCollection.AddRange(new DevExpress.XtraGrid.Views.Base.BaseView[] { gvw });
			// 
			// gvw
			// 
			gvw.Appearance.HeaderPanel.Options.UseTextOptions = true;
			gvw.Appearance.HeaderPanel.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center;
			gvw.Appearance.HeaderPanel.TextOptions.WordWrap = DevExpress.Utils.WordWrap.Wrap;
			gvw.ColumnPanelRowHeight = 35;
			gvw.Columns.AddRange(new DevExpress.XtraGrid.Columns.GridColumn[] {
				colID,
				colJobID,
				colCustomerID,
				colEquipmentID,
				colEmpID,
				colContactWhen,
				colNewStatus,
				colDetails});
			gvw.FocusRectStyle = DevExpress.XtraGrid.Views.Grid.DrawFocusRectStyle.RowFocus;
			gvw.GridControl = xdg;
			gvw.GroupFormat = "[#image]{1} {2}";
			gvw.Name = "gvw";
			gvw.OptionsBehavior.AllowIncrementalSearch = true;
			gvw.OptionsBehavior.Editable = false;
			gvw.OptionsView.ColumnAutoWidth = false;
			gvw.OptionsView.EnableAppearanceEvenRow = true;
			gvw.OptionsView.EnableAppearanceOddRow = true;
			gvw.OptionsView.ShowFooter = true;
			gvw.DoubleClick += new System.EventHandler(gvw_DoubleClick);
			// 
			// colID
			// 
			colID.FieldName = "ID";
			colID.Name = "colID";
			colID.Visible = true;
			colID.VisibleIndex = 0;
			colID.Width = 100;
			// 
			// colJobID
			// 
			colJobID.Caption = "JobID";
			colJobID.FieldName = "JobID";
			colJobID.Name = "colJobID";
			colJobID.Visible = true;
			colJobID.VisibleIndex = 1;
			colJobID.Width = 100;
			// 
			// colCustomerID
			// 
			colCustomerID.Caption = "CustomerID";
			colCustomerID.FieldName = "CustomerID";
			colCustomerID.Name = "colCustomerID";
			colCustomerID.Visible = true;
			colCustomerID.VisibleIndex = 2;
			colCustomerID.Width = 100;
			// 
			// colEquipmentID
			// 
			colEquipmentID.Caption = "EquipmentID";
			colEquipmentID.FieldName = "EquipmentID";
			colEquipmentID.Name = "colEquipmentID";
			colEquipmentID.Visible = true;
			colEquipmentID.VisibleIndex = 3;
			colEquipmentID.Width = 100;
			// 
			// colEmpID
			// 
			colEmpID.Caption = "EmpID";
			colEmpID.FieldName = "EmpID";
			colEmpID.Name = "colEmpID";
			colEmpID.Visible = true;
			colEmpID.VisibleIndex = 4;
			colEmpID.Width = 100;
			// 
			// colContactWhen
			// 
			colContactWhen.Caption = "ContactWhen";
			colContactWhen.FieldName = "ContactWhen";
			colContactWhen.Name = "colContactWhen";
			colContactWhen.Visible = true;
			colContactWhen.VisibleIndex = 5;
			colContactWhen.Width = 100;
			// 
			// colNewStatus
			// 
			colNewStatus.Caption = "NewStatus";
			colNewStatus.FieldName = "NewStatus";
			colNewStatus.Name = "colNewStatus";
			colNewStatus.Visible = true;
			colNewStatus.VisibleIndex = 6;
			colNewStatus.Width = 100;
			// 
			// colDetails
			// 
			colDetails.Caption = "Details";
			colDetails.FieldName = "Details";
			colDetails.Name = "colDetails";
			colDetails.Visible = true;
			colDetails.VisibleIndex = 7;
			colDetails.Width = 100;
			// 
			// BrowseJobHistorys
			// 
			this.AutoScaleDimensions = new System.Drawing.SizeF(6F, 13F);
			this.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font;
			this.ClientSize = new System.Drawing.Size(800, 600);
			this.ControlBox = false;
			this.Controls.Add(xdg);
			this.Controls.Add(barDockControlLeft);
			this.Controls.Add(barDockControlRight);
			this.Controls.Add(barDockControlBottom);
			this.Controls.Add(barDockControlTop);
			this.Name = "BrowseJobHistorys";
			this.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent;
			this.Text = "Browse JobHistorys";
			this.Load += new System.EventHandler(BrowseJobHistorys_Load);
			((System.ComponentModel.ISupportInitialize)(bsJobHistorys)).EndInit();
			((System.ComponentModel.ISupportInitialize)(barManager)).EndInit();
			((System.ComponentModel.ISupportInitialize)(xdg)).EndInit();
			((System.ComponentModel.ISupportInitialize)(gvw)).EndInit();
			this.ResumeLayout(false);
		}
	}
}

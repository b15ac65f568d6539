/*
 * Shows all notifications in a read-only grid, filled when the form loads and again whenever
 * Refresh is clicked. Each load stores the list from BusinessLogicLayer.Notifications.Find in
 * Notifications and binds it through bsNotifications to the grid xdg, whose view gvw sorts rows
 * newest first by NotificationDateTime. Double-clicking a row opens CRUDNotification as a modal
 * dialog for that row's ID and reloads the list once the dialog closes. Print sets the view's
 * print options and then opens a ribbon print preview.
 */
using System;
using System.Collections.Generic;
using System.ComponentModel;
using System.Drawing;
using System.Windows.Forms;

namespace NorlaVio.UserInterface
{
    public class BrowseNotifications : DevExpress.XtraEditors.XtraForm
    {
        private int intID = 0;
        /// <summary>
        /// Holds the list from the most recent Find; each refresh replaces it with a new list
        /// rather than changing it.
        /// </summary>
        List<BusinessEntities.Notification> Notifications;
        public string layoutFile;

        private IContainer components;
        private BindingSource bsNotifications;
        private BindingSource bsLayouts;
        private DevExpress.XtraBars.BarManager barManager;
        private DevExpress.XtraBars.Bar bar1;
        private DevExpress.XtraBars.BarButtonItem btnRefresh;
        private DevExpress.XtraBars.BarButtonItem btnPrint;
        private DevExpress.XtraBars.BarButtonItem btnClose;
        private DevExpress.XtraBars.BarDockControl barDockControlTop;
        private DevExpress.XtraBars.BarDockControl barDockControlBottom;
        private DevExpress.XtraBars.BarDockControl barDockControlLeft;
        private DevExpress.XtraBars.BarDockControl barDockControlRight;
        private DevExpress.XtraGrid.GridControl xdg;
        private DevExpress.XtraGrid.Views.Grid.GridView gvw;
        private DevExpress.XtraGrid.Columns.GridColumn colID;
        private DevExpress.XtraGrid.Columns.GridColumn colNotificationType;
        private DevExpress.XtraGrid.Columns.GridColumn colNotificationReference;
        private DevExpress.XtraGrid.Columns.GridColumn colNotificationTo;
        private DevExpress.XtraGrid.Columns.GridColumn colNotificationAddress;
        private DevExpress.XtraGrid.Columns.GridColumn colNotificationDateTime;
        private DevExpress.XtraGrid.Columns.GridColumn colMessage;

        public BrowseNotifications()
        {
            // Must run before Load, since RefreshData relies on bsNotifications already existing
            // and being bound to the grid.
            InitializeComponent();
        }

        private void BrowseNotifications_Load(object sender, EventArgs e)
        {
            RefreshData();
        }

        /// <summary>
        /// Queries the data again on every call and assigns the new list as the binding source's
        /// DataSource, so the bound grid rebinds and shows changes saved in the dialog.
        /// </summary>
        private void RefreshData()
        {
            Notifications = BusinessLogicLayer.Notifications.Find();
            bsNotifications.DataSource = Notifications;
        }

        private void btnRefresh_ItemClick(object sender, DevExpress.XtraBars.ItemClickEventArgs e)
        {
            RefreshData();
        }

        private void btnAdd_ItemClick(object sender, DevExpress.XtraBars.ItemClickEventArgs e)
        {
            CRUDNotification crudNotification = new CRUDNotification(0,0);
            crudNotification.Show();
        }

        private void btnDelete_ItemClick(object sender, DevExpress.XtraBars.ItemClickEventArgs e)
        {
            if (DevExpress.XtraEditors.XtraMessageBox.Show("Are you sure you want to delete this Notification?",
                @"Are you sure", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button2) == DialogResult.Yes)
            {
                intID = Convert.ToInt32(gvw.GetFocusedRowCellValue("ID"));
                BusinessEntities.Notification notification = BusinessLogicLayer.Notifications.FindByID(intID);
                if (BusinessLogicLayer.Notifications.Delete(notification))
                {
                    BusinessLogicLayer.Utils.UpdateAudit("DELETE Notification: " + notification.NotificationAddress, BusinessLogicLayer.GlobalVars.gintUserID);
                }
                RefreshData();
            }
        }

        private void btnPrint_ItemClick(object sender, DevExpress.XtraBars.ItemClickEventArgs e)
        {
            // These options are applied on each click, just before the preview is built; AutoWidth
            // false keeps the on-screen column widths instead of stretching the columns to the
            // page.
            this.gvw.OptionsPrint.AllowCancelPrintExport = true;
            this.gvw.OptionsPrint.AutoResetPrintDocument = true;
            this.gvw.OptionsPrint.AutoWidth = false;
            this.gvw.OptionsPrint.PrintDetails = true;
            this.gvw.OptionsPrint.PrintFilterInfo = true;
            this.gvw.OptionsPrint.PrintFooter = true;
            this.gvw.OptionsPrint.PrintGroupFooter = true;
            this.gvw.OptionsPrint.PrintHeader = true;
            this.gvw.OptionsPrint.PrintHorzLines = true;
            this.gvw.OptionsPrint.ShowPrintExportProgress = true;
            this.gvw.OptionsPrint.UsePrintStyles = true;
            this.gvw.ShowRibbonPrintPreview();
        }

        private void btnClose_ItemClick(object sender, DevExpress.XtraBars.ItemClickEventArgs e)
        {
            Dispose(true);
            Close();
        }

        private void gvw_DoubleClick(object sender, EventArgs e)
        {
            CrudNotification(sender, e);
        }

        private void CrudNotification(object sender, EventArgs e)
        {
            // Only calls whose sender is a grid view read the focused row; gvw_DoubleClick passes
            // the view as sender.
            if (sender is DevExpress.XtraGrid.Views.Base.BaseView)
            {
                // If no row is focused, the cell value is null and Convert.ToInt32 turns it into
                // 0.
                int intId = Convert.ToInt32(gvw.GetFocusedRowCellValue("ID"));
                // SMS rows pass the ID as the second constructor argument and all other types pass
                // it as the first, with 0 in the other slot. For example, an SMS row with ID 15
                // opens CRUDNotification(0, 15), while any other type with ID 15 opens
                // CRUDNotification(15, 0).
                if (Convert.ToString(gvw.GetFocusedRowCellValue("NotificationType")) == "SMS")
                {
                    // The using block disposes the dialog as soon as ShowDialog returns.
                    using (var frm = new CRUDNotification(0, intId))
                    {
                        frm.ShowDialog();
                    }
                }
                else
                {
                    using (var frm = new CRUDNotification(intId, 0))
                    {
                        frm.ShowDialog();
                    }
                }
                // Reloads after either dialog closes, so edits made there appear in the grid.
                RefreshData();
            }
        }

        /// <summary>
        /// The binding sources and bar manager were created with components as their container, so
        /// disposing components releases them too.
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
        /// Each BeginInit is paired with an EndInit at the end, and SuspendLayout with
        /// ResumeLayout, so every component finishes initializing only after all of its properties
        /// are set.
        /// </summary>
        private void InitializeComponent()
        {
            this.components = new Container();
            this.bsNotifications = new BindingSource(this.components);
            this.bsLayouts = new BindingSource(this.components);
            this.barManager = new DevExpress.XtraBars.BarManager(this.components);
            this.bar1 = new DevExpress.XtraBars.Bar();
            this.btnRefresh = new DevExpress.XtraBars.BarButtonItem();
            this.btnPrint = new DevExpress.XtraBars.BarButtonItem();
            this.btnClose = new DevExpress.XtraBars.BarButtonItem();
            this.barDockControlTop = new DevExpress.XtraBars.BarDockControl();
            this.barDockControlBottom = new DevExpress.XtraBars.BarDockControl();
            this.barDockControlLeft = new DevExpress.XtraBars.BarDockControl();
            this.barDockControlRight = new DevExpress.XtraBars.BarDockControl();
            this.xdg = new DevExpress.XtraGrid.GridControl();
            this.gvw = new DevExpress.XtraGrid.Views.Grid.GridView();
            this.colID = new DevExpress.XtraGrid.Columns.GridColumn();
            this.colNotificationType = new DevExpress.XtraGrid.Columns.GridColumn();
            this.colNotificationReference = new DevExpress.XtraGrid.Columns.GridColumn();
            this.colNotificationTo = new DevExpress.XtraGrid.Columns.GridColumn();
            this.colNotificationAddress = new DevExpress.XtraGrid.Columns.GridColumn();
            this.colNotificationDateTime = new DevExpress.XtraGrid.Columns.GridColumn();
            this.colMessage = new DevExpress.XtraGrid.Columns.GridColumn();
            ((ISupportInitialize)(this.bsNotifications)).BeginInit();
            ((ISupportInitialize)(this.bsLayouts)).BeginInit();
            ((ISupportInitialize)(this.barManager)).BeginInit();
            ((ISupportInitialize)(this.xdg)).BeginInit();
            ((ISupportInitialize)(this.gvw)).BeginInit();
            this.SuspendLayout();
            // 
            // bsNotifications
            // 
            this.bsNotifications.DataSource = typeof(BusinessEntities.Notification);
            // 
            // bsLayouts
            // 
            this.bsLayouts.DataSource = typeof(BusinessEntities.Layout);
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
            this.btnRefresh,
            this.btnPrint,
            this.btnClose});
            this.barManager.MaxItemId = 6;
            // 
            // bar1
            // 
            this.bar1.BarName = "Tools";
            this.bar1.DockCol = 0;
            this.bar1.DockRow = 0;
            this.bar1.DockStyle = DevExpress.XtraBars.BarDockStyle.Top;
            this.bar1.LinksPersistInfo.AddRange(new DevExpress.XtraBars.LinkPersistInfo[] {
            new DevExpress.XtraBars.LinkPersistInfo(this.btnRefresh),
            new DevExpress.XtraBars.LinkPersistInfo(this.btnPrint),
            new DevExpress.XtraBars.LinkPersistInfo(this.btnClose)});
            this.bar1.OptionsBar.UseWholeRow = true;
            this.bar1.Text = "Tools";
            // 
            // btnRefresh
            // 
            this.btnRefresh.Caption = "Refresh";
            this.btnRefresh.Glyph = global::NorlaVio.UserInterface.Properties.Resources.Refresh;
            this.btnRefresh.Id = 0;
            this.btnRefresh.Name = "btnRefresh";
            this.btnRefresh.ItemClick += new DevExpress.XtraBars.ItemClickEventHandler(this.btnRefresh_ItemClick);
            // 
            // btnPrint
            // 
            this.btnPrint.Caption = "Print";
            this.btnPrint.Glyph = global::NorlaVio.UserInterface.Properties.Resources.Print;
            this.btnPrint.Id = 0;
            this.btnPrint.Name = "btnPrint";
            this.btnPrint.ItemClick += new DevExpress.XtraBars.ItemClickEventHandler(this.btnPrint_ItemClick);
            // 
            // btnClose
            // 
            this.btnClose.Alignment = DevExpress.XtraBars.BarItemLinkAlignment.Right;
            this.btnClose.Caption = "Close";
            this.btnClose.Glyph = global::NorlaVio.UserInterface.Properties.Resources.Exit;
            this.btnClose.Id = 0;
            this.btnClose.Name = "btnClose";
            this.btnClose.ItemClick += new DevExpress.XtraBars.ItemClickEventHandler(this.btnClose_ItemClick);
            // 
            // barDockControlTop
            // 
            this.barDockControlTop.CausesValidation = false;
            this.barDockControlTop.Dock = DockStyle.Top;
            this.barDockControlTop.Location = new Point(0, 0);
            this.barDockControlTop.Size = new Size(838, 40);
            // 
            // barDockControlBottom
            // 
            this.barDockControlBottom.CausesValidation = false;
            this.barDockControlBottom.Dock = DockStyle.Bottom;
            this.barDockControlBottom.Location = new Point(0, 600);
            this.barDockControlBottom.Size = new Size(838, 0);
            // 
            // barDockControlLeft
            // 
            this.barDockControlLeft.CausesValidation = false;
            this.barDockControlLeft.Dock = DockStyle.Left;
            this.barDockControlLeft.Location = new Point(0, 40);
            this.barDockControlLeft.Size = new Size(0, 560);
            // 
            // barDockControlRight
            // 
            this.barDockControlRight.CausesValidation = false;
            this.barDockControlRight.Dock = DockStyle.Right;
            this.barDockControlRight.Location = new Point(838, 40);
            this.barDockControlRight.Size = new Size(0, 560);
            // 
            // xdg
            // 
            this.xdg.DataSource = this.bsNotifications;
            this.xdg.Dock = DockStyle.Fill;
            this.xdg.Location = new Point(0, 40);
            this.xdg.MainView = this.gvw;
            this.xdg.MenuManager = this.barManager;
            this.xdg.Name = "xdg";
            this.xdg.Size = new Size(838, 560);
            this.xdg.TabIndex = 10;
            this.xdg.ViewCollection.AddRange(new DevExpress.XtraGrid.Views.Base.BaseView[] {
            this.gvw});
            // 
            // gvw
            // 
            this.gvw.Appearance.HeaderPanel.Options.UseTextOptions = true;
            this.gvw.Appearance.HeaderPanel.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center;
            this.gvw.Appearance.HeaderPanel.TextOptions.WordWrap = DevExpress.Utils.WordWrap.Wrap;
            this.gvw.ColumnPanelRowHeight = 35;
            this.gvw.Columns.AddRange(new DevExpress.XtraGrid.Columns.GridColumn[] {
            this.colID,
            this.colNotificationType,
            this.colNotificationReference,
            this.colNotificationTo,
            this.colNotificationAddress,
            this.colNotificationDateTime,
            this.colMessage});
            this.gvw.FocusRectStyle = DevExpress.XtraGrid.Views.Grid.DrawFocusRectStyle.RowFocus;
            this.gvw.GridControl = this.xdg;
            this.gvw.GroupFormat = "[#image]{1} {2}";
            this.gvw.Name = "gvw";
            this.gvw.OptionsBehavior.AllowIncrementalSearch = true;
            this.gvw.OptionsBehavior.Editable = false;
            this.gvw.OptionsView.ColumnAutoWidth = false;
            this.gvw.OptionsView.EnableAppearanceEvenRow = true;
            this.gvw.OptionsView.EnableAppearanceOddRow = true;
            this.gvw.OptionsView.ShowFooter = true;
            this.gvw.SortInfo.AddRange(new DevExpress.XtraGrid.Columns.GridColumnSortInfo[] {
            new DevExpress.XtraGrid.Columns.GridColumnSortInfo(this.colNotificationDateTime, DevExpress.Data.ColumnSortOrder.Descending)});
            this.gvw.DoubleClick += new EventHandler(this.gvw_DoubleClick);
            // 
            // colID
            // 
            this.colID.FieldName = "ID";
            this.colID.Name = "colID";
            this.colID.Visible = true;
            this.colID.VisibleIndex = 6;
            this.colID.Width = 35;
            // 
            // colNotificationType
            // 
            this.colNotificationType.Caption = "Type";
            this.colNotificationType.FieldName = "NotificationType";
            this.colNotificationType.Name = "colNotificationType";
            this.colNotificationType.Visible = true;
            this.colNotificationType.VisibleIndex = 2;
            this.colNotificationType.Width = 70;
            // 
            // colNotificationReference
            // 
            this.colNotificationReference.Caption = "Reference #";
            this.colNotificationReference.FieldName = "NotificationReference";
            this.colNotificationReference.Name = "colNotificationReference";
            this.colNotificationReference.Visible = true;
            this.colNotificationReference.VisibleIndex = 1;
            this.colNotificationReference.Width = 100;
            // 
            // colNotificationTo
            // 
            this.colNotificationTo.Caption = "To";
            this.colNotificationTo.FieldName = "NotificationTo";
            this.colNotificationTo.Name = "colNotificationTo";
            this.colNotificationTo.Visible = true;
            this.colNotificationTo.VisibleIndex = 3;
            this.colNotificationTo.Width = 100;
            // 
            // colNotificationAddress
            // 
            this.colNotificationAddress.Caption = "Address";
            this.colNotificationAddress.FieldName = "NotificationAddress";
            this.colNotificationAddress.Name = "colNotificationAddress";
            this.colNotificationAddress.Visible = true;
            this.colNotificationAddress.VisibleIndex = 4;
            this.colNotificationAddress.Width = 100;
            // 
            // colNotificationDateTime
            // 
            this.colNotificationDateTime.Caption = "Date/Time";
            this.colNotificationDateTime.FieldName = "NotificationDateTime";
            this.colNotificationDateTime.Name = "colNotificationDateTime";
            this.colNotificationDateTime.Visible = true;
            this.colNotificationDateTime.VisibleIndex = 0;
            this.colNotificationDateTime.Width = 70;
            // 
            // colMessage
            // 
            this.colMessage.Caption = "Message";
            this.colMessage.FieldName = "Message";
            this.colMessage.Name = "colMessage";
            this.colMessage.Visible = true;
            this.colMessage.VisibleIndex = 5;
            this.colMessage.Width = 368;
            // 
            // BrowseNotifications
            // 
            this.AutoScaleDimensions = new SizeF(6F, 13F);
            this.AutoScaleMode = AutoScaleMode.Font;
            this.ClientSize = new Size(838, 600);
            this.ControlBox = false;
            this.Controls.Add(this.xdg);
            this.Controls.Add(this.barDockControlLeft);
            this.Controls.Add(this.barDockControlRight);
            this.Controls.Add(this.barDockControlBottom);
            this.Controls.Add(this.barDockControlTop);
            this.MinimizeBox = false;
            this.Name = "BrowseNotifications";
            this.StartPosition = FormStartPosition.CenterScreen;
            this.Text = "Browse Notifications";
            this.Load += new EventHandler(this.BrowseNotifications_Load);
            ((ISupportInitialize)(this.bsNotifications)).EndInit();
            ((ISupportInitialize)(this.bsLayouts)).EndInit();
            ((ISupportInitialize)(this.barManager)).EndInit();
            ((ISupportInitialize)(this.xdg)).EndInit();
            ((ISupportInitialize)(this.gvw)).EndInit();
            this.ResumeLayout(false);
        }
    }
}

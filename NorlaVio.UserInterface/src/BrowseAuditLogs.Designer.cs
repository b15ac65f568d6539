namespace NorlaVio.UserInterface
{
    partial class BrowseAuditLogs
    {
        private System.ComponentModel.IContainer components;
        private System.Windows.Forms.BindingSource bsAuditLogs;
        private System.Windows.Forms.BindingSource bsEmployees;
        private DevExpress.XtraGrid.GridControl xdg;
        private DevExpress.XtraGrid.Views.Grid.GridView gvw;
        private DevExpress.XtraGrid.Columns.GridColumn colID;
        private DevExpress.XtraGrid.Columns.GridColumn colActivityDate;
        private DevExpress.XtraGrid.Columns.GridColumn colActivityType;
        private DevExpress.XtraGrid.Columns.GridColumn colEmpID;
        private DevExpress.XtraEditors.Repository.RepositoryItemLookUpEdit lupEmps;
        private DevExpress.XtraGrid.Columns.GridColumn colWSID;
        private DevExpress.XtraGrid.Columns.GridColumn colActivityTime;
        private DevExpress.XtraEditors.Repository.RepositoryItemTimeEdit timeActivity;

        protected override void Dispose(bool disposing)
        {
            if (disposing && (components != null))
            {
                components.Dispose();
            }
            base.Dispose(disposing);
        }

        #region Windows Form Designer generated code

        private void InitializeComponent()
        {
            this.bsAuditLogs = new System.Windows.Forms.BindingSource();
            this.bsEmployees = new System.Windows.Forms.BindingSource();
            this.xdg = new DevExpress.XtraGrid.GridControl();
            this.gvw = new DevExpress.XtraGrid.Views.Grid.GridView();
            this.colID = new DevExpress.XtraGrid.Columns.GridColumn();
            this.colActivityDate = new DevExpress.XtraGrid.Columns.GridColumn();
            this.colActivityType = new DevExpress.XtraGrid.Columns.GridColumn();
            this.colEmpID = new DevExpress.XtraGrid.Columns.GridColumn();
            this.lupEmps = new DevExpress.XtraEditors.Repository.RepositoryItemLookUpEdit();
            this.colWSID = new DevExpress.XtraGrid.Columns.GridColumn();
            this.colActivityTime = new DevExpress.XtraGrid.Columns.GridColumn();
            this.timeActivity = new DevExpress.XtraEditors.Repository.RepositoryItemTimeEdit();
            ((System.ComponentModel.ISupportInitialize)(this.bsAuditLogs)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.bsEmployees)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.xdg)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.gvw)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.lupEmps)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.timeActivity)).BeginInit();
            this.SuspendLayout();
            // 
            // bsAuditLogs
            // 
            this.bsAuditLogs.DataSource = typeof(NorlaVio.BusinessEntities.AuditLog);
            // 
            // bsEmployees
            // 
            this.bsEmployees.DataSource = typeof(NorlaVio.BusinessEntities.Employee);
            // 
            // xdg
            // 
            this.xdg.DataSource = this.bsAuditLogs;
            this.xdg.Dock = System.Windows.Forms.DockStyle.Fill;
            this.xdg.Location = new System.Drawing.Point(0, 0);
            this.xdg.MainView = this.gvw;
            this.xdg.Name = "xdg";
            this.xdg.RepositoryItems.AddRange(new DevExpress.XtraEditors.Repository.RepositoryItem[] {
            this.lupEmps,
            this.timeActivity});
            this.xdg.Size = new System.Drawing.Size(739, 653);
            this.xdg.TabIndex = 0;
            this.xdg.ViewCollection.AddRange(new DevExpress.XtraGrid.Views.Base.BaseView[] {
            this.gvw});
            // 
            // gvw
            // 
            this.gvw.Columns.AddRange(new DevExpress.XtraGrid.Columns.GridColumn[] {
            this.colID,
            this.colActivityDate,
            this.colActivityType,
            this.colEmpID,
            this.colWSID,
            this.colActivityTime});
            this.gvw.FocusRectStyle = DevExpress.XtraGrid.Views.Grid.DrawFocusRectStyle.RowFocus;
            this.gvw.GridControl = this.xdg;
            this.gvw.GroupSummary.AddRange(new DevExpress.XtraGrid.GridSummaryItem[] {
            new DevExpress.XtraGrid.GridGroupSummaryItem(DevExpress.Data.SummaryItemType.Count, "ID", null, "")});
            this.gvw.Name = "gvw";
            this.gvw.OptionsBehavior.AllowIncrementalSearch = true;
            this.gvw.OptionsBehavior.Editable = false;
            this.gvw.OptionsView.ColumnAutoWidth = false;
            this.gvw.OptionsView.EnableAppearanceEvenRow = true;
            this.gvw.OptionsView.EnableAppearanceOddRow = true;
            this.gvw.OptionsView.ShowFooter = true;
            this.gvw.SortInfo.AddRange(new DevExpress.XtraGrid.Columns.GridColumnSortInfo[] {
            new DevExpress.XtraGrid.Columns.GridColumnSortInfo(this.colActivityDate, DevExpress.Data.ColumnSortOrder.Descending),
            new DevExpress.XtraGrid.Columns.GridColumnSortInfo(this.colActivityType, DevExpress.Data.ColumnSortOrder.Descending)});
            this.gvw.KeyDown += new System.Windows.Forms.KeyEventHandler(this.gvw_KeyDown);
            this.gvw.DoubleClick += new System.EventHandler(this.gvw_DoubleClick);
            // 
            // colID
            // 
            this.colID.FieldName = "ID";
            this.colID.Name = "colID";
            // 
            // colActivityDate
            // 
            this.colActivityDate.FieldName = "ActivityDate";
            this.colActivityDate.Name = "colActivityDate";
            this.colActivityDate.Visible = true;
            this.colActivityDate.VisibleIndex = 0;
            this.colActivityDate.Width = 97;
            // 
            // colActivityType
            // 
            this.colActivityType.FieldName = "ActivityType";
            this.colActivityType.Name = "colActivityType";
            this.colActivityType.Visible = true;
            this.colActivityType.VisibleIndex = 2;
            this.colActivityType.Width = 434;
            // 
            // colEmpID
            // 
            this.colEmpID.Caption = "Who";
            this.colEmpID.ColumnEdit = this.lupEmps;
            this.colEmpID.FieldName = "EmpID";
            this.colEmpID.Name = "colEmpID";
            this.colEmpID.Visible = true;
            this.colEmpID.VisibleIndex = 3;
            this.colEmpID.Width = 116;
            // 
            // lupEmps
            // 
            this.lupEmps.AutoHeight = false;
            this.lupEmps.Buttons.AddRange(new DevExpress.XtraEditors.Controls.EditorButton[] {
            new DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)});
            this.lupEmps.DataSource = this.bsEmployees;
            this.lupEmps.DisplayMember = "AKA";
            this.lupEmps.Name = "lupEmps";
            this.lupEmps.NullText = "";
            this.lupEmps.ValueMember = "ID";
            // 
            // colWSID
            // 
            this.colWSID.Caption = "W/S";
            this.colWSID.FieldName = "WSID";
            this.colWSID.Name = "colWSID";
            this.colWSID.Visible = true;
            this.colWSID.VisibleIndex = 4;
            this.colWSID.Width = 337;
            // 
            // colActivityTime
            // 
            this.colActivityTime.Caption = "Time";
            this.colActivityTime.ColumnEdit = this.timeActivity;
            this.colActivityTime.FieldName = "ActivityDate";
            this.colActivityTime.Name = "colActivityTime";
            this.colActivityTime.Visible = true;
            this.colActivityTime.VisibleIndex = 1;
            // 
            // timeActivity
            // 
            this.timeActivity.AutoHeight = false;
            this.timeActivity.Buttons.AddRange(new DevExpress.XtraEditors.Controls.EditorButton[] {
            new DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)});
            this.timeActivity.CloseUpKey = new DevExpress.Utils.KeyShortcut(System.Windows.Forms.Keys.F4);
            this.timeActivity.Name = "timeActivity";
            this.timeActivity.PopupBorderStyle = DevExpress.XtraEditors.Controls.PopupBorderStyles.Default;
            // 
            // BrowseAuditLogs
            // 
            this.AutoScaleDimensions = new System.Drawing.SizeF(6F, 13F);
            this.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font;
            this.ClientSize = new System.Drawing.Size(739, 653);
            this.Controls.Add(this.xdg);
            this.MaximizeBox = false;
            this.MinimizeBox = false;
            this.Name = "BrowseAuditLogs";
            this.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen;
            this.Text = "Browse Audit Log";
            this.Load += new System.EventHandler(this.BrowseAuditLogs_Load);
            ((System.ComponentModel.ISupportInitialize)(this.bsAuditLogs)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.bsEmployees)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.xdg)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.gvw)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.lupEmps)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.timeActivity)).EndInit();
            this.ResumeLayout(false);

        }

        #endregion
    }
}

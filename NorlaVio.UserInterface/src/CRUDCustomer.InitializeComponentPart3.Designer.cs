namespace NorlaVio.UserInterface
{
    partial class CRUDCustomer
    {

	#region Private InitializeComponent() with designer code for the invoices, jobs and misc tabs.

        /// <summary> 
		/// Private method to initialize the component contents.
		/// </summary>
		private void InitializeComponentPart3()
		{
			colEquipID.FieldName = "EquipID";
			colEquipID.Name = "colEquipID";
			colEquipID.Visible = true;
			colEquipID.VisibleIndex = 4;
			
			this.lupEquip.AutoHeight = false;
			this.lupEquip.Buttons.AddRange(new DevExpress.XtraEditors.Controls.EditorButton[] {
			new DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)});
			this.lupEquip.DataSource = this.bsEquipment;
			this.lupEquip.DisplayMember = "Descrip";
			this.lupEquip.Name = "lupEquip";
			this.lupEquip.ValueMember = "ID";
			colJobID.Caption = "Job";
			colJobID.ColumnEdit = this.lupJob;
			colJobID.FieldName = "JobID";
			colJobID.Name = "colJobID";
			colJobID.Visible = true;
			colJobID.VisibleIndex = 5;
			
			this.lupJob.AutoHeight = false;
			this.lupJob.Buttons.AddRange(new DevExpress.XtraEditors.Controls.EditorButton[] {
			new DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)});
			this.lupJob.DataSource = this.bsJobs;
			this.lupJob.DisplayMember = "JobNum";
			this.lupJob.Name = "lupJob";
			this.lupJob.ValueMember = "ID";
			colJobTypeID.Caption = "Job Type";
			colJobTypeID.FieldName = "JobTypeID";
			colJobTypeID.Name = "colJobTypeID";
			colJobTypeID.Visible = true;
			colJobTypeID.VisibleIndex = 6;
			colChangeDate.FieldName = "ChangeDate";
			colChangeDate.Name = "colChangeDate";
			colChangedBy.FieldName = "ChangedBy";
			colChangedBy.Name = "colChangedBy";
			this.repositoryItemLookUpEdit1.AutoHeight = false;
			this.repositoryItemLookUpEdit1.Buttons.AddRange(new DevExpress.XtraEditors.Controls.EditorButton[] {
			new DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)});
			this.repositoryItemLookUpEdit1.Name = "repositoryItemLookUpEdit1";
			// 
			// xtabInvoices
			// 
			this.xtabInvoices.Controls.Add(this.xdgInvoices);
			this.xtabInvoices.Name = "xtabInvoices";
			this.xtabInvoices.PageEnabled = false;
			this.xtabInvoices.PageVisible = false;
			this.xtabInvoices.Size = new System.Drawing.Size(710, 307);
			this.xtabInvoices.Text = "Invoices";
			// 
			// xdgInvoices
			// 
			this.xdgInvoices.DataSource = this.bsInvoices;
			this.xdgInvoices.Dock = System.Windows.Forms.DockStyle.Fill;
			this.xdgInvoices.Location = new System.Drawing.Point(0, 0);
			this.xdgInvoices.MainView = this.gvwInvoices;
			this.xdgInvoices.MenuManager = this.barManager;
			this.xdgInvoices.Name = "xdgInvoices";
			this.xdgInvoices.Size = new System.Drawing.Size(710, 307);
			this.xdgInvoices.TabIndex = 0;
			this.xdgInvoices.ViewCollection.AddRange(new DevExpress.XtraGrid.Views.Base.BaseView[] {
            this.gvwInvoices});
			// 
			// bsInvoices
			// 
			this.bsInvoices.DataSource = typeof(NorlaVio.BusinessEntities.InvoiceHeader);
			// 
			// gvwInvoices
			// 
			this.gvwInvoices.Appearance.HeaderPanel.Options.UseTextOptions = true;
			this.gvwInvoices.Appearance.HeaderPanel.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center;
			this.gvwInvoices.Appearance.HeaderPanel.TextOptions.WordWrap = DevExpress.Utils.WordWrap.Wrap;
			this.gvwInvoices.ColumnPanelRowHeight = 35;
			this.gvwInvoices.Columns.AddRange(new DevExpress.XtraGrid.Columns.GridColumn[] {
            this.colID5,
            this.colInvoiceNum,
            this.colCreditNote,
            this.colInvDate,
            this.colInvClient,
            this.colOrderNum,
            this.colQuoteNum,
            this.colMasterJobNum,
            this.colInvTotal,
            this.colInvStatus,
            this.colPaid,
            this.colBalanceOwing,
            this.colRaisedBy,
            this.colUpdateUser2,
            this.colUpdated3});
			this.gvwInvoices.FocusRectStyle = DevExpress.XtraGrid.Views.Grid.DrawFocusRectStyle.RowFocus;
			this.gvwInvoices.GridControl = this.xdgInvoices;
			this.gvwInvoices.GroupFormat = "[#image]{1} {2}";
			this.gvwInvoices.Name = "gvwInvoices";
			this.gvwInvoices.OptionsBehavior.AllowIncrementalSearch = true;
			this.gvwInvoices.OptionsBehavior.Editable = false;
			this.gvwInvoices.OptionsView.ColumnAutoWidth = false;
			this.gvwInvoices.OptionsView.EnableAppearanceEvenRow = true;
			this.gvwInvoices.OptionsView.EnableAppearanceOddRow = true;
			this.gvwInvoices.OptionsView.ShowFooter = true;
			this.gvwInvoices.DoubleClick += new System.EventHandler(this.gvwInvoices_DoubleClick);
			// 
			// colID5
			// 
			this.colID5.Name = "colID5";
			// 
			// colInvoiceNum
			// 
			this.colInvoiceNum.Caption = "Invoice #";
			this.colInvoiceNum.Name = "colInvoiceNum";
			this.colInvoiceNum.Visible = true;
			this.colInvoiceNum.VisibleIndex = 1;
			// 
			// colCreditNote
			// 
			this.colCreditNote.Name = "colCreditNote";
			// 
			// colInvDate
			// 
			this.colInvDate.Caption = "Date";
			this.colInvDate.Name = "colInvDate";
			this.colInvDate.Visible = true;
			this.colInvDate.VisibleIndex = 0;
			this.colInvDate.Width = 102;
			// 
			// colInvClient
			// 
			this.colInvClient.Name = "colInvClient";
			// 
			// colOrderNum
			// 
			this.colOrderNum.Name = "colOrderNum";
			// 
			// colQuoteNum
			// 
			this.colQuoteNum.Name = "colQuoteNum";
			// 
			// colMasterJobNum
			// 
			this.colMasterJobNum.Caption = "Job #";
			this.colMasterJobNum.Name = "colMasterJobNum";
			this.colMasterJobNum.Visible = true;
			this.colMasterJobNum.VisibleIndex = 2;
			// 
			// colInvTotal
			// 
			this.colInvTotal.Caption = "Total";
			this.colInvTotal.DisplayFormat.FormatString = "{0:c}";
			this.colInvTotal.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Custom;
			this.colInvTotal.Name = "colInvTotal";
			this.colInvTotal.Visible = true;
			this.colInvTotal.VisibleIndex = 3;
			// 
			// colInvStatus
			// 
			this.colInvStatus.Caption = "Status";
			this.colInvStatus.Name = "colInvStatus";
			this.colInvStatus.Visible = true;
			this.colInvStatus.VisibleIndex = 4;
			// 
			// colPaid
			// 
			this.colPaid.Caption = "Paid";
			this.colPaid.Name = "colPaid";
			this.colPaid.Visible = true;
			this.colPaid.VisibleIndex = 5;
			this.colPaid.Width = 40;
			// 
			// colBalanceOwing
			// 
			this.colBalanceOwing.Caption = "Balance Owing";
			this.colBalanceOwing.DisplayFormat.FormatString = "{0:c}";
			this.colBalanceOwing.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Custom;
			this.colBalanceOwing.Name = "colBalanceOwing";
			this.colBalanceOwing.Visible = true;
			this.colBalanceOwing.VisibleIndex = 6;
			// 
			// colRaisedBy
			// 
			this.colRaisedBy.Name = "colRaisedBy";
			// 
			// colUpdateUser2
			// 
			this.colUpdateUser2.Name = "colUpdateUser2";
			// 
			// colUpdated3
			// 
			this.colUpdated3.Name = "colUpdated3";
			// 
			// xtabJobs
			// 
			this.xtabJobs.Controls.Add(this.xdgJobs);
			this.xtabJobs.Name = "xtabJobs";
			this.xtabJobs.Size = new System.Drawing.Size(710, 307);
			this.xtabJobs.Text = "Jobs";
			// 
			// xdgJobs
			// 
			this.xdgJobs.DataSource = this.bsJobs;
			this.xdgJobs.Dock = System.Windows.Forms.DockStyle.Fill;
			this.xdgJobs.Location = new System.Drawing.Point(0, 0);
			this.xdgJobs.MainView = this.gvwJobs;
			this.xdgJobs.MenuManager = this.barManager;
			this.xdgJobs.Name = "xdgJobs";
			this.xdgJobs.RepositoryItems.AddRange(new DevExpress.XtraEditors.Repository.RepositoryItem[] {
            this.lupDepts,
            this.lupOperators,
            this.lupEmployer,
            this.lupCrews,
            this.lupShift,
            this.repositoryItemLookUpEdit10,
            this.lupJobTypes,
            this.JobStatusLUP,
            this.repositoryItemLookUpEdit8,
            this.EmployeeLUP,
            this.lupCharges});
			this.xdgJobs.Size = new System.Drawing.Size(710, 307);
			this.xdgJobs.TabIndex = 1;
			this.xdgJobs.ViewCollection.AddRange(new DevExpress.XtraGrid.Views.Base.BaseView[] {
            this.gvwJobs});
			// 
			// gvwJobs
			// 
			this.gvwJobs.Appearance.ColumnFilterButton.BackColor = System.Drawing.Color.DarkSeaGreen;
			this.gvwJobs.Appearance.ColumnFilterButton.BackColor2 = System.Drawing.Color.FromArgb(((int)(((byte)(163)))), ((int)(((byte)(208)))), ((int)(((byte)(159)))));
			this.gvwJobs.Appearance.ColumnFilterButton.BorderColor = System.Drawing.Color.DarkSeaGreen;
			this.gvwJobs.Appearance.ColumnFilterButton.ForeColor = System.Drawing.Color.Gray;
			this.gvwJobs.Appearance.ColumnFilterButton.Options.UseBackColor = true;
			this.gvwJobs.Appearance.ColumnFilterButton.Options.UseBorderColor = true;
			this.gvwJobs.Appearance.ColumnFilterButton.Options.UseForeColor = true;
			this.gvwJobs.Appearance.ColumnFilterButtonActive.BackColor = System.Drawing.Color.FromArgb(((int)(((byte)(163)))), ((int)(((byte)(208)))), ((int)(((byte)(159)))));
			this.gvwJobs.Appearance.ColumnFilterButtonActive.BackColor2 = System.Drawing.Color.FromArgb(((int)(((byte)(187)))), ((int)(((byte)(220)))), ((int)(((byte)(184)))));
			this.gvwJobs.Appearance.ColumnFilterButtonActive.BorderColor = System.Drawing.Color.FromArgb(((int)(((byte)(163)))), ((int)(((byte)(208)))), ((int)(((byte)(159)))));
			this.gvwJobs.Appearance.ColumnFilterButtonActive.ForeColor = System.Drawing.Color.Blue;
			this.gvwJobs.Appearance.ColumnFilterButtonActive.Options.UseBackColor = true;
			this.gvwJobs.Appearance.ColumnFilterButtonActive.Options.UseBorderColor = true;
			this.gvwJobs.Appearance.ColumnFilterButtonActive.Options.UseForeColor = true;
			this.gvwJobs.Appearance.Empty.BackColor = System.Drawing.Color.FromArgb(((int)(((byte)(255)))), ((int)(((byte)(250)))), ((int)(((byte)(160)))));
			this.gvwJobs.Appearance.Empty.Options.UseBackColor = true;
			this.gvwJobs.Appearance.EvenRow.BackColor = System.Drawing.Color.Khaki;
			this.gvwJobs.Appearance.EvenRow.BackColor2 = System.Drawing.Color.GhostWhite;
			this.gvwJobs.Appearance.EvenRow.Font = new System.Drawing.Font("Times New Roman", 9F, System.Drawing.FontStyle.Bold);
			this.gvwJobs.Appearance.EvenRow.ForeColor = System.Drawing.Color.Black;
			this.gvwJobs.Appearance.EvenRow.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.ForwardDiagonal;
			this.gvwJobs.Appearance.EvenRow.Options.UseBackColor = true;
			this.gvwJobs.Appearance.EvenRow.Options.UseFont = true;
			this.gvwJobs.Appearance.EvenRow.Options.UseForeColor = true;
			this.gvwJobs.Appearance.FilterCloseButton.BackColor = System.Drawing.Color.FromArgb(((int)(((byte)(212)))), ((int)(((byte)(208)))), ((int)(((byte)(200)))));
			this.gvwJobs.Appearance.FilterCloseButton.BackColor2 = System.Drawing.Color.FromArgb(((int)(((byte)(106)))), ((int)(((byte)(199)))), ((int)(((byte)(147)))));
			this.gvwJobs.Appearance.FilterCloseButton.BorderColor = System.Drawing.Color.FromArgb(((int)(((byte)(212)))), ((int)(((byte)(208)))), ((int)(((byte)(200)))));
			this.gvwJobs.Appearance.FilterCloseButton.ForeColor = System.Drawing.Color.Black;
			this.gvwJobs.Appearance.FilterCloseButton.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.ForwardDiagonal;
			this.gvwJobs.Appearance.FilterCloseButton.Options.UseBackColor = true;
			this.gvwJobs.Appearance.FilterCloseButton.Options.UseBorderColor = true;
			this.gvwJobs.Appearance.FilterCloseButton.Options.UseForeColor = true;
			this.gvwJobs.Appearance.FilterPanel.BackColor = System.Drawing.Color.FromArgb(((int)(((byte)(16)))), ((int)(((byte)(109)))), ((int)(((byte)(57)))));
			this.gvwJobs.Appearance.FilterPanel.BackColor2 = System.Drawing.Color.FromArgb(((int)(((byte)(212)))), ((int)(((byte)(208)))), ((int)(((byte)(200)))));
			this.gvwJobs.Appearance.FilterPanel.ForeColor = System.Drawing.Color.White;
			this.gvwJobs.Appearance.FilterPanel.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.ForwardDiagonal;
			this.gvwJobs.Appearance.FilterPanel.Options.UseBackColor = true;
			this.gvwJobs.Appearance.FilterPanel.Options.UseForeColor = true;
			this.gvwJobs.Appearance.FixedLine.BackColor = System.Drawing.Color.FromArgb(((int)(((byte)(32)))), ((int)(((byte)(135)))), ((int)(((byte)(100)))));
			this.gvwJobs.Appearance.FixedLine.Options.UseBackColor = true;
			this.gvwJobs.Appearance.FocusedRow.BackColor = System.Drawing.Color.SeaGreen;
			this.gvwJobs.Appearance.FocusedRow.BackColor2 = System.Drawing.Color.FromArgb(((int)(((byte)(146)))), ((int)(((byte)(239)))), ((int)(((byte)(187)))));
			this.gvwJobs.Appearance.FocusedRow.ForeColor = System.Drawing.Color.White;
			this.gvwJobs.Appearance.FocusedRow.Options.UseBackColor = true;
			this.gvwJobs.Appearance.FocusedRow.Options.UseForeColor = true;
			this.gvwJobs.Appearance.FooterPanel.BackColor = System.Drawing.Color.DarkSeaGreen;
			this.gvwJobs.Appearance.FooterPanel.BorderColor = System.Drawing.Color.DarkSeaGreen;
			this.gvwJobs.Appearance.FooterPanel.ForeColor = System.Drawing.Color.Black;
			this.gvwJobs.Appearance.FooterPanel.Options.UseBackColor = true;
			this.gvwJobs.Appearance.FooterPanel.Options.UseBorderColor = true;
			this.gvwJobs.Appearance.FooterPanel.Options.UseForeColor = true;
			this.gvwJobs.Appearance.GroupButton.BackColor = System.Drawing.Color.FromArgb(((int)(((byte)(112)))), ((int)(((byte)(215)))), ((int)(((byte)(180)))));
			this.gvwJobs.Appearance.GroupButton.BorderColor = System.Drawing.Color.FromArgb(((int)(((byte)(112)))), ((int)(((byte)(215)))), ((int)(((byte)(180)))));
			this.gvwJobs.Appearance.GroupButton.ForeColor = System.Drawing.Color.Black;
			this.gvwJobs.Appearance.GroupButton.Options.UseBackColor = true;
			this.gvwJobs.Appearance.GroupButton.Options.UseBorderColor = true;
			this.gvwJobs.Appearance.GroupButton.Options.UseForeColor = true;
			this.gvwJobs.Appearance.GroupFooter.BackColor = System.Drawing.Color.FromArgb(((int)(((byte)(153)))), ((int)(((byte)(198)))), ((int)(((byte)(149)))));
			this.gvwJobs.Appearance.GroupFooter.BorderColor = System.Drawing.Color.FromArgb(((int)(((byte)(153)))), ((int)(((byte)(198)))), ((int)(((byte)(149)))));
			this.gvwJobs.Appearance.GroupFooter.ForeColor = System.Drawing.Color.Black;
			this.gvwJobs.Appearance.GroupFooter.Options.UseBackColor = true;
			this.gvwJobs.Appearance.GroupFooter.Options.UseBorderColor = true;
			this.gvwJobs.Appearance.GroupFooter.Options.UseForeColor = true;
			this.gvwJobs.Appearance.GroupPanel.BackColor = System.Drawing.Color.SeaGreen;
			this.gvwJobs.Appearance.GroupPanel.BackColor2 = System.Drawing.Color.White;
			this.gvwJobs.Appearance.GroupPanel.Font = new System.Drawing.Font("Microsoft Sans Serif", 8F);
			this.gvwJobs.Appearance.GroupPanel.ForeColor = System.Drawing.Color.Black;
			this.gvwJobs.Appearance.GroupPanel.Options.UseBackColor = true;
			this.gvwJobs.Appearance.GroupPanel.Options.UseFont = true;
			this.gvwJobs.Appearance.GroupPanel.Options.UseForeColor = true;
			this.gvwJobs.Appearance.GroupRow.BackColor = System.Drawing.Color.MediumAquamarine;
			this.gvwJobs.Appearance.GroupRow.Font = new System.Drawing.Font("Times New Roman", 9F);
			this.gvwJobs.Appearance.GroupRow.ForeColor = System.Drawing.Color.Black;
			this.gvwJobs.Appearance.GroupRow.Options.UseBackColor = true;
			this.gvwJobs.Appearance.GroupRow.Options.UseFont = true;
			this.gvwJobs.Appearance.GroupRow.Options.UseForeColor = true;
			this.gvwJobs.Appearance.HeaderPanel.BackColor = System.Drawing.Color.DarkSeaGreen;
			this.gvwJobs.Appearance.HeaderPanel.BorderColor = System.Drawing.Color.DarkSeaGreen;
			this.gvwJobs.Appearance.HeaderPanel.ForeColor = System.Drawing.Color.Black;
			this.gvwJobs.Appearance.HeaderPanel.Options.UseBackColor = true;
			this.gvwJobs.Appearance.HeaderPanel.Options.UseBorderColor = true;
			this.gvwJobs.Appearance.HeaderPanel.Options.UseForeColor = true;
			this.gvwJobs.Appearance.HeaderPanel.Options.UseTextOptions = true;
			this.gvwJobs.Appearance.HeaderPanel.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center;
			this.gvwJobs.Appearance.HeaderPanel.TextOptions.WordWrap = DevExpress.Utils.WordWrap.Wrap;
			this.gvwJobs.Appearance.HideSelectionRow.BackColor = System.Drawing.Color.Gray;
			this.gvwJobs.Appearance.HideSelectionRow.ForeColor = System.Drawing.Color.FromArgb(((int)(((byte)(212)))), ((int)(((byte)(208)))), ((int)(((byte)(200)))));
			this.gvwJobs.Appearance.HideSelectionRow.Options.UseBackColor = true;
			this.gvwJobs.Appearance.HideSelectionRow.Options.UseForeColor = true;
			this.gvwJobs.Appearance.HorzLine.BackColor = System.Drawing.Color.Gray;
			this.gvwJobs.Appearance.HorzLine.Options.UseBackColor = true;
			this.gvwJobs.Appearance.OddRow.BackColor = System.Drawing.Color.Wheat;
			this.gvwJobs.Appearance.OddRow.BackColor2 = System.Drawing.Color.White;
			this.gvwJobs.Appearance.OddRow.Font = new System.Drawing.Font("Arial", 8F, System.Drawing.FontStyle.Italic);
			this.gvwJobs.Appearance.OddRow.ForeColor = System.Drawing.Color.Black;
			this.gvwJobs.Appearance.OddRow.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.BackwardDiagonal;
			this.gvwJobs.Appearance.OddRow.Options.UseBackColor = true;
			this.gvwJobs.Appearance.OddRow.Options.UseFont = true;
			this.gvwJobs.Appearance.OddRow.Options.UseForeColor = true;
			this.gvwJobs.Appearance.Preview.BackColor = System.Drawing.Color.FromArgb(((int)(((byte)(255)))), ((int)(((byte)(255)))), ((int)(((byte)(200)))));
			this.gvwJobs.Appearance.Preview.BackColor2 = System.Drawing.Color.White;
			this.gvwJobs.Appearance.Preview.ForeColor = System.Drawing.Color.DarkGreen;
			this.gvwJobs.Appearance.Preview.Options.UseBackColor = true;
			this.gvwJobs.Appearance.Preview.Options.UseForeColor = true;
			this.gvwJobs.Appearance.Row.BackColor = System.Drawing.Color.White;
			this.gvwJobs.Appearance.Row.ForeColor = System.Drawing.Color.Black;
			this.gvwJobs.Appearance.Row.Options.UseBackColor = true;
			this.gvwJobs.Appearance.Row.Options.UseForeColor = true;
			this.gvwJobs.Appearance.RowSeparator.BackColor = System.Drawing.Color.White;
			this.gvwJobs.Appearance.RowSeparator.BackColor2 = System.Drawing.Color.FromArgb(((int)(((byte)(255)))), ((int)(((byte)(250)))), ((int)(((byte)(160)))));
			this.gvwJobs.Appearance.RowSeparator.Options.UseBackColor = true;
			this.gvwJobs.Appearance.SelectedRow.BackColor = System.Drawing.Color.FromArgb(((int)(((byte)(56)))), ((int)(((byte)(149)))), ((int)(((byte)(97)))));
			this.gvwJobs.Appearance.SelectedRow.ForeColor = System.Drawing.Color.White;
			this.gvwJobs.Appearance.SelectedRow.Options.UseBackColor = true;
			this.gvwJobs.Appearance.SelectedRow.Options.UseForeColor = true;
			this.gvwJobs.Appearance.VertLine.BackColor = System.Drawing.Color.Gray;
			this.gvwJobs.Appearance.VertLine.Options.UseBackColor = true;
			this.gvwJobs.ColumnPanelRowHeight = 35;
			this.gvwJobs.Columns.AddRange(new DevExpress.XtraGrid.Columns.GridColumn[] {
            this.colJobsJobID,
            this.colJobNum2,
            this.gridColumn3,
            this.colDescrip2,
            this.colJobType,
            this.colJobStatus2,
            this.colResponse,
            this.colSiteAddress,
            this.colJobIn2,
            this.gridColumn2,
            this.colJobTakenBy,
            this.colAllocatedTo,
            this.colRequestedBy,
            this.colJobDate,
            this.colQteNum,
            this.colJobCharge,
            this.colJobCompleted});
			this.gvwJobs.FocusRectStyle = DevExpress.XtraGrid.Views.Grid.DrawFocusRectStyle.RowFocus;
			this.gvwJobs.GridControl = this.xdgJobs;
			this.gvwJobs.GroupFormat = "[#image]{1} {2}";
			this.gvwJobs.GroupSummary.AddRange(new DevExpress.XtraGrid.GridSummaryItem[] {
            new DevExpress.XtraGrid.GridGroupSummaryItem(DevExpress.Data.SummaryItemType.Count, "JobNum", null, "")});
			this.gvwJobs.Name = "gvwJobs";
			this.gvwJobs.OptionsBehavior.AllowIncrementalSearch = true;
			this.gvwJobs.OptionsBehavior.Editable = false;
			this.gvwJobs.OptionsView.ColumnAutoWidth = false;
			this.gvwJobs.OptionsView.EnableAppearanceEvenRow = true;
			this.gvwJobs.OptionsView.EnableAppearanceOddRow = true;
			this.gvwJobs.OptionsView.ShowFooter = true;
			this.gvwJobs.SortInfo.AddRange(new DevExpress.XtraGrid.Columns.GridColumnSortInfo[] {
			new DevExpress.XtraGrid.Columns.GridColumnSortInfo(this.gridColumn2, DevExpress.Data.ColumnSortOrder.Descending)});
			this.gvwJobs.DoubleClick += new System.EventHandler(this.gvwJobs_DoubleClick);
			// 
			// colJobsJobID
			// 
			this.colJobsJobID.FieldName = "ID";
			this.colJobsJobID.Name = "colJobsJobID";
			// 
			// colJobNum2
			// 
			this.colJobNum2.Caption = "Job #";
			this.colJobNum2.FieldName = "JobNum";
			this.colJobNum2.Name = "colJobNum2";
			this.colJobNum2.Summary.AddRange(new DevExpress.XtraGrid.GridSummaryItem[] {
            new DevExpress.XtraGrid.GridColumnSummaryItem(DevExpress.Data.SummaryItemType.Count, "JobNum", "{0}")});
			this.colJobNum2.Visible = true;
			this.colJobNum2.VisibleIndex = 3;
			this.colJobNum2.Width = 72;
			// 
			// gridColumn3
			// 
			this.gridColumn3.Caption = "Customer";
			this.gridColumn3.ColumnEdit = this.repositoryItemLookUpEdit8;
			this.gridColumn3.FieldName = "CustomerID";
			this.gridColumn3.Name = "gridColumn3";
			this.gridColumn3.Width = 130;
			// 
			// repositoryItemLookUpEdit8
			// 
			this.repositoryItemLookUpEdit8.AutoHeight = false;
			this.repositoryItemLookUpEdit8.Buttons.AddRange(new DevExpress.XtraEditors.Controls.EditorButton[] {
			new DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)});
			this.repositoryItemLookUpEdit8.DisplayMember = "MainName";
			this.repositoryItemLookUpEdit8.DropDownRows = 20;
			this.repositoryItemLookUpEdit8.Name = "repositoryItemLookUpEdit8";
			this.repositoryItemLookUpEdit8.NullText = "";
			this.repositoryItemLookUpEdit8.ValueMember = "ID";
			// 
			// colDescrip2
			// 
			this.colDescrip2.Caption = "Description";
			this.colDescrip2.FieldName = "Descrip";
			this.colDescrip2.Name = "colDescrip2";
			this.colDescrip2.Visible = true;
			this.colDescrip2.VisibleIndex = 4;
			this.colDescrip2.Width = 298;
			// 
			// colJobType
			// 
			this.colJobType.ColumnEdit = this.lupJobTypes;
			this.colJobType.FieldName = "JobType";
			this.colJobType.Name = "colJobType";
			this.colJobType.Visible = true;
			this.colJobType.VisibleIndex = 5;
			// 
			// lupJobTypes
			// 
			this.lupJobTypes.AutoHeight = false;
			this.lupJobTypes.Buttons.AddRange(new DevExpress.XtraEditors.Controls.EditorButton[] {
			new DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)});
			this.lupJobTypes.DataSource = this.bsJobTypes;
			this.lupJobTypes.DisplayMember = "Description";
			this.lupJobTypes.Name = "lupJobTypes";
			this.lupJobTypes.NullText = "";
			this.lupJobTypes.ValueMember = "ID";
			// 
			// bsJobTypes
			// 
			this.bsJobTypes.DataSource = typeof(NorlaVio.BusinessEntities.JobType);
			// 
			// colJobStatus2
			// 
			this.colJobStatus2.ColumnEdit = this.JobStatusLUP;
			this.colJobStatus2.FieldName = "JobStatus";
			this.colJobStatus2.Name = "colJobStatus2";
			this.colJobStatus2.Visible = true;
			this.colJobStatus2.VisibleIndex = 6;
			this.colJobStatus2.Width = 78;
			// 
			// JobStatusLUP
			// 
			this.JobStatusLUP.AutoHeight = false;
			this.JobStatusLUP.Buttons.AddRange(new DevExpress.XtraEditors.Controls.EditorButton[] {
			new DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)});
			this.JobStatusLUP.DataSource = this.bsJobStatus;
			this.JobStatusLUP.DisplayMember = "JobStatus";
			this.JobStatusLUP.DropDownRows = 15;
			this.JobStatusLUP.Name = "JobStatusLUP";
			this.JobStatusLUP.NullText = "";
			this.JobStatusLUP.ValueMember = "ID";
			// 
			// colResponse
			// 
			this.colResponse.FieldName = "Response";
			this.colResponse.Name = "colResponse";
			// 
			// colSiteAddress
			// 
			this.colSiteAddress.FieldName = "SiteAddress";
			this.colSiteAddress.Name = "colSiteAddress";
			this.colSiteAddress.Visible = true;
			this.colSiteAddress.VisibleIndex = 10;
			this.colSiteAddress.Width = 112;
			// 
			// colJobIn2
			// 
			this.colJobIn2.FieldName = "JobIn";
			this.colJobIn2.Name = "colJobIn2";
			this.colJobIn2.Visible = true;
			this.colJobIn2.VisibleIndex = 0;
			// 
			// gridColumn2
			// 
			this.gridColumn2.Caption = "Due Date";
			this.gridColumn2.FieldName = "DueDate";
			this.gridColumn2.Name = "gridColumn2";
			this.gridColumn2.Visible = true;
			this.gridColumn2.VisibleIndex = 1;
			// 
			// colJobTakenBy
			// 
			this.colJobTakenBy.ColumnEdit = this.EmployeeLUP;
			this.colJobTakenBy.FieldName = "TakenBy";
			this.colJobTakenBy.Name = "colJobTakenBy";
			this.colJobTakenBy.Visible = true;
			this.colJobTakenBy.VisibleIndex = 8;
			// 
			// EmployeeLUP
			// 
			this.EmployeeLUP.AutoHeight = false;
			this.EmployeeLUP.Buttons.AddRange(new DevExpress.XtraEditors.Controls.EditorButton[] {
			new DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)});
			this.EmployeeLUP.DataSource = this.bsEmployees;
			this.EmployeeLUP.DisplayMember = "AKA";
			this.EmployeeLUP.DropDownRows = 20;
			this.EmployeeLUP.Name = "EmployeeLUP";
			this.EmployeeLUP.NullText = "";
			this.EmployeeLUP.ValueMember = "ID";
			// 
			// bsEmployees
			// 
			this.bsEmployees.DataSource = typeof(NorlaVio.BusinessEntities.Employee);
			// 
			// colAllocatedTo
			// 
			this.colAllocatedTo.ColumnEdit = this.EmployeeLUP;
			this.colAllocatedTo.FieldName = "AllocatedTo";
			this.colAllocatedTo.Name = "colAllocatedTo";
			this.colAllocatedTo.Visible = true;
			this.colAllocatedTo.VisibleIndex = 7;
			// 
			// colRequestedBy
			// 
			this.colRequestedBy.Caption = "Requested By";
			this.colRequestedBy.ColumnEdit = this.EmployeeLUP;
			this.colRequestedBy.FieldName = "RequestedBy";
			this.colRequestedBy.Name = "colRequestedBy";
			this.colRequestedBy.Visible = true;
			this.colRequestedBy.VisibleIndex = 9;
			// 
			// colJobDate
			// 
			this.colJobDate.Caption = "Repaired";
			this.colJobDate.FieldName = "Repaired";
			this.colJobDate.Name = "colJobDate";
			// 
			// colQteNum
			// 
			this.colQteNum.Caption = "Quote #";
			this.colQteNum.FieldName = "QuoteNum";
			this.colQteNum.Name = "colQteNum";
			this.colQteNum.Visible = true;
			this.colQteNum.VisibleIndex = 11;
			// 
			// colJobCharge
			// 
			this.colJobCharge.Caption = "Charge";
			this.colJobCharge.ColumnEdit = this.lupCharges;
			this.colJobCharge.FieldName = "Charge";
			this.colJobCharge.Name = "colJobCharge";
			// 
			// lupCharges
			// 
			this.lupCharges.AutoHeight = false;
			this.lupCharges.Buttons.AddRange(new DevExpress.XtraEditors.Controls.EditorButton[] {
			new DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)});
			this.lupCharges.Name = "lupCharges";
			// 
			// colJobCompleted
			// 
			this.colJobCompleted.Caption = "Completed";
			this.colJobCompleted.FieldName = "JobCompleted";
			this.colJobCompleted.Name = "colJobCompleted";
			this.colJobCompleted.Visible = true;
			this.colJobCompleted.VisibleIndex = 2;
			// 
			// lupDepts
			// 
			this.lupDepts.AutoHeight = false;
			this.lupDepts.Buttons.AddRange(new DevExpress.XtraEditors.Controls.EditorButton[] {
			new DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)});
			this.lupDepts.DisplayMember = "Name";
			this.lupDepts.Name = "lupDepts";
			this.lupDepts.NullText = "";
			this.lupDepts.ValueMember = "ID";
			// 
			// lupOperators
			// 
			this.lupOperators.AutoHeight = false;
			this.lupOperators.Buttons.AddRange(new DevExpress.XtraEditors.Controls.EditorButton[] {
			new DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)});
			this.lupOperators.DataSource = this.bsEmployees;
			this.lupOperators.DisplayMember = "AKA";
			this.lupOperators.DropDownRows = 20;
			this.lupOperators.Name = "lupOperators";
			this.lupOperators.NullText = "";
			this.lupOperators.ValueMember = "ID";
			// 
			// lupEmployer
			// 
			this.lupEmployer.AutoHeight = false;
			this.lupEmployer.Buttons.AddRange(new DevExpress.XtraEditors.Controls.EditorButton[] {
			new DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)});
			this.lupEmployer.DisplayMember = "MainName";
			this.lupEmployer.Name = "lupEmployer";
			this.lupEmployer.NullText = "";
			this.lupEmployer.ValueMember = "ID";
			// 
			// lupCrews
			// 
			this.lupCrews.AutoHeight = false;
			this.lupCrews.Buttons.AddRange(new DevExpress.XtraEditors.Controls.EditorButton[] {
			new DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)});
			this.lupCrews.DisplayMember = "Name";
			this.lupCrews.Name = "lupCrews";
			this.lupCrews.NullText = "";
			this.lupCrews.ValueMember = "ID";
			// 
			// lupShift
			// 
			this.lupShift.AutoHeight = false;
			this.lupShift.Buttons.AddRange(new DevExpress.XtraEditors.Controls.EditorButton[] {
			new DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)});
			this.lupShift.DisplayMember = "ShiftName";
			this.lupShift.Name = "lupShift";
			this.lupShift.NullText = "";
			this.lupShift.ValueMember = "ID";
			// 
			// repositoryItemLookUpEdit10
			// 
			this.repositoryItemLookUpEdit10.AutoHeight = false;
			this.repositoryItemLookUpEdit10.Buttons.AddRange(new DevExpress.XtraEditors.Controls.EditorButton[] {
			new DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)});
			this.repositoryItemLookUpEdit10.DisplayMember = "Description";
			this.repositoryItemLookUpEdit10.Name = "repositoryItemLookUpEdit10";
			this.repositoryItemLookUpEdit10.NullText = "";
			this.repositoryItemLookUpEdit10.ValueMember = "ID";
			// 
			// xtabMisc
			// 
			this.xtabMisc.Controls.Add(this.btnCC);
			this.xtabMisc.Controls.Add(this.lblCurrent);
			this.xtabMisc.Controls.Add(this.lblCCNum);
			this.xtabMisc.Controls.Add(this.cbPricing);
			this.xtabMisc.Controls.Add(this.lblLastUpdated);
			this.xtabMisc.Controls.Add(this.txtLat);
			this.xtabMisc.Controls.Add(this.txtLong);
			this.xtabMisc.Controls.Add(this.grpUpdated);
			this.xtabMisc.Controls.Add(this.labelControl27);
			this.xtabMisc.Controls.Add(this.labelControl20);
			this.xtabMisc.Controls.Add(this.labelControl35);
			this.xtabMisc.Controls.Add(this.labelControl22);
			this.xtabMisc.Controls.Add(this.labelControl34);
			this.xtabMisc.Controls.Add(this.labelControl36);
			this.xtabMisc.Controls.Add(this.labelControl21);
			this.xtabMisc.Controls.Add(this.labelControl32);
			this.xtabMisc.Controls.Add(this.labelControl19);
			this.xtabMisc.Controls.Add(this.xcbSiteConditions);
			this.xtabMisc.Controls.Add(this.xcbMarketType);
			this.xtabMisc.Controls.Add(this.xcbCustCategory);
			this.xtabMisc.Controls.Add(this.xcbCustType);
			this.xtabMisc.Controls.Add(this.xcbGLAccount);
			this.xtabMisc.Controls.Add(this.xcbPayTypes);
			this.xtabMisc.Name = "xtabMisc";
			this.xtabMisc.Size = new System.Drawing.Size(710, 307);
			this.xtabMisc.Text = "Misc";
			// 
			// btnCC
			// 
			this.btnCC.Location = new System.Drawing.Point(670, 55);
			this.btnCC.Name = "btnCC";
			this.btnCC.Size = new System.Drawing.Size(23, 22);
			this.btnCC.TabIndex = 53;
			this.btnCC.Text = "...";
			this.btnCC.Click += new System.EventHandler(this.btnCC_Click);
			// 
			// lblCurrent
			// 
			this.lblCurrent.Appearance.ForeColor = System.Drawing.Color.Red;
			this.lblCurrent.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center;
			this.lblCurrent.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.Vertical;
			this.lblCurrent.Location = new System.Drawing.Point(513, 107);
			this.lblCurrent.Name = "lblCurrent";
			this.lblCurrent.Size = new System.Drawing.Size(157, 13);
			this.lblCurrent.TabIndex = 52;
			this.lblCurrent.Text = "Expired !";
			this.lblCurrent.Visible = false;
			// 
			// lblCCNum
			// 
			this.lblCCNum.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.Vertical;
			this.lblCCNum.Location = new System.Drawing.Point(513, 83);
			this.lblCCNum.Name = "lblCCNum";
			this.lblCCNum.Size = new System.Drawing.Size(157, 0);
			this.lblCCNum.TabIndex = 52;
			this.lblCCNum.Visible = false;
			// 
			// cbPricing
			// 
			this.cbPricing.Location = new System.Drawing.Point(513, 30);
			this.cbPricing.MenuManager = this.barManager;
			this.cbPricing.Name = "cbPricing";
			this.cbPricing.Properties.Buttons.AddRange(new DevExpress.XtraEditors.Controls.EditorButton[] {
			new DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)});
			this.cbPricing.Properties.Items.AddRange(new object[] {
			"RRP",
			"Sell Price",
			"Discounted",
			"Price 4",
			"Price 5",
			"Price 6",
			"Web",
			"Special"});
			this.cbPricing.Properties.ReadOnly = true;
			this.cbPricing.Size = new System.Drawing.Size(157, 20);
			this.cbPricing.TabIndex = 8;
			// 
			// lblLastUpdated
			// 
			this.lblLastUpdated.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None;
			this.lblLastUpdated.Location = new System.Drawing.Point(306, 258);
			this.lblLastUpdated.Name = "lblLastUpdated";
			this.lblLastUpdated.Size = new System.Drawing.Size(148, 13);
			this.lblLastUpdated.TabIndex = 51;
			this.lblLastUpdated.Text = "[                  ";
			// 
			// txtLat
			// 
			this.txtLat.Location = new System.Drawing.Point(124, 172);
			this.txtLat.MenuManager = this.barManager;
			this.txtLat.Name = "txtLat";
			this.txtLat.Properties.AppearanceFocused.BackColor = System.Drawing.Color.FromArgb(((int)(((byte)(192)))), ((int)(((byte)(255)))), ((int)(((byte)(255)))));
			this.txtLat.Properties.AppearanceFocused.Options.UseBackColor = true;
			this.txtLat.Properties.ReadOnly = true;
			this.txtLat.Size = new System.Drawing.Size(100, 20);
			this.txtLat.TabIndex = 5;
			// 
			// txtLong
			// 
			this.txtLong.Location = new System.Drawing.Point(124, 145);
			this.txtLong.MenuManager = this.barManager;
			this.txtLong.Name = "txtLong";
			this.txtLong.Properties.AppearanceFocused.BackColor = System.Drawing.Color.FromArgb(((int)(((byte)(192)))), ((int)(((byte)(255)))), ((int)(((byte)(255)))));
			this.txtLong.Properties.AppearanceFocused.Options.UseBackColor = true;
			this.txtLong.Properties.ReadOnly = true;
			this.txtLong.Size = new System.Drawing.Size(100, 20);
			this.txtLong.TabIndex = 4;
			// 
			// grpUpdated
			// 
			this.grpUpdated.Controls.Add(this.xcbUser);
			this.grpUpdated.Controls.Add(this.dateUpdated);
			this.grpUpdated.Location = new System.Drawing.Point(536, 157);
			this.grpUpdated.Name = "grpUpdated";
			this.grpUpdated.Size = new System.Drawing.Size(141, 83);
			this.grpUpdated.TabIndex = 10;
			this.grpUpdated.Text = "Last Updated";
			// 
			// xcbUser
			// 
			this.xcbUser.Location = new System.Drawing.Point(7, 28);
			this.xcbUser.Name = "xcbUser";
			this.xcbUser.Properties.Buttons.AddRange(new DevExpress.XtraEditors.Controls.EditorButton[] {
			new DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)});
			this.xcbUser.Properties.Columns.AddRange(new DevExpress.XtraEditors.Controls.LookUpColumnInfo[] {
            new DevExpress.XtraEditors.Controls.LookUpColumnInfo("ID", "ID", 34, DevExpress.Utils.FormatType.Numeric, "", false, DevExpress.Utils.HorzAlignment.Far),
            new DevExpress.XtraEditors.Controls.LookUpColumnInfo("AKA", "AKA", 200, DevExpress.Utils.FormatType.None, "", true, DevExpress.Utils.HorzAlignment.Near)});
			this.xcbUser.Properties.DataSource = this.bsEmployees;
			this.xcbUser.Properties.DisplayMember = "AKA";
			this.xcbUser.Properties.NullText = "";
			this.xcbUser.Properties.ReadOnly = true;
			this.xcbUser.Properties.ValueMember = "ID";
			this.xcbUser.Size = new System.Drawing.Size(127, 20);
			this.xcbUser.TabIndex = 0;
			this.xcbUser.TabStop = false;
			// 
			// dateUpdated
			// 
			this.dateUpdated.EditValue = null;
			this.dateUpdated.Location = new System.Drawing.Point(7, 54);
			this.dateUpdated.MenuManager = this.barManager;
			this.dateUpdated.Name = "dateUpdated";
			this.dateUpdated.Properties.Buttons.AddRange(new DevExpress.XtraEditors.Controls.EditorButton[] {
			new DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)});
			this.dateUpdated.Properties.CalendarTimeProperties.Buttons.AddRange(new DevExpress.XtraEditors.Controls.EditorButton[] {
			new DevExpress.XtraEditors.Controls.EditorButton(),
			new DevExpress.XtraEditors.Controls.EditorButton()});
			this.dateUpdated.Properties.ReadOnly = true;
			this.dateUpdated.Size = new System.Drawing.Size(127, 20);
			this.dateUpdated.TabIndex = 1;
			this.dateUpdated.TabStop = false;
			// 
			// labelControl27
			// 
			this.labelControl27.Location = new System.Drawing.Point(73, 175);
			this.labelControl27.Name = "labelControl27";
			this.labelControl27.Size = new System.Drawing.Size(46, 13);
			this.labelControl27.TabIndex = 50;
			this.labelControl27.Text = "Latitude: ";
			// 
			// labelControl20
			// 
			this.labelControl20.Location = new System.Drawing.Point(61, 148);
			this.labelControl20.Name = "labelControl20";
			this.labelControl20.Size = new System.Drawing.Size(58, 13);
			this.labelControl20.TabIndex = 50;
			this.labelControl20.Text = "Longtitude: ";
			// 
			// labelControl35
			// 
			this.labelControl35.Location = new System.Drawing.Point(46, 223);
			this.labelControl35.Name = "labelControl35";
			this.labelControl35.Size = new System.Drawing.Size(73, 13);
			this.labelControl35.TabIndex = 50;
			this.labelControl35.Text = "Site Condition: ";
			// 
			// labelControl22
			// 
			this.labelControl22.Location = new System.Drawing.Point(51, 107);
			this.labelControl22.Name = "labelControl22";
			this.labelControl22.Size = new System.Drawing.Size(67, 13);
			this.labelControl22.TabIndex = 50;
			this.labelControl22.Text = "Market Type: ";
			// 
			// labelControl34
			// 
			this.labelControl34.Location = new System.Drawing.Point(421, 59);
			this.labelControl34.Name = "labelControl34";
			this.labelControl34.Size = new System.Drawing.Size(88, 13);
			this.labelControl34.TabIndex = 50;
			this.labelControl34.Text = "Payment Method: ";
			// 
			// labelControl36
			// 
			this.labelControl36.Location = new System.Drawing.Point(17, 83);
			this.labelControl36.Name = "labelControl36";
			this.labelControl36.Size = new System.Drawing.Size(101, 13);
			this.labelControl36.TabIndex = 50;
			this.labelControl36.Text = "Customer Category: ";
			// 
			// labelControl21
			// 
			this.labelControl21.Location = new System.Drawing.Point(38, 59);
			this.labelControl21.Name = "labelControl21";
			this.labelControl21.Size = new System.Drawing.Size(80, 13);
			this.labelControl21.TabIndex = 50;
			this.labelControl21.Text = "Customer Type: ";
			// 
			// labelControl32
			// 
			this.labelControl32.Location = new System.Drawing.Point(470, 33);
			this.labelControl32.Name = "labelControl32";
			this.labelControl32.Size = new System.Drawing.Size(38, 13);
			this.labelControl32.TabIndex = 50;
			this.labelControl32.Text = "Pricing: ";
			// 
			// labelControl19
			// 
			this.labelControl19.Location = new System.Drawing.Point(53, 33);
			this.labelControl19.Name = "labelControl19";
			this.labelControl19.Size = new System.Drawing.Size(65, 13);
			this.labelControl19.TabIndex = 50;
			this.labelControl19.Text = "G/L Account: ";
			// 
			// xcbSiteConditions
			// 
			this.xcbSiteConditions.Location = new System.Drawing.Point(124, 220);
			this.xcbSiteConditions.Name = "xcbSiteConditions";
			this.xcbSiteConditions.Properties.AppearanceFocused.BackColor = System.Drawing.Color.FromArgb(((int)(((byte)(192)))), ((int)(((byte)(255)))), ((int)(((byte)(255)))));
			this.xcbSiteConditions.Properties.AppearanceFocused.Options.UseBackColor = true;
			this.xcbSiteConditions.Properties.Buttons.AddRange(new DevExpress.XtraEditors.Controls.EditorButton[] {
			new DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)});
			this.xcbSiteConditions.Properties.Columns.AddRange(new DevExpress.XtraEditors.Controls.LookUpColumnInfo[] {
            new DevExpress.XtraEditors.Controls.LookUpColumnInfo("ID", "ID", 34, DevExpress.Utils.FormatType.Numeric, "", false, DevExpress.Utils.HorzAlignment.Far),
            new DevExpress.XtraEditors.Controls.LookUpColumnInfo("Description", "Description", 400, DevExpress.Utils.FormatType.None, "", true, DevExpress.Utils.HorzAlignment.Near)});
			this.xcbSiteConditions.Properties.DataSource = this.bsSiteCondition;
			this.xcbSiteConditions.Properties.DisplayMember = "Description";
			this.xcbSiteConditions.Properties.DropDownRows = 20;
			this.xcbSiteConditions.Properties.NullText = "";
			this.xcbSiteConditions.Properties.PopupWidth = 400;
			this.xcbSiteConditions.Properties.ReadOnly = true;
			this.xcbSiteConditions.Properties.ValueMember = "ID";
			this.xcbSiteConditions.Size = new System.Drawing.Size(382, 20);
			this.xcbSiteConditions.TabIndex = 7;
			// 
			// bsSiteCondition
			// 
			this.bsSiteCondition.DataSource = typeof(NorlaVio.BusinessEntities.CustomerSiteCondition);
			// 
			// xcbMarketType
			// 
			this.xcbMarketType.Location = new System.Drawing.Point(124, 104);
			this.xcbMarketType.Name = "xcbMarketType";
			this.xcbMarketType.Properties.AppearanceFocused.BackColor = System.Drawing.Color.FromArgb(((int)(((byte)(192)))), ((int)(((byte)(255)))), ((int)(((byte)(255)))));
			this.xcbMarketType.Properties.AppearanceFocused.Options.UseBackColor = true;
			this.xcbMarketType.Properties.Buttons.AddRange(new DevExpress.XtraEditors.Controls.EditorButton[] {
			new DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)});
			this.xcbMarketType.Properties.Columns.AddRange(new DevExpress.XtraEditors.Controls.LookUpColumnInfo[] {
            new DevExpress.XtraEditors.Controls.LookUpColumnInfo("ID", "ID", 34, DevExpress.Utils.FormatType.Numeric, "", false, DevExpress.Utils.HorzAlignment.Far),
            new DevExpress.XtraEditors.Controls.LookUpColumnInfo("Description", 200, "Market Type")});
			this.xcbMarketType.Properties.DataSource = this.bsMarketTypes;
			this.xcbMarketType.Properties.DisplayMember = "Description";
			this.xcbMarketType.Properties.NullText = "";
			this.xcbMarketType.Properties.ReadOnly = true;
			this.xcbMarketType.Properties.ValueMember = "ID";
			this.xcbMarketType.Size = new System.Drawing.Size(179, 20);
			this.xcbMarketType.TabIndex = 3;
			// 
			// bsMarketTypes
			// 
			this.bsMarketTypes.DataSource = typeof(NorlaVio.BusinessEntities.MarketType);
			// 
			// xcbCustCategory
			// 
			this.xcbCustCategory.Location = new System.Drawing.Point(124, 80);
			this.xcbCustCategory.Name = "xcbCustCategory";
			this.xcbCustCategory.Properties.AppearanceFocused.BackColor = System.Drawing.Color.FromArgb(((int)(((byte)(192)))), ((int)(((byte)(255)))), ((int)(((byte)(255)))));
			this.xcbCustCategory.Properties.AppearanceFocused.Options.UseBackColor = true;
			this.xcbCustCategory.Properties.Buttons.AddRange(new DevExpress.XtraEditors.Controls.EditorButton[] {
			new DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)});
		}
		#endregion
	}
}

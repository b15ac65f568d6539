#pragma warning disable 1591

namespace NorlaVio.UserInterface {
    partial class BaseJob {
        private void InitializeComponentPart4()
        {
            this.gvwActivities.Columns.AddRange(new DevExpress.XtraGrid.Columns.GridColumn[] {
            this.colID,
            this.colJobID2,
            this.colCustomerID,
            this.colEquipmentID,
            this.colEmpID1,
            this.colContactWhen,
            this.colNewStatus,
            this.colDetails1,
            this.colTimeStart,
            this.colTimeEnd});
            this.gvwActivities.FocusRectStyle = DevExpress.XtraGrid.Views.Grid.DrawFocusRectStyle.RowFocus;
            this.gvwActivities.GridControl = this.xdgActivities;
            this.gvwActivities.GroupFormat = "[#image]{1} {2}";
            this.gvwActivities.Name = "gvwActivities";
            this.gvwActivities.OptionsBehavior.AllowIncrementalSearch = true;
            this.gvwActivities.OptionsBehavior.Editable = false;
            this.gvwActivities.OptionsView.ColumnAutoWidth = false;
            this.gvwActivities.OptionsView.EnableAppearanceEvenRow = true;
            this.gvwActivities.OptionsView.EnableAppearanceOddRow = true;
            this.gvwActivities.OptionsView.ShowFooter = true;
            this.gvwActivities.SortInfo.AddRange(new DevExpress.XtraGrid.Columns.GridColumnSortInfo[] {
            new DevExpress.XtraGrid.Columns.GridColumnSortInfo(this.colContactWhen, DevExpress.Data.ColumnSortOrder.Descending)});
            this.gvwActivities.DoubleClick += new System.EventHandler(this.gvwActivities_DoubleClick);
            this.colID.FieldName = "ID";
            this.colID.Name = "colID";
            this.colJobID2.FieldName = "JobID";
            this.colJobID2.Name = "colJobID2";
            this.colCustomerID.Caption = "Customer";
            this.colCustomerID.FieldName = "CustomerID";
            this.colCustomerID.Name = "colCustomerID";
            this.colEquipmentID.FieldName = "EquipmentID";
            this.colEquipmentID.Name = "colEquipmentID";
            this.colEmpID1.Caption = "Employee";
            this.colEmpID1.ColumnEdit = this.luEmps;
            this.colEmpID1.FieldName = "EmpID";
            this.colEmpID1.Name = "colEmpID1";
            this.colEmpID1.Visible = true;
            this.colEmpID1.VisibleIndex = 2;
            this.colEmpID1.Width = 108;
            // 
            // luEmps
            // 
            this.luEmps.AutoHeight = false;
            this.luEmps.Buttons.AddRange(new DevExpress.XtraEditors.Controls.EditorButton[] {
            new DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)});
            this.luEmps.DataSource = this.bsEmployees;
            this.luEmps.DisplayMember = "AKA";
            this.luEmps.DropDownRows = 10;
            this.luEmps.Name = "luEmps";
            this.luEmps.NullText = "";
            this.luEmps.ValueMember = "ID";
            this.colContactWhen.Caption = "When";
            this.colContactWhen.FieldName = "ContactWhen";
            this.colContactWhen.Name = "colContactWhen";
            this.colContactWhen.Visible = true;
            this.colContactWhen.VisibleIndex = 0;
            this.colContactWhen.Width = 70;
            this.colNewStatus.ColumnEdit = this.lupStatus;
            this.colNewStatus.FieldName = "NewStatus";
            this.colNewStatus.Name = "colNewStatus";
            this.colNewStatus.Visible = true;
            this.colNewStatus.VisibleIndex = 4;
            this.colNewStatus.Width = 162;
            // 
            // lupStatus
            // 
            this.lupStatus.AutoHeight = false;
            this.lupStatus.Buttons.AddRange(new DevExpress.XtraEditors.Controls.EditorButton[] {
            new DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)});
            this.lupStatus.DataSource = this.bsStatus;
            this.lupStatus.DisplayMember = "JobStatus";
            this.lupStatus.DropDownRows = 20;
            this.lupStatus.Name = "lupStatus";
            this.lupStatus.NullText = "";
            this.lupStatus.ValueMember = "ID";
            this.colDetails1.Caption = "Details";
            this.colDetails1.FieldName = "Details";
            this.colDetails1.Name = "colDetails1";
            this.colDetails1.Visible = true;
            this.colDetails1.VisibleIndex = 3;
            this.colDetails1.Width = 362;
            this.colTimeStart.DisplayFormat.FormatString = "t";
            this.colTimeStart.DisplayFormat.FormatType = DevExpress.Utils.FormatType.DateTime;
            this.colTimeStart.FieldName = "TimeStart";
            this.colTimeStart.Name = "colTimeStart";
            this.colTimeStart.Width = 52;
            this.colTimeEnd.DisplayFormat.FormatString = "t";
            this.colTimeEnd.DisplayFormat.FormatType = DevExpress.Utils.FormatType.DateTime;
            this.colTimeEnd.FieldName = "TimeEnd";
            this.colTimeEnd.Name = "colTimeEnd";
            this.colTimeEnd.Visible = true;
            this.colTimeEnd.VisibleIndex = 1;
            this.colTimeEnd.Width = 52;
            this.xTabJobsTasks.Controls.Add(this.xdgJobTasks);
            this.xTabJobsTasks.Name = "xTabJobsTasks";
            this.xTabJobsTasks.Size = new System.Drawing.Size(1154, 303);
            this.xTabJobsTasks.Text = "Tasks";
            // 
            // xdgJobTasks
            // 
            this.xdgJobTasks.DataSource = this.bsTasks;
            this.xdgJobTasks.Dock = System.Windows.Forms.DockStyle.Fill;
            this.xdgJobTasks.Location = new System.Drawing.Point(0, 0);
            this.xdgJobTasks.LookAndFeel.Style = DevExpress.LookAndFeel.LookAndFeelStyle.Flat;
            this.xdgJobTasks.LookAndFeel.UseDefaultLookAndFeel = false;
            this.xdgJobTasks.MainView = this.gvwJobTasks;
            this.xdgJobTasks.Name = "xdgJobTasks";
            this.xdgJobTasks.RepositoryItems.AddRange(new DevExpress.XtraEditors.Repository.RepositoryItem[] {
            this.lupGLAccount,
            this.lupTaskEmps});
            this.xdgJobTasks.Size = new System.Drawing.Size(1154, 303);
            this.xdgJobTasks.TabIndex = 0;
            this.xdgJobTasks.ViewCollection.AddRange(new DevExpress.XtraGrid.Views.Base.BaseView[] {
            this.gvwJobTasks});
            // 
            // bsTasks
            // 
            this.bsTasks.DataSource = typeof(NorlaVio.BusinessEntities.Task);
            // 
            // gvwJobTasks
            // 
            this.gvwJobTasks.Appearance.EvenRow.BackColor = System.Drawing.Color.LemonChiffon;
            this.gvwJobTasks.Appearance.EvenRow.Options.UseBackColor = true;
            this.gvwJobTasks.Appearance.FocusedCell.BackColor = System.Drawing.Color.Yellow;
            this.gvwJobTasks.Appearance.FocusedCell.Font = new System.Drawing.Font("Tahoma", 9.75F, System.Drawing.FontStyle.Bold);
            this.gvwJobTasks.Appearance.FocusedCell.ForeColor = System.Drawing.Color.Black;
            this.gvwJobTasks.Appearance.FocusedCell.Options.UseBackColor = true;
            this.gvwJobTasks.Appearance.FocusedCell.Options.UseFont = true;
            this.gvwJobTasks.Appearance.FocusedCell.Options.UseForeColor = true;
            this.gvwJobTasks.Appearance.FocusedRow.BackColor = System.Drawing.Color.Red;
            this.gvwJobTasks.Appearance.FocusedRow.BackColor2 = System.Drawing.Color.Yellow;
            this.gvwJobTasks.Appearance.FocusedRow.Font = new System.Drawing.Font("Tahoma", 9.75F, System.Drawing.FontStyle.Bold);
            this.gvwJobTasks.Appearance.FocusedRow.ForeColor = System.Drawing.Color.Black;
            this.gvwJobTasks.Appearance.FocusedRow.Options.UseBackColor = true;
            this.gvwJobTasks.Appearance.FocusedRow.Options.UseFont = true;
            this.gvwJobTasks.Appearance.FocusedRow.Options.UseForeColor = true;
            this.gvwJobTasks.Appearance.GroupPanel.BackColor = System.Drawing.Color.White;
            this.gvwJobTasks.Appearance.GroupPanel.BackColor2 = System.Drawing.Color.Khaki;
            this.gvwJobTasks.Appearance.GroupPanel.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.Vertical;
            this.gvwJobTasks.Appearance.GroupPanel.Options.UseBackColor = true;
            this.gvwJobTasks.Appearance.OddRow.BackColor = System.Drawing.Color.PaleGoldenrod;
            this.gvwJobTasks.Appearance.OddRow.Options.UseBackColor = true;
            this.gvwJobTasks.Columns.AddRange(new DevExpress.XtraGrid.Columns.GridColumn[] {
            this.colJobID,
            this.colTaskNum,
            this.colJobNum,
            this.colDetails,
            this.colStartDateTime,
            this.colEndDateTime,
            this.colDuration,
            this.colEmpID,
            this.colTaskType,
            this.colTaskStatus,
            this.colEquipID1,
            this.colTaskContact,
            this.colPartsRequired,
            this.colPartsOrdered,
            this.colPartsReceived,
            this.colCharge,
            this.colGLAccount,
            this.colInvoiced,
            this.colTaskID2});
            this.gvwJobTasks.GridControl = this.xdgJobTasks;
            this.gvwJobTasks.GroupFormat = "[#image]{1} {2}";
            this.gvwJobTasks.GroupPanelText = "Drag a task column header here to group by that column";
            this.gvwJobTasks.GroupSummary.AddRange(new DevExpress.XtraGrid.GridSummaryItem[] {
            new DevExpress.XtraGrid.GridGroupSummaryItem(DevExpress.Data.SummaryItemType.Count, "ID", null, "")});
            this.gvwJobTasks.Name = "gvwJobTasks";
            this.gvwJobTasks.OptionsBehavior.Editable = false;
            this.gvwJobTasks.OptionsView.ColumnAutoWidth = false;
            this.gvwJobTasks.OptionsView.EnableAppearanceEvenRow = true;
            this.gvwJobTasks.OptionsView.EnableAppearanceOddRow = true;
            this.gvwJobTasks.OptionsView.RowAutoHeight = true;
            this.gvwJobTasks.OptionsView.ShowFooter = true;
            this.gvwJobTasks.SortInfo.AddRange(new DevExpress.XtraGrid.Columns.GridColumnSortInfo[] {
            new DevExpress.XtraGrid.Columns.GridColumnSortInfo(this.colTaskNum, DevExpress.Data.ColumnSortOrder.Descending)});
            this.gvwJobTasks.DoubleClick += new System.EventHandler(this.gvwJobTasks_DoubleClick);
            this.colJobID.Caption = "Job ID";
            this.colJobID.FieldName = "JobID";
            this.colJobID.Name = "colJobID";
            this.colTaskNum.Caption = "Task #";
            this.colTaskNum.FieldName = "TaskNum";
            this.colTaskNum.Name = "colTaskNum";
            this.colTaskNum.Visible = true;
            this.colTaskNum.VisibleIndex = 0;
            this.colJobNum.Caption = "Job Num";
            this.colJobNum.FieldName = "JobNum";
            this.colJobNum.Name = "colJobNum";
            this.colDetails.Caption = "Details";
            this.colDetails.FieldName = "Details";
            this.colDetails.Name = "colDetails";
            this.colDetails.Visible = true;
            this.colDetails.VisibleIndex = 2;
            this.colDetails.Width = 153;
            this.colStartDateTime.Caption = "Start";
            this.colStartDateTime.FieldName = "StartDateTime";
            this.colStartDateTime.Name = "colStartDateTime";
            this.colStartDateTime.Visible = true;
            this.colStartDateTime.VisibleIndex = 6;
            this.colEndDateTime.Caption = "End";
            this.colEndDateTime.FieldName = "EndDateTime";
            this.colEndDateTime.Name = "colEndDateTime";
            this.colEndDateTime.Visible = true;
            this.colEndDateTime.VisibleIndex = 7;
            this.colDuration.Caption = "Duration";
            this.colDuration.FieldName = "Duration";
            this.colDuration.Name = "colDuration";
            this.colDuration.Visible = true;
            this.colDuration.VisibleIndex = 3;
            this.colEmpID.Caption = "Person";
            this.colEmpID.ColumnEdit = this.lupTaskEmps;
            this.colEmpID.FieldName = "EmpID";
            this.colEmpID.Name = "colEmpID";
            this.colEmpID.Visible = true;
            this.colEmpID.VisibleIndex = 4;
            this.colEmpID.Width = 96;
            // 
            // lupTaskEmps
            // 
            this.lupTaskEmps.AutoHeight = false;
            this.lupTaskEmps.Buttons.AddRange(new DevExpress.XtraEditors.Controls.EditorButton[] {
            new DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)});
            this.lupTaskEmps.CaseSensitiveSearch = true;
            this.lupTaskEmps.DataSource = this.bsEmployees;
            this.lupTaskEmps.DisplayMember = "AKA";
            this.lupTaskEmps.Name = "lupTaskEmps";
            this.lupTaskEmps.NullText = "";
            this.lupTaskEmps.ValueMember = "ID";
            this.colTaskType.Caption = "Type";
            this.colTaskType.FieldName = "TaskType";
            this.colTaskType.Name = "colTaskType";
            this.colTaskType.Visible = true;
            this.colTaskType.VisibleIndex = 5;
            this.colTaskStatus.Caption = "Status";
            this.colTaskStatus.FieldName = "TaskStatus";
            this.colTaskStatus.Name = "colTaskStatus";
            this.colTaskStatus.Visible = true;
            this.colTaskStatus.VisibleIndex = 1;
            this.colTaskStatus.Width = 70;
            this.colEquipID1.Caption = "Equipment";
            this.colEquipID1.FieldName = "EquipID";
            this.colEquipID1.Name = "colEquipID1";
            this.colTaskContact.Caption = "Contact";
            this.colTaskContact.FieldName = "TaskContact";
            this.colTaskContact.Name = "colTaskContact";
            this.colTaskContact.Visible = true;
            this.colTaskContact.VisibleIndex = 11;
            this.colPartsRequired.Caption = "Parts Required";
            this.colPartsRequired.FieldName = "PartsRequired";
            this.colPartsRequired.Name = "colPartsRequired";
            this.colPartsRequired.Visible = true;
            this.colPartsRequired.VisibleIndex = 8;
            this.colPartsRequired.Width = 98;
            this.colPartsOrdered.Caption = "Parts Ordered";
            this.colPartsOrdered.FieldName = "PartsOrdered";
            this.colPartsOrdered.Name = "colPartsOrdered";
            this.colPartsOrdered.Visible = true;
            this.colPartsOrdered.VisibleIndex = 9;
            this.colPartsOrdered.Width = 91;
            this.colPartsReceived.Caption = "Parts Received";
            this.colPartsReceived.FieldName = "PartsReceived";
            this.colPartsReceived.Name = "colPartsReceived";
            this.colPartsReceived.Visible = true;
            this.colPartsReceived.VisibleIndex = 10;
            this.colPartsReceived.Width = 101;
            this.colCharge.Caption = "Charge";
            this.colCharge.FieldName = "Charge";
            this.colCharge.Name = "colCharge";
            this.colCharge.Visible = true;
            this.colCharge.VisibleIndex = 12;
            this.colCharge.Width = 62;
            this.colGLAccount.Caption = "G/L Account";
            this.colGLAccount.ColumnEdit = this.lupGLAccount;
            this.colGLAccount.FieldName = "GLAccount";
            this.colGLAccount.Name = "colGLAccount";
            this.colGLAccount.Visible = true;
            this.colGLAccount.VisibleIndex = 14;
            this.colGLAccount.Width = 87;
            // 
            // lupGLAccount
            // 
            this.lupGLAccount.AutoHeight = false;
            this.lupGLAccount.Buttons.AddRange(new DevExpress.XtraEditors.Controls.EditorButton[] {
            new DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)});
            this.lupGLAccount.DisplayMember = "GLDescrip";
            this.lupGLAccount.Name = "lupGLAccount";
            this.lupGLAccount.NullText = "";
            this.lupGLAccount.ValueMember = "ID";
            this.colInvoiced.Caption = "Invoiced";
            this.colInvoiced.FieldName = "Invoiced";
            this.colInvoiced.Name = "colInvoiced";
            this.colInvoiced.Visible = true;
            this.colInvoiced.VisibleIndex = 13;
            this.colTaskID2.Caption = "ID";
            this.colTaskID2.FieldName = "ID";
            this.colTaskID2.Name = "colTaskID2";
            this.xTabSWMS.Controls.Add(this.xdgSWMS);
            this.xTabSWMS.Name = "xTabSWMS";
            this.xTabSWMS.Size = new System.Drawing.Size(1154, 303);
            this.xTabSWMS.Text = "SWMS";
            // 
            // xdgSWMS
            // 
            this.xdgSWMS.DataSource = this.bsSwms;
            this.xdgSWMS.Dock = System.Windows.Forms.DockStyle.Fill;
            this.xdgSWMS.Location = new System.Drawing.Point(0, 0);
            this.xdgSWMS.LookAndFeel.Style = DevExpress.LookAndFeel.LookAndFeelStyle.Flat;
            this.xdgSWMS.LookAndFeel.UseDefaultLookAndFeel = false;
            this.xdgSWMS.MainView = this.gvwSWMS;
            this.xdgSWMS.Name = "xdgSWMS";
            this.xdgSWMS.RepositoryItems.AddRange(new DevExpress.XtraEditors.Repository.RepositoryItem[] {
            this.repositoryItemLookUpEdit7,
            this.repositoryItemLookUpEdit6,
            this.lupDocs,
            this.lupTasks,
            this.lupSOP});
            this.xdgSWMS.Size = new System.Drawing.Size(1154, 303);
            this.xdgSWMS.TabIndex = 1;
            this.xdgSWMS.ViewCollection.AddRange(new DevExpress.XtraGrid.Views.Base.BaseView[] {
            this.gvwSWMS});
            // 
            // bsSwms
            // 
            this.bsSwms.DataSource = typeof(NorlaVio.BusinessEntities.SWMS);
            // 
            // gvwSWMS
            // 
            this.gvwSWMS.Appearance.EvenRow.BackColor = System.Drawing.Color.LemonChiffon;
            this.gvwSWMS.Appearance.EvenRow.Options.UseBackColor = true;
            this.gvwSWMS.Appearance.FocusedCell.BackColor = System.Drawing.Color.Yellow;
            this.gvwSWMS.Appearance.FocusedCell.Font = new System.Drawing.Font("Tahoma", 9.75F, System.Drawing.FontStyle.Bold);
            this.gvwSWMS.Appearance.FocusedCell.ForeColor = System.Drawing.Color.Black;
            this.gvwSWMS.Appearance.FocusedCell.Options.UseBackColor = true;
            this.gvwSWMS.Appearance.FocusedCell.Options.UseFont = true;
            this.gvwSWMS.Appearance.FocusedCell.Options.UseForeColor = true;
            this.gvwSWMS.Appearance.FocusedRow.BackColor = System.Drawing.Color.Red;
            this.gvwSWMS.Appearance.FocusedRow.BackColor2 = System.Drawing.Color.Yellow;
            this.gvwSWMS.Appearance.FocusedRow.Font = new System.Drawing.Font("Tahoma", 9.75F, System.Drawing.FontStyle.Bold);
            this.gvwSWMS.Appearance.FocusedRow.ForeColor = System.Drawing.Color.Black;
            this.gvwSWMS.Appearance.FocusedRow.Options.UseBackColor = true;
            this.gvwSWMS.Appearance.FocusedRow.Options.UseFont = true;
            this.gvwSWMS.Appearance.FocusedRow.Options.UseForeColor = true;
            this.gvwSWMS.Appearance.GroupPanel.BackColor = System.Drawing.Color.White;
            this.gvwSWMS.Appearance.GroupPanel.BackColor2 = System.Drawing.Color.Khaki;
            this.gvwSWMS.Appearance.GroupPanel.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.Vertical;
            this.gvwSWMS.Appearance.GroupPanel.Options.UseBackColor = true;
            this.gvwSWMS.Appearance.OddRow.BackColor = System.Drawing.Color.PaleGoldenrod;
            this.gvwSWMS.Appearance.OddRow.Options.UseBackColor = true;
            this.gvwSWMS.Columns.AddRange(new DevExpress.XtraGrid.Columns.GridColumn[] {
            this.colID6,
            this.colTaskID1,
            this.colSOPID,
            this.colDocID,
            this.colCertifications,
            this.colEquipment,
            this.colControlMeasures,
            this.colComments});
            this.gvwSWMS.GridControl = this.xdgSWMS;
            this.gvwSWMS.GroupFormat = "[#image]{1} {2}";
            this.gvwSWMS.GroupPanelText = "Drag a task column header here to group by that column";
            this.gvwSWMS.GroupSummary.AddRange(new DevExpress.XtraGrid.GridSummaryItem[] {
            new DevExpress.XtraGrid.GridGroupSummaryItem(DevExpress.Data.SummaryItemType.Count, "ID", null, "")});
            this.gvwSWMS.Name = "gvwSWMS";
            this.gvwSWMS.OptionsBehavior.Editable = false;
            this.gvwSWMS.OptionsView.ColumnAutoWidth = false;
            this.gvwSWMS.OptionsView.EnableAppearanceEvenRow = true;
            this.gvwSWMS.OptionsView.EnableAppearanceOddRow = true;
            this.gvwSWMS.OptionsView.RowAutoHeight = true;
            this.gvwSWMS.OptionsView.ShowFooter = true;
            this.gvwSWMS.DoubleClick += new System.EventHandler(this.gvwSWMS_DoubleClick);
            this.colID6.FieldName = "ID";
            this.colID6.Name = "colID6";
            this.colTaskID1.Caption = "Task";
            this.colTaskID1.ColumnEdit = this.lupTasks;
            this.colTaskID1.FieldName = "TaskID";
            this.colTaskID1.Name = "colTaskID1";
            this.colTaskID1.Visible = true;
            this.colTaskID1.VisibleIndex = 0;
            this.colTaskID1.Width = 52;
            // 
            // lupTasks
            // 
            this.lupTasks.AutoHeight = false;
            this.lupTasks.Buttons.AddRange(new DevExpress.XtraEditors.Controls.EditorButton[] {
            new DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)});
            this.lupTasks.DataSource = this.bsTasks;
            this.lupTasks.DisplayMember = "TaskNum";
            this.lupTasks.Name = "lupTasks";
            this.lupTasks.NullText = "";
            this.lupTasks.ValueMember = "ID";
            this.colSOPID.Caption = "SOP";
            this.colSOPID.ColumnEdit = this.lupSOP;
            this.colSOPID.FieldName = "SOPID";
            this.colSOPID.Name = "colSOPID";
            this.colSOPID.Visible = true;
            this.colSOPID.VisibleIndex = 1;
            this.colSOPID.Width = 250;
            // 
            // lupSOP
            // 
            this.lupSOP.AutoHeight = false;
            this.lupSOP.Buttons.AddRange(new DevExpress.XtraEditors.Controls.EditorButton[] {
            new DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)});
            this.lupSOP.DataSource = this.bsSOPs;
            this.lupSOP.DisplayMember = "Title";
            this.lupSOP.Name = "lupSOP";
            this.lupSOP.NullText = "";
            this.lupSOP.ValueMember = "ID";
            this.bsSOPs.DataSource = typeof(NorlaVio.BusinessEntities.SOP);
            this.colDocID.Caption = "Doc";
            this.colDocID.ColumnEdit = this.lupDocs;
            this.colDocID.FieldName = "DocID";
            this.colDocID.Name = "colDocID";
            this.colDocID.Visible = true;
            this.colDocID.VisibleIndex = 2;
            this.colDocID.Width = 238;
            // 
            // lupDocs
            // 
            this.lupDocs.AutoHeight = false;
            this.lupDocs.Buttons.AddRange(new DevExpress.XtraEditors.Controls.EditorButton[] {
            new DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)});
            this.lupDocs.DataSource = this.bsDocs;
            this.lupDocs.DisplayMember = "DocTitle";
            this.lupDocs.Name = "lupDocs";
            this.lupDocs.NullText = "";
            this.lupDocs.ValueMember = "ID";
            this.bsDocs.DataSource = typeof(NorlaVio.BusinessEntities.DocManagement);
            this.colCertifications.FieldName = "Certifications";
            this.colCertifications.Name = "colCertifications";
            this.colCertifications.Visible = true;
            this.colCertifications.VisibleIndex = 3;
            this.colCertifications.Width = 160;
            this.colEquipment.FieldName = "Equipment";
            this.colEquipment.Name = "colEquipment";
            this.colEquipment.Visible = true;
            this.colEquipment.VisibleIndex = 4;
            this.colEquipment.Width = 159;
            this.colControlMeasures.FieldName = "ControlMeasures";
            this.colControlMeasures.Name = "colControlMeasures";
            this.colControlMeasures.Visible = true;
            this.colControlMeasures.VisibleIndex = 5;
            this.colControlMeasures.Width = 190;
            this.colComments.FieldName = "Comments";
            this.colComments.Name = "colComments";
            this.colComments.Visible = true;
            this.colComments.VisibleIndex = 6;
            this.colComments.Width = 287;
            // 
            // repositoryItemLookUpEdit7
            // 
            this.repositoryItemLookUpEdit7.AutoHeight = false;
            this.repositoryItemLookUpEdit7.Buttons.AddRange(new DevExpress.XtraEditors.Controls.EditorButton[] {
            new DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)});
            this.repositoryItemLookUpEdit7.DisplayMember = "GLDescrip";
            this.repositoryItemLookUpEdit7.Name = "repositoryItemLookUpEdit7";
            this.repositoryItemLookUpEdit7.NullText = "";
            this.repositoryItemLookUpEdit7.ValueMember = "ID";
            // 
            // repositoryItemLookUpEdit6
            // 
            this.repositoryItemLookUpEdit6.AutoHeight = false;
            this.repositoryItemLookUpEdit6.Buttons.AddRange(new DevExpress.XtraEditors.Controls.EditorButton[] {
            new DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)});
            this.repositoryItemLookUpEdit6.CaseSensitiveSearch = true;
            this.repositoryItemLookUpEdit6.DataSource = this.bsEmployees;
            this.repositoryItemLookUpEdit6.DisplayMember = "AKA";
            this.repositoryItemLookUpEdit6.Name = "repositoryItemLookUpEdit6";
            this.repositoryItemLookUpEdit6.NullText = "";
            this.repositoryItemLookUpEdit6.ValueMember = "ID";
            this.xTabParts.Controls.Add(this.xdgParts);
            this.xTabParts.Name = "xTabParts";
            this.xTabParts.Size = new System.Drawing.Size(1154, 303);
            this.xTabParts.Text = "Parts";
            // 
            // xdgParts
            // 
            this.xdgParts.DataSource = this.bsParts;
            this.xdgParts.Dock = System.Windows.Forms.DockStyle.Fill;
            this.xdgParts.Location = new System.Drawing.Point(0, 0);
            this.xdgParts.MainView = this.gvwParts;
            this.xdgParts.MenuManager = this.barManager;
            this.xdgParts.Name = "xdgParts";
            this.xdgParts.RepositoryItems.AddRange(new DevExpress.XtraEditors.Repository.RepositoryItem[] {
            this.VehicleLUP,
            this.LocLUP,
            this.lupStock,
            this.lupSerial,
            this.lupBinLoc,
            this.lupBay,
            this.lupRows,
            this.lupStockCodes});
            this.xdgParts.Size = new System.Drawing.Size(1154, 303);
            this.xdgParts.TabIndex = 0;
            this.xdgParts.ViewCollection.AddRange(new DevExpress.XtraGrid.Views.Base.BaseView[] {
            this.gvwParts});
            // 
            // bsParts
            // 
            this.bsParts.DataSource = typeof(NorlaVio.BusinessEntities.Part);
            // 
            // gvwParts
            // 
            this.gvwParts.Appearance.ColumnFilterButton.BackColor = System.Drawing.Color.FromArgb(((int)(((byte)(82)))), ((int)(((byte)(139)))), ((int)(((byte)(48)))));
            this.gvwParts.Appearance.ColumnFilterButton.BorderColor = System.Drawing.Color.FromArgb(((int)(((byte)(82)))), ((int)(((byte)(139)))), ((int)(((byte)(48)))));
            this.gvwParts.Appearance.ColumnFilterButton.ForeColor = System.Drawing.Color.White;
            this.gvwParts.Appearance.ColumnFilterButton.Options.UseBackColor = true;
            this.gvwParts.Appearance.ColumnFilterButton.Options.UseBorderColor = true;
            this.gvwParts.Appearance.ColumnFilterButton.Options.UseForeColor = true;
            this.gvwParts.Appearance.ColumnFilterButtonActive.BackColor = System.Drawing.Color.FromArgb(((int)(((byte)(98)))), ((int)(((byte)(166)))), ((int)(((byte)(57)))));
            this.gvwParts.Appearance.ColumnFilterButtonActive.BorderColor = System.Drawing.Color.FromArgb(((int)(((byte)(98)))), ((int)(((byte)(166)))), ((int)(((byte)(57)))));
            this.gvwParts.Appearance.ColumnFilterButtonActive.ForeColor = System.Drawing.Color.White;
            this.gvwParts.Appearance.ColumnFilterButtonActive.Options.UseBackColor = true;
            this.gvwParts.Appearance.ColumnFilterButtonActive.Options.UseBorderColor = true;
            this.gvwParts.Appearance.ColumnFilterButtonActive.Options.UseForeColor = true;
            this.gvwParts.Appearance.Empty.BackColor = System.Drawing.Color.FromArgb(((int)(((byte)(209)))), ((int)(((byte)(231)))), ((int)(((byte)(177)))));
            this.gvwParts.Appearance.Empty.BackColor2 = System.Drawing.Color.White;
            this.gvwParts.Appearance.Empty.Options.UseBackColor = true;
            this.gvwParts.Appearance.EvenRow.BackColor = System.Drawing.Color.FromArgb(((int)(((byte)(209)))), ((int)(((byte)(231)))), ((int)(((byte)(177)))));
            this.gvwParts.Appearance.EvenRow.ForeColor = System.Drawing.Color.Black;
            this.gvwParts.Appearance.EvenRow.Options.UseBackColor = true;
            this.gvwParts.Appearance.EvenRow.Options.UseForeColor = true;
            this.gvwParts.Appearance.FilterCloseButton.BackColor = System.Drawing.Color.FromArgb(((int)(((byte)(82)))), ((int)(((byte)(139)))), ((int)(((byte)(48)))));
            this.gvwParts.Appearance.FilterCloseButton.BorderColor = System.Drawing.Color.FromArgb(((int)(((byte)(82)))), ((int)(((byte)(139)))), ((int)(((byte)(48)))));
            this.gvwParts.Appearance.FilterCloseButton.ForeColor = System.Drawing.Color.White;
            this.gvwParts.Appearance.FilterCloseButton.Options.UseBackColor = true;
            this.gvwParts.Appearance.FilterCloseButton.Options.UseBorderColor = true;
            this.gvwParts.Appearance.FilterCloseButton.Options.UseForeColor = true;
            this.gvwParts.Appearance.FilterPanel.BackColor = System.Drawing.Color.FromArgb(((int)(((byte)(209)))), ((int)(((byte)(231)))), ((int)(((byte)(177)))));
            this.gvwParts.Appearance.FilterPanel.BorderColor = System.Drawing.Color.FromArgb(((int)(((byte)(209)))), ((int)(((byte)(231)))), ((int)(((byte)(177)))));
            this.gvwParts.Appearance.FilterPanel.ForeColor = System.Drawing.Color.Black;
            this.gvwParts.Appearance.FilterPanel.Options.UseBackColor = true;
            this.gvwParts.Appearance.FilterPanel.Options.UseBorderColor = true;
            this.gvwParts.Appearance.FilterPanel.Options.UseForeColor = true;
            this.gvwParts.Appearance.FixedLine.BackColor = System.Drawing.Color.FromArgb(((int)(((byte)(98)))), ((int)(((byte)(166)))), ((int)(((byte)(37)))));
            this.gvwParts.Appearance.FixedLine.Options.UseBackColor = true;
            this.gvwParts.Appearance.FocusedCell.BackColor = System.Drawing.Color.White;
            this.gvwParts.Appearance.FocusedCell.ForeColor = System.Drawing.Color.Black;
            this.gvwParts.Appearance.FocusedCell.Options.UseBackColor = true;
            this.gvwParts.Appearance.FocusedCell.Options.UseForeColor = true;
            this.gvwParts.Appearance.FocusedRow.BackColor = System.Drawing.Color.FromArgb(((int)(((byte)(82)))), ((int)(((byte)(114)))), ((int)(((byte)(50)))));
            this.gvwParts.Appearance.FocusedRow.BorderColor = System.Drawing.Color.FromArgb(((int)(((byte)(82)))), ((int)(((byte)(114)))), ((int)(((byte)(50)))));
            this.gvwParts.Appearance.FocusedRow.ForeColor = System.Drawing.Color.White;
            this.gvwParts.Appearance.FocusedRow.Options.UseBackColor = true;
            this.gvwParts.Appearance.FocusedRow.Options.UseBorderColor = true;
            this.gvwParts.Appearance.FocusedRow.Options.UseForeColor = true;
            this.gvwParts.Appearance.FooterPanel.BackColor = System.Drawing.Color.FromArgb(((int)(((byte)(82)))), ((int)(((byte)(139)))), ((int)(((byte)(48)))));
            this.gvwParts.Appearance.FooterPanel.BorderColor = System.Drawing.Color.FromArgb(((int)(((byte)(82)))), ((int)(((byte)(139)))), ((int)(((byte)(48)))));
            this.gvwParts.Appearance.FooterPanel.ForeColor = System.Drawing.Color.White;
            this.gvwParts.Appearance.FooterPanel.Options.UseBackColor = true;
            this.gvwParts.Appearance.FooterPanel.Options.UseBorderColor = true;
            this.gvwParts.Appearance.FooterPanel.Options.UseForeColor = true;
            this.gvwParts.Appearance.GroupButton.BackColor = System.Drawing.Color.FromArgb(((int)(((byte)(82)))), ((int)(((byte)(139)))), ((int)(((byte)(48)))));
            this.gvwParts.Appearance.GroupButton.BorderColor = System.Drawing.Color.FromArgb(((int)(((byte)(82)))), ((int)(((byte)(139)))), ((int)(((byte)(48)))));
            this.gvwParts.Appearance.GroupButton.ForeColor = System.Drawing.Color.White;
            this.gvwParts.Appearance.GroupButton.Options.UseBackColor = true;
            this.gvwParts.Appearance.GroupButton.Options.UseBorderColor = true;
            this.gvwParts.Appearance.GroupButton.Options.UseForeColor = true;
            this.gvwParts.Appearance.GroupFooter.BackColor = System.Drawing.Color.FromArgb(((int)(((byte)(138)))), ((int)(((byte)(193)))), ((int)(((byte)(55)))));
            this.gvwParts.Appearance.GroupFooter.BorderColor = System.Drawing.Color.FromArgb(((int)(((byte)(138)))), ((int)(((byte)(193)))), ((int)(((byte)(55)))));
            this.gvwParts.Appearance.GroupFooter.Options.UseBackColor = true;
            this.gvwParts.Appearance.GroupFooter.Options.UseBorderColor = true;
            this.gvwParts.Appearance.GroupPanel.BackColor = System.Drawing.Color.FromArgb(((int)(((byte)(209)))), ((int)(((byte)(231)))), ((int)(((byte)(177)))));
            this.gvwParts.Appearance.GroupPanel.BackColor2 = System.Drawing.Color.White;
            this.gvwParts.Appearance.GroupPanel.ForeColor = System.Drawing.Color.Black;
            this.gvwParts.Appearance.GroupPanel.Options.UseBackColor = true;
            this.gvwParts.Appearance.GroupPanel.Options.UseForeColor = true;
            this.gvwParts.Appearance.GroupRow.BackColor = System.Drawing.Color.FromArgb(((int)(((byte)(138)))), ((int)(((byte)(193)))), ((int)(((byte)(55)))));
            this.gvwParts.Appearance.GroupRow.BorderColor = System.Drawing.Color.FromArgb(((int)(((byte)(138)))), ((int)(((byte)(193)))), ((int)(((byte)(55)))));
            this.gvwParts.Appearance.GroupRow.ForeColor = System.Drawing.Color.White;
            this.gvwParts.Appearance.GroupRow.Options.UseBackColor = true;
            this.gvwParts.Appearance.GroupRow.Options.UseBorderColor = true;
            this.gvwParts.Appearance.GroupRow.Options.UseForeColor = true;
            this.gvwParts.Appearance.HeaderPanel.BackColor = System.Drawing.Color.FromArgb(((int)(((byte)(98)))), ((int)(((byte)(166)))), ((int)(((byte)(57)))));
            this.gvwParts.Appearance.HeaderPanel.BorderColor = System.Drawing.Color.FromArgb(((int)(((byte)(98)))), ((int)(((byte)(166)))), ((int)(((byte)(57)))));
            this.gvwParts.Appearance.HeaderPanel.ForeColor = System.Drawing.Color.Black;
            this.gvwParts.Appearance.HeaderPanel.Options.UseBackColor = true;
            this.gvwParts.Appearance.HeaderPanel.Options.UseBorderColor = true;
            this.gvwParts.Appearance.HeaderPanel.Options.UseForeColor = true;
            this.gvwParts.Appearance.HeaderPanel.Options.UseTextOptions = true;
            this.gvwParts.Appearance.HeaderPanel.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center;
            this.gvwParts.Appearance.HeaderPanel.TextOptions.WordWrap = DevExpress.Utils.WordWrap.Wrap;
            this.gvwParts.Appearance.HideSelectionRow.BackColor = System.Drawing.Color.FromArgb(((int)(((byte)(93)))), ((int)(((byte)(158)))), ((int)(((byte)(64)))));
            this.gvwParts.Appearance.HideSelectionRow.ForeColor = System.Drawing.Color.FromArgb(((int)(((byte)(209)))), ((int)(((byte)(231)))), ((int)(((byte)(177)))));
            this.gvwParts.Appearance.HideSelectionRow.Options.UseBackColor = true;
            this.gvwParts.Appearance.HideSelectionRow.Options.UseForeColor = true;
            this.gvwParts.Appearance.HorzLine.BackColor = System.Drawing.Color.FromArgb(((int)(((byte)(98)))), ((int)(((byte)(166)))), ((int)(((byte)(37)))));
            this.gvwParts.Appearance.HorzLine.Options.UseBackColor = true;
            this.gvwParts.Appearance.OddRow.BackColor = System.Drawing.Color.FromArgb(((int)(((byte)(238)))), ((int)(((byte)(247)))), ((int)(((byte)(230)))));
            this.gvwParts.Appearance.OddRow.ForeColor = System.Drawing.Color.Black;
            this.gvwParts.Appearance.OddRow.Options.UseBackColor = true;
            this.gvwParts.Appearance.OddRow.Options.UseForeColor = true;
            this.gvwParts.Appearance.Preview.BackColor = System.Drawing.Color.FromArgb(((int)(((byte)(250)))), ((int)(((byte)(253)))), ((int)(((byte)(246)))));
            this.gvwParts.Appearance.Preview.Font = new System.Drawing.Font("Verdana", 7.5F);
            this.gvwParts.Appearance.Preview.ForeColor = System.Drawing.Color.FromArgb(((int)(((byte)(82)))), ((int)(((byte)(114)))), ((int)(((byte)(50)))));
            this.gvwParts.Appearance.Preview.Options.UseBackColor = true;
            this.gvwParts.Appearance.Preview.Options.UseFont = true;
            this.gvwParts.Appearance.Preview.Options.UseForeColor = true;
            this.gvwParts.Appearance.Row.BackColor = System.Drawing.Color.FromArgb(((int)(((byte)(238)))), ((int)(((byte)(247)))), ((int)(((byte)(230)))));
            this.gvwParts.Appearance.Row.ForeColor = System.Drawing.Color.Black;
            this.gvwParts.Appearance.Row.Options.UseBackColor = true;
            this.gvwParts.Appearance.Row.Options.UseForeColor = true;
            this.gvwParts.Appearance.RowSeparator.BackColor = System.Drawing.Color.FromArgb(((int)(((byte)(209)))), ((int)(((byte)(231)))), ((int)(((byte)(177)))));
            this.gvwParts.Appearance.RowSeparator.BackColor2 = System.Drawing.Color.White;
            this.gvwParts.Appearance.RowSeparator.Options.UseBackColor = true;
            this.gvwParts.Appearance.SelectedRow.BackColor = System.Drawing.Color.FromArgb(((int)(((byte)(71)))), ((int)(((byte)(139)))), ((int)(((byte)(41)))));
            this.gvwParts.Appearance.SelectedRow.BorderColor = System.Drawing.Color.FromArgb(((int)(((byte)(71)))), ((int)(((byte)(139)))), ((int)(((byte)(41)))));
            this.gvwParts.Appearance.SelectedRow.ForeColor = System.Drawing.Color.White;
            this.gvwParts.Appearance.SelectedRow.Options.UseBackColor = true;
            this.gvwParts.Appearance.SelectedRow.Options.UseBorderColor = true;
            this.gvwParts.Appearance.SelectedRow.Options.UseForeColor = true;
            this.gvwParts.Appearance.TopNewRow.BackColor = System.Drawing.Color.White;
            this.gvwParts.Appearance.TopNewRow.Options.UseBackColor = true;
            this.gvwParts.Appearance.VertLine.BackColor = System.Drawing.Color.FromArgb(((int)(((byte)(98)))), ((int)(((byte)(166)))), ((int)(((byte)(37)))));
            this.gvwParts.Appearance.VertLine.Options.UseBackColor = true;
            this.gvwParts.ColumnPanelRowHeight = 35;
            this.gvwParts.Columns.AddRange(new DevExpress.XtraGrid.Columns.GridColumn[] {
            this.colID1,
            this.colStockItem,
            this.colStockCode,
            this.colSerial,
            this.colPartParent1,
            this.colTaskID,
            this.colQty,
            this.colGLCostCode1,
            this.colBuyPrice1,
            this.colGLSaleCode1,
            this.colOrderNum2,
            this.colCourierIn1,
            this.colLocationID,
            this.colVehicle,
            this.colLocationCode,
            this.colBinLoc,
            this.colBayLoc,
            this.colRowLoc});
            this.gvwParts.FocusRectStyle = DevExpress.XtraGrid.Views.Grid.DrawFocusRectStyle.RowFocus;
            this.gvwParts.GridControl = this.xdgParts;
            this.gvwParts.GroupFormat = "[#image]{1} {2}";
            this.gvwParts.GroupSummary.AddRange(new DevExpress.XtraGrid.GridSummaryItem[] {
            new DevExpress.XtraGrid.GridGroupSummaryItem(DevExpress.Data.SummaryItemType.Count, "ID", null, ""),
            new DevExpress.XtraGrid.GridGroupSummaryItem(DevExpress.Data.SummaryItemType.Sum, "BuyPrice", this.colBuyPrice1, "")});
            this.gvwParts.Name = "gvwParts";
            this.gvwParts.OptionsBehavior.AllowIncrementalSearch = true;
            this.gvwParts.OptionsBehavior.Editable = false;
            this.gvwParts.OptionsView.ColumnAutoWidth = false;
            this.gvwParts.OptionsView.EnableAppearanceEvenRow = true;
            this.gvwParts.OptionsView.EnableAppearanceOddRow = true;
            this.gvwParts.OptionsView.ShowFooter = true;
            this.gvwParts.SortInfo.AddRange(new DevExpress.XtraGrid.Columns.GridColumnSortInfo[] {
            new DevExpress.XtraGrid.Columns.GridColumnSortInfo(this.colStockItem, DevExpress.Data.ColumnSortOrder.Ascending)});
            this.gvwParts.DoubleClick += new System.EventHandler(this.gvwParts_DoubleClick);
            this.colID1.FieldName = "ID";
            this.colID1.Name = "colID1";
            this.colStockItem.Caption = "Stock Item";
            this.colStockItem.ColumnEdit = this.lupStock;
            this.colStockItem.FieldName = "StockItemID";
            this.colStockItem.Name = "colStockItem";
            this.colStockItem.Visible = true;
            this.colStockItem.VisibleIndex = 1;
            this.colStockItem.Width = 393;
            // 
            // lupStock
            // 
            this.lupStock.AutoHeight = false;
            this.lupStock.Buttons.AddRange(new DevExpress.XtraEditors.Controls.EditorButton[] {
            new DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)});
            this.lupStock.DataSource = this.bsStockItems;
            this.lupStock.DisplayMember = "Description";
            this.lupStock.Name = "lupStock";
            this.lupStock.NullText = "";
            this.lupStock.ValueMember = "ID";
            this.bsStockItems.DataSource = typeof(NorlaVio.BusinessEntities.StockItem);
            this.colStockCode.Caption = "Stock Code";
            this.colStockCode.ColumnEdit = this.lupStockCodes;
            this.colStockCode.FieldName = "StockItemID";
            this.colStockCode.Name = "colStockCode";
            this.colStockCode.Visible = true;
            this.colStockCode.VisibleIndex = 0;
            this.colStockCode.Width = 86;
            // 
            // lupStockCodes
            // 
            this.lupStockCodes.AutoHeight = false;
            this.lupStockCodes.Buttons.AddRange(new DevExpress.XtraEditors.Controls.EditorButton[] {
            new DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)});
            this.lupStockCodes.DataSource = this.bsStockItems;
            this.lupStockCodes.DisplayMember = "StockCode";
            this.lupStockCodes.Name = "lupStockCodes";
            this.lupStockCodes.NullText = "";
            this.lupStockCodes.ValueMember = "ID";
            this.colSerial.Caption = "Serial";
            this.colSerial.ColumnEdit = this.lupSerial;
            this.colSerial.FieldName = "StockSerialID";
            this.colSerial.Name = "colSerial";
            this.colSerial.Visible = true;
            this.colSerial.VisibleIndex = 7;
            this.colSerial.Width = 183;
            // 
            // lupSerial
            // 
            this.lupSerial.AutoHeight = false;
            this.lupSerial.Buttons.AddRange(new DevExpress.XtraEditors.Controls.EditorButton[] {
            new DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)});
            this.lupSerial.DataSource = this.bsStockSerials;
            this.lupSerial.DisplayMember = "SerialNumber";
            this.lupSerial.Name = "lupSerial";
            this.lupSerial.NullText = "";
            this.lupSerial.ValueMember = "ID";
            this.bsStockSerials.DataSource = typeof(NorlaVio.BusinessEntities.StockSerial);
            this.colPartParent1.FieldName = "PartParent";
            this.colPartParent1.Name = "colPartParent1";
            this.colTaskID.FieldName = "TaskID";
            this.colTaskID.Name = "colTaskID";
            this.colQty.FieldName = "Qty";
            this.colQty.Name = "colQty";
            this.colQty.Visible = true;
            this.colQty.VisibleIndex = 2;
            this.colGLCostCode1.FieldName = "GLCostCode";
            this.colGLCostCode1.Name = "colGLCostCode1";
            this.colBuyPrice1.FieldName = "BuyPrice";
            this.colBuyPrice1.Name = "colBuyPrice1";
            this.colGLSaleCode1.FieldName = "GLSaleCode";
            this.colGLSaleCode1.Name = "colGLSaleCode1";
            this.colOrderNum2.FieldName = "OrderNum";
            this.colOrderNum2.Name = "colOrderNum2";
            this.colCourierIn1.Caption = "Courier";
            this.colCourierIn1.FieldName = "CourierIn";
            this.colCourierIn1.Name = "colCourierIn1";
            this.colCourierIn1.Width = 101;
            this.colLocationID.Caption = "Location";
            this.colLocationID.ColumnEdit = this.LocLUP;
            this.colLocationID.FieldName = "LocationID";
            this.colLocationID.Name = "colLocationID";
            this.colLocationID.Visible = true;
            this.colLocationID.VisibleIndex = 3;
            this.colLocationID.Width = 164;
            // 
            // LocLUP
            // 
            this.LocLUP.AutoHeight = false;
            this.LocLUP.Buttons.AddRange(new DevExpress.XtraEditors.Controls.EditorButton[] {
            new DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)});
            this.LocLUP.DataSource = this.bsLocations;
            this.LocLUP.DisplayMember = "Name";
            this.LocLUP.DropDownRows = 20;
            this.LocLUP.Name = "LocLUP";
            this.LocLUP.NullText = "";
            this.LocLUP.ValueMember = "ID";
            this.colVehicle.Caption = "Vehicle";
            this.colVehicle.ColumnEdit = this.VehicleLUP;
            this.colVehicle.FieldName = "VehicleID";
            this.colVehicle.Name = "colVehicle";
            this.colVehicle.Width = 119;
            // 
            // VehicleLUP
            // 
            this.VehicleLUP.AutoHeight = false;
            this.VehicleLUP.Buttons.AddRange(new DevExpress.XtraEditors.Controls.EditorButton[] {
            new DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)});
            this.VehicleLUP.DisplayMember = "VehicleID";
            this.VehicleLUP.DropDownRows = 20;
            this.VehicleLUP.Name = "VehicleLUP";
            this.VehicleLUP.NullText = "";
            this.VehicleLUP.ValueMember = "ID";
            this.colLocationCode.FieldName = "LocationCode";
            this.colLocationCode.Name = "colLocationCode";
            this.colBinLoc.Caption = "Bin";
            this.colBinLoc.ColumnEdit = this.lupBinLoc;
            this.colBinLoc.FieldName = "StockItemID";
            this.colBinLoc.Name = "colBinLoc";
            this.colBinLoc.Visible = true;
            this.colBinLoc.VisibleIndex = 4;
            // 
            // lupBinLoc
            // 
            this.lupBinLoc.AutoHeight = false;
            this.lupBinLoc.Buttons.AddRange(new DevExpress.XtraEditors.Controls.EditorButton[] {
            new DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)});
            this.lupBinLoc.DataSource = this.bsStockItems;
            this.lupBinLoc.DisplayMember = "LocationBin";
            this.lupBinLoc.DropDownRows = 10;
            this.lupBinLoc.Name = "lupBinLoc";
            this.lupBinLoc.NullText = "";
            this.lupBinLoc.ValueMember = "ID";
            this.colBayLoc.Caption = "Bay";
            this.colBayLoc.ColumnEdit = this.lupBay;
            this.colBayLoc.FieldName = "StockItemID";
            this.colBayLoc.Name = "colBayLoc";
            this.colBayLoc.Visible = true;
            this.colBayLoc.VisibleIndex = 5;
            // 
            // lupBay
            // 
            this.lupBay.AutoHeight = false;
            this.lupBay.Buttons.AddRange(new DevExpress.XtraEditors.Controls.EditorButton[] {
            new DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)});
            this.lupBay.DataSource = this.bsStockItems;
            this.lupBay.DisplayMember = "LocationBay";
            this.lupBay.DropDownRows = 10;
            this.lupBay.Name = "lupBay";
            this.lupBay.NullText = "";
            this.lupBay.ValueMember = "ID";
            this.colRowLoc.Caption = "Row";
            this.colRowLoc.ColumnEdit = this.lupRows;
            this.colRowLoc.FieldName = "StockItemID";
            this.colRowLoc.Name = "colRowLoc";
            this.colRowLoc.Visible = true;
            this.colRowLoc.VisibleIndex = 6;
            // 
            // lupRows
            // 
            this.lupRows.AutoHeight = false;
            this.lupRows.Buttons.AddRange(new DevExpress.XtraEditors.Controls.EditorButton[] {
            new DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)});
            this.lupRows.DataSource = this.bsStockItems;
            this.lupRows.DisplayMember = "LocationRow";
            this.lupRows.DropDownRows = 10;
            this.lupRows.Name = "lupRows";
            this.lupRows.NullText = "";
            this.lupRows.ValueMember = "ID";
            this.xTabPOs.Controls.Add(this.xdgPurchaseOrders);
            this.xTabPOs.Name = "xTabPOs";
            this.xTabPOs.Size = new System.Drawing.Size(1154, 303);
            this.xTabPOs.Text = "Purchase Orders";
            // 
            // xdgPurchaseOrders
            // 
            this.xdgPurchaseOrders.DataSource = this.bsPurchaseOrders;
            this.xdgPurchaseOrders.Dock = System.Windows.Forms.DockStyle.Fill;
            this.xdgPurchaseOrders.Location = new System.Drawing.Point(0, 0);
            this.xdgPurchaseOrders.MainView = this.gvwPurchaseOrders;
            this.xdgPurchaseOrders.MenuManager = this.barManager;
            this.xdgPurchaseOrders.Name = "xdgPurchaseOrders";
            this.xdgPurchaseOrders.RepositoryItems.AddRange(new DevExpress.XtraEditors.Repository.RepositoryItem[] {
            this.repositoryItemLookUpEdit4,
            this.repositoryItemLookUpEdit3,
            this.repositoryItemLookUpEdit1,
            this.repositoryItemLookUpEdit2,
            this.lupSupplier,
            this.lupFreight,
            this.repositoryItemLookUpEdit5});
            this.xdgPurchaseOrders.Size = new System.Drawing.Size(1154, 303);
            this.xdgPurchaseOrders.TabIndex = 1;
        }
    }
}
#pragma warning restore 1591

namespace NorlaVio.UserInterface
{
    using System.ComponentModel;
    partial class CRUDCustomer
    {
        private void InitializeComponentPart5()
        {
            System.ComponentModel.ComponentResourceManager resources = new System.ComponentModel.ComponentResourceManager(typeof(CRUDCustomer));
            DevExpress.Utils.SuperToolTip superToolTip1 = new DevExpress.Utils.SuperToolTip();
            DevExpress.Utils.ToolTipTitleItem toolTipTitleItem1 = new DevExpress.Utils.ToolTipTitleItem();
            DevExpress.Utils.ToolTipItem toolTipItem3 = new DevExpress.Utils.ToolTipItem();
            // 
            // lupCallJobs
            // 
            this.lupCallJobs.DataSource = this.bsJobs;
            this.lupCallJobs.DisplayMember = "JobNum";
            this.lupCallJobs.Name = "lupCallJobs";
            this.lupCallJobs.ValueMember = "ID";
            // 
            // repositoryItemLookUpEdit7
            // 
            this.repositoryItemLookUpEdit7.AutoHeight = false;
            this.repositoryItemLookUpEdit7.Buttons.AddRange(new DevExpress.XtraEditors.Controls.EditorButton[] {new DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)});
            this.repositoryItemLookUpEdit7.DataSource = this.bsEquipment;
            this.repositoryItemLookUpEdit7.DisplayMember = "Descrip";
            this.repositoryItemLookUpEdit7.Name = "repositoryItemLookUpEdit7";
            this.repositoryItemLookUpEdit7.ValueMember = "ID";
            // 
            // repositoryItemLookUpEdit9
            // 
            this.repositoryItemLookUpEdit9.AutoHeight = false;
            this.repositoryItemLookUpEdit9.Buttons.AddRange(new DevExpress.XtraEditors.Controls.EditorButton[] {new DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)});
            this.repositoryItemLookUpEdit9.Name = "repositoryItemLookUpEdit9";
            // 
            // repositoryItemLookUpEdit6
            // 
            this.repositoryItemLookUpEdit6.AutoHeight = false;
            this.repositoryItemLookUpEdit6.Buttons.AddRange(new DevExpress.XtraEditors.Controls.EditorButton[] {new DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)});
            this.repositoryItemLookUpEdit6.DropDownRows = 20;
            this.repositoryItemLookUpEdit6.Name = "repositoryItemLookUpEdit6";
            this.repositoryItemLookUpEdit6.ValueMember = "ID";
            // 
            // repositoryItemLookUpEdit5
            // 
            this.repositoryItemLookUpEdit5.AutoHeight = false;
            this.repositoryItemLookUpEdit5.Buttons.AddRange(new DevExpress.XtraEditors.Controls.EditorButton[] {new DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)});
            this.repositoryItemLookUpEdit5.Name = "repositoryItemLookUpEdit5";
            this.repositoryItemLookUpEdit5.ValueMember = "ID";
            // 
            // xtabProjects
            // 
            this.xtabProjects.Controls.Add(this.xdgProjects);
            this.xtabProjects.Name = "xtabProjects";
            this.xtabProjects.Size = new System.Drawing.Size(710, 307);
            this.xtabProjects.Text = "Projects";
            // 
            // xdgProjects
            // 
            this.xdgProjects.DataSource = this.bsProjects;
            this.xdgProjects.Dock = System.Windows.Forms.DockStyle.Fill;
            this.xdgProjects.Location = new System.Drawing.Point(0, 0);
            this.xdgProjects.MainView = this.gvwProjects;
            this.xdgProjects.MenuManager = this.barManager;
            this.xdgProjects.Name = "xdgProjects";
            this.xdgProjects.RepositoryItems.AddRange(new DevExpress.XtraEditors.Repository.RepositoryItem[] {this.lupClients, this.lupContacts, this.lupSupervisor});
            this.xdgProjects.Size = new System.Drawing.Size(710, 307);
            this.xdgProjects.TabIndex = 11;
            this.xdgProjects.ViewCollection.AddRange(new DevExpress.XtraGrid.Views.Base.BaseView[] {this.gvwProjects});
            // 
            // gvwProjects
            // 
            this.gvwProjects.Appearance.ColumnFilterButton.BackColor = System.Drawing.Color.FromArgb(((int)(((byte)(144)))), ((int)(((byte)(176)))), ((int)(((byte)(168)))));
            this.gvwProjects.Appearance.ColumnFilterButton.BackColor2 = System.Drawing.Color.FromArgb(((int)(((byte)(164)))), ((int)(((byte)(196)))), ((int)(((byte)(188)))));
            this.gvwProjects.Appearance.ColumnFilterButton.BorderColor = System.Drawing.Color.FromArgb(((int)(((byte)(144)))), ((int)(((byte)(176)))), ((int)(((byte)(168)))));
            this.gvwProjects.Appearance.ColumnFilterButton.ForeColor = System.Drawing.Color.Gray;
            this.gvwProjects.Appearance.ColumnFilterButton.Options.UseBackColor = true;
            this.gvwProjects.Appearance.ColumnFilterButton.Options.UseBorderColor = true;
            this.gvwProjects.Appearance.ColumnFilterButton.Options.UseForeColor = true;
            this.gvwProjects.Appearance.ColumnFilterButtonActive.BackColor = System.Drawing.Color.FromArgb(((int)(((byte)(164)))), ((int)(((byte)(196)))), ((int)(((byte)(188)))));
            this.gvwProjects.Appearance.ColumnFilterButtonActive.BackColor2 = System.Drawing.Color.FromArgb(((int)(((byte)(187)))), ((int)(((byte)(210)))), ((int)(((byte)(205)))));
            this.gvwProjects.Appearance.ColumnFilterButtonActive.BorderColor = System.Drawing.Color.FromArgb(((int)(((byte)(164)))), ((int)(((byte)(196)))), ((int)(((byte)(188)))));
            this.gvwProjects.Appearance.ColumnFilterButtonActive.ForeColor = System.Drawing.Color.Blue;
            this.gvwProjects.Appearance.ColumnFilterButtonActive.Options.UseBackColor = true;
            this.gvwProjects.Appearance.ColumnFilterButtonActive.Options.UseBorderColor = true;
            this.gvwProjects.Appearance.ColumnFilterButtonActive.Options.UseForeColor = true;
            this.gvwProjects.Appearance.Empty.BackColor = System.Drawing.Color.FromArgb(((int)(((byte)(164)))), ((int)(((byte)(196)))), ((int)(((byte)(188)))));
            this.gvwProjects.Appearance.Empty.Options.UseBackColor = true;
            this.gvwProjects.Appearance.EvenRow.BackColor = System.Drawing.Color.FromArgb(((int)(((byte)(144)))), ((int)(((byte)(176)))), ((int)(((byte)(168)))));
            this.gvwProjects.Appearance.EvenRow.BackColor2 = System.Drawing.Color.GhostWhite;
            this.gvwProjects.Appearance.EvenRow.Font = new System.Drawing.Font("Times New Roman", 10F);
            this.gvwProjects.Appearance.EvenRow.ForeColor = System.Drawing.Color.Black;
            this.gvwProjects.Appearance.EvenRow.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.ForwardDiagonal;
            this.gvwProjects.Appearance.EvenRow.Options.UseBackColor = true;
            this.gvwProjects.Appearance.EvenRow.Options.UseFont = true;
            this.gvwProjects.Appearance.EvenRow.Options.UseForeColor = true;
            this.gvwProjects.Appearance.FilterCloseButton.BackColor = System.Drawing.Color.FromArgb(((int)(((byte)(212)))), ((int)(((byte)(208)))), ((int)(((byte)(200)))));
            this.gvwProjects.Appearance.FilterCloseButton.BackColor2 = System.Drawing.Color.FromArgb(((int)(((byte)(154)))), ((int)(((byte)(90)))), ((int)(((byte)(154)))));
            this.gvwProjects.Appearance.FilterCloseButton.BorderColor = System.Drawing.Color.FromArgb(((int)(((byte)(212)))), ((int)(((byte)(208)))), ((int)(((byte)(200)))));
            this.gvwProjects.Appearance.FilterCloseButton.ForeColor = System.Drawing.Color.Black;
            this.gvwProjects.Appearance.FilterCloseButton.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.ForwardDiagonal;
            this.gvwProjects.Appearance.FilterCloseButton.Options.UseBackColor = true;
            this.gvwProjects.Appearance.FilterCloseButton.Options.UseBorderColor = true;
            this.gvwProjects.Appearance.FilterCloseButton.Options.UseForeColor = true;
            this.gvwProjects.Appearance.FilterPanel.BackColor = System.Drawing.Color.FromArgb(((int)(((byte)(64)))), ((int)(((byte)(0)))), ((int)(((byte)(64)))));
            this.gvwProjects.Appearance.FilterPanel.BackColor2 = System.Drawing.Color.FromArgb(((int)(((byte)(212)))), ((int)(((byte)(208)))), ((int)(((byte)(200)))));
            this.gvwProjects.Appearance.FilterPanel.ForeColor = System.Drawing.Color.White;
            this.gvwProjects.Appearance.FilterPanel.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.ForwardDiagonal;
            this.gvwProjects.Appearance.FilterPanel.Options.UseBackColor = true;
            this.gvwProjects.Appearance.FilterPanel.Options.UseForeColor = true;
            this.gvwProjects.Appearance.FixedLine.BackColor = System.Drawing.Color.FromArgb(((int)(((byte)(18)))), ((int)(((byte)(58)))), ((int)(((byte)(50)))));
            this.gvwProjects.Appearance.FixedLine.Options.UseBackColor = true;
            this.gvwProjects.Appearance.FocusedCell.BackColor = System.Drawing.Color.White;
            this.gvwProjects.Appearance.FocusedCell.Font = new System.Drawing.Font("Times New Roman", 10F);
            this.gvwProjects.Appearance.FocusedCell.ForeColor = System.Drawing.Color.Purple;
            this.gvwProjects.Appearance.FocusedCell.Options.UseBackColor = true;
            this.gvwProjects.Appearance.FocusedCell.Options.UseFont = true;
            this.gvwProjects.Appearance.FocusedCell.Options.UseForeColor = true;
            this.gvwProjects.Appearance.FocusedRow.BackColor = System.Drawing.Color.FromArgb(((int)(((byte)(88)))), ((int)(((byte)(128)))), ((int)(((byte)(120)))));
            this.gvwProjects.Appearance.FocusedRow.BackColor2 = System.Drawing.Color.FromArgb(((int)(((byte)(138)))), ((int)(((byte)(178)))), ((int)(((byte)(170)))));
            this.gvwProjects.Appearance.FocusedRow.Font = new System.Drawing.Font("Times New Roman", 10F);
            this.gvwProjects.Appearance.FocusedRow.ForeColor = System.Drawing.Color.White;
            this.gvwProjects.Appearance.FocusedRow.Options.UseBackColor = true;
            this.gvwProjects.Appearance.FocusedRow.Options.UseFont = true;
            this.gvwProjects.Appearance.FocusedRow.Options.UseForeColor = true;
            this.gvwProjects.Appearance.FooterPanel.BackColor = System.Drawing.Color.FromArgb(((int)(((byte)(144)))), ((int)(((byte)(176)))), ((int)(((byte)(168)))));
            this.gvwProjects.Appearance.FooterPanel.BorderColor = System.Drawing.Color.FromArgb(((int)(((byte)(144)))), ((int)(((byte)(176)))), ((int)(((byte)(168)))));
            this.gvwProjects.Appearance.FooterPanel.Font = new System.Drawing.Font("Times New Roman", 10F);
            this.gvwProjects.Appearance.FooterPanel.ForeColor = System.Drawing.Color.Black;
            this.gvwProjects.Appearance.FooterPanel.Options.UseBackColor = true;
            this.gvwProjects.Appearance.FooterPanel.Options.UseBorderColor = true;
            this.gvwProjects.Appearance.FooterPanel.Options.UseFont = true;
            this.gvwProjects.Appearance.FooterPanel.Options.UseForeColor = true;
            this.gvwProjects.Appearance.GroupButton.BackColor = System.Drawing.Color.FromArgb(((int)(((byte)(144)))), ((int)(((byte)(176)))), ((int)(((byte)(168)))));
            this.gvwProjects.Appearance.GroupButton.BorderColor = System.Drawing.Color.FromArgb(((int)(((byte)(144)))), ((int)(((byte)(176)))), ((int)(((byte)(168)))));
            this.gvwProjects.Appearance.GroupButton.ForeColor = System.Drawing.Color.Black;
            this.gvwProjects.Appearance.GroupButton.Options.UseBackColor = true;
            this.gvwProjects.Appearance.GroupButton.Options.UseBorderColor = true;
            this.gvwProjects.Appearance.GroupButton.Options.UseForeColor = true;
            this.gvwProjects.Appearance.GroupFooter.BackColor = System.Drawing.Color.FromArgb(((int)(((byte)(154)))), ((int)(((byte)(186)))), ((int)(((byte)(178)))));
            this.gvwProjects.Appearance.GroupFooter.BorderColor = System.Drawing.Color.FromArgb(((int)(((byte)(154)))), ((int)(((byte)(186)))), ((int)(((byte)(178)))));
            this.gvwProjects.Appearance.GroupFooter.Font = new System.Drawing.Font("Times New Roman", 8F);
            this.gvwProjects.Appearance.GroupFooter.ForeColor = System.Drawing.Color.Black;
            this.gvwProjects.Appearance.GroupFooter.Options.UseBackColor = true;
            this.gvwProjects.Appearance.GroupFooter.Options.UseBorderColor = true;
            this.gvwProjects.Appearance.GroupFooter.Options.UseFont = true;
            this.gvwProjects.Appearance.GroupFooter.Options.UseForeColor = true;
            this.gvwProjects.Appearance.GroupPanel.BackColor = System.Drawing.Color.FromArgb(((int)(((byte)(64)))), ((int)(((byte)(0)))), ((int)(((byte)(64)))));
            this.gvwProjects.Appearance.GroupPanel.BackColor2 = System.Drawing.Color.White;
            this.gvwProjects.Appearance.GroupPanel.Font = new System.Drawing.Font("Times New Roman", 10F, System.Drawing.FontStyle.Bold);
            this.gvwProjects.Appearance.GroupPanel.ForeColor = System.Drawing.Color.White;
            this.gvwProjects.Appearance.GroupPanel.Options.UseBackColor = true;
            this.gvwProjects.Appearance.GroupPanel.Options.UseFont = true;
            this.gvwProjects.Appearance.GroupPanel.Options.UseForeColor = true;
            this.gvwProjects.Appearance.GroupRow.BackColor = System.Drawing.Color.FromArgb(((int)(((byte)(88)))), ((int)(((byte)(128)))), ((int)(((byte)(120)))));
            this.gvwProjects.Appearance.GroupRow.Font = new System.Drawing.Font("Times New Roman", 10F);
            this.gvwProjects.Appearance.GroupRow.ForeColor = System.Drawing.Color.FromArgb(((int)(((byte)(0)))), ((int)(((byte)(0)))), ((int)(((byte)(8)))));
            this.gvwProjects.Appearance.GroupRow.Options.UseBackColor = true;
            this.gvwProjects.Appearance.GroupRow.Options.UseFont = true;
            this.gvwProjects.Appearance.GroupRow.Options.UseForeColor = true;
            this.gvwProjects.Appearance.HeaderPanel.BackColor = System.Drawing.Color.FromArgb(((int)(((byte)(144)))), ((int)(((byte)(176)))), ((int)(((byte)(168)))));
            this.gvwProjects.Appearance.HeaderPanel.BorderColor = System.Drawing.Color.FromArgb(((int)(((byte)(144)))), ((int)(((byte)(176)))), ((int)(((byte)(168)))));
            this.gvwProjects.Appearance.HeaderPanel.Font = new System.Drawing.Font("Times New Roman", 10F, System.Drawing.FontStyle.Bold);
            this.gvwProjects.Appearance.HeaderPanel.ForeColor = System.Drawing.Color.Black;
            this.gvwProjects.Appearance.HeaderPanel.Options.UseBackColor = true;
            this.gvwProjects.Appearance.HeaderPanel.Options.UseBorderColor = true;
            this.gvwProjects.Appearance.HeaderPanel.Options.UseFont = true;
            this.gvwProjects.Appearance.HeaderPanel.Options.UseForeColor = true;
            this.gvwProjects.Appearance.HeaderPanel.Options.UseTextOptions = true;
            this.gvwProjects.Appearance.HeaderPanel.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center;
            this.gvwProjects.Appearance.HeaderPanel.TextOptions.WordWrap = DevExpress.Utils.WordWrap.Wrap;
            this.gvwProjects.Appearance.HideSelectionRow.BackColor = System.Drawing.Color.Gray;
            this.gvwProjects.Appearance.HideSelectionRow.Font = new System.Drawing.Font("Times New Roman", 10F);
            this.gvwProjects.Appearance.HideSelectionRow.ForeColor = System.Drawing.Color.FromArgb(((int)(((byte)(212)))), ((int)(((byte)(208)))), ((int)(((byte)(200)))));
            this.gvwProjects.Appearance.HideSelectionRow.Options.UseBackColor = true;
            this.gvwProjects.Appearance.HideSelectionRow.Options.UseFont = true;
            this.gvwProjects.Appearance.HideSelectionRow.Options.UseForeColor = true;
            this.gvwProjects.Appearance.HorzLine.BackColor = System.Drawing.Color.FromArgb(((int)(((byte)(144)))), ((int)(((byte)(176)))), ((int)(((byte)(168)))));
            this.gvwProjects.Appearance.HorzLine.Options.UseBackColor = true;
            this.gvwProjects.Appearance.OddRow.BackColor = System.Drawing.Color.FromArgb(((int)(((byte)(200)))), ((int)(((byte)(216)))), ((int)(((byte)(216)))));
            this.gvwProjects.Appearance.OddRow.BackColor2 = System.Drawing.Color.White;
            this.gvwProjects.Appearance.OddRow.Font = new System.Drawing.Font("Times New Roman", 10F);
            this.gvwProjects.Appearance.OddRow.ForeColor = System.Drawing.Color.Black;
            this.gvwProjects.Appearance.OddRow.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.BackwardDiagonal;
            this.gvwProjects.Appearance.OddRow.Options.UseBackColor = true;
            this.gvwProjects.Appearance.OddRow.Options.UseFont = true;
            this.gvwProjects.Appearance.OddRow.Options.UseForeColor = true;
            this.gvwProjects.Appearance.Preview.BackColor = System.Drawing.Color.FromArgb(((int)(((byte)(204)))), ((int)(((byte)(236)))), ((int)(((byte)(228)))));
            this.gvwProjects.Appearance.Preview.BackColor2 = System.Drawing.Color.White;
            this.gvwProjects.Appearance.Preview.Font = new System.Drawing.Font("Times New Roman", 10F);
            this.gvwProjects.Appearance.Preview.ForeColor = System.Drawing.Color.FromArgb(((int)(((byte)(88)))), ((int)(((byte)(128)))), ((int)(((byte)(120)))));
            this.gvwProjects.Appearance.Preview.Options.UseBackColor = true;
            this.gvwProjects.Appearance.Preview.Options.UseFont = true;
            this.gvwProjects.Appearance.Preview.Options.UseForeColor = true;
            this.gvwProjects.Appearance.Row.BackColor = System.Drawing.Color.White;
            this.gvwProjects.Appearance.Row.Font = new System.Drawing.Font("Times New Roman", 10F);
            this.gvwProjects.Appearance.Row.ForeColor = System.Drawing.Color.Black;
            this.gvwProjects.Appearance.Row.Options.UseBackColor = true;
            this.gvwProjects.Appearance.Row.Options.UseFont = true;
            this.gvwProjects.Appearance.Row.Options.UseForeColor = true;
            this.gvwProjects.Appearance.RowSeparator.BackColor = System.Drawing.Color.White;
            this.gvwProjects.Appearance.RowSeparator.BackColor2 = System.Drawing.Color.FromArgb(((int)(((byte)(164)))), ((int)(((byte)(196)))), ((int)(((byte)(188)))));
            this.gvwProjects.Appearance.RowSeparator.Options.UseBackColor = true;
            this.gvwProjects.Appearance.SelectedRow.BackColor = System.Drawing.Color.FromArgb(((int)(((byte)(98)))), ((int)(((byte)(138)))), ((int)(((byte)(130)))));
            this.gvwProjects.Appearance.SelectedRow.Font = new System.Drawing.Font("Times New Roman", 10F);
            this.gvwProjects.Appearance.SelectedRow.ForeColor = System.Drawing.Color.White;
            this.gvwProjects.Appearance.SelectedRow.Options.UseBackColor = true;
            this.gvwProjects.Appearance.SelectedRow.Options.UseFont = true;
            this.gvwProjects.Appearance.SelectedRow.Options.UseForeColor = true;
            this.gvwProjects.Appearance.TopNewRow.Font = new System.Drawing.Font("Times New Roman", 10F);
            this.gvwProjects.Appearance.TopNewRow.Options.UseFont = true;
            this.gvwProjects.Appearance.VertLine.BackColor = System.Drawing.Color.FromArgb(((int)(((byte)(144)))), ((int)(((byte)(176)))), ((int)(((byte)(168)))));
            this.gvwProjects.Appearance.VertLine.Options.UseBackColor = true;
            this.gvwProjects.ColumnPanelRowHeight = 35;
            this.gvwProjects.Columns.AddRange(new DevExpress.XtraGrid.Columns.GridColumn[] {this.gridColumn1, this.colProjectNum, this.colDateRaised, this.colDescription, this.colContactName, this.colTargetCompletion, this.colFinishDate});
            this.gvwProjects.FocusRectStyle = DevExpress.XtraGrid.Views.Grid.DrawFocusRectStyle.RowFocus;
            this.gvwProjects.GridControl = this.xdgProjects;
            this.gvwProjects.GroupFormat = "[#image]{1} {2}";
            this.gvwProjects.Name = "gvwProjects";
            this.gvwProjects.OptionsBehavior.AllowIncrementalSearch = true;
            this.gvwProjects.OptionsBehavior.Editable = false;
            this.gvwProjects.OptionsView.ColumnAutoWidth = false;
            this.gvwProjects.OptionsView.EnableAppearanceEvenRow = true;
            this.gvwProjects.OptionsView.EnableAppearanceOddRow = true;
            this.gvwProjects.OptionsView.ShowFooter = true;
            // 
            // gridColumn1
            // 
            this.gridColumn1.FieldName = "ID";
            this.gridColumn1.Name = "gridColumn1";
            this.gridColumn1.Width = 39;
            // 
            // colProjectNum
            // 
            this.colProjectNum.Caption = "Project";
            this.colProjectNum.FieldName = "ProjectNum";
            this.colProjectNum.Name = "colProjectNum";
            this.colProjectNum.Visible = true;
            this.colProjectNum.VisibleIndex = 0;
            this.colProjectNum.Width = 73;
            // 
            // colDateRaised
            // 
            this.colDateRaised.Caption = "Date Raised";
            this.colDateRaised.FieldName = "DateRaised";
            this.colDateRaised.Name = "colDateRaised";
            this.colDateRaised.Visible = true;
            this.colDateRaised.VisibleIndex = 3;
            this.colDateRaised.Width = 71;
            // 
            // colDescription
            // 
            this.colDescription.Caption = "Description";
            this.colDescription.FieldName = "Description";
            this.colDescription.Name = "colDescription";
            this.colDescription.Visible = true;
            this.colDescription.VisibleIndex = 2;
            this.colDescription.Width = 325;
            // 
            // colContactName
            // 
            this.colContactName.Caption = "Contact";
            this.colContactName.ColumnEdit = this.lupContacts;
            this.colContactName.FieldName = "ContactName";
            this.colContactName.Name = "colContactName";
            this.colContactName.Visible = true;
            this.colContactName.VisibleIndex = 1;
            this.colContactName.Width = 100;
            // 
            // lupContacts
            // 
            this.lupContacts.AutoHeight = false;
            this.lupContacts.Buttons.AddRange(new DevExpress.XtraEditors.Controls.EditorButton[] {new DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)});
            this.lupContacts.DataSource = this.bsContacts;
            this.lupContacts.DisplayMember = "Surname";
            this.lupContacts.Name = "lupContacts";
            this.lupContacts.ValueMember = "ID";
            // 
            // colTargetCompletion
            // 
            this.colTargetCompletion.Caption = "Target Completion";
            this.colTargetCompletion.FieldName = "TargetCompletion";
            this.colTargetCompletion.Name = "colTargetCompletion";
            this.colTargetCompletion.Visible = true;
            this.colTargetCompletion.VisibleIndex = 4;
            this.colTargetCompletion.Width = 100;
            // 
            // colFinishDate
            // 
            this.colFinishDate.Caption = "Finish Date";
            this.colFinishDate.FieldName = "FinishDate";
            this.colFinishDate.Name = "colFinishDate";
            this.colFinishDate.Visible = true;
            this.colFinishDate.VisibleIndex = 5;
            this.colFinishDate.Width = 100;
            // 
            // lupClients
            // 
            this.lupClients.AutoHeight = false;
            this.lupClients.Buttons.AddRange(new DevExpress.XtraEditors.Controls.EditorButton[] {new DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)});
            this.lupClients.DataSource = this.bsClients;
            this.lupClients.DisplayMember = "MainName";
            this.lupClients.Name = "lupClients";
            this.lupClients.ValueMember = "ID";
            // 
            // bsClients
            // 
            this.bsClients.DataSource = typeof(NorlaVio.BusinessEntities.Customer);
            // 
            // lupSupervisor
            // 
            this.lupSupervisor.AutoHeight = false;
            this.lupSupervisor.Buttons.AddRange(new DevExpress.XtraEditors.Controls.EditorButton[] {new DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)});
            this.lupSupervisor.DataSource = this.bsEmployees;
            this.lupSupervisor.DisplayMember = "FullName";
            this.lupSupervisor.Name = "lupSupervisor";
            this.lupSupervisor.ValueMember = "ID";
            // 
            // labelControl1
            // 
            this.labelControl1.Appearance.Font = new System.Drawing.Font("Tahoma", 8.25F, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.labelControl1.Appearance.ForeColor = System.Drawing.Color.Red;
            this.labelControl1.Location = new System.Drawing.Point(9, 57);
            this.labelControl1.Name = "labelControl1";
            this.labelControl1.Size = new System.Drawing.Size(76, 13);
            this.labelControl1.TabIndex = 38;
            this.labelControl1.Text = "Debtor Code: ";
            // 
            // labelControl2
            // 
            this.labelControl2.Appearance.ForeColor = System.Drawing.SystemColors.ActiveCaptionText;
            this.labelControl2.Location = new System.Drawing.Point(35, 122);
            this.labelControl2.Name = "labelControl2";
            this.labelControl2.Size = new System.Drawing.Size(53, 13);
            this.labelControl2.TabIndex = 38;
            this.labelControl2.Text = "Customer: ";
            // 
            // labelControl3
            // 
            this.labelControl3.Appearance.ForeColor = System.Drawing.SystemColors.ActiveCaptionText;
            this.labelControl3.Location = new System.Drawing.Point(36, 146);
            this.labelControl3.Name = "labelControl3";
            this.labelControl3.Size = new System.Drawing.Size(52, 13);
            this.labelControl3.TabIndex = 38;
            this.labelControl3.Text = "Company: ";
            // 
            // labelControl4
            // 
            this.labelControl4.Appearance.ForeColor = System.Drawing.SystemColors.ActiveCaptionText;
            this.labelControl4.Location = new System.Drawing.Point(39, 169);
            this.labelControl4.Name = "labelControl4";
            this.labelControl4.Size = new System.Drawing.Size(49, 13);
            this.labelControl4.TabIndex = 38;
            this.labelControl4.Text = "Surname: ";
            // 
            // labelControl5
            // 
            this.labelControl5.Appearance.ForeColor = System.Drawing.SystemColors.ActiveCaptionText;
            this.labelControl5.Location = new System.Drawing.Point(25, 193);
            this.labelControl5.Name = "labelControl5";
            this.labelControl5.Size = new System.Drawing.Size(63, 13);
            this.labelControl5.TabIndex = 38;
            this.labelControl5.Text = "First Names: ";
            // 
            // labelControl6
            // 
            this.labelControl6.Appearance.ForeColor = System.Drawing.SystemColors.ActiveCaptionText;
            this.labelControl6.Location = new System.Drawing.Point(314, 170);
            this.labelControl6.Name = "labelControl6";
            this.labelControl6.Size = new System.Drawing.Size(33, 13);
            this.labelControl6.TabIndex = 38;
            this.labelControl6.Text = "Initial: ";
            // 
            // labelControl7
            // 
            this.labelControl7.Appearance.ForeColor = System.Drawing.SystemColors.ActiveCaptionText;
            this.labelControl7.Location = new System.Drawing.Point(320, 194);
            this.labelControl7.Name = "labelControl7";
            this.labelControl7.Size = new System.Drawing.Size(27, 13);
            this.labelControl7.TabIndex = 38;
            this.labelControl7.Text = "Title: ";
            // 
            // groupControl1
            // 
            this.groupControl1.Controls.Add(this.btnSMS);
            this.groupControl1.Controls.Add(this.labelControl17);
            this.groupControl1.Controls.Add(this.labelControl15);
            this.groupControl1.Controls.Add(this.labelControl14);
            this.groupControl1.Controls.Add(this.labelControl13);
            this.groupControl1.Controls.Add(this.labelControl12);
            this.groupControl1.Controls.Add(this.txtWorkPhone);
            this.groupControl1.Controls.Add(this.txtHomePhone);
            this.groupControl1.Controls.Add(this.txtMobile);
            this.groupControl1.Controls.Add(this.txtFax);
            this.groupControl1.Controls.Add(this.txtInternational);
            this.groupControl1.Location = new System.Drawing.Point(468, 117);
            this.groupControl1.Name = "groupControl1";
            this.groupControl1.Size = new System.Drawing.Size(215, 154);
            this.groupControl1.TabIndex = 13;
            this.groupControl1.Text = "Phones: ";
            // 
            // btnSMS
            // 
            this.btnSMS.Appearance.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.Vertical;
            this.btnSMS.Enabled = false;
            this.btnSMS.Image = ((System.Drawing.Image)(resources.GetObject("btnSMS.Image")));
            this.btnSMS.ImageLocation = DevExpress.XtraEditors.ImageLocation.MiddleCenter;
            this.btnSMS.Location = new System.Drawing.Point(189, 78);
            this.btnSMS.LookAndFeel.Style = DevExpress.LookAndFeel.LookAndFeelStyle.Office2003;
            this.btnSMS.LookAndFeel.UseDefaultLookAndFeel = false;
            this.btnSMS.Name = "btnSMS";
            this.btnSMS.Size = new System.Drawing.Size(16, 17);
            toolTipTitleItem1.Text = "SMS";
            toolTipItem3.LeftIndent = 6;
            toolTipItem3.Text = "Send SMS to Tech1";
            superToolTip1.Items.Add(toolTipTitleItem1);
            superToolTip1.Items.Add(toolTipItem3);
            this.btnSMS.SuperTip = superToolTip1;
            this.btnSMS.TabIndex = 64;
            this.btnSMS.Click += new System.EventHandler(this.btnSMS_Click);
            // 
            // labelControl17
            // 
            this.labelControl17.Appearance.ForeColor = System.Drawing.Color.FromArgb(((int)(((byte)(227)))), ((int)(((byte)(227)))), ((int)(((byte)(227)))));
            this.labelControl17.Location = new System.Drawing.Point(5, 127);
            this.labelControl17.Name = "labelControl17";
            this.labelControl17.Size = new System.Drawing.Size(69, 13);
            this.labelControl17.TabIndex = 45;
            this.labelControl17.Text = "International: ";
            // 
            // labelControl15
            // 
            this.labelControl15.Appearance.ForeColor = System.Drawing.Color.FromArgb(((int)(((byte)(227)))), ((int)(((byte)(227)))), ((int)(((byte)(227)))));
            this.labelControl15.Location = new System.Drawing.Point(49, 102);
            this.labelControl15.Name = "labelControl15";
            this.labelControl15.Size = new System.Drawing.Size(25, 13);
            this.labelControl15.TabIndex = 46;
            this.labelControl15.Text = "Fax: ";
            // 
            // labelControl14
            // 
            this.labelControl14.Appearance.ForeColor = System.Drawing.Color.FromArgb(((int)(((byte)(227)))), ((int)(((byte)(227)))), ((int)(((byte)(227)))));
            this.labelControl14.Location = new System.Drawing.Point(37, 78);
            this.labelControl14.Name = "labelControl14";
            this.labelControl14.Size = new System.Drawing.Size(37, 13);
            this.labelControl14.TabIndex = 48;
            this.labelControl14.Text = "Mobile: ";
            // 
            // labelControl13
            // 
            this.labelControl13.Appearance.ForeColor = System.Drawing.Color.FromArgb(((int)(((byte)(227)))), ((int)(((byte)(227)))), ((int)(((byte)(227)))));
            this.labelControl13.Location = new System.Drawing.Point(40, 54);
            this.labelControl13.Name = "labelControl13";
            this.labelControl13.Size = new System.Drawing.Size(34, 13);
            this.labelControl13.TabIndex = 50;
            this.labelControl13.Text = "Home: ";
            // 
            // labelControl12
            // 
            this.labelControl12.Appearance.ForeColor = System.Drawing.Color.FromArgb(((int)(((byte)(227)))), ((int)(((byte)(227)))), ((int)(((byte)(227)))));
            this.labelControl12.Location = new System.Drawing.Point(42, 30);
            this.labelControl12.Name = "labelControl12";
            this.labelControl12.Size = new System.Drawing.Size(32, 13);
            this.labelControl12.TabIndex = 49;
            this.labelControl12.Text = "Work: ";
            // 
            // txtWorkPhone
            // 
            this.txtWorkPhone.EditValue = " ";
            this.txtWorkPhone.Location = new System.Drawing.Point(80, 27);
            this.txtWorkPhone.MenuManager = this.barManager;
            this.txtWorkPhone.Name = "txtWorkPhone";
            this.txtWorkPhone.Properties.AppearanceFocused.BackColor = System.Drawing.Color.FromArgb(((int)(((byte)(192)))), ((int)(((byte)(255)))), ((int)(((byte)(255)))));
            this.txtWorkPhone.Properties.AppearanceFocused.Options.UseBackColor = true;
            this.txtWorkPhone.Properties.ReadOnly = true;
            this.txtWorkPhone.Size = new System.Drawing.Size(100, 20);
            this.txtWorkPhone.TabIndex = 0;
            // 
            // txtHomePhone
            // 
            this.txtHomePhone.EditValue = " ";
            this.txtHomePhone.Location = new System.Drawing.Point(80, 51);
            this.txtHomePhone.MenuManager = this.barManager;
            this.txtHomePhone.Name = "txtHomePhone";
            this.txtHomePhone.Properties.AppearanceFocused.BackColor = System.Drawing.Color.FromArgb(((int)(((byte)(192)))), ((int)(((byte)(255)))), ((int)(((byte)(255)))));
            this.txtHomePhone.Properties.AppearanceFocused.Options.UseBackColor = true;
            this.txtHomePhone.Properties.ReadOnly = true;
            this.txtHomePhone.Size = new System.Drawing.Size(100, 20);
            this.txtHomePhone.TabIndex = 1;
            // 
            // txtMobile
            // 
            this.txtMobile.EditValue = "";
            this.txtMobile.Location = new System.Drawing.Point(80, 75);
            this.txtMobile.MenuManager = this.barManager;
            this.txtMobile.Name = "txtMobile";
            this.txtMobile.Properties.AppearanceFocused.BackColor = System.Drawing.Color.FromArgb(((int)(((byte)(192)))), ((int)(((byte)(255)))), ((int)(((byte)(255)))));
            this.txtMobile.Properties.AppearanceFocused.Options.UseBackColor = true;
            this.txtMobile.Properties.ReadOnly = true;
            this.txtMobile.Size = new System.Drawing.Size(100, 20);
            this.txtMobile.TabIndex = 2;
            // 
            // txtFax
            // 
            this.txtFax.EditValue = " ";
            this.txtFax.Location = new System.Drawing.Point(80, 99);
            this.txtFax.MenuManager = this.barManager;
            this.txtFax.Name = "txtFax";
            this.txtFax.Properties.AppearanceFocused.BackColor = System.Drawing.Color.FromArgb(((int)(((byte)(192)))), ((int)(((byte)(255)))), ((int)(((byte)(255)))));
            this.txtFax.Properties.AppearanceFocused.Options.UseBackColor = true;
            this.txtFax.Properties.ReadOnly = true;
            this.txtFax.Size = new System.Drawing.Size(100, 20);
            this.txtFax.TabIndex = 4;
            // 
            // txtInternational
            // 
            this.txtInternational.EditValue = " ";
            this.txtInternational.Location = new System.Drawing.Point(80, 125);
            this.txtInternational.MenuManager = this.barManager;
            this.txtInternational.Name = "txtInternational";
            this.txtInternational.Properties.AppearanceFocused.BackColor = System.Drawing.Color.FromArgb(((int)(((byte)(192)))), ((int)(((byte)(255)))), ((int)(((byte)(255)))));
            this.txtInternational.Properties.AppearanceFocused.Options.UseBackColor = true;
            this.txtInternational.Properties.ReadOnly = true;
            this.txtInternational.Size = new System.Drawing.Size(50, 20);
            this.txtInternational.TabIndex = 5;
            // 
            // labelControl16
            // 
            this.labelControl16.Appearance.ForeColor = System.Drawing.SystemColors.ActiveCaptionText;
            this.labelControl16.Location = new System.Drawing.Point(343, 286);
            this.labelControl16.Name = "labelControl16";
            this.labelControl16.Size = new System.Drawing.Size(31, 13);
            this.labelControl16.TabIndex = 49;
            this.labelControl16.Text = "Email: ";
            // 
            // txtEmail
            // 
            this.txtEmail.Location = new System.Drawing.Point(380, 279);
            this.txtEmail.MenuManager = this.barManager;
            this.txtEmail.Name = "txtEmail";
            this.txtEmail.Properties.AppearanceFocused.BackColor = System.Drawing.Color.FromArgb(((int)(((byte)(192)))), ((int)(((byte)(255)))), ((int)(((byte)(255)))));
            this.txtEmail.Properties.AppearanceFocused.Options.UseBackColor = true;
            this.txtEmail.Properties.ReadOnly = true;
            this.txtEmail.Size = new System.Drawing.Size(303, 20);
            this.txtEmail.TabIndex = 14;
            // 
            // txtSkype
            // 
            this.txtSkype.Location = new System.Drawing.Point(380, 303);
            this.txtSkype.Name = "txtSkype";
            this.txtSkype.Properties.AppearanceFocused.BackColor = System.Drawing.Color.FromArgb(((int)(((byte)(192)))), ((int)(((byte)(255)))), ((int)(((byte)(255)))));
            this.txtSkype.Properties.AppearanceFocused.Options.UseBackColor = true;
            this.txtSkype.Properties.ReadOnly = true;
            this.txtSkype.Size = new System.Drawing.Size(303, 20);
            this.txtSkype.TabIndex = 15;
            // 
            // labelControl23
            // 
            this.labelControl23.Appearance.ForeColor = System.Drawing.SystemColors.ActiveCaptionText;
            this.labelControl23.Location = new System.Drawing.Point(338, 310);
            this.labelControl23.Name = "labelControl23";
            this.labelControl23.Size = new System.Drawing.Size(36, 13);
            this.labelControl23.TabIndex = 49;
            this.labelControl23.Text = "Skype: ";
            // 
            // txtTwitter
            // 
            this.txtTwitter.Location = new System.Drawing.Point(380, 326);
            this.txtTwitter.Name = "txtTwitter";
            this.txtTwitter.Properties.AppearanceFocused.BackColor = System.Drawing.Color.FromArgb(((int)(((byte)(192)))), ((int)(((byte)(255)))), ((int)(((byte)(255)))));
            this.txtTwitter.Properties.AppearanceFocused.Options.UseBackColor = true;
            this.txtTwitter.Properties.ReadOnly = true;
            this.txtTwitter.Size = new System.Drawing.Size(303, 20);
            this.txtTwitter.TabIndex = 16;
            // 
            // labelControl24
            // 
            this.labelControl24.Appearance.ForeColor = System.Drawing.SystemColors.ActiveCaptionText;
            this.labelControl24.Location = new System.Drawing.Point(333, 333);
            this.labelControl24.Name = "labelControl24";
            this.labelControl24.Size = new System.Drawing.Size(41, 13);
            this.labelControl24.TabIndex = 49;
            this.labelControl24.Text = "Twitter: ";
            // 
            // btnTwitter
            // 
            this.btnTwitter.Appearance.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.Vertical;
            this.btnTwitter.Enabled = false;
            this.btnTwitter.Image = global::NorlaVio.UserInterface.Properties.Resources.Twitter_Small;
            this.btnTwitter.ImageLocation = DevExpress.XtraEditors.ImageLocation.MiddleCenter;
            this.btnTwitter.Location = new System.Drawing.Point(688, 327);
            this.btnTwitter.LookAndFeel.Style = DevExpress.LookAndFeel.LookAndFeelStyle.Office2003;
            this.btnTwitter.LookAndFeel.UseDefaultLookAndFeel = false;
            this.btnTwitter.Name = "btnTwitter";
            this.btnTwitter.Size = new System.Drawing.Size(16, 16);
            this.btnTwitter.TabIndex = 19;
            this.btnTwitter.Text = "T&witter";
            this.btnTwitter.Click += new System.EventHandler(this.btnTwitter_Click);
            // 
            // grpAddress
            // 
            this.grpAddress.Controls.Add(this.cbState);
            this.grpAddress.Controls.Add(this.labelControl11);
            this.grpAddress.Controls.Add(this.labelControl10);
            this.grpAddress.Controls.Add(this.labelControl18);
            this.grpAddress.Controls.Add(this.labelControl9);
            this.grpAddress.Controls.Add(this.labelControl8);
            this.grpAddress.Controls.Add(this.txtAddr1);
            this.grpAddress.Controls.Add(this.txtAddr2);
            this.grpAddress.Controls.Add(this.txtSuburb);
            this.grpAddress.Controls.Add(this.txtPostCode);
            this.grpAddress.Controls.Add(this.txtCountry);
            this.grpAddress.Location = new System.Drawing.Point(12, 221);
            this.grpAddress.Name = "grpAddress";
            this.grpAddress.Size = new System.Drawing.Size(308, 150);
            this.grpAddress.TabIndex = 12;
            this.grpAddress.Text = "Address";
            // 
            // cbState
            // 
            this.cbState.Location = new System.Drawing.Point(82, 97);
            this.cbState.MenuManager = this.barManager;
            this.cbState.Name = "cbState";
            this.cbState.Properties.AppearanceFocused.BackColor = System.Drawing.Color.FromArgb(((int)(((byte)(192)))), ((int)(((byte)(255)))), ((int)(((byte)(255)))));
            this.cbState.Properties.AppearanceFocused.Options.UseBackColor = true;
            this.cbState.Properties.Buttons.AddRange(new DevExpress.XtraEditors.Controls.EditorButton[] {new DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)});
            this.cbState.Properties.Items.AddRange(new object[] {"ACT",  "NSW",  "NT",  "QLD",  "SA",  "TAS",  "VIC",  "WA"});
            this.cbState.Properties.ReadOnly = true;
            this.cbState.Size = new System.Drawing.Size(54, 20);
            this.cbState.TabIndex = 3;
            // 
            // labelControl11
            // 
            this.labelControl11.Appearance.ForeColor = System.Drawing.Color.FromArgb(((int)(((byte)(227)))), ((int)(((byte)(227)))), ((int)(((byte)(227)))));
            this.labelControl11.Location = new System.Drawing.Point(30, 127);
            this.labelControl11.Name = "labelControl11";
            this.labelControl11.Size = new System.Drawing.Size(46, 13);
            this.labelControl11.TabIndex = 73;
            this.labelControl11.Text = "Country: ";
            // 
            // labelControl10
            // 
            this.labelControl10.Appearance.ForeColor = System.Drawing.Color.FromArgb(((int)(((byte)(227)))), ((int)(((byte)(227)))), ((int)(((byte)(227)))));
            this.labelControl10.Location = new System.Drawing.Point(43, 100);
            this.labelControl10.Name = "labelControl10";
            this.labelControl10.Size = new System.Drawing.Size(33, 13);
            this.labelControl10.TabIndex = 72;
            this.labelControl10.Text = "State: ";
            // 
            // labelControl18
            // 
            this.labelControl18.Appearance.ForeColor = System.Drawing.Color.FromArgb(((int)(((byte)(227)))), ((int)(((byte)(227)))), ((int)(((byte)(227)))));
            this.labelControl18.Location = new System.Drawing.Point(159, 100);
            this.labelControl18.Name = "labelControl18";
            this.labelControl18.Size = new System.Drawing.Size(56, 13);
            this.labelControl18.TabIndex = 75;
            this.labelControl18.Text = "Post Code: ";
            // 
            // labelControl9
            // 
            this.labelControl9.Appearance.ForeColor = System.Drawing.Color.FromArgb(((int)(((byte)(227)))), ((int)(((byte)(227)))), ((int)(((byte)(227)))));
            this.labelControl9.Location = new System.Drawing.Point(35, 75);
            this.labelControl9.Name = "labelControl9";
            this.labelControl9.Size = new System.Drawing.Size(41, 13);
            this.labelControl9.TabIndex = 74;
            this.labelControl9.Text = "Suburb: ";
            // 
            // labelControl8
            // 
            this.labelControl8.Appearance.ForeColor = System.Drawing.Color.FromArgb(((int)(((byte)(227)))), ((int)(((byte)(227)))), ((int)(((byte)(227)))));
            this.labelControl8.Location = new System.Drawing.Point(30, 27);
            this.labelControl8.Name = "labelControl8";
            this.labelControl8.Size = new System.Drawing.Size(46, 13);
            this.labelControl8.TabIndex = 71;
            this.labelControl8.Text = "Address: ";
            // 
            // txtAddr1
            // 
            this.txtAddr1.EditValue = " ";
            this.txtAddr1.Location = new System.Drawing.Point(82, 25);
            this.txtAddr1.MenuManager = this.barManager;
            this.txtAddr1.Name = "txtAddr1";
            this.txtAddr1.Properties.AppearanceFocused.BackColor = System.Drawing.Color.FromArgb(((int)(((byte)(192)))), ((int)(((byte)(255)))), ((int)(((byte)(255)))));
            this.txtAddr1.Properties.AppearanceFocused.Options.UseBackColor = true;
            this.txtAddr1.Properties.ReadOnly = true;
            this.txtAddr1.Size = new System.Drawing.Size(215, 20);
            this.txtAddr1.TabIndex = 0;
            // 
            // txtAddr2
            // 
            this.txtAddr2.EditValue = " ";
            this.txtAddr2.Location = new System.Drawing.Point(82, 49);
            this.txtAddr2.MenuManager = this.barManager;
            this.txtAddr2.Name = "txtAddr2";
            this.txtAddr2.Properties.AppearanceFocused.BackColor = System.Drawing.Color.FromArgb(((int)(((byte)(192)))), ((int)(((byte)(255)))), ((int)(((byte)(255)))));
            this.txtAddr2.Properties.AppearanceFocused.Options.UseBackColor = true;
            this.txtAddr2.Properties.ReadOnly = true;
            this.txtAddr2.Size = new System.Drawing.Size(215, 20);
            this.txtAddr2.TabIndex = 1;
            // 
            // txtSuburb
            // 
            this.txtSuburb.EditValue = " ";
            this.txtSuburb.Location = new System.Drawing.Point(82, 72);
            this.txtSuburb.MenuManager = this.barManager;
            this.txtSuburb.Name = "txtSuburb";
            this.txtSuburb.Properties.AppearanceFocused.BackColor = System.Drawing.Color.FromArgb(((int)(((byte)(192)))), ((int)(((byte)(255)))), ((int)(((byte)(255)))));
            this.txtSuburb.Properties.AppearanceFocused.Options.UseBackColor = true;
            this.txtSuburb.Properties.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper;
            this.txtSuburb.Properties.ReadOnly = true;
            this.txtSuburb.Size = new System.Drawing.Size(215, 20);
            this.txtSuburb.TabIndex = 2;
            this.txtSuburb.Leave += new System.EventHandler(this.txtSuburb_Leave);
            // 
            // txtPostCode
            // 
            this.txtPostCode.EditValue = "";
            this.txtPostCode.Location = new System.Drawing.Point(219, 97);
            this.txtPostCode.MenuManager = this.barManager;
            this.txtPostCode.Name = "txtPostCode";
            this.txtPostCode.Properties.AppearanceFocused.BackColor = System.Drawing.Color.FromArgb(((int)(((byte)(192)))), ((int)(((byte)(255)))), ((int)(((byte)(255)))));
            this.txtPostCode.Properties.AppearanceFocused.Options.UseBackColor = true;
            this.txtPostCode.Properties.Mask.EditMask = "####";
            this.txtPostCode.Properties.Mask.MaskType = DevExpress.XtraEditors.Mask.MaskType.Numeric;
            this.txtPostCode.Properties.ReadOnly = true;
            this.txtPostCode.Size = new System.Drawing.Size(78, 20);
            this.txtPostCode.TabIndex = 4;
            // 
            // txtCountry
            // 
            this.txtCountry.EditValue = " ";
            this.txtCountry.Location = new System.Drawing.Point(82, 124);
            this.txtCountry.MenuManager = this.barManager;
            this.txtCountry.Name = "txtCountry";
            this.txtCountry.Properties.AppearanceFocused.BackColor = System.Drawing.Color.FromArgb(((int)(((byte)(192)))), ((int)(((byte)(255)))), ((int)(((byte)(255)))));
            this.txtCountry.Properties.AppearanceFocused.Options.UseBackColor = true;
            this.txtCountry.Properties.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper;
            this.txtCountry.Properties.ReadOnly = true;
            this.txtCountry.Size = new System.Drawing.Size(181, 20);
            this.txtCountry.TabIndex = 5;
            this.txtCountry.Leave += new System.EventHandler(this.txtCountry_Leave);
            // 
            // labelControl28
            // 
            this.labelControl28.Appearance.ForeColor = System.Drawing.SystemColors.ActiveCaptionText;
            this.labelControl28.Location = new System.Drawing.Point(31, 96);
            this.labelControl28.Name = "labelControl28";
            this.labelControl28.Size = new System.Drawing.Size(57, 13);
            this.labelControl28.TabIndex = 38;
            this.labelControl28.Text = "Cust Code: ";
            // 
            // txtCustCode
            // 
            this.txtCustCode.EditValue = " ";
            this.txtCustCode.Location = new System.Drawing.Point(94, 93);
            this.txtCustCode.Name = "txtCustCode";
            this.txtCustCode.Properties.AppearanceFocused.BackColor = System.Drawing.Color.FromArgb(((int)(((byte)(192)))), ((int)(((byte)(255)))), ((int)(((byte)(255)))));
            this.txtCustCode.Properties.AppearanceFocused.Options.UseBackColor = true;
            this.txtCustCode.Properties.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper;
            this.txtCustCode.Properties.ReadOnly = true;
            this.txtCustCode.Size = new System.Drawing.Size(88, 20);
            this.txtCustCode.TabIndex = 0;
            // 
            // labelControl29
            // 
            this.labelControl29.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None;
            this.labelControl29.LineColor = System.Drawing.Color.Navy;
            this.labelControl29.LineVisible = true;
            this.labelControl29.Location = new System.Drawing.Point(12, 75);
            this.labelControl29.Name = "labelControl29";
            this.labelControl29.Size = new System.Drawing.Size(696, 10);
            this.labelControl29.TabIndex = 54;
            // 
            // labelControl30
            // 
            this.labelControl30.Appearance.ForeColor = System.Drawing.Color.Navy;
            this.labelControl30.Location = new System.Drawing.Point(364, 56);
            this.labelControl30.Name = "labelControl30";
            this.labelControl30.Size = new System.Drawing.Size(71, 13);
            this.labelControl30.TabIndex = 56;
            this.labelControl30.Text = "Client/Debtor: ";
            // 
            // txtClientCode
            // 
            this.txtClientCode.EditValue = " ";
            this.txtClientCode.Location = new System.Drawing.Point(240, 53);
            this.txtClientCode.Name = "txtClientCode";
            this.txtClientCode.Properties.Appearance.ForeColor = System.Drawing.Color.FromArgb(((int)(((byte)(0)))), ((int)(((byte)(0)))), ((int)(((byte)(192)))));
            this.txtClientCode.Properties.Appearance.Options.UseForeColor = true;
            this.txtClientCode.Properties.AppearanceFocused.BackColor = System.Drawing.Color.FromArgb(((int)(((byte)(192)))), ((int)(((byte)(255)))), ((int)(((byte)(255)))));
            this.txtClientCode.Properties.AppearanceFocused.Options.UseBackColor = true;
            this.txtClientCode.Properties.ReadOnly = true;
            this.txtClientCode.Size = new System.Drawing.Size(77, 20);
            this.txtClientCode.TabIndex = 1;
            this.txtClientCode.Visible = false;
            // 
            // labelControl31
            // 
            this.labelControl31.Appearance.Font = new System.Drawing.Font("Tahoma", 8.25F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
        }
    }
}

namespace NorlaVio.UserInterface
{
    public partial class CRUDCustomer : DevExpress.XtraEditors.XtraForm
    {
        /// <summary>
        /// Lookups store the row ID but show its description; all are read-only.
        /// </summary>
        private void InitializeComponentPart4()
        {

            this.xcbCustCategory.Properties.Columns.AddRange(new DevExpress.XtraEditors.Controls.LookUpColumnInfo[] {
                new DevExpress.XtraEditors.Controls.LookUpColumnInfo("ID", "ID", 34, DevExpress.Utils.FormatType.Numeric, "", false, DevExpress.Utils.HorzAlignment.Far) });
			
            this.xcbCustCategory.Properties.Columns.AddRange(new DevExpress.XtraEditors.Controls.LookUpColumnInfo[] {
                new DevExpress.XtraEditors.Controls.LookUpColumnInfo("Description", "Type", 200, DevExpress.Utils.FormatType.None, "", true, DevExpress.Utils.HorzAlignment.Near) });

			// 
			// xcbCustCategory
			// 
			this.xcbCustCategory.Properties.DataSource = this.bsCustCategory;
			this.xcbCustCategory.Properties.DisplayMember = "Description";
			this.xcbCustCategory.Properties.NullText = "";
			this.xcbCustCategory.Properties.ReadOnly = true;
			this.xcbCustCategory.Properties.ValueMember = "ID";
			this.xcbCustCategory.Size = new System.Drawing.Size(179, 20);
			this.xcbCustCategory.TabIndex = 2;
			// 
			// bsCustCategory
			// 
			this.bsCustCategory.DataSource = typeof(NorlaVio.BusinessEntities.CustomerCategory);

			// 
			// xcbCustType
			// 
			this.xcbCustType.Location = new System.Drawing.Point(124, 56);
			this.xcbCustType.Name = "xcbCustType";

			this.xcbCustType.Properties.AppearanceFocused.BackColor = System.Drawing.Color.FromArgb(192, 255, 255);
			this.xcbCustType.Properties.AppearanceFocused.Options.UseBackColor = true;
			this.xcbCustType.Properties.Buttons.AddRange(new DevExpress.XtraEditors.Controls.EditorButton[] {
								new DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo) });
			this.xcbCustType.Properties.Columns.AddRange(new DevExpress.XtraEditors.Controls.LookUpColumnInfo[] {
								new DevExpress.XtraEditors.Controls.LookUpColumnInfo("ID", "ID", 34, DevExpress.Utils.FormatType.Numeric, "", false, DevExpress.Utils.HorzAlignment.Far) });
			this.xcbCustType.Properties.Columns.AddRange(new DevExpress.XtraEditors.Controls.LookUpColumnInfo[] {
								new DevExpress.XtraEditors.Controls.LookUpColumnInfo("Description", "Type", 200, DevExpress.Utils.FormatType.None, "", true, DevExpress.Utils.HorzAlignment.Near) });
			this.xcbCustType.Properties.DataSource = this.bsCustTypes;
			this.xcbCustType.Properties.DisplayMember = "Description";
			this.xcbCustType.Properties.NullText = "";
			this.xcbCustType.Properties.ReadOnly = true;
			this.xcbCustType.Properties.ValueMember = "ID";
			this.xcbCustType.Size = new System.Drawing.Size(179, 20);
			this.xcbCustType.TabIndex = 1;
			this.xcbCustType.EditValueChanged += new System.EventHandler(this.xcbCustType_EditValueChanged);
			// 
			// bsCustTypes
			// 
			this.bsCustTypes.DataSource = typeof(NorlaVio.BusinessEntities.CustomerType);
			// 
			// xcbGLAccount
			// 
			this.xcbGLAccount.Location = new System.Drawing.Point(124, 30);
			this.xcbGLAccount.Name = "xcbGLAccount";

			this.xcbGLAccount.Properties.AppearanceFocused.BackColor = System.Drawing.Color.FromArgb(192, 255, 255);
			this.xcbGLAccount.Properties.AppearanceFocused.Options.UseBackColor = true;
			this.xcbGLAccount.Properties.Buttons.AddRange(new DevExpress.XtraEditors.Controls.EditorButton[] {
								new DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo) });
			this.xcbGLAccount.Properties.Columns.AddRange(new DevExpress.XtraEditors.Controls.LookUpColumnInfo[] {
								new DevExpress.XtraEditors.Controls.LookUpColumnInfo("ID", "ID", 34, DevExpress.Utils.FormatType.Numeric, "", false, DevExpress.Utils.HorzAlignment.Far),
								new DevExpress.XtraEditors.Controls.LookUpColumnInfo("GLCode", "GL Code", 75, DevExpress.Utils.FormatType.None, "", true, DevExpress.Utils.HorzAlignment.Near),
								new DevExpress.XtraEditors.Controls.LookUpColumnInfo("GLDescrip", "GL Descrip", 200, DevExpress.Utils.FormatType.None, "", true, DevExpress.Utils.HorzAlignment.Near)});
			this.xcbGLAccount.Properties.DataSource = this.bsGLCodes;
			this.xcbGLAccount.Properties.DisplayMember = "GLDescrip";
			this.xcbGLAccount.Properties.NullText = "";
			this.xcbGLAccount.Properties.ReadOnly = true;
			this.xcbGLAccount.Properties.ValueMember = "ID";
			this.xcbGLAccount.Size = new System.Drawing.Size(179, 20);
			this.xcbGLAccount.TabIndex = 0;
			// 
			// bsGLCodes
			// 
			this.bsGLCodes.DataSource = typeof(NorlaVio.BusinessEntities.GLAccount);


			// 
			// xcbPayTypes
			// 
			this.xcbPayTypes.Location = new System.Drawing.Point(513, 56);
			this.xcbPayTypes.Name = "xcbPayTypes";

			this.xcbPayTypes.Properties.Buttons.AddRange(new DevExpress.XtraEditors.Controls.EditorButton[] {
								new DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo) });
			this.xcbPayTypes.Properties.Columns.AddRange(new DevExpress.XtraEditors.Controls.LookUpColumnInfo[] {
								new DevExpress.XtraEditors.Controls.LookUpColumnInfo("ID", "ID", 34, DevExpress.Utils.FormatType.Numeric, "", false, DevExpress.Utils.HorzAlignment.Far),
								new DevExpress.XtraEditors.Controls.LookUpColumnInfo("Description", "Description", 200, DevExpress.Utils.FormatType.None, "", true, DevExpress.Utils.HorzAlignment.Near),
								new DevExpress.XtraEditors.Controls.LookUpColumnInfo("Deposit", "Deposit", 75, DevExpress.Utils.FormatType.None, "", true, DevExpress.Utils.HorzAlignment.Near)});
			this.xcbPayTypes.Properties.DataSource = this.bsPayTypes;
			this.xcbPayTypes.Properties.DisplayMember = "Description";
			this.xcbPayTypes.Properties.NullText = "";
			this.xcbPayTypes.Properties.PopupSizeable = false;
			this.xcbPayTypes.Properties.ReadOnly = true;
			this.xcbPayTypes.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.Standard;
			this.xcbPayTypes.Properties.ValueMember = "ID";
			this.xcbPayTypes.Size = new System.Drawing.Size(157, 20);
			this.xcbPayTypes.TabIndex = 9;
			this.xcbPayTypes.Closed += new DevExpress.XtraEditors.Controls.ClosedEventHandler(this.xcbPayTypes_Closed);
			// 
			// bsPayTypes
			// 
			this.bsPayTypes.DataSource = typeof(NorlaVio.BusinessEntities.PayType);

			// 
			// xtabNotes
			// 
			this.xtabNotes.Controls.Add(this.labelControl26);
			this.xtabNotes.Controls.Add(this.labelControl25);
			this.xtabNotes.Controls.Add(this.memoComments);
			this.xtabNotes.Controls.Add(this.memoNotes);
			this.xtabNotes.Name = "xtabNotes";
			this.xtabNotes.Size = new System.Drawing.Size(710, 307);
			this.xtabNotes.Text = "Notes";
			// 
			// labelControl26
			// 
			this.labelControl26.Location = new System.Drawing.Point(304, 3);
			this.labelControl26.Name = "labelControl26";
			this.labelControl26.Size = new System.Drawing.Size(50, 13);
			this.labelControl26.TabIndex = 39;
			this.labelControl26.Text = "Comments";
			// 
			// labelControl25
			// 
			this.labelControl25.Location = new System.Drawing.Point(4, 3);
			this.labelControl25.Name = "labelControl25";
			this.labelControl25.Size = new System.Drawing.Size(28, 13);
			this.labelControl25.TabIndex = 39;
			this.labelControl25.Text = "Notes";
			// 
			// memoComments
			// 
			this.memoComments.Anchor = ((System.Windows.Forms.AnchorStyles)((((System.Windows.Forms.AnchorStyles.Top | System.Windows.Forms.AnchorStyles.Bottom)
						| System.Windows.Forms.AnchorStyles.Left)
						| System.Windows.Forms.AnchorStyles.Right)));
			this.memoComments.Location = new System.Drawing.Point(331, 19);
			this.memoComments.MenuManager = this.barManager;
			this.memoComments.Name = "memoComments";
			this.memoComments.Properties.Appearance.BackColor = System.Drawing.Color.LightCoral;
			this.memoComments.Properties.Appearance.Options.UseBackColor = true;
			this.memoComments.Properties.ReadOnly = true;
			this.memoComments.Size = new System.Drawing.Size(333, 268);
			this.memoComments.TabIndex = 1;
			this.memoComments.UseOptimizedRendering = true;
			// 
			// memoNotes
			// 
			this.memoNotes.Anchor = ((System.Windows.Forms.AnchorStyles)((((System.Windows.Forms.AnchorStyles.Top | System.Windows.Forms.AnchorStyles.Bottom)
						| System.Windows.Forms.AnchorStyles.Left)
						| System.Windows.Forms.AnchorStyles.Right)));
			this.memoNotes.Location = new System.Drawing.Point(0, 19);
			this.memoNotes.MenuManager = this.barManager;
			this.memoNotes.Name = "memoNotes";
			this.memoNotes.Properties.ReadOnly = true;
			this.memoNotes.Size = new System.Drawing.Size(327, 268);
			this.memoNotes.TabIndex = 0;
			this.memoNotes.UseOptimizedRendering = true;

			// 
			// xtabOpportunities
			// 
			this.xtabOpportunities.Controls.Add(this.xdgOpportunities);
			this.xtabOpportunities.Name = "xtabOpportunities";
			this.xtabOpportunities.Size = new System.Drawing.Size(710, 307);
			this.xtabOpportunities.Text = "Opportunities";
			// 
			// xdgOpportunities
			// 
			this.xdgOpportunities.DataSource = this.bsOpportunities;
			this.xdgOpportunities.Dock = System.Windows.Forms.DockStyle.Fill;
			this.xdgOpportunities.Location = new System.Drawing.Point(0, 0);
			this.xdgOpportunities.MainView = this.gvwOpportunities;
			this.xdgOpportunities.MenuManager = this.barManager;
			this.xdgOpportunities.Name = "xdgOpportunities";
			this.xdgOpportunities.RepositoryItems.AddRange(new DevExpress.XtraEditors.Repository.RepositoryItem[] {
			    this.lupEmps});
			this.xdgOpportunities.Size = new System.Drawing.Size(710, 307);
			this.xdgOpportunities.TabIndex = 0;
			this.xdgOpportunities.ViewCollection.AddRange(new DevExpress.XtraGrid.Views.Base.BaseView[] {
			    this.gvwOpportunities});
			// 
			// bsOpportunities
			// 
			this.bsOpportunities.DataSource = typeof(NorlaVio.BusinessEntities.Opportunity);
			// 
			// gvwOpportunities
			// 
			this.gvwOpportunities.Appearance.ColumnFilterButton.BackColor = System.Drawing.Color.FromArgb(((int)(((byte)(162)))), ((int)(((byte)(194)))), ((int)(((byte)(102)))));
			this.gvwOpportunities.Appearance.ColumnFilterButton.BorderColor = System.Drawing.Color.FromArgb(((int)(((byte)(162)))), ((int)(((byte)(194)))), ((int)(((byte)(102)))));
			this.gvwOpportunities.Appearance.ColumnFilterButton.ForeColor = System.Drawing.Color.Black;
			this.gvwOpportunities.Appearance.ColumnFilterButton.Options.UseBackColor = true;
			this.gvwOpportunities.Appearance.ColumnFilterButton.Options.UseBorderColor = true;
			this.gvwOpportunities.Appearance.ColumnFilterButton.Options.UseForeColor = true;
			this.gvwOpportunities.Appearance.ColumnFilterButtonActive.BackColor = System.Drawing.Color.FromArgb(((int)(((byte)(223)))), ((int)(((byte)(240)))), ((int)(((byte)(163)))));
			this.gvwOpportunities.Appearance.ColumnFilterButtonActive.BorderColor = System.Drawing.Color.FromArgb(((int)(((byte)(223)))), ((int)(((byte)(240)))), ((int)(((byte)(163)))));
			this.gvwOpportunities.Appearance.ColumnFilterButtonActive.ForeColor = System.Drawing.Color.Black;
			this.gvwOpportunities.Appearance.ColumnFilterButtonActive.Options.UseBackColor = true;
			this.gvwOpportunities.Appearance.ColumnFilterButtonActive.Options.UseBorderColor = true;
			this.gvwOpportunities.Appearance.ColumnFilterButtonActive.Options.UseForeColor = true;
			this.gvwOpportunities.Appearance.Empty.BackColor = System.Drawing.Color.FromArgb(((int)(((byte)(207)))), ((int)(((byte)(229)))), ((int)(((byte)(128)))));
			this.gvwOpportunities.Appearance.Empty.BackColor2 = System.Drawing.Color.White;
			this.gvwOpportunities.Appearance.Empty.Options.UseBackColor = true;
			this.gvwOpportunities.Appearance.EvenRow.BackColor = System.Drawing.Color.FromArgb(((int)(((byte)(248)))), ((int)(((byte)(249)))), ((int)(((byte)(173)))));
			this.gvwOpportunities.Appearance.EvenRow.BorderColor = System.Drawing.Color.FromArgb(((int)(((byte)(248)))), ((int)(((byte)(249)))), ((int)(((byte)(173)))));
			this.gvwOpportunities.Appearance.EvenRow.ForeColor = System.Drawing.Color.Black;
			this.gvwOpportunities.Appearance.EvenRow.Options.UseBackColor = true;
			this.gvwOpportunities.Appearance.EvenRow.Options.UseBorderColor = true;
			this.gvwOpportunities.Appearance.EvenRow.Options.UseForeColor = true;
			this.gvwOpportunities.Appearance.FilterCloseButton.BackColor = System.Drawing.Color.FromArgb(((int)(((byte)(162)))), ((int)(((byte)(194)))), ((int)(((byte)(102)))));
			this.gvwOpportunities.Appearance.FilterCloseButton.BorderColor = System.Drawing.Color.FromArgb(((int)(((byte)(162)))), ((int)(((byte)(194)))), ((int)(((byte)(102)))));
			this.gvwOpportunities.Appearance.FilterCloseButton.ForeColor = System.Drawing.Color.Black;
			this.gvwOpportunities.Appearance.FilterCloseButton.Options.UseBackColor = true;
			this.gvwOpportunities.Appearance.FilterCloseButton.Options.UseBorderColor = true;
			this.gvwOpportunities.Appearance.FilterCloseButton.Options.UseForeColor = true;
			this.gvwOpportunities.Appearance.FilterPanel.BackColor = System.Drawing.Color.FromArgb(((int)(((byte)(207)))), ((int)(((byte)(229)))), ((int)(((byte)(128)))));
			this.gvwOpportunities.Appearance.FilterPanel.BackColor2 = System.Drawing.Color.White;
			this.gvwOpportunities.Appearance.FilterPanel.ForeColor = System.Drawing.Color.Black;
			this.gvwOpportunities.Appearance.FilterPanel.Options.UseBackColor = true;
			this.gvwOpportunities.Appearance.FilterPanel.Options.UseForeColor = true;
			this.gvwOpportunities.Appearance.FixedLine.BackColor = System.Drawing.Color.FromArgb(((int)(((byte)(139)))), ((int)(((byte)(159)))), ((int)(((byte)(69)))));
			this.gvwOpportunities.Appearance.FixedLine.Options.UseBackColor = true;
			this.gvwOpportunities.Appearance.FocusedCell.BackColor = System.Drawing.Color.White;
			this.gvwOpportunities.Appearance.FocusedCell.ForeColor = System.Drawing.Color.Black;
			this.gvwOpportunities.Appearance.FocusedCell.Options.UseBackColor = true;
			this.gvwOpportunities.Appearance.FocusedCell.Options.UseForeColor = true;
			this.gvwOpportunities.Appearance.FocusedRow.BackColor = System.Drawing.Color.FromArgb(((int)(((byte)(129)))), ((int)(((byte)(152)))), ((int)(((byte)(49)))));
			this.gvwOpportunities.Appearance.FocusedRow.BorderColor = System.Drawing.Color.FromArgb(((int)(((byte)(144)))), ((int)(((byte)(167)))), ((int)(((byte)(62)))));
			this.gvwOpportunities.Appearance.FocusedRow.ForeColor = System.Drawing.Color.White;
			this.gvwOpportunities.Appearance.FocusedRow.Options.UseBackColor = true;
			this.gvwOpportunities.Appearance.FocusedRow.Options.UseBorderColor = true;
			this.gvwOpportunities.Appearance.FocusedRow.Options.UseForeColor = true;
			this.gvwOpportunities.Appearance.FooterPanel.BackColor = System.Drawing.Color.FromArgb(((int)(((byte)(162)))), ((int)(((byte)(194)))), ((int)(((byte)(102)))));
			this.gvwOpportunities.Appearance.FooterPanel.BorderColor = System.Drawing.Color.FromArgb(((int)(((byte)(162)))), ((int)(((byte)(194)))), ((int)(((byte)(102)))));
			this.gvwOpportunities.Appearance.FooterPanel.ForeColor = System.Drawing.Color.Black;
			this.gvwOpportunities.Appearance.FooterPanel.Options.UseBackColor = true;
			this.gvwOpportunities.Appearance.FooterPanel.Options.UseBorderColor = true;
			this.gvwOpportunities.Appearance.FooterPanel.Options.UseForeColor = true;
			this.gvwOpportunities.Appearance.GroupButton.BackColor = System.Drawing.Color.FromArgb(((int)(((byte)(162)))), ((int)(((byte)(194)))), ((int)(((byte)(102)))));
			this.gvwOpportunities.Appearance.GroupButton.BorderColor = System.Drawing.Color.FromArgb(((int)(((byte)(162)))), ((int)(((byte)(194)))), ((int)(((byte)(102)))));
			this.gvwOpportunities.Appearance.GroupButton.ForeColor = System.Drawing.Color.Black;
			this.gvwOpportunities.Appearance.GroupButton.Options.UseBackColor = true;
			this.gvwOpportunities.Appearance.GroupButton.Options.UseBorderColor = true;
			this.gvwOpportunities.Appearance.GroupButton.Options.UseForeColor = true;
			this.gvwOpportunities.Appearance.GroupFooter.BackColor = System.Drawing.Color.FromArgb(((int)(((byte)(207)))), ((int)(((byte)(229)))), ((int)(((byte)(128)))));
			this.gvwOpportunities.Appearance.GroupFooter.BorderColor = System.Drawing.Color.FromArgb(((int)(((byte)(207)))), ((int)(((byte)(229)))), ((int)(((byte)(128)))));
			this.gvwOpportunities.Appearance.GroupFooter.ForeColor = System.Drawing.Color.Black;
			this.gvwOpportunities.Appearance.GroupFooter.Options.UseBackColor = true;
			this.gvwOpportunities.Appearance.GroupFooter.Options.UseBorderColor = true;
			this.gvwOpportunities.Appearance.GroupFooter.Options.UseForeColor = true;
			this.gvwOpportunities.Appearance.GroupPanel.BackColor = System.Drawing.Color.FromArgb(((int)(((byte)(207)))), ((int)(((byte)(229)))), ((int)(((byte)(128)))));
			this.gvwOpportunities.Appearance.GroupPanel.BackColor2 = System.Drawing.Color.White;
			this.gvwOpportunities.Appearance.GroupPanel.ForeColor = System.Drawing.Color.Black;
			this.gvwOpportunities.Appearance.GroupPanel.Options.UseBackColor = true;
			this.gvwOpportunities.Appearance.GroupPanel.Options.UseForeColor = true;
			this.gvwOpportunities.Appearance.GroupRow.BackColor = System.Drawing.Color.FromArgb(((int)(((byte)(207)))), ((int)(((byte)(229)))), ((int)(((byte)(128)))));
			this.gvwOpportunities.Appearance.GroupRow.BorderColor = System.Drawing.Color.FromArgb(((int)(((byte)(207)))), ((int)(((byte)(229)))), ((int)(((byte)(128)))));
			this.gvwOpportunities.Appearance.GroupRow.ForeColor = System.Drawing.Color.Black;
			this.gvwOpportunities.Appearance.GroupRow.Options.UseBackColor = true;
			this.gvwOpportunities.Appearance.GroupRow.Options.UseBorderColor = true;
			this.gvwOpportunities.Appearance.GroupRow.Options.UseForeColor = true;
			this.gvwOpportunities.Appearance.HeaderPanel.BackColor = System.Drawing.Color.FromArgb(((int)(((byte)(180)))), ((int)(((byte)(214)))), ((int)(((byte)(115)))));
			this.gvwOpportunities.Appearance.HeaderPanel.BorderColor = System.Drawing.Color.FromArgb(((int)(((byte)(180)))), ((int)(((byte)(214)))), ((int)(((byte)(115)))));
			this.gvwOpportunities.Appearance.HeaderPanel.ForeColor = System.Drawing.Color.Black;
			this.gvwOpportunities.Appearance.HeaderPanel.Options.UseBackColor = true;
			this.gvwOpportunities.Appearance.HeaderPanel.Options.UseBorderColor = true;
			this.gvwOpportunities.Appearance.HeaderPanel.Options.UseForeColor = true;
			this.gvwOpportunities.Appearance.HeaderPanel.Options.UseTextOptions = true;
			this.gvwOpportunities.Appearance.HeaderPanel.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center;
			this.gvwOpportunities.Appearance.HeaderPanel.TextOptions.WordWrap = DevExpress.Utils.WordWrap.Wrap;
			this.gvwOpportunities.Appearance.HideSelectionRow.BackColor = System.Drawing.Color.FromArgb(((int)(((byte)(155)))), ((int)(((byte)(176)))), ((int)(((byte)(84)))));
			this.gvwOpportunities.Appearance.HideSelectionRow.ForeColor = System.Drawing.Color.White;
			this.gvwOpportunities.Appearance.HideSelectionRow.Options.UseBackColor = true;
			this.gvwOpportunities.Appearance.HideSelectionRow.Options.UseForeColor = true;
			this.gvwOpportunities.Appearance.HorzLine.BackColor = System.Drawing.Color.FromArgb(((int)(((byte)(162)))), ((int)(((byte)(194)))), ((int)(((byte)(102)))));
			this.gvwOpportunities.Appearance.HorzLine.Options.UseBackColor = true;
			this.gvwOpportunities.Appearance.OddRow.BackColor = System.Drawing.Color.FromArgb(((int)(((byte)(223)))), ((int)(((byte)(240)))), ((int)(((byte)(163)))));
			this.gvwOpportunities.Appearance.OddRow.BorderColor = System.Drawing.Color.FromArgb(((int)(((byte)(223)))), ((int)(((byte)(240)))), ((int)(((byte)(163)))));
			this.gvwOpportunities.Appearance.OddRow.ForeColor = System.Drawing.Color.Black;
			this.gvwOpportunities.Appearance.OddRow.Options.UseBackColor = true;
			this.gvwOpportunities.Appearance.OddRow.Options.UseBorderColor = true;
			this.gvwOpportunities.Appearance.OddRow.Options.UseForeColor = true;
			this.gvwOpportunities.Appearance.Preview.BackColor = System.Drawing.Color.FromArgb(((int)(((byte)(252)))), ((int)(((byte)(255)))), ((int)(((byte)(220)))));
			this.gvwOpportunities.Appearance.Preview.BorderColor = System.Drawing.Color.FromArgb(((int)(((byte)(252)))), ((int)(((byte)(255)))), ((int)(((byte)(220)))));
			this.gvwOpportunities.Appearance.Preview.Font = new System.Drawing.Font("Verdana", 7.5F);
			this.gvwOpportunities.Appearance.Preview.ForeColor = System.Drawing.Color.FromArgb(((int)(((byte)(157)))), ((int)(((byte)(177)))), ((int)(((byte)(90)))));
			this.gvwOpportunities.Appearance.Preview.Options.UseBackColor = true;
			this.gvwOpportunities.Appearance.Preview.Options.UseBorderColor = true;
			this.gvwOpportunities.Appearance.Preview.Options.UseFont = true;
			this.gvwOpportunities.Appearance.Preview.Options.UseForeColor = true;
			this.gvwOpportunities.Appearance.Row.BackColor = System.Drawing.Color.FromArgb(((int)(((byte)(248)))), ((int)(((byte)(249)))), ((int)(((byte)(173)))));
			this.gvwOpportunities.Appearance.Row.ForeColor = System.Drawing.Color.Black;
			this.gvwOpportunities.Appearance.Row.Options.UseBackColor = true;
			this.gvwOpportunities.Appearance.Row.Options.UseForeColor = true;
			this.gvwOpportunities.Appearance.RowSeparator.BackColor = System.Drawing.Color.FromArgb(((int)(((byte)(207)))), ((int)(((byte)(229)))), ((int)(((byte)(128)))));
			this.gvwOpportunities.Appearance.RowSeparator.BackColor2 = System.Drawing.Color.White;
			this.gvwOpportunities.Appearance.RowSeparator.Options.UseBackColor = true;
			this.gvwOpportunities.Appearance.SelectedRow.BackColor = System.Drawing.Color.FromArgb(((int)(((byte)(144)))), ((int)(((byte)(167)))), ((int)(((byte)(62)))));
			this.gvwOpportunities.Appearance.SelectedRow.Options.UseBackColor = true;
			this.gvwOpportunities.Appearance.TopNewRow.BackColor = System.Drawing.Color.White;
			this.gvwOpportunities.Appearance.TopNewRow.Options.UseBackColor = true;
			this.gvwOpportunities.Appearance.VertLine.BackColor = System.Drawing.Color.FromArgb(((int)(((byte)(162)))), ((int)(((byte)(194)))), ((int)(((byte)(102)))));
			this.gvwOpportunities.Appearance.VertLine.Options.UseBackColor = true;
			this.gvwOpportunities.ColumnPanelRowHeight = 35;
			this.gvwOpportunities.Columns.AddRange(new DevExpress.XtraGrid.Columns.GridColumn[] {
			    this.colID7,
			    this.colOpportunityType,
			    this.colVisitDate,
			    this.colEmpID,
			    this.colContactID,
			    this.colNotes1,
			    this.colFollowUpDate,
			    this.colCustomerID4,
			    this.colJobID2,
			    this.colEquipID2,
			    this.colId8,
			    this.colUpdated4,
			    this.colUpdatedBy2});
			this.gvwOpportunities.FocusRectStyle = DevExpress.XtraGrid.Views.Grid.DrawFocusRectStyle.RowFocus;
			this.gvwOpportunities.GridControl = this.xdgOpportunities;
			this.gvwOpportunities.GroupFormat = "[#image]{1} {2}";
			this.gvwOpportunities.Name = "gvwOpportunities";
			this.gvwOpportunities.OptionsView.ColumnAutoWidth = false;
			this.gvwOpportunities.OptionsView.EnableAppearanceEvenRow = true;
			this.gvwOpportunities.OptionsView.EnableAppearanceOddRow = true;
			this.gvwOpportunities.OptionsView.ShowFooter = true;
			this.gvwOpportunities.DoubleClick += new System.EventHandler(this.gvwOpportunities_DoubleClick);
			// 
			// colID7
			// 
			this.colID7.FieldName = "ID";
			this.colID7.Name = "colID7";
			this.colID7.Visible = true;
			this.colID7.VisibleIndex = 7;
			// 
			// colOpportunityType
			// 
			this.colOpportunityType.FieldName = "OpportunityType";
			this.colOpportunityType.Name = "colOpportunityType";
			this.colOpportunityType.Visible = true;
			this.colOpportunityType.VisibleIndex = 1;
			// 
			// colVisitDate
			// 
			this.colVisitDate.FieldName = "VisitDate";
			this.colVisitDate.Name = "colVisitDate";
			this.colVisitDate.Visible = true;
			this.colVisitDate.VisibleIndex = 0;
			// 
			// colEmpID
			// 
			this.colEmpID.Caption = "Employee";
			this.colEmpID.ColumnEdit = this.lupEmps;
			this.colEmpID.FieldName = "EmpID";
			this.colEmpID.Name = "colEmpID";
			this.colEmpID.Visible = true;
			this.colEmpID.VisibleIndex = 2;
			// 
			// lupEmps
			// 
			this.lupEmps.AutoHeight = false;
			this.lupEmps.Buttons.AddRange(new DevExpress.XtraEditors.Controls.EditorButton[] {
								new DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)});
			this.lupEmps.DataSource = this.bsEmployees;
			this.lupEmps.DisplayMember = "AKA";
			this.lupEmps.DropDownRows = 20;
			this.lupEmps.Name = "lupEmps";
			this.lupEmps.ValueMember = "ID";
			// 
			// colContactID
			// 
			this.colContactID.Caption = "Contact";
			this.colContactID.FieldName = "ContactID";
			this.colContactID.Name = "colContactID";
			this.colContactID.Visible = true;
			this.colContactID.VisibleIndex = 3;
			// 
			// colNotes1
			// 
			this.colNotes1.Caption = "Notes";
			this.colNotes1.FieldName = "Notes";
			this.colNotes1.Name = "colNotes1";
			this.colNotes1.Visible = true;
			this.colNotes1.VisibleIndex = 4;
			this.colNotes1.Width = 172;
			// 
			// colFollowUpDate
			// 
			this.colFollowUpDate.FieldName = "FollowUpDate";
			this.colFollowUpDate.Name = "colFollowUpDate";
			this.colFollowUpDate.Visible = true;
			this.colFollowUpDate.VisibleIndex = 5;
			// 
			// colCustomerID4
			// 
			this.colCustomerID4.FieldName = "CustomerID";
			this.colCustomerID4.Name = "colCustomerID4";
			// 
			// colJobID2
			// 
			this.colJobID2.FieldName = "JobID";
			this.colJobID2.Name = "colJobID2";
			// 
			// colEquipID2
			// 
			this.colEquipID2.FieldName = "EquipID";
			this.colEquipID2.Name = "colEquipID2";
			this.colEquipID2.Visible = true;
			this.colEquipID2.VisibleIndex = 6;
			// 
			// colId8
			// 
			this.colId8.FieldName = "Id";
			this.colId8.Name = "colId8";
			// 
			// colUpdated4
			// 
			this.colUpdated4.FieldName = "Updated";
			this.colUpdated4.Name = "colUpdated4";
			// 
			// colUpdatedBy2
			// 
			this.colUpdatedBy2.FieldName = "UpdatedBy";
			this.colUpdatedBy2.Name = "colUpdatedBy2";
			// 
			// xtabOrders
			// 
			this.xtabOrders.Controls.Add(this.xdgOrders);
			this.xtabOrders.Name = "xtabOrders";
			this.xtabOrders.Size = new System.Drawing.Size(710, 307);
			this.xtabOrders.Text = "Orders";
			// 
			// xdgOrders
			// 
			this.xdgOrders.DataSource = this.bsCustomerOrders;
			this.xdgOrders.Dock = System.Windows.Forms.DockStyle.Fill;
			this.xdgOrders.Location = new System.Drawing.Point(0, 0);
			this.xdgOrders.MainView = this.gvwOrders;
			this.xdgOrders.MenuManager = this.barManager;
			this.xdgOrders.Name = "xdgOrders";
			this.xdgOrders.RepositoryItems.AddRange(new DevExpress.XtraEditors.Repository.RepositoryItem[] {
                this.repositoryItemLookUpEdit3,
                this.repositoryItemLookUpEdit2,
                this.repositoryItemLookUpEdit4,
                this.lupJob2,
                this.lupProject});
			this.xdgOrders.Size = new System.Drawing.Size(710, 307);
			this.xdgOrders.TabIndex = 1;
			this.xdgOrders.ViewCollection.AddRange(new DevExpress.XtraGrid.Views.Base.BaseView[] {
			    this.gvwOrders});
			// 
			// bsCustomerOrders
			// 
			this.bsCustomerOrders.DataSource = typeof(NorlaVio.BusinessEntities.CustomerOrder);
			// 
			// gvwOrders
			// 
			this.gvwOrders.Appearance.ColumnFilterButton.BackColor = System.Drawing.Color.DarkSeaGreen;
			this.gvwOrders.Appearance.ColumnFilterButton.BackColor2 = System.Drawing.Color.FromArgb(((int)(((byte)(163)))), ((int)(((byte)(208)))), ((int)(((byte)(159)))));
			this.gvwOrders.Appearance.ColumnFilterButton.BorderColor = System.Drawing.Color.DarkSeaGreen;
			this.gvwOrders.Appearance.ColumnFilterButton.ForeColor = System.Drawing.Color.Gray;
			this.gvwOrders.Appearance.ColumnFilterButton.Options.UseBackColor = true;
			this.gvwOrders.Appearance.ColumnFilterButton.Options.UseBorderColor = true;
			this.gvwOrders.Appearance.ColumnFilterButton.Options.UseForeColor = true;
			this.gvwOrders.Appearance.ColumnFilterButtonActive.BackColor = System.Drawing.Color.FromArgb(((int)(((byte)(163)))), ((int)(((byte)(208)))), ((int)(((byte)(159)))));
			this.gvwOrders.Appearance.ColumnFilterButtonActive.BackColor2 = System.Drawing.Color.FromArgb(((int)(((byte)(187)))), ((int)(((byte)(220)))), ((int)(((byte)(184)))));
			this.gvwOrders.Appearance.ColumnFilterButtonActive.BorderColor = System.Drawing.Color.FromArgb(((int)(((byte)(163)))), ((int)(((byte)(208)))), ((int)(((byte)(159)))));
			this.gvwOrders.Appearance.ColumnFilterButtonActive.ForeColor = System.Drawing.Color.Blue;
			this.gvwOrders.Appearance.ColumnFilterButtonActive.Options.UseBackColor = true;
			this.gvwOrders.Appearance.ColumnFilterButtonActive.Options.UseBorderColor = true;
			this.gvwOrders.Appearance.ColumnFilterButtonActive.Options.UseForeColor = true;
			this.gvwOrders.Appearance.Empty.BackColor = System.Drawing.Color.FromArgb(((int)(((byte)(255)))), ((int)(((byte)(250)))), ((int)(((byte)(160)))));
			this.gvwOrders.Appearance.Empty.Options.UseBackColor = true;
			this.gvwOrders.Appearance.EvenRow.BackColor = System.Drawing.Color.Khaki;
			this.gvwOrders.Appearance.EvenRow.BackColor2 = System.Drawing.Color.GhostWhite;
			this.gvwOrders.Appearance.EvenRow.Font = new System.Drawing.Font("Times New Roman", 9F, System.Drawing.FontStyle.Bold);
			this.gvwOrders.Appearance.EvenRow.ForeColor = System.Drawing.Color.Black;
			this.gvwOrders.Appearance.EvenRow.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.ForwardDiagonal;
			this.gvwOrders.Appearance.EvenRow.Options.UseBackColor = true;
			this.gvwOrders.Appearance.EvenRow.Options.UseFont = true;
			this.gvwOrders.Appearance.EvenRow.Options.UseForeColor = true;
			this.gvwOrders.Appearance.FilterCloseButton.BackColor = System.Drawing.Color.FromArgb(((int)(((byte)(212)))), ((int)(((byte)(208)))), ((int)(((byte)(200)))));
			this.gvwOrders.Appearance.FilterCloseButton.BackColor2 = System.Drawing.Color.FromArgb(((int)(((byte)(106)))), ((int)(((byte)(199)))), ((int)(((byte)(147)))));
			this.gvwOrders.Appearance.FilterCloseButton.BorderColor = System.Drawing.Color.FromArgb(((int)(((byte)(212)))), ((int)(((byte)(208)))), ((int)(((byte)(200)))));
			this.gvwOrders.Appearance.FilterCloseButton.ForeColor = System.Drawing.Color.Black;
			this.gvwOrders.Appearance.FilterCloseButton.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.ForwardDiagonal;
			this.gvwOrders.Appearance.FilterCloseButton.Options.UseBackColor = true;
			this.gvwOrders.Appearance.FilterCloseButton.Options.UseBorderColor = true;
			this.gvwOrders.Appearance.FilterCloseButton.Options.UseForeColor = true;
			this.gvwOrders.Appearance.FilterPanel.BackColor = System.Drawing.Color.FromArgb(((int)(((byte)(16)))), ((int)(((byte)(109)))), ((int)(((byte)(57)))));
			this.gvwOrders.Appearance.FilterPanel.BackColor2 = System.Drawing.Color.FromArgb(((int)(((byte)(212)))), ((int)(((byte)(208)))), ((int)(((byte)(200)))));
			this.gvwOrders.Appearance.FilterPanel.ForeColor = System.Drawing.Color.White;
			this.gvwOrders.Appearance.FilterPanel.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.ForwardDiagonal;
			this.gvwOrders.Appearance.FilterPanel.Options.UseBackColor = true;
			this.gvwOrders.Appearance.FilterPanel.Options.UseForeColor = true;
			this.gvwOrders.Appearance.FixedLine.BackColor = System.Drawing.Color.FromArgb(((int)(((byte)(32)))), ((int)(((byte)(135)))), ((int)(((byte)(100)))));
			this.gvwOrders.Appearance.FixedLine.Options.UseBackColor = true;
			this.gvwOrders.Appearance.FocusedRow.BackColor = System.Drawing.Color.SeaGreen;
			this.gvwOrders.Appearance.FocusedRow.BackColor2 = System.Drawing.Color.FromArgb(((int)(((byte)(146)))), ((int)(((byte)(239)))), ((int)(((byte)(187)))));
			this.gvwOrders.Appearance.FocusedRow.ForeColor = System.Drawing.Color.White;
			this.gvwOrders.Appearance.FocusedRow.Options.UseBackColor = true;
			this.gvwOrders.Appearance.FocusedRow.Options.UseForeColor = true;
			this.gvwOrders.Appearance.FooterPanel.BackColor = System.Drawing.Color.DarkSeaGreen;
			this.gvwOrders.Appearance.FooterPanel.BorderColor = System.Drawing.Color.DarkSeaGreen;
			this.gvwOrders.Appearance.FooterPanel.ForeColor = System.Drawing.Color.Black;
			this.gvwOrders.Appearance.FooterPanel.Options.UseBackColor = true;
			this.gvwOrders.Appearance.FooterPanel.Options.UseBorderColor = true;
			this.gvwOrders.Appearance.FooterPanel.Options.UseForeColor = true;
			this.gvwOrders.Appearance.GroupButton.BackColor = System.Drawing.Color.FromArgb(((int)(((byte)(112)))), ((int)(((byte)(215)))), ((int)(((byte)(180)))));
			this.gvwOrders.Appearance.GroupButton.BorderColor = System.Drawing.Color.FromArgb(((int)(((byte)(112)))), ((int)(((byte)(215)))), ((int)(((byte)(180)))));
			this.gvwOrders.Appearance.GroupButton.ForeColor = System.Drawing.Color.Black;
			this.gvwOrders.Appearance.GroupButton.Options.UseBackColor = true;
			this.gvwOrders.Appearance.GroupButton.Options.UseBorderColor = true;
			this.gvwOrders.Appearance.GroupButton.Options.UseForeColor = true;
			this.gvwOrders.Appearance.GroupFooter.BackColor = System.Drawing.Color.FromArgb(((int)(((byte)(153)))), ((int)(((byte)(198)))), ((int)(((byte)(149)))));
			this.gvwOrders.Appearance.GroupFooter.BorderColor = System.Drawing.Color.FromArgb(((int)(((byte)(153)))), ((int)(((byte)(198)))), ((int)(((byte)(149)))));
			this.gvwOrders.Appearance.GroupFooter.ForeColor = System.Drawing.Color.Black;
			this.gvwOrders.Appearance.GroupFooter.Options.UseBackColor = true;
			this.gvwOrders.Appearance.GroupFooter.Options.UseBorderColor = true;
			this.gvwOrders.Appearance.GroupFooter.Options.UseForeColor = true;
			this.gvwOrders.Appearance.GroupPanel.BackColor = System.Drawing.Color.SeaGreen;
			this.gvwOrders.Appearance.GroupPanel.BackColor2 = System.Drawing.Color.White;
			this.gvwOrders.Appearance.GroupPanel.Font = new System.Drawing.Font("Microsoft Sans Serif", 8F);
			this.gvwOrders.Appearance.GroupPanel.ForeColor = System.Drawing.Color.Black;
			this.gvwOrders.Appearance.GroupPanel.Options.UseBackColor = true;
			this.gvwOrders.Appearance.GroupPanel.Options.UseFont = true;
			this.gvwOrders.Appearance.GroupPanel.Options.UseForeColor = true;
			this.gvwOrders.Appearance.GroupRow.BackColor = System.Drawing.Color.MediumAquamarine;
			this.gvwOrders.Appearance.GroupRow.Font = new System.Drawing.Font("Times New Roman", 9F);
			this.gvwOrders.Appearance.GroupRow.ForeColor = System.Drawing.Color.Black;
			this.gvwOrders.Appearance.GroupRow.Options.UseBackColor = true;
			this.gvwOrders.Appearance.GroupRow.Options.UseFont = true;
			this.gvwOrders.Appearance.GroupRow.Options.UseForeColor = true;
			this.gvwOrders.Appearance.HeaderPanel.BackColor = System.Drawing.Color.DarkSeaGreen;
			this.gvwOrders.Appearance.HeaderPanel.BorderColor = System.Drawing.Color.DarkSeaGreen;
			this.gvwOrders.Appearance.HeaderPanel.ForeColor = System.Drawing.Color.Black;
			this.gvwOrders.Appearance.HeaderPanel.Options.UseBackColor = true;
			this.gvwOrders.Appearance.HeaderPanel.Options.UseBorderColor = true;
			this.gvwOrders.Appearance.HeaderPanel.Options.UseForeColor = true;
			this.gvwOrders.Appearance.HeaderPanel.Options.UseTextOptions = true;
			this.gvwOrders.Appearance.HeaderPanel.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center;
			this.gvwOrders.Appearance.HeaderPanel.TextOptions.WordWrap = DevExpress.Utils.WordWrap.Wrap;
			this.gvwOrders.Appearance.HideSelectionRow.BackColor = System.Drawing.Color.Gray;
			this.gvwOrders.Appearance.HideSelectionRow.ForeColor = System.Drawing.Color.FromArgb(((int)(((byte)(212)))), ((int)(((byte)(208)))), ((int)(((byte)(200)))));
			this.gvwOrders.Appearance.HideSelectionRow.Options.UseBackColor = true;
			this.gvwOrders.Appearance.HideSelectionRow.Options.UseForeColor = true;
			this.gvwOrders.Appearance.HorzLine.BackColor = System.Drawing.Color.Gray;
			this.gvwOrders.Appearance.HorzLine.Options.UseBackColor = true;
			this.gvwOrders.Appearance.OddRow.BackColor = System.Drawing.Color.Wheat;
			this.gvwOrders.Appearance.OddRow.BackColor2 = System.Drawing.Color.White;
			this.gvwOrders.Appearance.OddRow.Font = new System.Drawing.Font("Arial", 8F, System.Drawing.FontStyle.Italic);
			this.gvwOrders.Appearance.OddRow.ForeColor = System.Drawing.Color.Black;
			this.gvwOrders.Appearance.OddRow.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.BackwardDiagonal;
			this.gvwOrders.Appearance.OddRow.Options.UseBackColor = true;
			this.gvwOrders.Appearance.OddRow.Options.UseFont = true;
			this.gvwOrders.Appearance.OddRow.Options.UseForeColor = true;
			this.gvwOrders.Appearance.Preview.BackColor = System.Drawing.Color.FromArgb(((int)(((byte)(255)))), ((int)(((byte)(255)))), ((int)(((byte)(200)))));
			this.gvwOrders.Appearance.Preview.BackColor2 = System.Drawing.Color.White;
			this.gvwOrders.Appearance.Preview.ForeColor = System.Drawing.Color.DarkGreen;
			this.gvwOrders.Appearance.Preview.Options.UseBackColor = true;
			this.gvwOrders.Appearance.Preview.Options.UseForeColor = true;
			this.gvwOrders.Appearance.Row.BackColor = System.Drawing.Color.White;
			this.gvwOrders.Appearance.Row.ForeColor = System.Drawing.Color.Black;
			this.gvwOrders.Appearance.Row.Options.UseBackColor = true;
			this.gvwOrders.Appearance.Row.Options.UseForeColor = true;
			this.gvwOrders.Appearance.RowSeparator.BackColor = System.Drawing.Color.White;
			this.gvwOrders.Appearance.RowSeparator.BackColor2 = System.Drawing.Color.FromArgb(((int)(((byte)(255)))), ((int)(((byte)(250)))), ((int)(((byte)(160)))));
			this.gvwOrders.Appearance.RowSeparator.Options.UseBackColor = true;
			this.gvwOrders.Appearance.SelectedRow.BackColor = System.Drawing.Color.FromArgb(((int)(((byte)(56)))), ((int)(((byte)(149)))), ((int)(((byte)(97)))));
			this.gvwOrders.Appearance.SelectedRow.ForeColor = System.Drawing.Color.White;
			this.gvwOrders.Appearance.SelectedRow.Options.UseBackColor = true;
			this.gvwOrders.Appearance.SelectedRow.Options.UseForeColor = true;
			this.gvwOrders.Appearance.VertLine.BackColor = System.Drawing.Color.Gray;
			this.gvwOrders.Appearance.VertLine.Options.UseBackColor = true;
			this.gvwOrders.ColumnPanelRowHeight = 35;
			this.gvwOrders.Columns.AddRange(new DevExpress.XtraGrid.Columns.GridColumn[] {
			    this.colID1,
			    this.colOrderNum1,
			    this.colOrderDate,
			    this.colAmount,
			    this.colProjectID,
			    this.colJobID3,
			    this.colComments});
			this.gvwOrders.FocusRectStyle = DevExpress.XtraGrid.Views.Grid.DrawFocusRectStyle.RowFocus;
			this.gvwOrders.GridControl = this.xdgOrders;
			this.gvwOrders.GroupFormat = "[#image]{1} {2}";
			this.gvwOrders.Name = "gvwOrders";
			this.gvwOrders.OptionsBehavior.AllowIncrementalSearch = true;
			this.gvwOrders.OptionsBehavior.Editable = false;
			this.gvwOrders.OptionsView.ColumnAutoWidth = false;
			this.gvwOrders.OptionsView.EnableAppearanceEvenRow = true;

			this.gvwOrders.OptionsView.EnableAppearanceOddRow = true;
			this.gvwOrders.OptionsView.ShowFooter = true;

			// 
			// colID1
			// 
			this.colID1.FieldName = "ID";
			this.colID1.Name = "colID1";
			// 
			// colOrderNum1
			// 
			this.colOrderNum1.Caption = "Order Num";
			this.colOrderNum1.FieldName = "OrderNum";
			this.colOrderNum1.Name = "colOrderNum1";
			this.colOrderNum1.Visible = true;
			this.colOrderNum1.VisibleIndex = 0;
			this.colOrderNum1.Width = 97;
			// 
			// colOrderDate
			// 
			this.colOrderDate.Caption = "Date";
			this.colOrderDate.FieldName = "OrderDate";
			this.colOrderDate.Name = "colOrderDate";
			this.colOrderDate.Visible = true;
			this.colOrderDate.VisibleIndex = 1;
			this.colOrderDate.Width = 62;
			// 
			// colAmount
			// 
			this.colAmount.FieldName = "Amount";
			this.colAmount.Name = "colAmount";
			this.colAmount.Visible = true;
			this.colAmount.VisibleIndex = 2;
			// 
			// colProjectID
			// 
			this.colProjectID.Caption = "Project";
			this.colProjectID.ColumnEdit = this.lupProject;
			this.colProjectID.FieldName = "ProjectID";
			this.colProjectID.Name = "colProjectID";
			this.colProjectID.Visible = true;
			this.colProjectID.VisibleIndex = 3;
			this.colProjectID.Width = 86;
			// 
			// lupProject
			// 
			this.lupProject.AutoHeight = false;
			this.lupProject.Buttons.AddRange(new DevExpress.XtraEditors.Controls.EditorButton[] {
								new DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo),
								new DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)});
			this.lupProject.DataSource = this.bsProjects;
			this.lupProject.DisplayMember = "ProjectNum";
			this.lupProject.Name = "lupProject";
			this.lupProject.NullText = "";
			this.lupProject.ValueMember = "ID";
			// 
			// bsProjects
			// 
			this.bsProjects.DataSource = typeof(NorlaVio.BusinessEntities.Project);
			// 
			// colJobID3
			// 
			this.colJobID3.Caption = "Job";
			this.colJobID3.ColumnEdit = this.lupJob2;
			this.colJobID3.FieldName = "JobID";
			this.colJobID3.Name = "colJobID3";
			this.colJobID3.Visible = true;
			this.colJobID3.VisibleIndex = 4;
			// 
			// lupJob2
			// 
			this.lupJob2.AutoHeight = false;
			this.lupJob2.Buttons.AddRange(new DevExpress.XtraEditors.Controls.EditorButton[] {
								new DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo),
								new DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)});
			this.lupJob2.DataSource = this.bsJobs;
			this.lupJob2.DisplayMember = "JobNum";
			this.lupJob2.Name = "lupJob2";
			this.lupJob2.NullText = "";
			this.lupJob2.ValueMember = "ID";
			// 
			// colComments
			// 
			this.colComments.FieldName = "Comments";
			this.colComments.Name = "colComments";
			// 
			// repositoryItemLookUpEdit3
			// 
			this.repositoryItemLookUpEdit3.AutoHeight = false;
			this.repositoryItemLookUpEdit3.Buttons.AddRange(new DevExpress.XtraEditors.Controls.EditorButton[] {
								new DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo),
								new DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)});
			this.repositoryItemLookUpEdit3.DataSource = this.bsJobStatus;
			this.repositoryItemLookUpEdit3.DisplayMember = "JobStatus";
			this.repositoryItemLookUpEdit3.DropDownRows = 20;
			this.repositoryItemLookUpEdit3.Name = "repositoryItemLookUpEdit3";
			this.repositoryItemLookUpEdit3.ValueMember = "ID";
			// 
			// repositoryItemLookUpEdit2
			// 
			this.repositoryItemLookUpEdit2.AutoHeight = false;
			this.repositoryItemLookUpEdit2.Buttons.AddRange(new DevExpress.XtraEditors.Controls.EditorButton[] {
								new DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo),
								new DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)});
			this.repositoryItemLookUpEdit2.DataSource = this.bsJobTypes;
			this.repositoryItemLookUpEdit2.DisplayMember = "Description";
			this.repositoryItemLookUpEdit2.DropDownRows = 20;
			this.repositoryItemLookUpEdit2.Name = "repositoryItemLookUpEdit2";
			this.repositoryItemLookUpEdit2.ValueMember = "ID";
			// 
			// repositoryItemLookUpEdit4
			// 
			this.repositoryItemLookUpEdit4.AutoHeight = false;
			this.repositoryItemLookUpEdit4.Buttons.AddRange(new DevExpress.XtraEditors.Controls.EditorButton[] {
								new DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo),
								new DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)});
			this.repositoryItemLookUpEdit4.DataSource = this.bsEmployees;
			this.repositoryItemLookUpEdit4.DisplayMember = "AKA";
			this.repositoryItemLookUpEdit4.DropDownRows = 20;
			this.repositoryItemLookUpEdit4.Name = "repositoryItemLookUpEdit4";
			this.repositoryItemLookUpEdit4.ValueMember = "ID";

			// 
			// xtabCommunications
			// 
			this.xtabCommunications.Controls.Add(this.xdgPhoneCalls);
			this.xtabCommunications.Name = "xtabCommunications";
			this.xtabCommunications.Size = new System.Drawing.Size(710, 307);
			this.xtabCommunications.Text = "Phone Calls";
			// 
			// xdgPhoneCalls
			// 
			this.xdgPhoneCalls.DataSource = this.bsPhoneCalls;
			this.xdgPhoneCalls.Dock = System.Windows.Forms.DockStyle.Fill;
			this.xdgPhoneCalls.Location = new System.Drawing.Point(0, 0);
			this.xdgPhoneCalls.MainView = this.gvwPhoneCalls;
			this.xdgPhoneCalls.MenuManager = this.barManager;
			this.xdgPhoneCalls.Name = "xdgPhoneCalls";
			this.xdgPhoneCalls.RepositoryItems.AddRange(new DevExpress.XtraEditors.Repository.RepositoryItem[] {
                this.repositoryItemLookUpEdit7,
                this.lupCallJobs,
                this.repositoryItemLookUpEdit9,
                this.repositoryItemLookUpEdit6,
                this.repositoryItemLookUpEdit5,
                this.lupAnsweredBy,
                this.lupCallStatus});
			this.xdgPhoneCalls.Size = new System.Drawing.Size(710, 307);
			this.xdgPhoneCalls.TabIndex = 1;
			this.xdgPhoneCalls.ViewCollection.AddRange(new DevExpress.XtraGrid.Views.Base.BaseView[] {
			    this.gvwPhoneCalls});
			// 
			// bsPhoneCalls
			// 
			this.bsPhoneCalls.DataSource = typeof(NorlaVio.BusinessEntities.PhoneCall);
			// 
			// gvwPhoneCalls
			// 
			this.gvwPhoneCalls.Appearance.HeaderPanel.Options.UseTextOptions = true;
			this.gvwPhoneCalls.Appearance.HeaderPanel.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center;
			this.gvwPhoneCalls.Appearance.HeaderPanel.TextOptions.WordWrap = DevExpress.Utils.WordWrap.Wrap;
			this.gvwPhoneCalls.ColumnPanelRowHeight = 35;
			this.gvwPhoneCalls.Columns.AddRange(new DevExpress.XtraGrid.Columns.GridColumn[] {
			    this.colID,
			    this.colCallDate,
			    this.colCallIn,
			    this.colCallParty,
			    this.colPhoneNumber,
			    this.colTakenBy,
			    this.colReferredTo,
			    this.colDuration,
			    this.colCallPriority,
			    this.colCallStatus,
			    this.colCallNotes,
			    this.colJobID4});
			this.gvwPhoneCalls.FocusRectStyle = DevExpress.XtraGrid.Views.Grid.DrawFocusRectStyle.RowFocus;
			this.gvwPhoneCalls.GridControl = this.xdgPhoneCalls;
			this.gvwPhoneCalls.GroupFormat = "[#image]{1} {2}";
			this.gvwPhoneCalls.Name = "gvwPhoneCalls";
			this.gvwPhoneCalls.OptionsBehavior.AllowIncrementalSearch = true;
			this.gvwPhoneCalls.OptionsBehavior.Editable = false;
			this.gvwPhoneCalls.OptionsView.ColumnAutoWidth = false;
			this.gvwPhoneCalls.OptionsView.EnableAppearanceEvenRow = true;
			this.gvwPhoneCalls.OptionsView.EnableAppearanceOddRow = true;
			this.gvwPhoneCalls.OptionsView.ShowFooter = true;
			this.gvwPhoneCalls.DoubleClick += new System.EventHandler(this.gvwPhoneCalls_DoubleClick);
			// 
			// colID
			// 
			this.colID.FieldName = "ID";
			this.colID.Name = "colID";
			// 
			// colCallDate
			// 
			this.colCallDate.FieldName = "CallDate";
			this.colCallDate.Name = "colCallDate";
			this.colCallDate.Visible = true;
			this.colCallDate.VisibleIndex = 0;
			// 
			// colCallIn
			// 
			this.colCallIn.FieldName = "CallIn";
			this.colCallIn.Name = "colCallIn";
			this.colCallIn.Width = 37;
			// 
			// colCallParty
			// 
			this.colCallParty.FieldName = "CallParty";
			this.colCallParty.Name = "colCallParty";
			this.colCallParty.Visible = true;
			this.colCallParty.VisibleIndex = 1;
			// 
			// colPhoneNumber
			// 
			this.colPhoneNumber.FieldName = "PhoneNumber";
			this.colPhoneNumber.Name = "colPhoneNumber";
			// 
			// colTakenBy
			// 
			this.colTakenBy.ColumnEdit = this.lupAnsweredBy;
			this.colTakenBy.FieldName = "TakenBy";
			this.colTakenBy.Name = "colTakenBy";
			this.colTakenBy.Visible = true;
			this.colTakenBy.VisibleIndex = 2;
			this.colTakenBy.Width = 92;
			// 
			// lupAnsweredBy
			// 
			this.lupAnsweredBy.AutoHeight = false;
			this.lupAnsweredBy.Buttons.AddRange(new DevExpress.XtraEditors.Controls.EditorButton[] {
								new DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)});
			this.lupAnsweredBy.DataSource = this.bsEmployees;
			this.lupAnsweredBy.DisplayMember = "AKA";
			this.lupAnsweredBy.Name = "lupAnsweredBy";
			this.lupAnsweredBy.NullText = "";
			this.lupAnsweredBy.ValueMember = "ID";
			// 
			// colReferredTo
			// 
			this.colReferredTo.ColumnEdit = this.lupAnsweredBy;
			this.colReferredTo.FieldName = "ReferredTo";
			this.colReferredTo.Name = "colReferredTo";
			this.colReferredTo.Visible = true;
			this.colReferredTo.VisibleIndex = 3;
			this.colReferredTo.Width = 84;
			// 
			// colDuration
			// 
			this.colDuration.FieldName = "Duration";
			this.colDuration.Name = "colDuration";
			// 
			// colCallPriority
			// 
			this.colCallPriority.FieldName = "CallPriority";
			this.colCallPriority.Name = "colCallPriority";
			this.colCallPriority.Visible = true;
			this.colCallPriority.VisibleIndex = 6;
			this.colCallPriority.Width = 46;
			// 
			// colCallStatus
			// 
			this.colCallStatus.ColumnEdit = this.lupCallStatus;
			this.colCallStatus.FieldName = "CallStatus";
			this.colCallStatus.Name = "colCallStatus";
			this.colCallStatus.Visible = true;
			this.colCallStatus.VisibleIndex = 4;
			// 
			// lupCallStatus
			// 
			this.lupCallStatus.AutoHeight = false;
			this.lupCallStatus.Buttons.AddRange(new DevExpress.XtraEditors.Controls.EditorButton[] {
								new DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)});
			this.lupCallStatus.DataSource = this.bsCallStatus;
			this.lupCallStatus.DisplayMember = "Description";
			this.lupCallStatus.DropDownRows = 10;
			this.lupCallStatus.Name = "lupCallStatus";
			this.lupCallStatus.NullText = "";
			this.lupCallStatus.ValueMember = "ID";
			// 
			// bsCallStatus
			// 
			this.bsCallStatus.DataSource = typeof(NorlaVio.BusinessEntities.PhoneStatus);
			// 
			// colCallNotes
			// 
			this.colCallNotes.FieldName = "CallNotes";
			this.colCallNotes.Name = "colCallNotes";
			this.colCallNotes.Visible = true;
			this.colCallNotes.VisibleIndex = 5;
			this.colCallNotes.Width = 159;
			// 
			// colJobID4
			// 
			this.colJobID4.Caption = "Job";
			this.colJobID4.ColumnEdit = this.lupCallJobs;
			this.colJobID4.FieldName = "JobID";
			this.colJobID4.Name = "colJobID4";
			this.colJobID4.Visible = true;
			this.colJobID4.VisibleIndex = 7;
			// 
			// lupCallJobs
			// 
			this.lupCallJobs.AutoHeight = false;
			this.lupCallJobs.Buttons.AddRange(new DevExpress.XtraEditors.Controls.EditorButton[] {
								new DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)});

        }

    }
}

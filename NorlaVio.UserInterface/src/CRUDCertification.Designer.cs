namespace NorlaVio.UserInterface
{
    partial class CRUDCertification
    {
        private System.ComponentModel.IContainer components = null;

        protected override void Dispose(bool disposing)
        {
            if (disposing && (components != null))
            {
                components.Dispose();
            }
            base.Dispose(disposing);
        }

        private void InitializeComponent()
        {
            this.components = new System.ComponentModel.Container();
            this.bsCertification = new System.Windows.Forms.BindingSource(this.components);
            this.barManager = new DevExpress.XtraBars.BarManager(this.components);
            this.bar1 = new DevExpress.XtraBars.Bar();
            this.btnNew = new DevExpress.XtraBars.BarButtonItem();
            this.btnEdit = new DevExpress.XtraBars.BarButtonItem();
            this.btnDelete = new DevExpress.XtraBars.BarButtonItem();
            this.btnSave = new DevExpress.XtraBars.BarButtonItem();
            this.btnAddDoc = new DevExpress.XtraBars.BarButtonItem();
            this.btnClose = new DevExpress.XtraBars.BarButtonItem();
            this.barDockControlTop = new DevExpress.XtraBars.BarDockControl();
            this.barDockControlBottom = new DevExpress.XtraBars.BarDockControl();
            this.barDockControlLeft = new DevExpress.XtraBars.BarDockControl();
            this.barDockControlRight = new DevExpress.XtraBars.BarDockControl();
            this.txtCertifName = new DevExpress.XtraEditors.TextEdit();
            this.dateCertificationDate = new DevExpress.XtraEditors.DateEdit();
            this.dateExpiryDate = new DevExpress.XtraEditors.DateEdit();
            this.txtCertificationApproval = new DevExpress.XtraEditors.TextEdit();
            this.lblCertifName = new DevExpress.XtraEditors.LabelControl();
            this.lblGroupID = new DevExpress.XtraEditors.LabelControl();
            this.lblTypeID = new DevExpress.XtraEditors.LabelControl();
            this.lblCategoryID = new DevExpress.XtraEditors.LabelControl();
            this.lblAssetID = new DevExpress.XtraEditors.LabelControl();
            this.lblAssetTypeID = new DevExpress.XtraEditors.LabelControl();
            this.lblEmployeeID = new DevExpress.XtraEditors.LabelControl();
            this.lblDocID = new DevExpress.XtraEditors.LabelControl();
            this.lblAuthorisedBy = new DevExpress.XtraEditors.LabelControl();
            this.lblCertificationDate = new DevExpress.XtraEditors.LabelControl();
            this.lblExpiryDate = new DevExpress.XtraEditors.LabelControl();
            this.lblCertificationApproval = new DevExpress.XtraEditors.LabelControl();
            this.xcbGroups = new DevExpress.XtraEditors.LookUpEdit();
            this.bsGroups = new System.Windows.Forms.BindingSource(this.components);
            this.xcbTypes = new DevExpress.XtraEditors.LookUpEdit();
            this.bsTypes = new System.Windows.Forms.BindingSource(this.components);
            this.xcbCategories = new DevExpress.XtraEditors.LookUpEdit();
            this.bsCategories = new System.Windows.Forms.BindingSource(this.components);
            this.xcbEmployees = new DevExpress.XtraEditors.LookUpEdit();
            this.bsEmployees = new System.Windows.Forms.BindingSource(this.components);
            this.xcbAuthorised = new DevExpress.XtraEditors.LookUpEdit();
            this.xcbDocs = new DevExpress.XtraEditors.LookUpEdit();
            this.xcbAssets = new DevExpress.XtraEditors.LookUpEdit();
            this.bsAssets = new System.Windows.Forms.BindingSource(this.components);
            this.xcbAssetTypes = new DevExpress.XtraEditors.LookUpEdit();
            this.bsAssetTypes = new System.Windows.Forms.BindingSource(this.components);
            this.xtabCertifications = new DevExpress.XtraTab.XtraTabControl();
            this.xtabNotes = new DevExpress.XtraTab.XtraTabPage();
            this.txtNotes = new DevExpress.XtraEditors.MemoEdit();
            this.xtabDocs = new DevExpress.XtraTab.XtraTabPage();
            this.xdg = new DevExpress.XtraGrid.GridControl();
            this.bsDocs = new System.Windows.Forms.BindingSource(this.components);
            this.gvw = new DevExpress.XtraGrid.Views.Grid.GridView();
            this.colFileType = new DevExpress.XtraGrid.Columns.GridColumn();
            this.colDocTitle = new DevExpress.XtraGrid.Columns.GridColumn();
            this.colDocType = new DevExpress.XtraGrid.Columns.GridColumn();
            this.lupDocType = new DevExpress.XtraEditors.Repository.RepositoryItemLookUpEdit();
            this.colDocCategory = new DevExpress.XtraGrid.Columns.GridColumn();
            this.lupDocCategory = new DevExpress.XtraEditors.Repository.RepositoryItemLookUpEdit();
            this.colEmployee = new DevExpress.XtraGrid.Columns.GridColumn();
            this.lupEmps = new DevExpress.XtraEditors.Repository.RepositoryItemLookUpEdit();
            this.colAsset = new DevExpress.XtraGrid.Columns.GridColumn();
            this.lupAssets = new DevExpress.XtraEditors.Repository.RepositoryItemLookUpEdit();
            this.colAssetType = new DevExpress.XtraGrid.Columns.GridColumn();
            this.lupAssetType = new DevExpress.XtraEditors.Repository.RepositoryItemLookUpEdit();
            this.colDocumentID = new DevExpress.XtraGrid.Columns.GridColumn();
            this.lupDocJob = new DevExpress.XtraEditors.Repository.RepositoryItemLookUpEdit();
            this.lupProject = new DevExpress.XtraEditors.Repository.RepositoryItemLookUpEdit();
            ((System.ComponentModel.ISupportInitialize)(this.bsCertification)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.barManager)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.txtCertifName.Properties)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.dateCertificationDate.Properties.VistaTimeProperties)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.dateCertificationDate.Properties)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.dateExpiryDate.Properties.VistaTimeProperties)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.dateExpiryDate.Properties)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.txtCertificationApproval.Properties)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.xcbGroups.Properties)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.bsGroups)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.xcbTypes.Properties)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.bsTypes)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.xcbCategories.Properties)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.bsCategories)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.xcbEmployees.Properties)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.bsEmployees)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.xcbAuthorised.Properties)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.xcbDocs.Properties)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.xcbAssets.Properties)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.bsAssets)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.xcbAssetTypes.Properties)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.bsAssetTypes)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.xtabCertifications)).BeginInit();
            this.xtabCertifications.SuspendLayout();
            this.xtabNotes.SuspendLayout();
            ((System.ComponentModel.ISupportInitialize)(this.txtNotes.Properties)).BeginInit();
            this.xtabDocs.SuspendLayout();
            ((System.ComponentModel.ISupportInitialize)(this.xdg)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.bsDocs)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.gvw)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.lupDocType)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.lupDocCategory)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.lupEmps)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.lupAssets)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.lupAssetType)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.lupDocJob)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.lupProject)).BeginInit();
            this.SuspendLayout();
            // 
            // bsCertification
            // 
            this.bsCertification.DataSource = typeof(NorlaVio.BusinessEntities.Certification);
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
            this.barManager.Items.AddRange(new DevExpress.XtraBars.BarItem[] {
            this.btnNew,
            this.btnEdit,
            this.btnDelete,
            this.btnSave,
            this.btnClose,
            this.btnAddDoc});
            this.barManager.MaxItemId = 7;
            // 
            // bar1
            // 
            this.bar1.BarName = "Tools";
            this.bar1.DockCol = 0;
            this.bar1.DockRow = 0;
            this.bar1.DockStyle = DevExpress.XtraBars.BarDockStyle.Top;
            this.bar1.LinksPersistInfo.AddRange(new DevExpress.XtraBars.LinkPersistInfo[] {
            new DevExpress.XtraBars.LinkPersistInfo(this.btnNew),
            new DevExpress.XtraBars.LinkPersistInfo(this.btnEdit),
            new DevExpress.XtraBars.LinkPersistInfo(this.btnDelete),
            new DevExpress.XtraBars.LinkPersistInfo(this.btnSave),
            new DevExpress.XtraBars.LinkPersistInfo(this.btnAddDoc),
            new DevExpress.XtraBars.LinkPersistInfo(this.btnClose)});
            this.bar1.OptionsBar.UseWholeRow = true;
            this.bar1.Text = "Tools";
            // 
            // btnNew
            // 
            this.btnNew.Caption = "New";
            this.btnNew.Glyph = global::NorlaVio.UserInterface.Properties.Resources.Add;
            this.btnNew.Id = 0;
            this.btnNew.Name = "btnNew";
            this.btnNew.ItemClick += new DevExpress.XtraBars.ItemClickEventHandler(this.btnAdd_ItemClick);
            // 
            // btnEdit
            // 
            this.btnEdit.Caption = "Edit";
            this.btnEdit.Glyph = global::NorlaVio.UserInterface.Properties.Resources.Edit;
            this.btnEdit.Id = 1;
            this.btnEdit.Name = "btnEdit";
            this.btnEdit.ItemClick += new DevExpress.XtraBars.ItemClickEventHandler(this.btnEdit_ItemClick);
            // 
            // btnDelete
            // 
            this.btnDelete.Caption = "Delete";
            this.btnDelete.Glyph = global::NorlaVio.UserInterface.Properties.Resources.Delete;
            this.btnDelete.Id = 2;
            this.btnDelete.Name = "btnDelete";
            this.btnDelete.ItemClick += new DevExpress.XtraBars.ItemClickEventHandler(this.btnDelete_ItemClick);
            // 
            // btnSave
            // 
            this.btnSave.Caption = "Save";
            this.btnSave.Glyph = global::NorlaVio.UserInterface.Properties.Resources.Save;
            this.btnSave.Id = 3;
            this.btnSave.Name = "btnSave";
            this.btnSave.ItemClick += new DevExpress.XtraBars.ItemClickEventHandler(this.btnSave_ItemClick);
            // 
            // btnAddDoc
            // 
            this.btnAddDoc.Caption = "Add Doc";
            this.btnAddDoc.Glyph = global::NorlaVio.UserInterface.Properties.Resources.NewDocumentHS;
            this.btnAddDoc.Id = 6;
            this.btnAddDoc.Name = "btnAddDoc";
            this.btnAddDoc.ItemClick += new DevExpress.XtraBars.ItemClickEventHandler(this.btnAddDoc_ItemClick);
            // 
            // btnClose
            // 
            this.btnClose.Alignment = DevExpress.XtraBars.BarItemLinkAlignment.Right;
            this.btnClose.Caption = "Close";
            this.btnClose.Glyph = global::NorlaVio.UserInterface.Properties.Resources.Exit;
            this.btnClose.Id = 10;
            this.btnClose.Name = "btnClose";
            this.btnClose.ItemClick += new DevExpress.XtraBars.ItemClickEventHandler(this.btnClose_ItemClick);
            // 
            // barDockControlTop
            // 
            this.barDockControlTop.CausesValidation = false;
            this.barDockControlTop.Dock = System.Windows.Forms.DockStyle.Top;
            this.barDockControlTop.Location = new System.Drawing.Point(0, 0);
            this.barDockControlTop.Size = new System.Drawing.Size(693, 32);
            // 
            // barDockControlBottom
            // 
            this.barDockControlBottom.CausesValidation = false;
            this.barDockControlBottom.Dock = System.Windows.Forms.DockStyle.Bottom;
            this.barDockControlBottom.Location = new System.Drawing.Point(0, 449);
            this.barDockControlBottom.Size = new System.Drawing.Size(693, 0);
            // 
            // barDockControlLeft
            // 
            this.barDockControlLeft.CausesValidation = false;
            this.barDockControlLeft.Dock = System.Windows.Forms.DockStyle.Left;
            this.barDockControlLeft.Location = new System.Drawing.Point(0, 32);
            this.barDockControlLeft.Size = new System.Drawing.Size(0, 417);
            // 
            // barDockControlRight
            // 
            this.barDockControlRight.CausesValidation = false;
            this.barDockControlRight.Dock = System.Windows.Forms.DockStyle.Right;
            this.barDockControlRight.Location = new System.Drawing.Point(693, 32);
            this.barDockControlRight.Size = new System.Drawing.Size(0, 417);
            // 
            // txtCertifName
            // 
            this.txtCertifName.EditValue = "";
            this.txtCertifName.Location = new System.Drawing.Point(136, 46);
            this.txtCertifName.MenuManager = this.barManager;
            this.txtCertifName.Name = "txtCertifName";
            this.txtCertifName.Properties.Appearance.Font = new System.Drawing.Font("Tahoma", 8.25F, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.txtCertifName.Properties.Appearance.Options.UseFont = true;
            this.txtCertifName.Properties.ReadOnly = true;
            this.txtCertifName.Size = new System.Drawing.Size(549, 20);
            this.txtCertifName.TabIndex = 0;
            // 
            // dateCertificationDate
            // 
            this.dateCertificationDate.EditValue = null;
            this.dateCertificationDate.Location = new System.Drawing.Point(136, 70);
            this.dateCertificationDate.MenuManager = this.barManager;
            this.dateCertificationDate.Name = "dateCertificationDate";
            this.dateCertificationDate.Properties.Buttons.AddRange(new DevExpress.XtraEditors.Controls.EditorButton[] {
            new DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)});
            this.dateCertificationDate.Properties.ReadOnly = true;
            this.dateCertificationDate.Properties.VistaTimeProperties.Buttons.AddRange(new DevExpress.XtraEditors.Controls.EditorButton[] {
            new DevExpress.XtraEditors.Controls.EditorButton(),
            new DevExpress.XtraEditors.Controls.EditorButton()});
            this.dateCertificationDate.Size = new System.Drawing.Size(100, 20);
            this.dateCertificationDate.TabIndex = 1;
            // 
            // dateExpiryDate
            // 
            this.dateExpiryDate.EditValue = null;
            this.dateExpiryDate.Location = new System.Drawing.Point(136, 95);
            this.dateExpiryDate.MenuManager = this.barManager;
            this.dateExpiryDate.Name = "dateExpiryDate";
            this.dateExpiryDate.Properties.Appearance.Font = new System.Drawing.Font("Tahoma", 8.25F, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.dateExpiryDate.Properties.Appearance.ForeColor = System.Drawing.Color.Red;
            this.dateExpiryDate.Properties.Appearance.Options.UseFont = true;
            this.dateExpiryDate.Properties.Appearance.Options.UseForeColor = true;
            this.dateExpiryDate.Properties.Buttons.AddRange(new DevExpress.XtraEditors.Controls.EditorButton[] {
            new DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)});
            this.dateExpiryDate.Properties.ReadOnly = true;
            this.dateExpiryDate.Properties.VistaTimeProperties.Buttons.AddRange(new DevExpress.XtraEditors.Controls.EditorButton[] {
            new DevExpress.XtraEditors.Controls.EditorButton(),
            new DevExpress.XtraEditors.Controls.EditorButton()});
            this.dateExpiryDate.Size = new System.Drawing.Size(100, 20);
            this.dateExpiryDate.TabIndex = 2;
            // 
            // txtCertificationApproval
            // 
            this.txtCertificationApproval.EditValue = "";
            this.txtCertificationApproval.Location = new System.Drawing.Point(136, 223);
            this.txtCertificationApproval.MenuManager = this.barManager;
            this.txtCertificationApproval.Name = "txtCertificationApproval";
            this.txtCertificationApproval.Properties.ReadOnly = true;
            this.txtCertificationApproval.Size = new System.Drawing.Size(549, 20);
            this.txtCertificationApproval.TabIndex = 11;
            // 
            // lblCertifName
            // 
            this.lblCertifName.Location = new System.Drawing.Point(91, 49);
            this.lblCertifName.Name = "lblCertifName";
            this.lblCertifName.Size = new System.Drawing.Size(39, 13);
            this.lblCertifName.TabIndex = 2;
            this.lblCertifName.Text = "Details: ";
            // 
            // lblGroupID
            // 
            this.lblGroupID.Location = new System.Drawing.Point(94, 124);
            this.lblGroupID.Name = "lblGroupID";
            this.lblGroupID.Size = new System.Drawing.Size(36, 13);
            this.lblGroupID.TabIndex = 3;
            this.lblGroupID.Text = "Group: ";
            // 
            // lblTypeID
            // 
            this.lblTypeID.Location = new System.Drawing.Point(99, 149);
            this.lblTypeID.Name = "lblTypeID";
            this.lblTypeID.Size = new System.Drawing.Size(31, 13);
            this.lblTypeID.TabIndex = 4;
            this.lblTypeID.Text = "Type: ";
            // 
            // lblCategoryID
            // 
            this.lblCategoryID.Location = new System.Drawing.Point(78, 174);
            this.lblCategoryID.Name = "lblCategoryID";
            this.lblCategoryID.Size = new System.Drawing.Size(52, 13);
            this.lblCategoryID.TabIndex = 5;
            this.lblCategoryID.Text = "Category: ";
            // 
            // lblAssetID
            // 
            this.lblAssetID.Location = new System.Drawing.Point(421, 125);
            this.lblAssetID.Name = "lblAssetID";
            this.lblAssetID.Size = new System.Drawing.Size(34, 13);
            this.lblAssetID.TabIndex = 6;
            this.lblAssetID.Text = "Asset: ";
            // 
            // lblAssetTypeID
            // 
            this.lblAssetTypeID.Location = new System.Drawing.Point(394, 150);
            this.lblAssetTypeID.Name = "lblAssetTypeID";
            this.lblAssetTypeID.Size = new System.Drawing.Size(61, 13);
            this.lblAssetTypeID.TabIndex = 7;
            this.lblAssetTypeID.Text = "Asset Type: ";
            // 
            // lblEmployeeID
            // 
            this.lblEmployeeID.Location = new System.Drawing.Point(402, 175);
            this.lblEmployeeID.Name = "lblEmployeeID";
            this.lblEmployeeID.Size = new System.Drawing.Size(53, 13);
            this.lblEmployeeID.TabIndex = 8;
            this.lblEmployeeID.Text = "Employee: ";
            // 
            // lblDocID
            // 
            this.lblDocID.Location = new System.Drawing.Point(75, 200);
            this.lblDocID.Name = "lblDocID";
            this.lblDocID.Size = new System.Drawing.Size(55, 13);
            this.lblDocID.TabIndex = 9;
            this.lblDocID.Text = "Document: ";
            // 
            // lblAuthorisedBy
            // 
            this.lblAuthorisedBy.Location = new System.Drawing.Point(381, 74);
            this.lblAuthorisedBy.Name = "lblAuthorisedBy";
            this.lblAuthorisedBy.Size = new System.Drawing.Size(74, 13);
            this.lblAuthorisedBy.TabIndex = 10;
            this.lblAuthorisedBy.Text = "Authorised By: ";
            // 
            // lblCertificationDate
            // 
            this.lblCertificationDate.Location = new System.Drawing.Point(39, 73);
            this.lblCertificationDate.Name = "lblCertificationDate";
            this.lblCertificationDate.Size = new System.Drawing.Size(91, 13);
            this.lblCertificationDate.TabIndex = 11;
            this.lblCertificationDate.Text = "Certification Date: ";
            // 
            // lblExpiryDate
            // 
            this.lblExpiryDate.Location = new System.Drawing.Point(67, 98);
            this.lblExpiryDate.Name = "lblExpiryDate";
            this.lblExpiryDate.Size = new System.Drawing.Size(63, 13);
            this.lblExpiryDate.TabIndex = 12;
            this.lblExpiryDate.Text = "Expiry Date: ";
            // 
            // lblCertificationApproval
            // 
            this.lblCertificationApproval.Location = new System.Drawing.Point(19, 226);
            this.lblCertificationApproval.Name = "lblCertificationApproval";
            this.lblCertificationApproval.Size = new System.Drawing.Size(111, 13);
            this.lblCertificationApproval.TabIndex = 13;
            this.lblCertificationApproval.Text = "Certification Approval: ";
            // 
            // xcbGroups
            // 
            this.xcbGroups.EditValue = new decimal(new int[] {
            1,
            0,
            0,
            0});
            this.xcbGroups.Location = new System.Drawing.Point(136, 121);
            this.xcbGroups.MenuManager = this.barManager;
            this.xcbGroups.Name = "xcbGroups";
            this.xcbGroups.Properties.Buttons.AddRange(new DevExpress.XtraEditors.Controls.EditorButton[] {
            new DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)});
            this.xcbGroups.Properties.Columns.AddRange(new DevExpress.XtraEditors.Controls.LookUpColumnInfo[] {
            new DevExpress.XtraEditors.Controls.LookUpColumnInfo("ID", "ID", 34, DevExpress.Utils.FormatType.Numeric, "", false, DevExpress.Utils.HorzAlignment.Far),
            new DevExpress.XtraEditors.Controls.LookUpColumnInfo("Description", "Description", 150, DevExpress.Utils.FormatType.None, "", true, DevExpress.Utils.HorzAlignment.Near)});
            this.xcbGroups.Properties.DataSource = this.bsGroups;
            this.xcbGroups.Properties.DisplayMember = "Description";
            this.xcbGroups.Properties.NullText = "";
            this.xcbGroups.Properties.ReadOnly = true;
            this.xcbGroups.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.Standard;
            this.xcbGroups.Properties.ValueMember = "ID";
            this.xcbGroups.Size = new System.Drawing.Size(224, 20);
            this.xcbGroups.TabIndex = 3;
            // 
            // bsGroups
            // 
            this.bsGroups.DataSource = typeof(NorlaVio.BusinessEntities.CertificationGroup);
            // 
            // xcbTypes
            // 
            this.xcbTypes.EditValue = new decimal(new int[] {
            1,
            0,
            0,
            0});
            this.xcbTypes.Location = new System.Drawing.Point(136, 146);
            this.xcbTypes.MenuManager = this.barManager;
            this.xcbTypes.Name = "xcbTypes";
            this.xcbTypes.Properties.Buttons.AddRange(new DevExpress.XtraEditors.Controls.EditorButton[] {
            new DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)});
            this.xcbTypes.Properties.Columns.AddRange(new DevExpress.XtraEditors.Controls.LookUpColumnInfo[] {
            new DevExpress.XtraEditors.Controls.LookUpColumnInfo("ID", "ID", 34, DevExpress.Utils.FormatType.Numeric, "", false, DevExpress.Utils.HorzAlignment.Far),
            new DevExpress.XtraEditors.Controls.LookUpColumnInfo("Description", "Description", 150, DevExpress.Utils.FormatType.None, "", true, DevExpress.Utils.HorzAlignment.Near)});
            this.xcbTypes.Properties.DataSource = this.bsTypes;
            this.xcbTypes.Properties.DisplayMember = "Description";
            this.xcbTypes.Properties.NullText = "";
            this.xcbTypes.Properties.ReadOnly = true;
            this.xcbTypes.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.Standard;
            this.xcbTypes.Properties.ValueMember = "ID";
            this.xcbTypes.Size = new System.Drawing.Size(224, 20);
            this.xcbTypes.TabIndex = 4;
            // 
            // bsTypes
            // 
            this.bsTypes.DataSource = typeof(NorlaVio.BusinessEntities.CertificationType);
            // 
            // xcbCategories
            // 
            this.xcbCategories.EditValue = new decimal(new int[] {
            1,
            0,
            0,
            0});
            this.xcbCategories.Location = new System.Drawing.Point(136, 171);
            this.xcbCategories.MenuManager = this.barManager;
            this.xcbCategories.Name = "xcbCategories";
            this.xcbCategories.Properties.Buttons.AddRange(new DevExpress.XtraEditors.Controls.EditorButton[] {
            new DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)});
            this.xcbCategories.Properties.Columns.AddRange(new DevExpress.XtraEditors.Controls.LookUpColumnInfo[] {
            new DevExpress.XtraEditors.Controls.LookUpColumnInfo("ID", "ID", 34, DevExpress.Utils.FormatType.Numeric, "", false, DevExpress.Utils.HorzAlignment.Far),
            new DevExpress.XtraEditors.Controls.LookUpColumnInfo("Description", "Description", 150, DevExpress.Utils.FormatType.None, "", true, DevExpress.Utils.HorzAlignment.Near),
            new DevExpress.XtraEditors.Controls.LookUpColumnInfo("CertificationType", "Certification Type", 75, DevExpress.Utils.FormatType.Numeric, "", false, DevExpress.Utils.HorzAlignment.Far),
            new DevExpress.XtraEditors.Controls.LookUpColumnInfo("SerialChange", "Serial Change", 75, DevExpress.Utils.FormatType.None, "", true, DevExpress.Utils.HorzAlignment.Near)});
            this.xcbCategories.Properties.DataSource = this.bsCategories;
            this.xcbCategories.Properties.DisplayMember = "Description";
            this.xcbCategories.Properties.NullText = "";
            this.xcbCategories.Properties.ReadOnly = true;
            this.xcbCategories.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.Standard;
            this.xcbCategories.Properties.ValueMember = "ID";
            this.xcbCategories.Size = new System.Drawing.Size(224, 20);
            this.xcbCategories.TabIndex = 5;
            // 
            // bsCategories
            // 
            this.bsCategories.DataSource = typeof(NorlaVio.BusinessEntities.CertificationCategory);
            // 
            // xcbEmployees
            // 
            this.xcbEmployees.EditValue = new decimal(new int[] {
            1,
            0,
            0,
            0});
            this.xcbEmployees.Location = new System.Drawing.Point(461, 171);
            this.xcbEmployees.MenuManager = this.barManager;
            this.xcbEmployees.Name = "xcbEmployees";
            this.xcbEmployees.Properties.Buttons.AddRange(new DevExpress.XtraEditors.Controls.EditorButton[] {
            new DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)});
            this.xcbEmployees.Properties.Columns.AddRange(new DevExpress.XtraEditors.Controls.LookUpColumnInfo[] {
            new DevExpress.XtraEditors.Controls.LookUpColumnInfo("ID", "ID", 20, DevExpress.Utils.FormatType.None, "", false, DevExpress.Utils.HorzAlignment.Default),
            new DevExpress.XtraEditors.Controls.LookUpColumnInfo("AKA", 100, "Name"),
            new DevExpress.XtraEditors.Controls.LookUpColumnInfo("Surname", 50, "Surname"),
            new DevExpress.XtraEditors.Controls.LookUpColumnInfo("FirstNames", 50, "First Names")});
            this.xcbEmployees.Properties.DataSource = this.bsEmployees;
            this.xcbEmployees.Properties.DisplayMember = "AKA";
            this.xcbEmployees.Properties.NullText = "";
            this.xcbEmployees.Properties.ReadOnly = true;
            this.xcbEmployees.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.Standard;
            this.xcbEmployees.Properties.ValueMember = "ID";
            this.xcbEmployees.Size = new System.Drawing.Size(224, 20);
            this.xcbEmployees.TabIndex = 9;
            // 
            // bsEmployees
            // 
            this.bsEmployees.DataSource = typeof(NorlaVio.BusinessEntities.Employee);
            // 
            // xcbAuthorised
            // 
            this.xcbAuthorised.EditValue = new decimal(new int[] {
            1,
            0,
            0,
            0});
            this.xcbAuthorised.Location = new System.Drawing.Point(461, 70);
            this.xcbAuthorised.MenuManager = this.barManager;
            this.xcbAuthorised.Name = "xcbAuthorised";
            this.xcbAuthorised.Properties.Buttons.AddRange(new DevExpress.XtraEditors.Controls.EditorButton[] {
            new DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)});
            this.xcbAuthorised.Properties.Columns.AddRange(new DevExpress.XtraEditors.Controls.LookUpColumnInfo[] {
            new DevExpress.XtraEditors.Controls.LookUpColumnInfo("ID", "ID", 20, DevExpress.Utils.FormatType.None, "", false, DevExpress.Utils.HorzAlignment.Default),
            new DevExpress.XtraEditors.Controls.LookUpColumnInfo("AKA", 100, "Name"),
            new DevExpress.XtraEditors.Controls.LookUpColumnInfo("Surname", 50, "Surname"),
            new DevExpress.XtraEditors.Controls.LookUpColumnInfo("FirstNames", 50, "First Names")});
            this.xcbAuthorised.Properties.DataSource = this.bsEmployees;
            this.xcbAuthorised.Properties.DisplayMember = "AKA";
            this.xcbAuthorised.Properties.NullText = "";
            this.xcbAuthorised.Properties.ReadOnly = true;
            this.xcbAuthorised.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.Standard;
            this.xcbAuthorised.Properties.ValueMember = "ID";
            this.xcbAuthorised.Size = new System.Drawing.Size(224, 20);
            this.xcbAuthorised.TabIndex = 6;
            // 
            // xcbDocs
            // 
            this.xcbDocs.EditValue = new decimal(new int[] {
            1,
            0,
            0,
            0});
            this.xcbDocs.Location = new System.Drawing.Point(136, 197);
            this.xcbDocs.MenuManager = this.barManager;
            this.xcbDocs.Name = "xcbDocs";
            this.xcbDocs.Properties.Buttons.AddRange(new DevExpress.XtraEditors.Controls.EditorButton[] {
            new DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)});
            this.xcbDocs.Properties.Columns.AddRange(new DevExpress.XtraEditors.Controls.LookUpColumnInfo[] {
            new DevExpress.XtraEditors.Controls.LookUpColumnInfo("ID", "ID", 20, DevExpress.Utils.FormatType.None, "", false, DevExpress.Utils.HorzAlignment.Default),
            new DevExpress.XtraEditors.Controls.LookUpColumnInfo("DocTitle", 200, "Document"),
            new DevExpress.XtraEditors.Controls.LookUpColumnInfo("FileType", 50, "Type")});
            this.xcbDocs.Properties.DataSource = this.bsDocs;
            this.xcbDocs.Properties.DisplayMember = "DocTitle";
            this.xcbDocs.Properties.NullText = "";
            this.xcbDocs.Properties.ReadOnly = true;
            this.xcbDocs.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.Standard;
            this.xcbDocs.Properties.ValueMember = "ID";
            this.xcbDocs.Size = new System.Drawing.Size(549, 20);
            this.xcbDocs.TabIndex = 10;
            // 
            // xcbAssets
            // 
            this.xcbAssets.EditValue = new decimal(new int[] {
            1,
            0,
            0,
            0});
            this.xcbAssets.Location = new System.Drawing.Point(461, 121);
            this.xcbAssets.MenuManager = this.barManager;
            this.xcbAssets.Name = "xcbAssets";
            this.xcbAssets.Properties.Buttons.AddRange(new DevExpress.XtraEditors.Controls.EditorButton[] {
            new DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)});
            this.xcbAssets.Properties.Columns.AddRange(new DevExpress.XtraEditors.Controls.LookUpColumnInfo[] {
            new DevExpress.XtraEditors.Controls.LookUpColumnInfo("ID", "ID", 20, DevExpress.Utils.FormatType.None, "", false, DevExpress.Utils.HorzAlignment.Default),
            new DevExpress.XtraEditors.Controls.LookUpColumnInfo("PlantID", 100, "Plant ID"),
            new DevExpress.XtraEditors.Controls.LookUpColumnInfo("Descrip", 250, "Asset")});
            this.xcbAssets.Properties.DataSource = this.bsAssets;
            this.xcbAssets.Properties.DisplayMember = "Descrip";
            this.xcbAssets.Properties.NullText = "";
            this.xcbAssets.Properties.ReadOnly = true;
            this.xcbAssets.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.Standard;
            this.xcbAssets.Properties.ValueMember = "ID";
            this.xcbAssets.Size = new System.Drawing.Size(224, 20);
            this.xcbAssets.TabIndex = 7;
            // 
            // bsAssets
            // 
            this.bsAssets.DataSource = typeof(NorlaVio.BusinessEntities.Equipment);
            // 
            // xcbAssetTypes
            // 
            this.xcbAssetTypes.EditValue = new decimal(new int[] {
            1,
            0,
            0,
            0});
            this.xcbAssetTypes.Location = new System.Drawing.Point(461, 146);
            this.xcbAssetTypes.MenuManager = this.barManager;
            this.xcbAssetTypes.Name = "xcbAssetTypes";
            this.xcbAssetTypes.Properties.Buttons.AddRange(new DevExpress.XtraEditors.Controls.EditorButton[] {
            new DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)});
            this.xcbAssetTypes.Properties.Columns.AddRange(new DevExpress.XtraEditors.Controls.LookUpColumnInfo[] {
            new DevExpress.XtraEditors.Controls.LookUpColumnInfo("ID", "ID", 34, DevExpress.Utils.FormatType.Numeric, "", false, DevExpress.Utils.HorzAlignment.Far),
            new DevExpress.XtraEditors.Controls.LookUpColumnInfo("Description", "Description", 150, DevExpress.Utils.FormatType.None, "", true, DevExpress.Utils.HorzAlignment.Near)});
            this.xcbAssetTypes.Properties.DataSource = this.bsAssetTypes;
            this.xcbAssetTypes.Properties.DisplayMember = "Description";
            this.xcbAssetTypes.Properties.NullText = "";
            this.xcbAssetTypes.Properties.ReadOnly = true;
            this.xcbAssetTypes.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.Standard;
            this.xcbAssetTypes.Properties.ValueMember = "ID";
            this.xcbAssetTypes.Size = new System.Drawing.Size(224, 20);
            this.xcbAssetTypes.TabIndex = 8;
            // 
            // bsAssetTypes
            // 
            this.bsAssetTypes.DataSource = typeof(NorlaVio.BusinessEntities.EquipmentType);
            // 
            // xtabCertifications
            // 
            this.xtabCertifications.Dock = System.Windows.Forms.DockStyle.Bottom;
            this.xtabCertifications.Location = new System.Drawing.Point(0, 258);
            this.xtabCertifications.Name = "xtabCertifications";
            this.xtabCertifications.SelectedTabPage = this.xtabNotes;
            this.xtabCertifications.Size = new System.Drawing.Size(693, 191);
            this.xtabCertifications.TabIndex = 19;
            this.xtabCertifications.TabPages.AddRange(new DevExpress.XtraTab.XtraTabPage[] {
            this.xtabDocs,
            this.xtabNotes});
            // 
            // xtabNotes
            // 
            this.xtabNotes.Controls.Add(this.txtNotes);
            this.xtabNotes.Name = "xtabNotes";
            this.xtabNotes.Size = new System.Drawing.Size(685, 163);
            this.xtabNotes.Text = "Notes";
            // 
            // txtNotes
            // 
            this.txtNotes.Dock = System.Windows.Forms.DockStyle.Fill;
            this.txtNotes.EditValue = "";
            this.txtNotes.Location = new System.Drawing.Point(0, 0);
            this.txtNotes.MenuManager = this.barManager;
            this.txtNotes.Name = "txtNotes";
            this.txtNotes.Properties.ReadOnly = true;
            this.txtNotes.Size = new System.Drawing.Size(685, 163);
            this.txtNotes.TabIndex = 15;
            // 
            // xtabDocs
            // 
            this.xtabDocs.Controls.Add(this.xdg);
            this.xtabDocs.Name = "xtabDocs";
            this.xtabDocs.Size = new System.Drawing.Size(685, 163);
            this.xtabDocs.Text = "Documents";
            // 
            // xdg
            // 
            this.xdg.DataSource = this.bsDocs;
            this.xdg.Dock = System.Windows.Forms.DockStyle.Fill;
            this.xdg.Location = new System.Drawing.Point(0, 0);
            this.xdg.MainView = this.gvw;
            this.xdg.MenuManager = this.barManager;
            this.xdg.Name = "xdg";
            this.xdg.RepositoryItems.AddRange(new DevExpress.XtraEditors.Repository.RepositoryItem[] {
            this.lupDocJob,
            this.lupProject,
            this.lupDocType,
            this.lupDocCategory,
            this.lupEmps,
            this.lupAssets,
            this.lupAssetType});
            this.xdg.Size = new System.Drawing.Size(685, 163);
            this.xdg.TabIndex = 1;
            this.xdg.ViewCollection.AddRange(new DevExpress.XtraGrid.Views.Base.BaseView[] {
            this.gvw});
            // 
            // bsDocs
            // 
            this.bsDocs.DataSource = typeof(NorlaVio.BusinessEntities.DocManagement);
            // 
            // gvw
            // 
            this.gvw.ColumnPanelRowHeight = 35;
            this.gvw.Columns.AddRange(new DevExpress.XtraGrid.Columns.GridColumn[] {
            this.colFileType,
            this.colDocTitle,
            this.colDocType,
            this.colDocCategory,
            this.colEmployee,
            this.colAsset,
            this.colAssetType,
            this.colDocumentID});
            this.gvw.FocusRectStyle = DevExpress.XtraGrid.Views.Grid.DrawFocusRectStyle.RowFocus;
            this.gvw.GridControl = this.xdg;
            this.gvw.Name = "gvw";
            this.gvw.OptionsBehavior.Editable = false;
            // 
            // colFileType
            // 
            this.colFileType.FieldName = "FileType";
            this.colFileType.Name = "colFileType";
            this.colFileType.Visible = true;
            this.colFileType.VisibleIndex = 0;
            // 
            // colDocTitle
            // 
            this.colDocTitle.FieldName = "DocTitle";
            this.colDocTitle.Name = "colDocTitle";
            this.colDocTitle.Visible = true;
            this.colDocTitle.VisibleIndex = 1;
            // 
            // colDocType
            // 
            this.colDocType.ColumnEdit = this.lupDocType;
            this.colDocType.FieldName = "DocType";
            this.colDocType.Name = "colDocType";
            this.colDocType.Visible = true;
            this.colDocType.VisibleIndex = 2;
            // 
            // lupDocType
            // 
            this.lupDocType.AutoHeight = false;
            this.lupDocType.Buttons.AddRange(new DevExpress.XtraEditors.Controls.EditorButton[] {
            new DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)});
            this.lupDocType.DisplayMember = "Description";
            this.lupDocType.Name = "lupDocType";
            this.lupDocType.NullText = "";
            this.lupDocType.ValueMember = "ID";
            // 
            // colDocCategory
            // 
            this.colDocCategory.ColumnEdit = this.lupDocCategory;
            this.colDocCategory.FieldName = "DocCategory";
            this.colDocCategory.Name = "colDocCategory";
            this.colDocCategory.Visible = true;
            this.colDocCategory.VisibleIndex = 3;
            // 
            // lupDocCategory
            // 
            this.lupDocCategory.AutoHeight = false;
            this.lupDocCategory.Buttons.AddRange(new DevExpress.XtraEditors.Controls.EditorButton[] {
            new DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)});
            this.lupDocCategory.DisplayMember = "Description";
            this.lupDocCategory.Name = "lupDocCategory";
            this.lupDocCategory.NullText = "";
            this.lupDocCategory.ValueMember = "ID";
            // 
            // colEmployee
            // 
            this.colEmployee.Caption = "Employee";
            this.colEmployee.ColumnEdit = this.lupEmps;
            this.colEmployee.FieldName = "EmployeeID";
            this.colEmployee.Name = "colEmployee";
            this.colEmployee.Visible = true;
            this.colEmployee.VisibleIndex = 4;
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
            // colAsset
            // 
            this.colAsset.Caption = "Asset";
            this.colAsset.ColumnEdit = this.lupAssets;
            this.colAsset.FieldName = "EquipID";
            this.colAsset.Name = "colAsset";
            this.colAsset.Visible = true;
            this.colAsset.VisibleIndex = 5;
            // 
            // lupAssets
            // 
            this.lupAssets.AutoHeight = false;
            this.lupAssets.Buttons.AddRange(new DevExpress.XtraEditors.Controls.EditorButton[] {
            new DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)});
            this.lupAssets.DataSource = this.bsAssets;
            this.lupAssets.DisplayMember = "Descrip";
            this.lupAssets.Name = "lupAssets";
            this.lupAssets.NullText = "";
            this.lupAssets.ValueMember = "ID";
            // 
            // colAssetType
            // 
            this.colAssetType.Caption = "Asset Type";
            this.colAssetType.ColumnEdit = this.lupAssetType;
            this.colAssetType.FieldName = "EquipTypeID";
            this.colAssetType.Name = "colAssetType";
            this.colAssetType.Visible = true;
            this.colAssetType.VisibleIndex = 6;
            // 
            // lupAssetType
            // 
            this.lupAssetType.AutoHeight = false;
            this.lupAssetType.Buttons.AddRange(new DevExpress.XtraEditors.Controls.EditorButton[] {
            new DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)});
            this.lupAssetType.DataSource = this.bsAssetTypes;
            this.lupAssetType.DisplayMember = "Description";
            this.lupAssetType.Name = "lupAssetType";
            this.lupAssetType.NullText = "";
            this.lupAssetType.ValueMember = "ID";
            // 
            // colDocumentID
            // 
            this.colDocumentID.Caption = "ID";
            this.colDocumentID.FieldName = "ID";
            this.colDocumentID.Name = "colDocumentID";
            // 
            // lupDocJob
            // 
            this.lupDocJob.AutoHeight = false;
            this.lupDocJob.Buttons.AddRange(new DevExpress.XtraEditors.Controls.EditorButton[] {
            new DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)});
            this.lupDocJob.DisplayMember = "JobNum";
            this.lupDocJob.Name = "lupDocJob";
            this.lupDocJob.ValueMember = "ID";
            // 
            // lupProject
            // 
            this.lupProject.AutoHeight = false;
            this.lupProject.Buttons.AddRange(new DevExpress.XtraEditors.Controls.EditorButton[] {
            new DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)});
            this.lupProject.DisplayMember = "ProjectNum";
            this.lupProject.Name = "lupProject";
            this.lupProject.ValueMember = "ID";
            // 
            // CRUDCertification
            // 
            this.AutoScaleDimensions = new System.Drawing.SizeF(6F, 13F);
            this.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font;
            this.ClientSize = new System.Drawing.Size(693, 449);
            this.ControlBox = false;
            this.Controls.Add(this.xtabCertifications);
            this.Controls.Add(this.txtCertifName);
            this.Controls.Add(this.lblCertifName);
            this.Controls.Add(this.lblGroupID);
            this.Controls.Add(this.lblTypeID);
            this.Controls.Add(this.lblCategoryID);
            this.Controls.Add(this.lblAssetID);
            this.Controls.Add(this.lblAssetTypeID);
            this.Controls.Add(this.lblEmployeeID);
            this.Controls.Add(this.lblDocID);
            this.Controls.Add(this.lblAuthorisedBy);
            this.Controls.Add(this.dateCertificationDate);
            this.Controls.Add(this.lblCertificationDate);
            this.Controls.Add(this.dateExpiryDate);
            this.Controls.Add(this.lblExpiryDate);
            this.Controls.Add(this.txtCertificationApproval);
            this.Controls.Add(this.lblCertificationApproval);
            this.Controls.Add(this.xcbGroups);
            this.Controls.Add(this.xcbTypes);
            this.Controls.Add(this.xcbCategories);
            this.Controls.Add(this.xcbEmployees);
            this.Controls.Add(this.xcbAuthorised);
            this.Controls.Add(this.xcbDocs);
            this.Controls.Add(this.xcbAssets);
            this.Controls.Add(this.xcbAssetTypes);
            this.Controls.Add(this.barDockControlLeft);
            this.Controls.Add(this.barDockControlRight);
            this.Controls.Add(this.barDockControlBottom);
            this.Controls.Add(this.barDockControlTop);
            this.Name = "CRUDCertification";
            this.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen;
            this.Text = "Certification Details";
            this.Load += new System.EventHandler(this.CRUDCertification_Load);
            ((System.ComponentModel.ISupportInitialize)(this.bsCertification)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.barManager)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.txtCertifName.Properties)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.dateCertificationDate.Properties.VistaTimeProperties)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.dateCertificationDate.Properties)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.dateExpiryDate.Properties.VistaTimeProperties)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.dateExpiryDate.Properties)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.txtCertificationApproval.Properties)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.xcbGroups.Properties)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.bsGroups)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.xcbTypes.Properties)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.bsTypes)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.xcbCategories.Properties)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.bsCategories)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.xcbEmployees.Properties)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.bsEmployees)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.xcbAuthorised.Properties)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.xcbDocs.Properties)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.xcbAssets.Properties)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.bsAssets)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.xcbAssetTypes.Properties)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.bsAssetTypes)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.xtabCertifications)).EndInit();
            this.xtabCertifications.ResumeLayout(false);
            this.xtabNotes.ResumeLayout(false);
            ((System.ComponentModel.ISupportInitialize)(this.txtNotes.Properties)).EndInit();
            this.xtabDocs.ResumeLayout(false);
            ((System.ComponentModel.ISupportInitialize)(this.xdg)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.bsDocs)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.gvw)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.lupDocType)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.lupDocCategory)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.lupEmps)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.lupAssets)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.lupAssetType)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.lupDocJob)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.lupProject)).EndInit();
            this.ResumeLayout(false);
            this.PerformLayout();
        }

        private System.Windows.Forms.BindingSource bsCertification;
        private DevExpress.XtraBars.BarManager barManager;
        private DevExpress.XtraBars.Bar bar1;
        private DevExpress.XtraBars.BarButtonItem btnNew;
        private DevExpress.XtraBars.BarButtonItem btnEdit;
        private DevExpress.XtraBars.BarButtonItem btnDelete;
        private DevExpress.XtraBars.BarButtonItem btnSave;
        private DevExpress.XtraBars.BarButtonItem btnClose;
        private DevExpress.XtraBars.BarDockControl barDockControlTop;
        private DevExpress.XtraBars.BarDockControl barDockControlBottom;
        private DevExpress.XtraBars.BarDockControl barDockControlLeft;
        private DevExpress.XtraBars.BarDockControl barDockControlRight;
        private DevExpress.XtraEditors.TextEdit txtCertifName;
        private DevExpress.XtraEditors.DateEdit dateCertificationDate;
        private DevExpress.XtraEditors.DateEdit dateExpiryDate;
        private DevExpress.XtraEditors.TextEdit txtCertificationApproval;
        private DevExpress.XtraEditors.LabelControl lblCertifName;
        private DevExpress.XtraEditors.LabelControl lblGroupID;
        private DevExpress.XtraEditors.LabelControl lblTypeID;
        private DevExpress.XtraEditors.LabelControl lblCategoryID;
        private DevExpress.XtraEditors.LabelControl lblAssetID;
        private DevExpress.XtraEditors.LabelControl lblAssetTypeID;
        private DevExpress.XtraEditors.LabelControl lblEmployeeID;
        private DevExpress.XtraEditors.LabelControl lblDocID;
        private DevExpress.XtraEditors.LabelControl lblAuthorisedBy;
        private DevExpress.XtraEditors.LabelControl lblCertificationDate;
        private DevExpress.XtraEditors.LabelControl lblExpiryDate;
        private DevExpress.XtraEditors.LabelControl lblCertificationApproval;
        private DevExpress.XtraEditors.LookUpEdit xcbGroups;
        private DevExpress.XtraEditors.LookUpEdit xcbTypes;
        private DevExpress.XtraEditors.LookUpEdit xcbCategories;
        private DevExpress.XtraEditors.LookUpEdit xcbEmployees;
        private DevExpress.XtraEditors.LookUpEdit xcbAuthorised;
        private DevExpress.XtraEditors.LookUpEdit xcbDocs;
        private DevExpress.XtraEditors.LookUpEdit xcbAssets;
        private DevExpress.XtraEditors.LookUpEdit xcbAssetTypes;
        private System.Windows.Forms.BindingSource bsGroups;
        private System.Windows.Forms.BindingSource bsTypes;
        private System.Windows.Forms.BindingSource bsCategories;
        private System.Windows.Forms.BindingSource bsAssets;
        private System.Windows.Forms.BindingSource bsEmployees;
        private System.Windows.Forms.BindingSource bsAssetTypes;
        private DevExpress.XtraTab.XtraTabControl xtabCertifications;
        private DevExpress.XtraTab.XtraTabPage xtabNotes;
        private DevExpress.XtraEditors.MemoEdit txtNotes;
        private DevExpress.XtraTab.XtraTabPage xtabDocs;
        private DevExpress.XtraGrid.GridControl xdg;
        private System.Windows.Forms.BindingSource bsDocs;
        private DevExpress.XtraGrid.Views.Grid.GridView gvw;
        private DevExpress.XtraGrid.Columns.GridColumn colFileType;
        private DevExpress.XtraGrid.Columns.GridColumn colDocTitle;
        private DevExpress.XtraGrid.Columns.GridColumn colDocType;
        private DevExpress.XtraEditors.Repository.RepositoryItemLookUpEdit lupDocType;
        private DevExpress.XtraGrid.Columns.GridColumn colDocCategory;
        private DevExpress.XtraEditors.Repository.RepositoryItemLookUpEdit lupDocCategory;
        private DevExpress.XtraGrid.Columns.GridColumn colEmployee;
        private DevExpress.XtraEditors.Repository.RepositoryItemLookUpEdit lupEmps;
        private DevExpress.XtraGrid.Columns.GridColumn colAsset;
        private DevExpress.XtraEditors.Repository.RepositoryItemLookUpEdit lupAssets;
        private DevExpress.XtraGrid.Columns.GridColumn colAssetType;
        private DevExpress.XtraEditors.Repository.RepositoryItemLookUpEdit lupAssetType;
        private DevExpress.XtraGrid.Columns.GridColumn colDocumentID;
        private DevExpress.XtraEditors.Repository.RepositoryItemLookUpEdit lupDocJob;
        private DevExpress.XtraEditors.Repository.RepositoryItemLookUpEdit lupProject;
        private DevExpress.XtraBars.BarButtonItem btnAddDoc;
    }
}

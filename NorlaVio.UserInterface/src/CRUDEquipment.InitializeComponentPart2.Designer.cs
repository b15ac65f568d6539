namespace NorlaVio.UserInterface
{
    partial class CRUDEquipment
    {
        private void InitializeComponentPart2()
        {
            System.ComponentModel.ComponentResourceManager resources = new System.ComponentModel.ComponentResourceManager(typeof(CRUDEquipment));
            DevExpress.Utils.SuperToolTip superToolTip1 = new DevExpress.Utils.SuperToolTip();
            DevExpress.Utils.ToolTipTitleItem toolTipTitleItem1 = new DevExpress.Utils.ToolTipTitleItem();
            DevExpress.Utils.ToolTipItem toolTipItem1 = new DevExpress.Utils.ToolTipItem();
            DevExpress.Utils.SuperToolTip superToolTip2 = new DevExpress.Utils.SuperToolTip();
            DevExpress.Utils.ToolTipTitleItem toolTipTitleItem2 = new DevExpress.Utils.ToolTipTitleItem();
            DevExpress.Utils.ToolTipItem toolTipItem2 = new DevExpress.Utils.ToolTipItem();
            DevExpress.Utils.ToolTipSeparatorItem toolTipSeparatorItem1 = new DevExpress.Utils.ToolTipSeparatorItem();
            DevExpress.Utils.ToolTipTitleItem toolTipTitleItem3 = new DevExpress.Utils.ToolTipTitleItem();
            DevExpress.Utils.SuperToolTip superToolTip3 = new DevExpress.Utils.SuperToolTip();
            DevExpress.Utils.ToolTipTitleItem toolTipTitleItem4 = new DevExpress.Utils.ToolTipTitleItem();
            DevExpress.Utils.ToolTipItem toolTipItem3 = new DevExpress.Utils.ToolTipItem();
            DevExpress.Utils.ToolTipSeparatorItem toolTipSeparatorItem2 = new DevExpress.Utils.ToolTipSeparatorItem();
            DevExpress.Utils.ToolTipTitleItem toolTipTitleItem5 = new DevExpress.Utils.ToolTipTitleItem();
            DevExpress.Utils.SuperToolTip superToolTip4 = new DevExpress.Utils.SuperToolTip();
            DevExpress.Utils.ToolTipTitleItem toolTipTitleItem6 = new DevExpress.Utils.ToolTipTitleItem();
            DevExpress.Utils.ToolTipItem toolTipItem4 = new DevExpress.Utils.ToolTipItem();
            DevExpress.Utils.SuperToolTip superToolTip5 = new DevExpress.Utils.SuperToolTip();
            DevExpress.Utils.ToolTipTitleItem toolTipTitleItem7 = new DevExpress.Utils.ToolTipTitleItem();
            DevExpress.Utils.ToolTipItem toolTipItem5 = new DevExpress.Utils.ToolTipItem();
            ((System.ComponentModel.ISupportInitialize)(this.gvwEquipJobs)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.bsParents)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.xcbEquipStatus.Properties)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.bsStatus)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.grpEquip)).BeginInit();
            this.grpEquip.SuspendLayout();
            ((System.ComponentModel.ISupportInitialize)(this.chkInstallList.Properties)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.chkIncludeInProjectAssets.Properties)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.chkIncludeInReports.Properties)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.chkActive.Properties)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.chkVehicle.Properties)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.xcbEquipTypes.Properties)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.xcbDepartments.Properties)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.xcbCategory.Properties)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.bsCategory)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.xcbGroups.Properties)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.bsGroups)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.xcbEmployee.Properties)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.bsEmployees)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.txtBrand.Properties)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.txtSerialNum.Properties)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.xcbParents.Properties)).BeginInit();
            this.xtabDocs.SuspendLayout();
            this.xtabPics.SuspendLayout();
            ((System.ComponentModel.ISupportInitialize)(this.xdgEquipPics)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.bsEquipPics)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.gvwEquipPics)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.editPic)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.repositoryItemLookUpEdit55)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.repositoryItemLookUpEdit56)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.xtabEquipment)).BeginInit();
            this.xtabEquipment.SuspendLayout();
            this.xtabMetrics.SuspendLayout();
            ((System.ComponentModel.ISupportInitialize)(this.grpDimensions)).BeginInit();
            this.grpDimensions.SuspendLayout();
            ((System.ComponentModel.ISupportInitialize)(this.spinMaxLength.Properties)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.spinMinLength.Properties)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.spinMaxWidth.Properties)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.spinMinWidth.Properties)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.spinMaxHeight.Properties)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.spinMinHeight.Properties)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.spinTare.Properties)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.spinGross.Properties)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.grpTargets)).BeginInit();
            this.grpTargets.SuspendLayout();
            ((System.ComponentModel.ISupportInitialize)(this.spinYearHourTarget.Properties)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.spinYearProdTarget.Properties)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.spinShiftHourTarget.Properties)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.spinShiftProdTarget.Properties)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.spinCapacity.Properties)).BeginInit();
            this.xtabNotes.SuspendLayout();
            ((System.ComponentModel.ISupportInitialize)(this.splitContainer)).BeginInit();
            this.splitContainer.SuspendLayout();
            ((System.ComponentModel.ISupportInitialize)(this.memoNotes.Properties)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.memoComments.Properties)).BeginInit();
            this.xtabJobs.SuspendLayout();
            ((System.ComponentModel.ISupportInitialize)(this.xdgJobs)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.gvwJobs)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.CustomerLUP)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.lupJobTypes)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.JobStatusLUP)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.bsJobStatus)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.EmployeeLUP)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.lupDepts)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.lupOperators)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.lupEmployer)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.lupCrews)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.lupShift)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.lupTypes)).BeginInit();
            this.xtabCertifications.SuspendLayout();
            ((System.ComponentModel.ISupportInitialize)(this.xdgCertifs)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.bsCertifications)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.gvwCertifications)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.lupCertGroups)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.bsCertGroups)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.lupCertTypes)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.bsCertTypes)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.lupCertCat)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.bsCertCats)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.lupCertEmps)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.lupEquips)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.lupCertifs)).BeginInit();
            this.xtabServicing.SuspendLayout();
            ((System.ComponentModel.ISupportInitialize)(this.xdgService)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.bsServices)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.gvwService)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.repositoryItemLookUpEdit9)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.repositoryItemLookUpEdit10)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.repositoryItemLookUpEdit11)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.repositoryItemLookUpEdit12)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.repositoryItemLookUpEdit13)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.repositoryItemLookUpEdit14)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.repositoryItemLookUpEdit6)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.repositoryItemLookUpEdit7)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.repositoryItemLookUpEdit5)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.repositoryItemLookUpEdit8)).BeginInit();
            this.xtabParts.SuspendLayout();
            ((System.ComponentModel.ISupportInitialize)(this.xdgParts)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.bsParts)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.gvwParts)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.repositoryItemLookUpEdit18)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.repositoryItemLookUpEdit19)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.repositoryItemLookUpEdit20)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.repositoryItemLookUpEdit21)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.repositoryItemLookUpEdit22)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.repositoryItemLookUpEdit23)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.repositoryItemLookUpEdit15)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.repositoryItemLookUpEdit16)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.repositoryItemLookUpEdit24)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.repositoryItemLookUpEdit17)).BeginInit();
            this.xtabPrestarts.SuspendLayout();
            ((System.ComponentModel.ISupportInitialize)(this.gcPrestarts)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.bsPrestarts)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.gvwPrestarts)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.lupEmployees)).BeginInit();
            this.xtabTimesheets.SuspendLayout();
            ((System.ComponentModel.ISupportInitialize)(this.xdgTimesheets)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.bsTimesheets)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.gvwTimesheets)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.lupEmployee)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.lupProject)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.bsProjects)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.lupJob)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.bsTimesheetJobs)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.repositoryItemLookUpEdit29)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.repositoryItemLookUpEdit30)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.repositoryItemLookUpEdit31)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.repositoryItemLookUpEdit32)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.repositoryItemLookUpEdit33)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.repositoryItemLookUpEdit34)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.repositoryItemLookUpEdit26)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.repositoryItemLookUpEdit27)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.repositoryItemLookUpEdit25)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.repositoryItemLookUpEdit28)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.lupEquipUsed)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.lupMaterial)).BeginInit();
            this.xtabTimeActivities.SuspendLayout();
            ((System.ComponentModel.ISupportInitialize)(this.xdgTSActivities)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.bsTSActivities)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.gvwTSActivities)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.lupTimeSheet)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.lupPCRs)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.bsPCRs)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.lupSite)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.bsSite)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.lupEmps)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.repositoryItemLookUpEdit60)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.repositoryItemLookUpEdit61)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.repositoryItemLookUpEdit62)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.repositoryItemLookUpEdit63)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.repositoryItemLookUpEdit64)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.repositoryItemLookUpEdit65)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.repositoryItemLookUpEdit66)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.repositoryItemLookUpEdit67)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.repositoryItemLookUpEdit68)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.repositoryItemLookUpEdit69)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.repositoryItemLookUpEdit57)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.repositoryItemLookUpEdit70)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.repositoryItemLookUpEdit71)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.repositoryItemLookUpEdit58)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.repositoryItemLookUpEdit59)).BeginInit();
            this.xtabFuel.SuspendLayout();
            ((System.ComponentModel.ISupportInitialize)(this.xdgFuel)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.bsFuel)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.gvwFuel)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.lupAssets)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.lupPeople)).BeginInit();
            this.xtabAprovedParts.SuspendLayout();
            ((System.ComponentModel.ISupportInitialize)(this.xdgApprovedParts)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.bsApprovedParts)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.gvwApprovedParts)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.lupStockItems)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.bsStockItems)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.repositoryItemLookUpEdit45)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.repositoryItemLookUpEdit46)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.repositoryItemLookUpEdit47)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.repositoryItemLookUpEdit48)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.repositoryItemLookUpEdit49)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.repositoryItemLookUpEdit50)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.repositoryItemLookUpEdit51)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.repositoryItemLookUpEdit52)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.repositoryItemLookUpEdit53)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.repositoryItemLookUpEdit54)).BeginInit();
            this.xtabPurchaseOrders.SuspendLayout();
            ((System.ComponentModel.ISupportInitialize)(this.xdgPurchaseOrders)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.bsPurchaseOrders)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.gvwPurchaseOrders)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.lupSupplier)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.lupFreightBy)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.bsCouriers)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.repositoryItemLookUpEdit39)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.repositoryItemLookUpEdit40)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.repositoryItemLookUpEdit41)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.repositoryItemLookUpEdit42)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.repositoryItemLookUpEdit43)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.repositoryItemLookUpEdit44)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.repositoryItemLookUpEdit36)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.repositoryItemLookUpEdit37)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.repositoryItemLookUpEdit35)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.repositoryItemLookUpEdit38)).BeginInit();
            this.xtabChildren.SuspendLayout();
            ((System.ComponentModel.ISupportInitialize)(this.xdgChildren)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.bsChildren)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.gvwChildren)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.lookStatus)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.lookType)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.lupCategory)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.lookLocs)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.lookDepts)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.lookOwners)).BeginInit();
            this.xtabIncidents.SuspendLayout();
            ((System.ComponentModel.ISupportInitialize)(this.xdgIncidents)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.bsIncidents)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.gvwIncidents)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.lupIncidentType)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.bsIncidentType)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.lupIncidentStatus)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.bsIncidentStatus)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.lupIncidentCategory)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.bsIncidentCategory)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.lupIncidentPeople)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.lupCustomers)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.lupDepartment)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.lupCrew)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.lupDamageType)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.bsDamageType)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.lupDamageResponse)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.bsDamageResponse)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.lupAssetStatus)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.lupAssetType)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.lupAssetCategory)).BeginInit();
            this.xtabActivities.SuspendLayout();
            ((System.ComponentModel.ISupportInitialize)(this.xcbActivities)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.bsActivities)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.gvwActivities)).BeginInit();
            this.SuspendLayout();
            // 
            // label23
            // 
            this.label23.BackColor = System.Drawing.Color.Transparent;
            this.label23.Location = new System.Drawing.Point(551, 12);
            this.label23.Name = "label23";
            this.label23.Size = new System.Drawing.Size(53, 20);
            this.label23.TabIndex = 9;
            this.label23.Text = "(months)";
            this.label23.TextAlign = System.Drawing.ContentAlignment.MiddleLeft;
            // 
            // repositoryItemLookUpEdit3
            // 
            this.repositoryItemLookUpEdit3.AutoHeight = false;
            this.repositoryItemLookUpEdit3.Buttons.AddRange(new DevExpress.XtraEditors.Controls.EditorButton[] {
            new DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)});
            this.repositoryItemLookUpEdit3.DisplayMember = "Location";
            this.repositoryItemLookUpEdit3.Name = "repositoryItemLookUpEdit3";
            this.repositoryItemLookUpEdit3.ValueMember = "LocationID";
            // 
            // repositoryItemLookUpEdit4
            // 
            this.repositoryItemLookUpEdit4.AutoHeight = false;
            this.repositoryItemLookUpEdit4.Buttons.AddRange(new DevExpress.XtraEditors.Controls.EditorButton[] {
            new DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)});
            this.repositoryItemLookUpEdit4.DisplayMember = "EmpCode";
            this.repositoryItemLookUpEdit4.Name = "repositoryItemLookUpEdit4";
            this.repositoryItemLookUpEdit4.ValueMember = "EmpID";
            // 
            // bsEquipment
            // 
            this.bsEquipment.DataSource = typeof(NorlaVio.BusinessEntities.Equipment);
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
            this.btnNew,
            this.btnEdit,
            this.btnDelete,
            this.btnSave,
            this.btnPrint,
            this.btnClose,
            this.btnAddJob,
            this.btnAddService,
            this.btnAddCertificate,
            this.btnAddDoc,
            this.mnuReports,
            this.btnAPL,
            this.btnActivitiesReport,
            this.mnuQRCode,
            this.btnClone});
            this.barManager.MaxItemId = 19;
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
            new DevExpress.XtraBars.LinkPersistInfo(this.btnPrint),
            new DevExpress.XtraBars.LinkPersistInfo(this.btnClone),
            new DevExpress.XtraBars.LinkPersistInfo(this.btnAddJob),
            new DevExpress.XtraBars.LinkPersistInfo(this.btnAddService),
            new DevExpress.XtraBars.LinkPersistInfo(this.btnAddCertificate),
            new DevExpress.XtraBars.LinkPersistInfo(this.btnAddDoc),
            new DevExpress.XtraBars.LinkPersistInfo(this.mnuReports),
            new DevExpress.XtraBars.LinkPersistInfo(this.btnClose)});
            this.bar1.OptionsBar.AllowQuickCustomization = false;
            this.bar1.OptionsBar.DisableCustomization = true;
            this.bar1.OptionsBar.DrawDragBorder = false;
            this.bar1.OptionsBar.RotateWhenVertical = false;
            this.bar1.OptionsBar.UseWholeRow = true;
            this.bar1.Text = "Tools";
            // 
            // btnNew
            // 
            this.btnNew.Caption = "New";
            this.btnNew.Glyph = ((System.Drawing.Image)(resources.GetObject("btnNew.Glyph")));
            this.btnNew.Id = 0;
            this.btnNew.ItemShortcut = new DevExpress.XtraBars.BarShortcut((System.Windows.Forms.Keys.Control | System.Windows.Forms.Keys.N));
            this.btnNew.LargeGlyph = ((System.Drawing.Image)(resources.GetObject("btnNew.LargeGlyph")));
            this.btnNew.Name = "btnNew";
            this.btnNew.ItemClick += new DevExpress.XtraBars.ItemClickEventHandler(this.btnAdd_ItemClick);
            // 
            // btnEdit
            // 
            this.btnEdit.Caption = "Edit";
            this.btnEdit.Glyph = global::NorlaVio.UserInterface.Properties.Resources.edit_16x16;
            this.btnEdit.Id = 1;
            this.btnEdit.ItemShortcut = new DevExpress.XtraBars.BarShortcut((System.Windows.Forms.Keys.Control | System.Windows.Forms.Keys.E));
            this.btnEdit.LargeGlyph = global::NorlaVio.UserInterface.Properties.Resources.edit_32x32;
            this.btnEdit.Name = "btnEdit";
            this.btnEdit.ItemClick += new DevExpress.XtraBars.ItemClickEventHandler(this.btnEdit_ItemClick);
            // 
            // btnDelete
            // 
            this.btnDelete.Caption = "Delete";
            this.btnDelete.Glyph = global::NorlaVio.UserInterface.Properties.Resources.cancel_16x16;
            this.btnDelete.Id = 2;
            this.btnDelete.ItemShortcut = new DevExpress.XtraBars.BarShortcut((System.Windows.Forms.Keys.Control | System.Windows.Forms.Keys.D));
            this.btnDelete.LargeGlyph = global::NorlaVio.UserInterface.Properties.Resources.cancel_32x32;
            this.btnDelete.Name = "btnDelete";
            this.btnDelete.ItemClick += new DevExpress.XtraBars.ItemClickEventHandler(this.btnDelete_ItemClick);
            // 
            // btnSave
            // 
            this.btnSave.Caption = "Save";
            this.btnSave.Glyph = global::NorlaVio.UserInterface.Properties.Resources.save_16x16;
            this.btnSave.Id = 3;
            this.btnSave.ItemShortcut = new DevExpress.XtraBars.BarShortcut((System.Windows.Forms.Keys.Control | System.Windows.Forms.Keys.S));
            this.btnSave.LargeGlyph = global::NorlaVio.UserInterface.Properties.Resources.save_32x32;
            this.btnSave.Name = "btnSave";
            this.btnSave.Visibility = DevExpress.XtraBars.BarItemVisibility.Never;
            this.btnSave.ItemClick += new DevExpress.XtraBars.ItemClickEventHandler(this.btnSave_ItemClick);
            // 
            // btnPrint
            // 
            this.btnPrint.Caption = "Print";
            this.btnPrint.Glyph = global::NorlaVio.UserInterface.Properties.Resources.Print;
            this.btnPrint.Id = 4;
            this.btnPrint.ItemShortcut = new DevExpress.XtraBars.BarShortcut((System.Windows.Forms.Keys.Control | System.Windows.Forms.Keys.P));
            this.btnPrint.Name = "btnPrint";
            this.btnPrint.ItemClick += new DevExpress.XtraBars.ItemClickEventHandler(this.btnPrint_ItemClick);
            // 
            // btnClone
            // 
            this.btnClone.Caption = "Clone";
            this.btnClone.Glyph = global::NorlaVio.UserInterface.Properties.Resources.replace_16x16;
            this.btnClone.Id = 17;
            this.btnClone.LargeGlyph = global::NorlaVio.UserInterface.Properties.Resources.replace_32x32;
            this.btnClone.Name = "btnClone";
            this.btnClone.ItemClick += new DevExpress.XtraBars.ItemClickEventHandler(this.btnClone_ItemClick);
            // 
            // btnAddJob
            // 
            this.btnAddJob.Caption = "Add Job";
            this.btnAddJob.Glyph = global::NorlaVio.UserInterface.Properties.Resources.Work16;
            this.btnAddJob.Id = 8;
            this.btnAddJob.ItemShortcut = new DevExpress.XtraBars.BarShortcut((System.Windows.Forms.Keys.Control | System.Windows.Forms.Keys.J));
            this.btnAddJob.Name = "btnAddJob";
            toolTipTitleItem1.Text = "Add Job";
            toolTipItem1.LeftIndent = 6;
            toolTipItem1.Text = "Add a new job for this equipment item.";
            superToolTip1.Items.Add(toolTipTitleItem1);
            superToolTip1.Items.Add(toolTipItem1);
            this.btnAddJob.SuperTip = superToolTip1;
            this.btnAddJob.ItemClick += new DevExpress.XtraBars.ItemClickEventHandler(this.btnAddJob_ItemClick);
            // 
            // btnAddService
            // 
            this.btnAddService.Caption = "Add Service";
            this.btnAddService.Glyph = global::NorlaVio.UserInterface.Properties.Resources.ServiceTemplate16;
            this.btnAddService.Id = 10;
            this.btnAddService.Name = "btnAddService";
            toolTipTitleItem2.Text = "Add Service";
            toolTipItem2.LeftIndent = 6;
            toolTipItem2.Text = "Add a new service to this equipment item.";
            toolTipTitleItem3.LeftIndent = 6;
            toolTipTitleItem3.Text = "Select a service from the range of service templates to build a service. eg: 500 " +
                "Hour service, 50,000 kilometre service. Once a service is created a job may be" +
                " raised for that service.";
            superToolTip2.Items.Add(toolTipTitleItem2);
            superToolTip2.Items.Add(toolTipItem2);
            superToolTip2.Items.Add(toolTipSeparatorItem1);
            superToolTip2.Items.Add(toolTipTitleItem3);
            this.btnAddService.SuperTip = superToolTip2;
            this.btnAddService.ItemClick += new DevExpress.XtraBars.ItemClickEventHandler(this.btnAddService_ItemClick);
            // 
            // btnAddCertificate
            // 
            this.btnAddCertificate.Caption = "Add Certification";
            this.btnAddCertificate.Glyph = global::NorlaVio.UserInterface.Properties.Resources.certificate16;
            this.btnAddCertificate.Id = 11;
            this.btnAddCertificate.Name = "btnAddCertificate";
            toolTipTitleItem4.Text = "Add Certificate";
            toolTipItem3.LeftIndent = 6;
            toolTipItem3.Text = "Add a certificate to this equipment item.";
            toolTipTitleItem5.LeftIndent = 6;
            toolTipTitleItem5.Text = "Certificates may include required safety certifications, site approvals, or insu" +
                "rance/registration details.";
            superToolTip3.Items.Add(toolTipTitleItem4);
            superToolTip3.Items.Add(toolTipItem3);
            superToolTip3.Items.Add(toolTipSeparatorItem2);
            superToolTip3.Items.Add(toolTipTitleItem5);
            this.btnAddCertificate.SuperTip = superToolTip3;
            this.btnAddCertificate.ItemClick += new DevExpress.XtraBars.ItemClickEventHandler(this.btnAddCertificate_ItemClick);
            // 
            // btnAddDoc
            // 
            this.btnAddDoc.Caption = "Add Doc";
            this.btnAddDoc.Glyph = global::NorlaVio.UserInterface.Properties.Resources.insert_16x16;
            this.btnAddDoc.Id = 12;
            this.btnAddDoc.LargeGlyph = global::NorlaVio.UserInterface.Properties.Resources.insert_32x32;
            this.btnAddDoc.Name = "btnAddDoc";
            toolTipTitleItem6.Text = "Add Doc";
            toolTipItem4.LeftIndent = 6;
            toolTipItem4.Text = "Add a document and link it to this item of equipment.";
            superToolTip4.Items.Add(toolTipTitleItem6);
            superToolTip4.Items.Add(toolTipItem4);
            this.btnAddDoc.SuperTip = superToolTip4;
            this.btnAddDoc.ItemClick += new DevExpress.XtraBars.ItemClickEventHandler(this.btnAddDoc_ItemClick);
            // 
            // mnuReports
            // 
            this.mnuReports.Caption = "Reports";
            this.mnuReports.Id = 13;
            this.mnuReports.LinksPersistInfo.AddRange(new DevExpress.XtraBars.LinkPersistInfo[] {
            new DevExpress.XtraBars.LinkPersistInfo(this.btnAPL),
            new DevExpress.XtraBars.LinkPersistInfo(this.btnActivitiesReport),
            new DevExpress.XtraBars.LinkPersistInfo(this.mnuQRCode)});
            this.mnuReports.Name = "mnuReports";
            // 
            // btnAPL
            // 
            this.btnAPL.Caption = "Approved Parts List";
            this.btnAPL.Id = 14;
            this.btnAPL.Name = "btnAPL";
            this.btnAPL.ItemClick += new DevExpress.XtraBars.ItemClickEventHandler(this.btnAPL_ItemClick);
            // 
            // btnActivitiesReport
            // 
            this.btnActivitiesReport.Caption = "Activities Report";
            this.btnActivitiesReport.Id = 15;
            this.btnActivitiesReport.Name = "btnActivitiesReport";
            this.btnActivitiesReport.ItemClick += new DevExpress.XtraBars.ItemClickEventHandler(this.btnActivitiesReport_ItemClick);
            // 
            // mnuQRCode
            // 
            this.mnuQRCode.Caption = "QR Code";
            this.mnuQRCode.Glyph = global::NorlaVio.UserInterface.Properties.Resources.QRCode24;
            this.mnuQRCode.Id = 16;
            this.mnuQRCode.Name = "mnuQRCode";
            toolTipTitleItem7.Text = "QR Code";
            toolTipItem5.LeftIndent = 6;
            toolTipItem5.Text = "Prints a label (or card) with a QR code containing the details and service histo" +
                "ry of this  asset.";
            superToolTip5.Items.Add(toolTipTitleItem7);
            superToolTip5.Items.Add(toolTipItem5);
            this.mnuQRCode.SuperTip = superToolTip5;
            this.mnuQRCode.ItemClick += new DevExpress.XtraBars.ItemClickEventHandler(this.mnuQRCode_ItemClick);
            // 
            // btnClose
            // 
            this.btnClose.Alignment = DevExpress.XtraBars.BarItemLinkAlignment.Right;
            this.btnClose.Caption = "Close";
            this.btnClose.Glyph = ((System.Drawing.Image)(resources.GetObject("btnClose.Glyph")));
            this.btnClose.Id = 10;
            this.btnClose.ItemShortcut = new DevExpress.XtraBars.BarShortcut((System.Windows.Forms.Keys.Control | System.Windows.Forms.Keys.X));
            this.btnClose.Name = "btnClose";
            this.btnClose.ItemClick += new DevExpress.XtraBars.ItemClickEventHandler(this.btnClose_ItemClick);
            // 
            // barDockControlTop
            // 
            this.barDockControlTop.CausesValidation = false;
            this.barDockControlTop.Dock = System.Windows.Forms.DockStyle.Top;
            this.barDockControlTop.Location = new System.Drawing.Point(0, 0);
            this.barDockControlTop.Size = new System.Drawing.Size(977, 42);
            // 
            // barDockControlBottom
            // 
            this.barDockControlBottom.CausesValidation = false;
            this.barDockControlBottom.Dock = System.Windows.Forms.DockStyle.Bottom;
            this.barDockControlBottom.Location = new System.Drawing.Point(0, 587);
            this.barDockControlBottom.Size = new System.Drawing.Size(977, 0);
            // 
            // barDockControlLeft
            // 
            this.barDockControlLeft.CausesValidation = false;
            this.barDockControlLeft.Dock = System.Windows.Forms.DockStyle.Left;
            this.barDockControlLeft.Location = new System.Drawing.Point(0, 42);
            this.barDockControlLeft.Size = new System.Drawing.Size(0, 545);
            // 
            // barDockControlRight
            // 
            this.barDockControlRight.CausesValidation = false;
            this.barDockControlRight.Dock = System.Windows.Forms.DockStyle.Right;
            this.barDockControlRight.Location = new System.Drawing.Point(977, 42);
            this.barDockControlRight.Size = new System.Drawing.Size(0, 545);
            // 
            // colFireID
            // 
            this.colFireID.Caption = "Item ID";
            this.colFireID.FieldName = "FireID";
            this.colFireID.Name = "colFireID";
            this.colFireID.OptionsColumn.ReadOnly = true;
            this.colFireID.Visible = true;
            this.colFireID.VisibleIndex = 11;
            // 
            // colParentID
            // 
            this.colParentID.Caption = "Parent ID";
            this.colParentID.FieldName = "ParentID";
            this.colParentID.Name = "colParentID";
            this.colParentID.Visible = true;
            this.colParentID.VisibleIndex = 0;
            // 
            // colFireType
            // 
            this.colFireType.Caption = "Type";
            this.colFireType.FieldName = "FireType";
            this.colFireType.Name = "colFireType";
            this.colFireType.Visible = true;
            this.colFireType.VisibleIndex = 1;
            this.colFireType.Width = 104;
            // 
            // colLocation1
            // 
            this.colLocation1.Caption = "Location";
            this.colLocation1.FieldName = "Location";
            this.colLocation1.Name = "colLocation1";
            this.colLocation1.Visible = true;
            this.colLocation1.VisibleIndex = 2;
            this.colLocation1.Width = 129;
            // 
            // bsJobs
            // 
            this.bsJobs.DataSource = typeof(NorlaVio.BusinessEntities.Job);
            // 
            // colJobTypeID
            // 
            this.colJobTypeID.Caption = "Job Type";
            this.colJobTypeID.ColumnEdit = this.lupJobTypes2;
            this.colJobTypeID.FieldName = "JobTypeID";
            this.colJobTypeID.Name = "colJobTypeID";
            this.colJobTypeID.Visible = true;
            this.colJobTypeID.VisibleIndex = 6;
            this.colJobTypeID.Width = 89;
            // 
            // lupJobTypes2
            // 
            this.lupJobTypes2.DataSource = this.bsJobTypes;
            this.lupJobTypes2.DisplayMember = "Description";
            this.lupJobTypes2.Name = "lupJobTypes2";
            this.lupJobTypes2.NullText = "";
            this.lupJobTypes2.ValueMember = "ID";
            // 
            // bsJobTypes
            // 
            this.bsJobTypes.DataSource = typeof(NorlaVio.BusinessEntities.JobType);
            // 
            // colDocUsed
            // 
            this.colDocUsed.Caption = "Active";
            this.colDocUsed.FieldName = "DocUsed";
            this.colDocUsed.Name = "colDocUsed";
            this.colDocUsed.Visible = true;
            this.colDocUsed.VisibleIndex = 1;
            this.colDocUsed.Width = 39;
            // 
            // bsVehicleTrans
            // 
            this.bsVehicleTrans.DataSource = typeof(NorlaVio.BusinessEntities.VehicleTransaction);
            // 
            // colCustomerID
            // 
            this.colCustomerID.Caption = "Customer";
            this.colCustomerID.FieldName = "CustomerID";
            this.colCustomerID.Name = "colCustomerID";
            this.colCustomerID.Width = 112;
            // 
            // colEquipID
            // 
            this.colEquipID.Caption = "Equipment";
            this.colEquipID.FieldName = "EquipID";
            this.colEquipID.Name = "colEquipID";
            // 
            // colJobID2
            // 
            this.colJobID2.Caption = "Job #";
            this.colJobID2.ColumnEdit = this.lupJobs;
            this.colJobID2.FieldName = "JobID";
            this.colJobID2.Name = "colJobID2";
            this.colJobID2.Visible = true;
            this.colJobID2.VisibleIndex = 5;
            // 
            // lupJobs
            // 
            this.lupJobs.AutoHeight = false;
            this.lupJobs.Buttons.AddRange(new DevExpress.XtraEditors.Controls.EditorButton[] {
            new DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)});
            this.lupJobs.DataSource = this.bsJobs;
            this.lupJobs.DisplayMember = "JobNum";
            this.lupJobs.DropDownRows = 20;
            this.lupJobs.Name = "lupJobs";
            this.lupJobs.NullText = "";
            this.lupJobs.ValueMember = "ID";
            // 
            // colSize
            // 
            this.colSize.Caption = "Size";
            this.colSize.FieldName = "Size";
            this.colSize.Name = "colSize";
            this.colSize.Visible = true;
            this.colSize.VisibleIndex = 3;
            // 
            // colRating
            // 
            this.colRating.Caption = "Rating";
            this.colRating.FieldName = "Rating";
            this.colRating.Name = "colRating";
            this.colRating.Visible = true;
            this.colRating.VisibleIndex = 4;
            // 
            // gvwEquipFuel
            // 
            this.gvwEquipFuel.Appearance.ColumnFilterButton.BackColor = System.Drawing.Color.FromArgb(((int)(((byte)(222)))), ((int)(((byte)(222)))), ((int)(((byte)(160)))));
            this.gvwEquipFuel.Appearance.ColumnFilterButton.BackColor2 = System.Drawing.Color.FromArgb(((int)(((byte)(242)))), ((int)(((byte)(242)))), ((int)(((byte)(180)))));
            this.gvwEquipFuel.Appearance.ColumnFilterButton.BorderColor = System.Drawing.Color.FromArgb(((int)(((byte)(222)))), ((int)(((byte)(222)))), ((int)(((byte)(160)))));
            this.gvwEquipFuel.Appearance.ColumnFilterButton.Font = new System.Drawing.Font("Arial", 8F);
            this.gvwEquipFuel.Appearance.ColumnFilterButton.ForeColor = System.Drawing.Color.Gray;
            this.gvwEquipFuel.Appearance.ColumnFilterButton.Options.UseBackColor = true;
            this.gvwEquipFuel.Appearance.ColumnFilterButton.Options.UseBorderColor = true;
            this.gvwEquipFuel.Appearance.ColumnFilterButton.Options.UseFont = true;
            this.gvwEquipFuel.Appearance.ColumnFilterButton.Options.UseForeColor = true;
            this.gvwEquipFuel.Appearance.ColumnFilterButtonActive.BackColor = System.Drawing.Color.LightGray;
            this.gvwEquipFuel.Appearance.ColumnFilterButtonActive.BackColor2 = System.Drawing.Color.WhiteSmoke;
            this.gvwEquipFuel.Appearance.ColumnFilterButtonActive.BorderColor = System.Drawing.Color.LightGray;
            this.gvwEquipFuel.Appearance.ColumnFilterButtonActive.Font = new System.Drawing.Font("Arial", 8F);
            this.gvwEquipFuel.Appearance.ColumnFilterButtonActive.Options.UseBackColor = true;
            this.gvwEquipFuel.Appearance.ColumnFilterButtonActive.Options.UseBorderColor = true;
            this.gvwEquipFuel.Appearance.ColumnFilterButtonActive.Options.UseFont = true;
            this.gvwEquipFuel.Appearance.DetailTip.BackColor = System.Drawing.Color.FromArgb(((int)(((byte)(255)))), ((int)(((byte)(255)))), ((int)(((byte)(225)))));
            this.gvwEquipFuel.Appearance.DetailTip.Font = new System.Drawing.Font("Arial", 8F);
            this.gvwEquipFuel.Appearance.DetailTip.ForeColor = System.Drawing.Color.Black;
            this.gvwEquipFuel.Appearance.DetailTip.Options.UseBackColor = true;
            this.gvwEquipFuel.Appearance.DetailTip.Options.UseFont = true;
            this.gvwEquipFuel.Appearance.DetailTip.Options.UseForeColor = true;
            this.gvwEquipFuel.Appearance.Empty.BackColor = System.Drawing.Color.FromArgb(((int)(((byte)(242)))), ((int)(((byte)(242)))), ((int)(((byte)(180)))));
            this.gvwEquipFuel.Appearance.Empty.Font = new System.Drawing.Font("Arial", 8F);
            this.gvwEquipFuel.Appearance.Empty.ForeColor = System.Drawing.Color.White;
            this.gvwEquipFuel.Appearance.Empty.Options.UseBackColor = true;
            this.gvwEquipFuel.Appearance.Empty.Options.UseFont = true;
            this.gvwEquipFuel.Appearance.Empty.Options.UseForeColor = true;
            this.gvwEquipFuel.Appearance.EvenRow.BackColor = System.Drawing.Color.FromArgb(((int)(((byte)(222)))), ((int)(((byte)(222)))), ((int)(((byte)(160)))));
            this.gvwEquipFuel.Appearance.EvenRow.BackColor2 = System.Drawing.Color.GhostWhite;
            this.gvwEquipFuel.Appearance.EvenRow.Font = new System.Drawing.Font("Arial", 8F);
            this.gvwEquipFuel.Appearance.EvenRow.ForeColor = System.Drawing.Color.Black;
            this.gvwEquipFuel.Appearance.EvenRow.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.ForwardDiagonal;
            this.gvwEquipFuel.Appearance.EvenRow.Options.UseBackColor = true;
            this.gvwEquipFuel.Appearance.EvenRow.Options.UseFont = true;
            this.gvwEquipFuel.Appearance.EvenRow.Options.UseForeColor = true;
            this.gvwEquipFuel.Appearance.FilterCloseButton.BackColor = System.Drawing.Color.FromArgb(((int)(((byte)(212)))), ((int)(((byte)(208)))), ((int)(((byte)(200)))));
            this.gvwEquipFuel.Appearance.FilterCloseButton.BackColor2 = System.Drawing.Color.FromArgb(((int)(((byte)(90)))), ((int)(((byte)(154)))), ((int)(((byte)(119)))));
            this.gvwEquipFuel.Appearance.FilterCloseButton.BorderColor = System.Drawing.Color.FromArgb(((int)(((byte)(212)))), ((int)(((byte)(208)))), ((int)(((byte)(200)))));
            this.gvwEquipFuel.Appearance.FilterCloseButton.Font = new System.Drawing.Font("Arial", 8F);
            this.gvwEquipFuel.Appearance.FilterCloseButton.ForeColor = System.Drawing.Color.Black;
            this.gvwEquipFuel.Appearance.FilterCloseButton.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.ForwardDiagonal;
            this.gvwEquipFuel.Appearance.FilterCloseButton.Options.UseBackColor = true;
            this.gvwEquipFuel.Appearance.FilterCloseButton.Options.UseBorderColor = true;
            this.gvwEquipFuel.Appearance.FilterCloseButton.Options.UseFont = true;
            this.gvwEquipFuel.Appearance.FilterCloseButton.Options.UseForeColor = true;
            this.gvwEquipFuel.Appearance.FilterPanel.BackColor = System.Drawing.Color.FromArgb(((int)(((byte)(0)))), ((int)(((byte)(64)))), ((int)(((byte)(29)))));
            this.gvwEquipFuel.Appearance.FilterPanel.BackColor2 = System.Drawing.Color.FromArgb(((int)(((byte)(212)))), ((int)(((byte)(208)))), ((int)(((byte)(200)))));
            this.gvwEquipFuel.Appearance.FilterPanel.Font = new System.Drawing.Font("Arial", 8F);
            this.gvwEquipFuel.Appearance.FilterPanel.ForeColor = System.Drawing.Color.White;
            this.gvwEquipFuel.Appearance.FilterPanel.Options.UseBackColor = true;
            this.gvwEquipFuel.Appearance.FilterPanel.Options.UseFont = true;
            this.gvwEquipFuel.Appearance.FilterPanel.Options.UseForeColor = true;
            this.gvwEquipFuel.Appearance.FixedLine.BackColor = System.Drawing.Color.FromArgb(((int)(((byte)(64)))), ((int)(((byte)(64)))), ((int)(((byte)(64)))));
            this.gvwEquipFuel.Appearance.FixedLine.Font = new System.Drawing.Font("Arial", 8F);
            this.gvwEquipFuel.Appearance.FixedLine.ForeColor = System.Drawing.Color.Black;
            this.gvwEquipFuel.Appearance.FixedLine.Options.UseBackColor = true;
            this.gvwEquipFuel.Appearance.FixedLine.Options.UseFont = true;
            this.gvwEquipFuel.Appearance.FixedLine.Options.UseForeColor = true;
            this.gvwEquipFuel.Appearance.FocusedCell.BackColor = System.Drawing.Color.White;
            this.gvwEquipFuel.Appearance.FocusedCell.Font = new System.Drawing.Font("Arial", 8F);
            this.gvwEquipFuel.Appearance.FocusedCell.ForeColor = System.Drawing.Color.Black;
            this.gvwEquipFuel.Appearance.FocusedCell.Options.UseBackColor = true;
            this.gvwEquipFuel.Appearance.FocusedCell.Options.UseFont = true;
            this.gvwEquipFuel.Appearance.FocusedCell.Options.UseForeColor = true;
            this.gvwEquipFuel.Appearance.FocusedRow.BackColor = System.Drawing.Color.Olive;
            this.gvwEquipFuel.Appearance.FocusedRow.BackColor2 = System.Drawing.Color.FromArgb(((int)(((byte)(178)))), ((int)(((byte)(178)))), ((int)(((byte)(50)))));
            this.gvwEquipFuel.Appearance.FocusedRow.Font = new System.Drawing.Font("Arial", 8F);
            this.gvwEquipFuel.Appearance.FocusedRow.ForeColor = System.Drawing.Color.White;
            this.gvwEquipFuel.Appearance.FocusedRow.Options.UseBackColor = true;
            this.gvwEquipFuel.Appearance.FocusedRow.Options.UseFont = true;
            this.gvwEquipFuel.Appearance.FocusedRow.Options.UseForeColor = true;
            this.gvwEquipFuel.Appearance.FooterPanel.BackColor = System.Drawing.Color.FromArgb(((int)(((byte)(222)))), ((int)(((byte)(222)))), ((int)(((byte)(160)))));
            this.gvwEquipFuel.Appearance.FooterPanel.BorderColor = System.Drawing.Color.FromArgb(((int)(((byte)(222)))), ((int)(((byte)(222)))), ((int)(((byte)(160)))));
            this.gvwEquipFuel.Appearance.FooterPanel.Font = new System.Drawing.Font("Arial", 8F);
            this.gvwEquipFuel.Appearance.FooterPanel.ForeColor = System.Drawing.Color.Black;
            this.gvwEquipFuel.Appearance.FooterPanel.Options.UseBackColor = true;
            this.gvwEquipFuel.Appearance.FooterPanel.Options.UseBorderColor = true;
            this.gvwEquipFuel.Appearance.FooterPanel.Options.UseFont = true;
            this.gvwEquipFuel.Appearance.FooterPanel.Options.UseForeColor = true;
            this.gvwEquipFuel.Appearance.GroupButton.BackColor = System.Drawing.Color.FromArgb(((int)(((byte)(222)))), ((int)(((byte)(222)))), ((int)(((byte)(160)))));
            this.gvwEquipFuel.Appearance.GroupButton.BorderColor = System.Drawing.Color.FromArgb(((int)(((byte)(222)))), ((int)(((byte)(222)))), ((int)(((byte)(160)))));
            this.gvwEquipFuel.Appearance.GroupButton.Font = new System.Drawing.Font("Arial", 8F);
            this.gvwEquipFuel.Appearance.GroupButton.ForeColor = System.Drawing.Color.Black;
            this.gvwEquipFuel.Appearance.GroupButton.Options.UseBackColor = true;
            this.gvwEquipFuel.Appearance.GroupButton.Options.UseBorderColor = true;
            this.gvwEquipFuel.Appearance.GroupButton.Options.UseFont = true;
            this.gvwEquipFuel.Appearance.GroupButton.Options.UseForeColor = true;
            this.gvwEquipFuel.Appearance.GroupFooter.BackColor = System.Drawing.Color.FromArgb(((int)(((byte)(232)))), ((int)(((byte)(232)))), ((int)(((byte)(170)))));
            this.gvwEquipFuel.Appearance.GroupFooter.BorderColor = System.Drawing.Color.FromArgb(((int)(((byte)(232)))), ((int)(((byte)(232)))), ((int)(((byte)(170)))));
            this.gvwEquipFuel.Appearance.GroupFooter.Font = new System.Drawing.Font("Arial", 8F);
            this.gvwEquipFuel.Appearance.GroupFooter.ForeColor = System.Drawing.Color.Black;
            this.gvwEquipFuel.Appearance.GroupFooter.Options.UseBackColor = true;
            this.gvwEquipFuel.Appearance.GroupFooter.Options.UseBorderColor = true;
            this.gvwEquipFuel.Appearance.GroupFooter.Options.UseFont = true;
            this.gvwEquipFuel.Appearance.GroupFooter.Options.UseForeColor = true;
            this.gvwEquipFuel.Appearance.GroupPanel.BackColor = System.Drawing.Color.FromArgb(((int)(((byte)(0)))), ((int)(((byte)(64)))), ((int)(((byte)(29)))));
            this.gvwEquipFuel.Appearance.GroupPanel.BackColor2 = System.Drawing.Color.White;
            this.gvwEquipFuel.Appearance.GroupPanel.Font = new System.Drawing.Font("Arial", 8F, System.Drawing.FontStyle.Bold);
            this.gvwEquipFuel.Appearance.GroupPanel.ForeColor = System.Drawing.Color.White;
            this.gvwEquipFuel.Appearance.GroupPanel.Options.UseBackColor = true;
            this.gvwEquipFuel.Appearance.GroupPanel.Options.UseFont = true;
            this.gvwEquipFuel.Appearance.GroupPanel.Options.UseForeColor = true;
            this.gvwEquipFuel.Appearance.GroupRow.BackColor = System.Drawing.Color.FromArgb(((int)(((byte)(188)))), ((int)(((byte)(188)))), ((int)(((byte)(65)))));
            this.gvwEquipFuel.Appearance.GroupRow.Font = new System.Drawing.Font("Arial", 8F);
            this.gvwEquipFuel.Appearance.GroupRow.ForeColor = System.Drawing.Color.White;
            this.gvwEquipFuel.Appearance.GroupRow.Options.UseBackColor = true;
            this.gvwEquipFuel.Appearance.GroupRow.Options.UseFont = true;
            this.gvwEquipFuel.Appearance.GroupRow.Options.UseForeColor = true;
            this.gvwEquipFuel.Appearance.HeaderPanel.BackColor = System.Drawing.Color.FromArgb(((int)(((byte)(222)))), ((int)(((byte)(222)))), ((int)(((byte)(160)))));
            this.gvwEquipFuel.Appearance.HeaderPanel.BorderColor = System.Drawing.Color.FromArgb(((int)(((byte)(222)))), ((int)(((byte)(222)))), ((int)(((byte)(160)))));
            this.gvwEquipFuel.Appearance.HeaderPanel.Font = new System.Drawing.Font("Arial", 8F, System.Drawing.FontStyle.Bold);
            this.gvwEquipFuel.Appearance.HeaderPanel.ForeColor = System.Drawing.Color.Black;
            this.gvwEquipFuel.Appearance.HeaderPanel.Options.UseBackColor = true;
            this.gvwEquipFuel.Appearance.HeaderPanel.Options.UseBorderColor = true;
            this.gvwEquipFuel.Appearance.HeaderPanel.Options.UseFont = true;
            this.gvwEquipFuel.Appearance.HeaderPanel.Options.UseForeColor = true;
            this.gvwEquipFuel.Appearance.HideSelectionRow.BackColor = System.Drawing.Color.Gray;
            this.gvwEquipFuel.Appearance.HideSelectionRow.Font = new System.Drawing.Font("Arial", 8F);
            this.gvwEquipFuel.Appearance.HideSelectionRow.ForeColor = System.Drawing.Color.FromArgb(((int)(((byte)(212)))), ((int)(((byte)(208)))), ((int)(((byte)(200)))));
            this.gvwEquipFuel.Appearance.HideSelectionRow.Options.UseBackColor = true;
            this.gvwEquipFuel.Appearance.HideSelectionRow.Options.UseFont = true;
            this.gvwEquipFuel.Appearance.HideSelectionRow.Options.UseForeColor = true;
            this.gvwEquipFuel.Appearance.HorzLine.BackColor = System.Drawing.Color.FromArgb(((int)(((byte)(222)))), ((int)(((byte)(222)))), ((int)(((byte)(160)))));
            this.gvwEquipFuel.Appearance.HorzLine.Font = new System.Drawing.Font("Arial", 8F);
            this.gvwEquipFuel.Appearance.HorzLine.ForeColor = System.Drawing.Color.FromArgb(((int)(((byte)(188)))), ((int)(((byte)(188)))), ((int)(((byte)(65)))));
            this.gvwEquipFuel.Appearance.HorzLine.Options.UseBackColor = true;
            this.gvwEquipFuel.Appearance.HorzLine.Options.UseFont = true;
            this.gvwEquipFuel.Appearance.HorzLine.Options.UseForeColor = true;
            this.gvwEquipFuel.Appearance.OddRow.BackColor = System.Drawing.Color.FromArgb(((int)(((byte)(238)))), ((int)(((byte)(238)))), ((int)(((byte)(208)))));
            this.gvwEquipFuel.Appearance.OddRow.BackColor2 = System.Drawing.Color.White;
            this.gvwEquipFuel.Appearance.OddRow.Font = new System.Drawing.Font("Arial", 8F);
            this.gvwEquipFuel.Appearance.OddRow.ForeColor = System.Drawing.Color.Black;
            this.gvwEquipFuel.Appearance.OddRow.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.BackwardDiagonal;
            this.gvwEquipFuel.Appearance.OddRow.Options.UseBackColor = true;
            this.gvwEquipFuel.Appearance.OddRow.Options.UseFont = true;
            this.gvwEquipFuel.Appearance.OddRow.Options.UseForeColor = true;
            this.gvwEquipFuel.Appearance.Preview.BackColor = System.Drawing.Color.FromArgb(((int)(((byte)(255)))), ((int)(((byte)(255)))), ((int)(((byte)(220)))));
            this.gvwEquipFuel.Appearance.Preview.BackColor2 = System.Drawing.Color.White;
            this.gvwEquipFuel.Appearance.Preview.Font = new System.Drawing.Font("Arial", 8F);
            this.gvwEquipFuel.Appearance.Preview.ForeColor = System.Drawing.Color.Olive;
            this.gvwEquipFuel.Appearance.Preview.Options.UseBackColor = true;
            this.gvwEquipFuel.Appearance.Preview.Options.UseFont = true;
            this.gvwEquipFuel.Appearance.Preview.Options.UseForeColor = true;
            this.gvwEquipFuel.Appearance.Row.BackColor = System.Drawing.Color.White;
            this.gvwEquipFuel.Appearance.Row.Font = new System.Drawing.Font("Arial", 8F);
            this.gvwEquipFuel.Appearance.Row.ForeColor = System.Drawing.Color.Black;
            this.gvwEquipFuel.Appearance.Row.Options.UseBackColor = true;
            this.gvwEquipFuel.Appearance.Row.Options.UseFont = true;
            this.gvwEquipFuel.Appearance.Row.Options.UseForeColor = true;
            this.gvwEquipFuel.Appearance.RowSeparator.BackColor = System.Drawing.Color.White;
            this.gvwEquipFuel.Appearance.RowSeparator.BackColor2 = System.Drawing.Color.FromArgb(((int)(((byte)(242)))), ((int)(((byte)(242)))), ((int)(((byte)(180)))));
            this.gvwEquipFuel.Appearance.RowSeparator.Font = new System.Drawing.Font("Arial", 8F);
            this.gvwEquipFuel.Appearance.RowSeparator.ForeColor = System.Drawing.Color.Gray;
            this.gvwEquipFuel.Appearance.RowSeparator.Options.UseBackColor = true;
            this.gvwEquipFuel.Appearance.RowSeparator.Options.UseFont = true;
            this.gvwEquipFuel.Appearance.RowSeparator.Options.UseForeColor = true;
            this.gvwEquipFuel.Appearance.SelectedRow.BackColor = System.Drawing.Color.FromArgb(((int)(((byte)(138)))), ((int)(((byte)(138)))), ((int)(((byte)(10)))));
            this.gvwEquipFuel.Appearance.SelectedRow.Font = new System.Drawing.Font("Arial", 8F);
            this.gvwEquipFuel.Appearance.SelectedRow.ForeColor = System.Drawing.Color.White;
            this.gvwEquipFuel.Appearance.SelectedRow.Options.UseBackColor = true;
            this.gvwEquipFuel.Appearance.SelectedRow.Options.UseFont = true;
            this.gvwEquipFuel.Appearance.SelectedRow.Options.UseForeColor = true;
            this.gvwEquipFuel.Appearance.VertLine.BackColor = System.Drawing.Color.FromArgb(((int)(((byte)(222)))), ((int)(((byte)(222)))), ((int)(((byte)(160)))));
            this.gvwEquipFuel.Appearance.VertLine.Font = new System.Drawing.Font("Arial", 8F);
            this.gvwEquipFuel.Appearance.VertLine.ForeColor = System.Drawing.Color.FromArgb(((int)(((byte)(188)))), ((int)(((byte)(188)))), ((int)(((byte)(65)))));
            this.gvwEquipFuel.Appearance.VertLine.Options.UseBackColor = true;
            this.gvwEquipFuel.Appearance.VertLine.Options.UseFont = true;
            this.gvwEquipFuel.Appearance.VertLine.Options.UseForeColor = true;
            }
    }
}

namespace NorlaVio.UserInterface
{
    partial class CRUDCustomer
    {

        #region Windows Form Designer generated code

        /// <summary>
        /// Required method for Designer support - do not modify
        /// the contents of this method with the code editor.
        /// </summary>
        private void InitializeComponent()
        {
            this.components = new System.ComponentModel.Container();
            DevExpress.Utils.SuperToolTip superToolTip1 = new DevExpress.Utils.SuperToolTip();
            DevExpress.Utils.ToolTipTitleItem toolTipTitleItem10 = new DevExpress.Utils.ToolTipTitleItem();
            DevExpress.Utils.ToolTipItem toolTipItem10 = new DevExpress.Utils.ToolTipItem();
            DevExpress.Utils.SuperToolTip superToolTip2 = new DevExpress.Utils.SuperToolTip();
            DevExpress.Utils.ToolTipTitleItem toolTipTitleItem11 = new DevExpress.Utils.ToolTipTitleItem();
            DevExpress.Utils.ToolTipItem toolTipItem11 = new DevExpress.Utils.ToolTipItem();
            DevExpress.Utils.SuperToolTip superToolTip3 = new DevExpress.Utils.SuperToolTip();
            DevExpress.Utils.ToolTipTitleItem toolTipTitleItem12 = new DevExpress.Utils.ToolTipTitleItem();
            DevExpress.Utils.ToolTipItem toolTipItem12 = new DevExpress.Utils.ToolTipItem();
            DevExpress.Utils.SuperToolTip superToolTip4 = new DevExpress.Utils.SuperToolTip();
            DevExpress.Utils.ToolTipTitleItem toolTipTitleItem13 = new DevExpress.Utils.ToolTipTitleItem();
            DevExpress.Utils.ToolTipItem toolTipItem13 = new DevExpress.Utils.ToolTipItem();
            DevExpress.Utils.SuperToolTip superToolTip5 = new DevExpress.Utils.SuperToolTip();
            DevExpress.Utils.ToolTipTitleItem toolTipTitleItem14 = new DevExpress.Utils.ToolTipTitleItem();
            DevExpress.Utils.ToolTipItem toolTipItem14 = new DevExpress.Utils.ToolTipItem();
            DevExpress.Utils.ToolTipSeparatorItem toolTipSeparatorItem5 = new DevExpress.Utils.ToolTipSeparatorItem();
            DevExpress.Utils.ToolTipTitleItem toolTipTitleItem15 = new DevExpress.Utils.ToolTipTitleItem();
            DevExpress.Utils.SuperToolTip superToolTip6 = new DevExpress.Utils.SuperToolTip();
            DevExpress.Utils.ToolTipTitleItem toolTipTitleItem16 = new DevExpress.Utils.ToolTipTitleItem();
            DevExpress.Utils.ToolTipItem toolTipItem15 = new DevExpress.Utils.ToolTipItem();
            DevExpress.Utils.SuperToolTip superToolTip7 = new DevExpress.Utils.SuperToolTip();
            DevExpress.Utils.ToolTipTitleItem toolTipTitleItem17 = new DevExpress.Utils.ToolTipTitleItem();
            DevExpress.Utils.ToolTipItem toolTipItem16 = new DevExpress.Utils.ToolTipItem();
            DevExpress.Utils.SuperToolTip superToolTip8 = new DevExpress.Utils.SuperToolTip();
            DevExpress.Utils.ToolTipTitleItem toolTipTitleItem18 = new DevExpress.Utils.ToolTipTitleItem();
            DevExpress.Utils.ToolTipItem toolTipItem17 = new DevExpress.Utils.ToolTipItem();
            DevExpress.Utils.SuperToolTip superToolTip9 = new DevExpress.Utils.SuperToolTip();
            DevExpress.Utils.ToolTipTitleItem toolTipTitleItem19 = new DevExpress.Utils.ToolTipTitleItem();
            DevExpress.Utils.ToolTipItem toolTipItem18 = new DevExpress.Utils.ToolTipItem();
            DevExpress.Utils.SuperToolTip superToolTip10 = new DevExpress.Utils.SuperToolTip();
            DevExpress.Utils.ToolTipTitleItem toolTipTitleItem20 = new DevExpress.Utils.ToolTipTitleItem();
            DevExpress.Utils.ToolTipItem toolTipItem19 = new DevExpress.Utils.ToolTipItem();
            this.bsCustomer = new System.Windows.Forms.BindingSource(this.components);
            this.barManager = new DevExpress.XtraBars.BarManager(this.components);
            this.bar1 = new DevExpress.XtraBars.Bar();
            this.btnNew = new DevExpress.XtraBars.BarButtonItem();
            this.btnAddContact = new DevExpress.XtraBars.BarButtonItem();
            this.btnEdit = new DevExpress.XtraBars.BarButtonItem();
            this.btnSave = new DevExpress.XtraBars.BarButtonItem();
            this.btnDelete = new DevExpress.XtraBars.BarButtonItem();
            this.btnPrint = new DevExpress.XtraBars.BarButtonItem();
            this.btnCommAll = new DevExpress.XtraBars.BarButtonItem();
            this.btnAddAsset = new DevExpress.XtraBars.BarButtonItem();
            this.btnAddJob = new DevExpress.XtraBars.BarButtonItem();
            this.btnClose = new DevExpress.XtraBars.BarButtonItem();
            this.barDockControlTop = new DevExpress.XtraBars.BarDockControl();
            this.barDockControlBottom = new DevExpress.XtraBars.BarDockControl();
            this.barDockControlLeft = new DevExpress.XtraBars.BarDockControl();
            this.barDockControlRight = new DevExpress.XtraBars.BarDockControl();
            this.txtAccountCode = new DevExpress.XtraEditors.TextEdit();
            this.txtMainName = new DevExpress.XtraEditors.TextEdit();
            this.txtCompany = new DevExpress.XtraEditors.TextEdit();
            this.txtSurname = new DevExpress.XtraEditors.TextEdit();
            this.txtFirstNames = new DevExpress.XtraEditors.TextEdit();
            this.txtInitial = new DevExpress.XtraEditors.TextEdit();
            this.txtTitle = new DevExpress.XtraEditors.TextEdit();
            this.chkAccount = new DevExpress.XtraEditors.CheckEdit();
            this.chkCredit = new DevExpress.XtraEditors.CheckEdit();
            this.chkAccountOnHold = new DevExpress.XtraEditors.CheckEdit();
            this.chkActive = new DevExpress.XtraEditors.CheckEdit();
            this.xTabCustomers = new DevExpress.XtraTab.XtraTabControl();
            this.xtabEquipment = new DevExpress.XtraTab.XtraTabPage();
            this.xdgEquipment = new DevExpress.XtraGrid.GridControl();
            this.bsEquipment = new System.Windows.Forms.BindingSource(this.components);
            this.gvwEquipment = new DevExpress.XtraGrid.Views.Grid.GridView();
            this.colID2 = new DevExpress.XtraGrid.Columns.GridColumn();
            this.colParentID = new DevExpress.XtraGrid.Columns.GridColumn();
            this.colPlantID = new DevExpress.XtraGrid.Columns.GridColumn();
            this.colSerialNum1 = new DevExpress.XtraGrid.Columns.GridColumn();
            this.colCustomerID1 = new DevExpress.XtraGrid.Columns.GridColumn();
            this.colClientID1 = new DevExpress.XtraGrid.Columns.GridColumn();
            this.colDescrip1 = new DevExpress.XtraGrid.Columns.GridColumn();
            this.colBrand = new DevExpress.XtraGrid.Columns.GridColumn();
            this.colModel = new DevExpress.XtraGrid.Columns.GridColumn();
            this.colEquipStatus = new DevExpress.XtraGrid.Columns.GridColumn();
            this.lupEquipStatus = new DevExpress.XtraEditors.Repository.RepositoryItemLookUpEdit();
            this.bsEquipStatus = new System.Windows.Forms.BindingSource(this.components);
            this.colEquipType = new DevExpress.XtraGrid.Columns.GridColumn();
            this.colEquipCategory = new DevExpress.XtraGrid.Columns.GridColumn();
            this.colCapacity = new DevExpress.XtraGrid.Columns.GridColumn();
            this.colLocation1 = new DevExpress.XtraGrid.Columns.GridColumn();
            this.colDepartment1 = new DevExpress.XtraGrid.Columns.GridColumn();
            this.colYearManufactured = new DevExpress.XtraGrid.Columns.GridColumn();
            this.colAcquireDate = new DevExpress.XtraGrid.Columns.GridColumn();
            this.colDestroyDate = new DevExpress.XtraGrid.Columns.GridColumn();
            this.colGLCode = new DevExpress.XtraGrid.Columns.GridColumn();
            this.colCostCentre = new DevExpress.XtraGrid.Columns.GridColumn();
            this.colSubAccount = new DevExpress.XtraGrid.Columns.GridColumn();
            this.colIsVehicle = new DevExpress.XtraGrid.Columns.GridColumn();
            this.colSupplierCode = new DevExpress.XtraGrid.Columns.GridColumn();
            this.colWarrantyDuration = new DevExpress.XtraGrid.Columns.GridColumn();
            this.colWarrantyExpireDate = new DevExpress.XtraGrid.Columns.GridColumn();
            this.colWarrantyType = new DevExpress.XtraGrid.Columns.GridColumn();
            this.colLastJobNum = new DevExpress.XtraGrid.Columns.GridColumn();
            this.colLastContact = new DevExpress.XtraGrid.Columns.GridColumn();
            this.colNextContact = new DevExpress.XtraGrid.Columns.GridColumn();
            this.colMaintFrequency = new DevExpress.XtraGrid.Columns.GridColumn();
            this.colInspectionDate = new DevExpress.XtraGrid.Columns.GridColumn();
            this.colCertificationDate = new DevExpress.XtraGrid.Columns.GridColumn();
            this.colTestDate = new DevExpress.XtraGrid.Columns.GridColumn();
            this.colMachineState = new DevExpress.XtraGrid.Columns.GridColumn();
            this.colAddress = new DevExpress.XtraGrid.Columns.GridColumn();
            this.colMachineSuburb = new DevExpress.XtraGrid.Columns.GridColumn();
            this.xtabActivities = new DevExpress.XtraTab.XtraTabPage();
            this.xdgActivities = new DevExpress.XtraGrid.GridControl();
            this.bsActivities = new System.Windows.Forms.BindingSource(this.components);
            this.gvwActivities = new DevExpress.XtraGrid.Views.Grid.GridView();
            this.colID6 = new DevExpress.XtraGrid.Columns.GridColumn();
            this.colActivityDate = new DevExpress.XtraGrid.Columns.GridColumn();
            this.colActivityUser = new DevExpress.XtraGrid.Columns.GridColumn();
            this.colActivityType = new DevExpress.XtraGrid.Columns.GridColumn();
            this.colCustomerID3 = new DevExpress.XtraGrid.Columns.GridColumn();
            this.colJobID1 = new DevExpress.XtraGrid.Columns.GridColumn();
            this.lupActJob = new DevExpress.XtraEditors.Repository.RepositoryItemLookUpEdit();
            this.bsJobs = new System.Windows.Forms.BindingSource(this.components);
            this.colEquipID1 = new DevExpress.XtraGrid.Columns.GridColumn();
            this.colDetails = new DevExpress.XtraGrid.Columns.GridColumn();
            this.lupJobs = new DevExpress.XtraEditors.Repository.RepositoryItemLookUpEdit();
            this.bsJobStatus = new System.Windows.Forms.BindingSource(this.components);
            this.xtabContacts = new DevExpress.XtraTab.XtraTabPage();
            this.xdgContacts = new DevExpress.XtraGrid.GridControl();
            this.bsContacts = new System.Windows.Forms.BindingSource(this.components);
            this.gvwContacts = new DevExpress.XtraGrid.Views.Grid.GridView();
            this.colID9 = new DevExpress.XtraGrid.Columns.GridColumn();
            this.colDepartment2 = new DevExpress.XtraGrid.Columns.GridColumn();
            this.colSurname = new DevExpress.XtraGrid.Columns.GridColumn();
            this.colFirstNames = new DevExpress.XtraGrid.Columns.GridColumn();
            this.colAddr1 = new DevExpress.XtraGrid.Columns.GridColumn();
            this.colSuburb = new DevExpress.XtraGrid.Columns.GridColumn();
            this.colState = new DevExpress.XtraGrid.Columns.GridColumn();
            this.colPostCode = new DevExpress.XtraGrid.Columns.GridColumn();
            this.colWorkPhone = new DevExpress.XtraGrid.Columns.GridColumn();
            this.colMobile = new DevExpress.XtraGrid.Columns.GridColumn();
            this.colEmail = new DevExpress.XtraGrid.Columns.GridColumn();
            this.colAKA = new DevExpress.XtraGrid.Columns.GridColumn();
            this.CustomerLUP = new DevExpress.XtraEditors.Repository.RepositoryItemLookUpEdit();
            this.xtabDocs = new DevExpress.XtraTab.XtraTabPage();
            this.xdgDocs = new DevExpress.XtraGrid.GridControl();
            this.bsDocs = new System.Windows.Forms.BindingSource(this.components);
            this.gvwDocs = new DevExpress.XtraGrid.Views.Grid.GridView();
            this.colID3 = new DevExpress.XtraGrid.Columns.GridColumn();
            this.colDateIn = new DevExpress.XtraGrid.Columns.GridColumn();
            this.colFileType = new DevExpress.XtraGrid.Columns.GridColumn();
            this.colDocType = new DevExpress.XtraGrid.Columns.GridColumn();
            this.lupTypes = new DevExpress.XtraEditors.Repository.RepositoryItemLookUpEdit();
            this.colDocCategory = new DevExpress.XtraGrid.Columns.GridColumn();
            this.lupCategories = new DevExpress.XtraEditors.Repository.RepositoryItemLookUpEdit();
            this.colTitle = new DevExpress.XtraGrid.Columns.GridColumn();
            this.colDocPath = new DevExpress.XtraGrid.Columns.GridColumn();
            this.colRevision = new DevExpress.XtraGrid.Columns.GridColumn();
            this.colSupervisor1 = new DevExpress.XtraGrid.Columns.GridColumn();
            this.colDocUsed = new DevExpress.XtraGrid.Columns.GridColumn();
            this.colCustomerID2 = new DevExpress.XtraGrid.Columns.GridColumn();
            this.colEquipID = new DevExpress.XtraGrid.Columns.GridColumn();
            this.lupEquip = new DevExpress.XtraEditors.Repository.RepositoryItemLookUpEdit();
            this.colJobID = new DevExpress.XtraGrid.Columns.GridColumn();
            this.lupJob = new DevExpress.XtraEditors.Repository.RepositoryItemLookUpEdit();
            this.colJobTypeID = new DevExpress.XtraGrid.Columns.GridColumn();
            this.colChangeDate = new DevExpress.XtraGrid.Columns.GridColumn();
            this.colChangedBy = new DevExpress.XtraGrid.Columns.GridColumn();
            this.repositoryItemLookUpEdit1 = new DevExpress.XtraEditors.Repository.RepositoryItemLookUpEdit();
            this.xtabInvoices = new DevExpress.XtraTab.XtraTabPage();
            this.xdgInvoices = new DevExpress.XtraGrid.GridControl();
            this.bsInvoices = new System.Windows.Forms.BindingSource(this.components);
            this.gvwInvoices = new DevExpress.XtraGrid.Views.Grid.GridView();
            this.colID5 = new DevExpress.XtraGrid.Columns.GridColumn();
            this.colInvoiceNum = new DevExpress.XtraGrid.Columns.GridColumn();
            this.colCreditNote = new DevExpress.XtraGrid.Columns.GridColumn();
            this.colInvDate = new DevExpress.XtraGrid.Columns.GridColumn();
            this.colInvClient = new DevExpress.XtraGrid.Columns.GridColumn();
            this.colOrderNum = new DevExpress.XtraGrid.Columns.GridColumn();
            this.colQuoteNum = new DevExpress.XtraGrid.Columns.GridColumn();
            this.colMasterJobNum = new DevExpress.XtraGrid.Columns.GridColumn();
            this.colInvTotal = new DevExpress.XtraGrid.Columns.GridColumn();
            this.colInvStatus = new DevExpress.XtraGrid.Columns.GridColumn();
            this.colPaid = new DevExpress.XtraGrid.Columns.GridColumn();
            this.colBalanceOwing = new DevExpress.XtraGrid.Columns.GridColumn();
            this.colRaisedBy = new DevExpress.XtraGrid.Columns.GridColumn();
            this.colUpdateUser2 = new DevExpress.XtraGrid.Columns.GridColumn();
            this.colUpdated3 = new DevExpress.XtraGrid.Columns.GridColumn();
            this.xtabJobs = new DevExpress.XtraTab.XtraTabPage();
            this.xdgJobs = new DevExpress.XtraGrid.GridControl();
            this.gvwJobs = new DevExpress.XtraGrid.Views.Grid.GridView();
            this.colJobsJobID = new DevExpress.XtraGrid.Columns.GridColumn();
            this.colJobNum2 = new DevExpress.XtraGrid.Columns.GridColumn();
            this.gridColumn3 = new DevExpress.XtraGrid.Columns.GridColumn();
            this.repositoryItemLookUpEdit8 = new DevExpress.XtraEditors.Repository.RepositoryItemLookUpEdit();
            this.colDescrip2 = new DevExpress.XtraGrid.Columns.GridColumn();
            this.colJobType = new DevExpress.XtraGrid.Columns.GridColumn();
            this.lupJobTypes = new DevExpress.XtraEditors.Repository.RepositoryItemLookUpEdit();
            this.bsJobTypes = new System.Windows.Forms.BindingSource(this.components);
            this.colJobStatus2 = new DevExpress.XtraGrid.Columns.GridColumn();
            this.JobStatusLUP = new DevExpress.XtraEditors.Repository.RepositoryItemLookUpEdit();
            this.colResponse = new DevExpress.XtraGrid.Columns.GridColumn();
            this.colSiteAddress = new DevExpress.XtraGrid.Columns.GridColumn();
            this.colJobIn2 = new DevExpress.XtraGrid.Columns.GridColumn();
            this.gridColumn2 = new DevExpress.XtraGrid.Columns.GridColumn();
            this.colJobTakenBy = new DevExpress.XtraGrid.Columns.GridColumn();
            this.EmployeeLUP = new DevExpress.XtraEditors.Repository.RepositoryItemLookUpEdit();
            this.bsEmployees = new System.Windows.Forms.BindingSource(this.components);
            this.colAllocatedTo = new DevExpress.XtraGrid.Columns.GridColumn();
            this.colRequestedBy = new DevExpress.XtraGrid.Columns.GridColumn();
            this.colJobDate = new DevExpress.XtraGrid.Columns.GridColumn();
            this.colQteNum = new DevExpress.XtraGrid.Columns.GridColumn();
            this.colJobCharge = new DevExpress.XtraGrid.Columns.GridColumn();
            this.lupCharges = new DevExpress.XtraEditors.Repository.RepositoryItemLookUpEdit();
            this.colJobCompleted = new DevExpress.XtraGrid.Columns.GridColumn();
            this.lupDepts = new DevExpress.XtraEditors.Repository.RepositoryItemLookUpEdit();
            this.lupOperators = new DevExpress.XtraEditors.Repository.RepositoryItemLookUpEdit();
            this.lupEmployer = new DevExpress.XtraEditors.Repository.RepositoryItemLookUpEdit();
            this.lupCrews = new DevExpress.XtraEditors.Repository.RepositoryItemLookUpEdit();
            this.lupShift = new DevExpress.XtraEditors.Repository.RepositoryItemLookUpEdit();
            this.repositoryItemLookUpEdit10 = new DevExpress.XtraEditors.Repository.RepositoryItemLookUpEdit();
            this.xtabMisc = new DevExpress.XtraTab.XtraTabPage();
            this.btnCC = new DevExpress.XtraEditors.SimpleButton();
            this.lblCurrent = new DevExpress.XtraEditors.LabelControl();
            this.lblCCNum = new DevExpress.XtraEditors.LabelControl();
            this.cbPricing = new DevExpress.XtraEditors.ComboBoxEdit();
            this.lblLastUpdated = new DevExpress.XtraEditors.LabelControl();
            this.txtLat = new DevExpress.XtraEditors.TextEdit();
            this.txtLong = new DevExpress.XtraEditors.TextEdit();
            this.grpUpdated = new DevExpress.XtraEditors.GroupControl();
            this.xcbUser = new DevExpress.XtraEditors.LookUpEdit();
            this.dateUpdated = new DevExpress.XtraEditors.DateEdit();
            this.labelControl27 = new DevExpress.XtraEditors.LabelControl();
            this.labelControl20 = new DevExpress.XtraEditors.LabelControl();
            this.labelControl35 = new DevExpress.XtraEditors.LabelControl();
            this.labelControl22 = new DevExpress.XtraEditors.LabelControl();
            this.labelControl34 = new DevExpress.XtraEditors.LabelControl();
            this.labelControl36 = new DevExpress.XtraEditors.LabelControl();
            this.labelControl21 = new DevExpress.XtraEditors.LabelControl();
            this.labelControl32 = new DevExpress.XtraEditors.LabelControl();
            this.labelControl19 = new DevExpress.XtraEditors.LabelControl();
            this.xcbSiteConditions = new DevExpress.XtraEditors.LookUpEdit();
            this.bsSiteCondition = new System.Windows.Forms.BindingSource(this.components);
            this.xcbMarketType = new DevExpress.XtraEditors.LookUpEdit();
            this.bsMarketTypes = new System.Windows.Forms.BindingSource(this.components);
            this.xcbCustCategory = new DevExpress.XtraEditors.LookUpEdit();
            this.bsCustCategory = new System.Windows.Forms.BindingSource(this.components);
            this.xcbCustType = new DevExpress.XtraEditors.LookUpEdit();
            this.bsCustTypes = new System.Windows.Forms.BindingSource(this.components);
            this.xcbGLAccount = new DevExpress.XtraEditors.LookUpEdit();
            this.bsGLCodes = new System.Windows.Forms.BindingSource(this.components);
            this.xcbPayTypes = new DevExpress.XtraEditors.LookUpEdit();
            this.bsPayTypes = new System.Windows.Forms.BindingSource(this.components);
            this.xtabNotes = new DevExpress.XtraTab.XtraTabPage();
            this.labelControl26 = new DevExpress.XtraEditors.LabelControl();
            this.labelControl25 = new DevExpress.XtraEditors.LabelControl();
            this.memoComments = new DevExpress.XtraEditors.MemoEdit();
            this.memoNotes = new DevExpress.XtraEditors.MemoEdit();
            this.xtabOpportunities = new DevExpress.XtraTab.XtraTabPage();
            this.xdgOpportunities = new DevExpress.XtraGrid.GridControl();
            this.bsOpportunities = new System.Windows.Forms.BindingSource(this.components);
            this.gvwOpportunities = new DevExpress.XtraGrid.Views.Grid.GridView();
            this.colID7 = new DevExpress.XtraGrid.Columns.GridColumn();
            this.colOpportunityType = new DevExpress.XtraGrid.Columns.GridColumn();
            this.colVisitDate = new DevExpress.XtraGrid.Columns.GridColumn();
            this.colEmpID = new DevExpress.XtraGrid.Columns.GridColumn();
            this.lupEmps = new DevExpress.XtraEditors.Repository.RepositoryItemLookUpEdit();
            this.colContactID = new DevExpress.XtraGrid.Columns.GridColumn();
            this.colNotes1 = new DevExpress.XtraGrid.Columns.GridColumn();
            this.colFollowUpDate = new DevExpress.XtraGrid.Columns.GridColumn();
            this.colCustomerID4 = new DevExpress.XtraGrid.Columns.GridColumn();
            this.colJobID2 = new DevExpress.XtraGrid.Columns.GridColumn();
            this.colEquipID2 = new DevExpress.XtraGrid.Columns.GridColumn();
            this.colId8 = new DevExpress.XtraGrid.Columns.GridColumn();
            this.colUpdated4 = new DevExpress.XtraGrid.Columns.GridColumn();
            this.colUpdatedBy2 = new DevExpress.XtraGrid.Columns.GridColumn();
            this.xtabOrders = new DevExpress.XtraTab.XtraTabPage();
            this.xdgOrders = new DevExpress.XtraGrid.GridControl();
            this.bsCustomerOrders = new System.Windows.Forms.BindingSource(this.components);
            this.gvwOrders = new DevExpress.XtraGrid.Views.Grid.GridView();
            this.colID1 = new DevExpress.XtraGrid.Columns.GridColumn();
            this.colOrderNum1 = new DevExpress.XtraGrid.Columns.GridColumn();
            this.colOrderDate = new DevExpress.XtraGrid.Columns.GridColumn();
            this.colAmount = new DevExpress.XtraGrid.Columns.GridColumn();
            this.colProjectID = new DevExpress.XtraGrid.Columns.GridColumn();
            this.lupProject = new DevExpress.XtraEditors.Repository.RepositoryItemLookUpEdit();
            this.bsProjects = new System.Windows.Forms.BindingSource(this.components);
            this.colJobID3 = new DevExpress.XtraGrid.Columns.GridColumn();
            this.lupJob2 = new DevExpress.XtraEditors.Repository.RepositoryItemLookUpEdit();
            this.colComments = new DevExpress.XtraGrid.Columns.GridColumn();
            this.repositoryItemLookUpEdit3 = new DevExpress.XtraEditors.Repository.RepositoryItemLookUpEdit();
            this.repositoryItemLookUpEdit2 = new DevExpress.XtraEditors.Repository.RepositoryItemLookUpEdit();
            this.repositoryItemLookUpEdit4 = new DevExpress.XtraEditors.Repository.RepositoryItemLookUpEdit();
            this.xtabCommunications = new DevExpress.XtraTab.XtraTabPage();
            this.xdgPhoneCalls = new DevExpress.XtraGrid.GridControl();
            this.bsPhoneCalls = new System.Windows.Forms.BindingSource(this.components);
            this.gvwPhoneCalls = new DevExpress.XtraGrid.Views.Grid.GridView();
            this.colID = new DevExpress.XtraGrid.Columns.GridColumn();
            this.colCallDate = new DevExpress.XtraGrid.Columns.GridColumn();
            this.colCallIn = new DevExpress.XtraGrid.Columns.GridColumn();
            this.colCallParty = new DevExpress.XtraGrid.Columns.GridColumn();
            this.colPhoneNumber = new DevExpress.XtraGrid.Columns.GridColumn();
            this.colTakenBy = new DevExpress.XtraGrid.Columns.GridColumn();
            this.lupAnsweredBy = new DevExpress.XtraEditors.Repository.RepositoryItemLookUpEdit();
            this.colReferredTo = new DevExpress.XtraGrid.Columns.GridColumn();
            this.colDuration = new DevExpress.XtraGrid.Columns.GridColumn();
            this.colCallPriority = new DevExpress.XtraGrid.Columns.GridColumn();
            this.colCallStatus = new DevExpress.XtraGrid.Columns.GridColumn();
            this.lupCallStatus = new DevExpress.XtraEditors.Repository.RepositoryItemLookUpEdit();
            this.bsCallStatus = new System.Windows.Forms.BindingSource(this.components);
            this.colCallNotes = new DevExpress.XtraGrid.Columns.GridColumn();
            this.colJobID4 = new DevExpress.XtraGrid.Columns.GridColumn();
            this.lupCallJobs = new DevExpress.XtraEditors.Repository.RepositoryItemLookUpEdit();
            this.repositoryItemLookUpEdit7 = new DevExpress.XtraEditors.Repository.RepositoryItemLookUpEdit();
            this.repositoryItemLookUpEdit9 = new DevExpress.XtraEditors.Repository.RepositoryItemLookUpEdit();
            this.repositoryItemLookUpEdit6 = new DevExpress.XtraEditors.Repository.RepositoryItemLookUpEdit();
            this.repositoryItemLookUpEdit5 = new DevExpress.XtraEditors.Repository.RepositoryItemLookUpEdit();
            this.xtabProjects = new DevExpress.XtraTab.XtraTabPage();
            this.xdgProjects = new DevExpress.XtraGrid.GridControl();
            this.gvwProjects = new DevExpress.XtraGrid.Views.Grid.GridView();
            this.gridColumn1 = new DevExpress.XtraGrid.Columns.GridColumn();
            this.colProjectNum = new DevExpress.XtraGrid.Columns.GridColumn();
            this.colDateRaised = new DevExpress.XtraGrid.Columns.GridColumn();
            this.colDescription = new DevExpress.XtraGrid.Columns.GridColumn();
            this.colContactName = new DevExpress.XtraGrid.Columns.GridColumn();
            this.lupContacts = new DevExpress.XtraEditors.Repository.RepositoryItemLookUpEdit();
            this.colTargetCompletion = new DevExpress.XtraGrid.Columns.GridColumn();
            this.colFinishDate = new DevExpress.XtraGrid.Columns.GridColumn();
            this.lupClients = new DevExpress.XtraEditors.Repository.RepositoryItemLookUpEdit();
            this.bsClients = new System.Windows.Forms.BindingSource(this.components);
            this.lupSupervisor = new DevExpress.XtraEditors.Repository.RepositoryItemLookUpEdit();
            this.labelControl1 = new DevExpress.XtraEditors.LabelControl();
            this.labelControl2 = new DevExpress.XtraEditors.LabelControl();
            this.labelControl3 = new DevExpress.XtraEditors.LabelControl();
            this.labelControl4 = new DevExpress.XtraEditors.LabelControl();
            this.labelControl5 = new DevExpress.XtraEditors.LabelControl();
            this.labelControl6 = new DevExpress.XtraEditors.LabelControl();
            this.labelControl7 = new DevExpress.XtraEditors.LabelControl();
            this.groupControl1 = new DevExpress.XtraEditors.GroupControl();
            this.btnSMS = new DevExpress.XtraEditors.SimpleButton();
            this.labelControl17 = new DevExpress.XtraEditors.LabelControl();
            this.labelControl15 = new DevExpress.XtraEditors.LabelControl();
            this.labelControl14 = new DevExpress.XtraEditors.LabelControl();
            this.labelControl13 = new DevExpress.XtraEditors.LabelControl();
            this.labelControl12 = new DevExpress.XtraEditors.LabelControl();
            this.txtWorkPhone = new DevExpress.XtraEditors.TextEdit();
            this.txtHomePhone = new DevExpress.XtraEditors.TextEdit();
            this.txtMobile = new DevExpress.XtraEditors.TextEdit();
            this.txtFax = new DevExpress.XtraEditors.TextEdit();
            this.txtInternational = new DevExpress.XtraEditors.TextEdit();
            this.labelControl16 = new DevExpress.XtraEditors.LabelControl();
            this.txtEmail = new DevExpress.XtraEditors.TextEdit();
            this.txtSkype = new DevExpress.XtraEditors.TextEdit();
            this.labelControl23 = new DevExpress.XtraEditors.LabelControl();
            this.txtTwitter = new DevExpress.XtraEditors.TextEdit();
            this.labelControl24 = new DevExpress.XtraEditors.LabelControl();
            this.btnTwitter = new DevExpress.XtraEditors.SimpleButton();
            this.grpAddress = new DevExpress.XtraEditors.GroupControl();
            this.cbState = new DevExpress.XtraEditors.ComboBoxEdit();
            this.labelControl11 = new DevExpress.XtraEditors.LabelControl();
            this.labelControl10 = new DevExpress.XtraEditors.LabelControl();
            this.labelControl18 = new DevExpress.XtraEditors.LabelControl();
            this.labelControl9 = new DevExpress.XtraEditors.LabelControl();
            this.labelControl8 = new DevExpress.XtraEditors.LabelControl();
            this.txtAddr1 = new DevExpress.XtraEditors.TextEdit();
            this.txtAddr2 = new DevExpress.XtraEditors.TextEdit();
            this.txtSuburb = new DevExpress.XtraEditors.TextEdit();
            this.txtPostCode = new DevExpress.XtraEditors.TextEdit();
            this.txtCountry = new DevExpress.XtraEditors.TextEdit();
            this.labelControl28 = new DevExpress.XtraEditors.LabelControl();
            this.txtCustCode = new DevExpress.XtraEditors.TextEdit();
            this.labelControl29 = new DevExpress.XtraEditors.LabelControl();
            this.labelControl30 = new DevExpress.XtraEditors.LabelControl();
            this.txtClientCode = new DevExpress.XtraEditors.TextEdit();
            this.labelControl31 = new DevExpress.XtraEditors.LabelControl();
            this.xcbClients = new DevExpress.XtraEditors.LookUpEdit();
            this.txtWebURL = new DevExpress.XtraEditors.TextEdit();
            this.labelControl33 = new DevExpress.XtraEditors.LabelControl();
            this.btnWebURL = new DevExpress.XtraEditors.SimpleButton();
            this.btnEmail = new DevExpress.XtraEditors.SimpleButton();
            this.btnSkype = new DevExpress.XtraEditors.SimpleButton();
            this.btnSynopsis = new DevExpress.XtraEditors.SimpleButton();
            this.btnMap = new DevExpress.XtraEditors.SimpleButton();
            ((System.ComponentModel.ISupportInitialize)(this.bsCustomer)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.barManager)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.txtAccountCode.Properties)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.txtMainName.Properties)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.txtCompany.Properties)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.txtSurname.Properties)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.txtFirstNames.Properties)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.txtInitial.Properties)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.txtTitle.Properties)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.chkAccount.Properties)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.chkCredit.Properties)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.chkAccountOnHold.Properties)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.chkActive.Properties)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.xTabCustomers)).BeginInit();
            this.xTabCustomers.SuspendLayout();
            this.xtabEquipment.SuspendLayout();
            ((System.ComponentModel.ISupportInitialize)(this.xdgEquipment)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.bsEquipment)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.gvwEquipment)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.lupEquipStatus)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.bsEquipStatus)).BeginInit();
            this.xtabActivities.SuspendLayout();
            ((System.ComponentModel.ISupportInitialize)(this.xdgActivities)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.bsActivities)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.gvwActivities)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.lupActJob)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.bsJobs)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.lupJobs)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.bsJobStatus)).BeginInit();
            this.xtabContacts.SuspendLayout();
            ((System.ComponentModel.ISupportInitialize)(this.xdgContacts)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.bsContacts)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.gvwContacts)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.CustomerLUP)).BeginInit();
            this.xtabDocs.SuspendLayout();
            ((System.ComponentModel.ISupportInitialize)(this.xdgDocs)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.bsDocs)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.gvwDocs)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.lupTypes)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.lupCategories)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.lupEquip)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.lupJob)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.repositoryItemLookUpEdit1)).BeginInit();
            this.xtabInvoices.SuspendLayout();
            ((System.ComponentModel.ISupportInitialize)(this.xdgInvoices)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.bsInvoices)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.gvwInvoices)).BeginInit();
            this.xtabJobs.SuspendLayout();
            ((System.ComponentModel.ISupportInitialize)(this.xdgJobs)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.gvwJobs)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.repositoryItemLookUpEdit8)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.lupJobTypes)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.bsJobTypes)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.JobStatusLUP)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.EmployeeLUP)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.bsEmployees)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.lupCharges)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.lupDepts)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.lupOperators)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.lupEmployer)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.lupCrews)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.lupShift)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.repositoryItemLookUpEdit10)).BeginInit();
            this.xtabMisc.SuspendLayout();
            ((System.ComponentModel.ISupportInitialize)(this.cbPricing.Properties)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.txtLat.Properties)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.txtLong.Properties)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.grpUpdated)).BeginInit();
            this.grpUpdated.SuspendLayout();
            ((System.ComponentModel.ISupportInitialize)(this.xcbUser.Properties)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.dateUpdated.Properties.CalendarTimeProperties)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.dateUpdated.Properties)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.xcbSiteConditions.Properties)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.bsSiteCondition)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.xcbMarketType.Properties)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.bsMarketTypes)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.xcbCustCategory.Properties)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.bsCustCategory)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.xcbCustType.Properties)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.bsCustTypes)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.xcbGLAccount.Properties)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.bsGLCodes)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.xcbPayTypes.Properties)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.bsPayTypes)).BeginInit();
            this.xtabNotes.SuspendLayout();
            ((System.ComponentModel.ISupportInitialize)(this.memoComments.Properties)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.memoNotes.Properties)).BeginInit();
            this.xtabOpportunities.SuspendLayout();
            ((System.ComponentModel.ISupportInitialize)(this.xdgOpportunities)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.bsOpportunities)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.gvwOpportunities)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.lupEmps)).BeginInit();
            this.xtabOrders.SuspendLayout();
            ((System.ComponentModel.ISupportInitialize)(this.xdgOrders)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.bsCustomerOrders)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.gvwOrders)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.lupProject)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.bsProjects)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.lupJob2)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.repositoryItemLookUpEdit3)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.repositoryItemLookUpEdit2)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.repositoryItemLookUpEdit4)).BeginInit();
            this.xtabCommunications.SuspendLayout();
            ((System.ComponentModel.ISupportInitialize)(this.xdgPhoneCalls)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.bsPhoneCalls)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.gvwPhoneCalls)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.lupAnsweredBy)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.lupCallStatus)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.bsCallStatus)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.lupCallJobs)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.repositoryItemLookUpEdit7)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.repositoryItemLookUpEdit9)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.repositoryItemLookUpEdit6)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.repositoryItemLookUpEdit5)).BeginInit();
            this.xtabProjects.SuspendLayout();
            ((System.ComponentModel.ISupportInitialize)(this.xdgProjects)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.gvwProjects)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.lupContacts)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.lupClients)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.bsClients)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.lupSupervisor)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.groupControl1)).BeginInit();
            this.groupControl1.SuspendLayout();
            ((System.ComponentModel.ISupportInitialize)(this.txtWorkPhone.Properties)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.txtHomePhone.Properties)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.txtMobile.Properties)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.txtFax.Properties)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.txtInternational.Properties)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.txtEmail.Properties)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.txtSkype.Properties)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.txtTwitter.Properties)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.grpAddress)).BeginInit();
            this.grpAddress.SuspendLayout();
            ((System.ComponentModel.ISupportInitialize)(this.cbState.Properties)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.txtAddr1.Properties)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.txtAddr2.Properties)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.txtSuburb.Properties)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.txtPostCode.Properties)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.txtCountry.Properties)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.txtCustCode.Properties)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.txtClientCode.Properties)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.xcbClients.Properties)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.txtWebURL.Properties)).BeginInit();
            this.SuspendLayout();
            // 
            // bsCustomer
            // 
            this.bsCustomer.DataSource = typeof(NorlaVio.BusinessEntities.Customer);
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
            this.btnCommAll,
            this.btnAddJob,
            this.btnAddContact,
            this.btnAddAsset});
            this.barManager.MaxItemId = 10;
            // 
            // bar1
            // 
            this.bar1.BarName = "Tools";
            this.bar1.DockCol = 0;
            this.bar1.DockRow = 0;
            this.bar1.DockStyle = DevExpress.XtraBars.BarDockStyle.Top;
            this.bar1.LinksPersistInfo.AddRange(new DevExpress.XtraBars.LinkPersistInfo[] {
            new DevExpress.XtraBars.LinkPersistInfo(this.btnNew),
            new DevExpress.XtraBars.LinkPersistInfo(this.btnAddContact),
            new DevExpress.XtraBars.LinkPersistInfo(this.btnEdit),
            new DevExpress.XtraBars.LinkPersistInfo(this.btnSave),
            new DevExpress.XtraBars.LinkPersistInfo(this.btnDelete),
            new DevExpress.XtraBars.LinkPersistInfo(this.btnPrint),
            new DevExpress.XtraBars.LinkPersistInfo(this.btnCommAll, true),
            new DevExpress.XtraBars.LinkPersistInfo(this.btnAddAsset),
            new DevExpress.XtraBars.LinkPersistInfo(this.btnAddJob),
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
            this.btnNew.Glyph = global::NorlaVio.UserInterface.Properties.Resources.addfile_16x16;
            this.btnNew.Id = 0;
            this.btnNew.ItemShortcut = new DevExpress.XtraBars.BarShortcut(((int)(System.Windows.Forms.Keys.N | System.Windows.Forms.Keys.Control)));
            this.btnNew.LargeGlyph = global::NorlaVio.UserInterface.Properties.Resources.addfile_32x32;
            this.btnNew.Name = "btnNew";
            toolTipTitleItem10.Text = "Add new customer";
            toolTipItem10.LeftIndent = 6;
            toolTipItem10.Text = "Add a new Customer to the database\r\n";
            superToolTip1.Items.Add(toolTipTitleItem10);
            superToolTip1.Items.Add(toolTipItem10);
            this.btnNew.SuperTip = superToolTip1;
            this.btnNew.ItemClick += new DevExpress.XtraBars.ItemClickEventHandler(this.btnAdd_ItemClick);
            // 
            // btnAddContact
            // 
            this.btnAddContact.Caption = "Add Contact";
            this.btnAddContact.Glyph = global::NorlaVio.UserInterface.Properties.Resources.AddContact16;
            this.btnAddContact.Id = 8;
            this.btnAddContact.Name = "btnAddContact";
            toolTipTitleItem11.Text = "Add Contact";
            toolTipItem11.LeftIndent = 6;
            toolTipItem11.Text = "Add a new contact for this customer";
            superToolTip2.Items.Add(toolTipTitleItem11);
            superToolTip2.Items.Add(toolTipItem11);
            this.btnAddContact.SuperTip = superToolTip2;
            this.btnAddContact.ItemClick += new DevExpress.XtraBars.ItemClickEventHandler(this.btnAddContact_ItemClick);
            // 
            // btnEdit
            // 
            this.btnEdit.Caption = "Edit";
            this.btnEdit.Glyph = global::NorlaVio.UserInterface.Properties.Resources.edit_16x16;
            this.btnEdit.Id = 1;
            this.btnEdit.ItemShortcut = new DevExpress.XtraBars.BarShortcut(((int)(System.Windows.Forms.Keys.E | System.Windows.Forms.Keys.Control)));
            this.btnEdit.LargeGlyph = global::NorlaVio.UserInterface.Properties.Resources.edit_32x32;
            this.btnEdit.Name = "btnEdit";
            toolTipTitleItem12.Text = "Update\r\n";
            toolTipItem12.LeftIndent = 6;
            toolTipItem12.Text = "Modify the details of this customer";
            superToolTip3.Items.Add(toolTipTitleItem12);
            superToolTip3.Items.Add(toolTipItem12);
            this.btnEdit.SuperTip = superToolTip3;
            this.btnEdit.ItemClick += new DevExpress.XtraBars.ItemClickEventHandler(this.btnEdit_ItemClick);
            // 
            // btnSave
            // 
            this.btnSave.Caption = "Save";
            this.btnSave.Glyph = global::NorlaVio.UserInterface.Properties.Resources.save_16x16;
            this.btnSave.Id = 3;
            this.btnSave.ItemShortcut = new DevExpress.XtraBars.BarShortcut(((int)(System.Windows.Forms.Keys.S | System.Windows.Forms.Keys.Control)));
            this.btnSave.LargeGlyph = global::NorlaVio.UserInterface.Properties.Resources.save_32x32;
            this.btnSave.Name = "btnSave";
            toolTipTitleItem13.Text = "Save";
            toolTipItem13.LeftIndent = 6;
            toolTipItem13.Text = "Save any changes to this customer\'s details";
            superToolTip4.Items.Add(toolTipTitleItem13);
            superToolTip4.Items.Add(toolTipItem13);
            this.btnSave.SuperTip = superToolTip4;
            this.btnSave.Visibility = DevExpress.XtraBars.BarItemVisibility.OnlyInMenus;
            this.btnSave.ItemClick += new DevExpress.XtraBars.ItemClickEventHandler(this.btnSave_ItemClick);
            // 
            // btnDelete
            // 
            this.btnDelete.Caption = "Delete";
            this.btnDelete.Glyph = global::NorlaVio.UserInterface.Properties.Resources.cancel_16x16;
            this.btnDelete.Id = 2;
            this.btnDelete.ItemShortcut = new DevExpress.XtraBars.BarShortcut(((int)(System.Windows.Forms.Keys.D | System.Windows.Forms.Keys.Control)));
            this.btnDelete.LargeGlyph = global::NorlaVio.UserInterface.Properties.Resources.cancel_32x32;
            this.btnDelete.Name = "btnDelete";
            toolTipTitleItem14.Text = "Delete";
            toolTipItem14.LeftIndent = 6;
            toolTipItem14.Text = "Delete this customer.";
            toolTipTitleItem15.LeftIndent = 6;
            toolTipTitleItem15.Text = "WARNING!\r\nThis is a permanent action.";
            superToolTip5.Items.Add(toolTipTitleItem14);
            superToolTip5.Items.Add(toolTipItem14);
            superToolTip5.Items.Add(toolTipSeparatorItem5);
            superToolTip5.Items.Add(toolTipTitleItem15);
            this.btnDelete.SuperTip = superToolTip5;
            this.btnDelete.ItemClick += new DevExpress.XtraBars.ItemClickEventHandler(this.btnDelete_ItemClick);
            // 
            // btnPrint
            // 
            this.btnPrint.Caption = "Print";
            this.btnPrint.Glyph = global::NorlaVio.UserInterface.Properties.Resources.print_16x16;
            this.btnPrint.Id = 4;
            this.btnPrint.ItemShortcut = new DevExpress.XtraBars.BarShortcut(((int)(System.Windows.Forms.Keys.P | System.Windows.Forms.Keys.Control)));
            this.btnPrint.LargeGlyph = global::NorlaVio.UserInterface.Properties.Resources.print_32x32;
            this.btnPrint.Name = "btnPrint";
            toolTipTitleItem16.Text = "Print";
            toolTipItem15.LeftIndent = 6;
            toolTipItem15.Text = "Print a Profile Report for this customer";
            superToolTip6.Items.Add(toolTipTitleItem16);
            superToolTip6.Items.Add(toolTipItem15);
            this.btnPrint.SuperTip = superToolTip6;
            this.btnPrint.ItemClick += new DevExpress.XtraBars.ItemClickEventHandler(this.btnPrint_ItemClick);
            // 
            // btnCommAll
            // 
            this.btnCommAll.Caption = "Broadcast";
            this.btnCommAll.Glyph = global::NorlaVio.UserInterface.Properties.Resources.announcement_16x16;
            this.btnCommAll.Id = 6;
            this.btnCommAll.LargeGlyph = global::NorlaVio.UserInterface.Properties.Resources.announcement_32x32;
            this.btnCommAll.Name = "btnCommAll";
            toolTipTitleItem17.Text = "Communicate!";
            toolTipItem16.LeftIndent = 6;
            toolTipItem16.Text = "Send a message via various methods to this customer.";
            superToolTip7.Items.Add(toolTipTitleItem17);
            superToolTip7.Items.Add(toolTipItem16);
            this.btnCommAll.SuperTip = superToolTip7;
            this.btnCommAll.Visibility = DevExpress.XtraBars.BarItemVisibility.OnlyInMenus;
            this.btnCommAll.ItemClick += new DevExpress.XtraBars.ItemClickEventHandler(this.btnCommAll_ItemClick);
            // 
            // btnAddAsset
            // 
            this.btnAddAsset.Caption = "Add Asset";
            this.btnAddAsset.Glyph = global::NorlaVio.UserInterface.Properties.Resources.BrowseEquip24;
            this.btnAddAsset.Id = 9;
            this.btnAddAsset.ItemShortcut = new DevExpress.XtraBars.BarShortcut(((int)(System.Windows.Forms.Keys.Q | System.Windows.Forms.Keys.Control)));
            this.btnAddAsset.Name = "btnAddAsset";
            toolTipTitleItem18.Text = "Add new Equipment";
            toolTipItem17.LeftIndent = 6;
            toolTipItem17.Text = "Add an equipment item for this customer.";
            superToolTip8.Items.Add(toolTipTitleItem18);
            superToolTip8.Items.Add(toolTipItem17);
            this.btnAddAsset.SuperTip = superToolTip8;
            this.btnAddAsset.ItemClick += new DevExpress.XtraBars.ItemClickEventHandler(this.btnAddEquipment_ItemClick);
            // 
            // btnAddJob
            // 
            this.btnAddJob.Caption = "Add Job";
            this.btnAddJob.Glyph = global::NorlaVio.UserInterface.Properties.Resources.Work16;
            this.btnAddJob.Id = 7;
            this.btnAddJob.ItemShortcut = new DevExpress.XtraBars.BarShortcut(((int)(System.Windows.Forms.Keys.J | System.Windows.Forms.Keys.Control)));
            this.btnAddJob.Name = "btnAddJob";
            toolTipTitleItem19.Text = "Add Job";
            toolTipItem18.LeftIndent = 6;
            toolTipItem18.Text = "Add a new job for this customer.";
            superToolTip9.Items.Add(toolTipTitleItem19);
            superToolTip9.Items.Add(toolTipItem18);
            this.btnAddJob.SuperTip = superToolTip9;
            this.btnAddJob.ItemClick += new DevExpress.XtraBars.ItemClickEventHandler(this.btnAddJob_ItemClick);
            // 
            // btnClose
            // 
            this.btnClose.Alignment = DevExpress.XtraBars.BarItemLinkAlignment.Right;
            this.btnClose.Caption = "Close";
            this.btnClose.Glyph = global::NorlaVio.UserInterface.Properties.Resources.close_32x32;
            this.btnClose.Id = 10;
            this.btnClose.ItemShortcut = new DevExpress.XtraBars.BarShortcut(((int)(System.Windows.Forms.Keys.X | System.Windows.Forms.Keys.Control)));
            this.btnClose.Name = "btnClose";
            toolTipTitleItem20.Text = "Exit\r\n";
            toolTipItem19.LeftIndent = 6;
            toolTipItem19.Text = "Close this form";
            superToolTip10.Items.Add(toolTipTitleItem20);
            superToolTip10.Items.Add(toolTipItem19);
            this.btnClose.SuperTip = superToolTip10;
            this.btnClose.ItemClick += new DevExpress.XtraBars.ItemClickEventHandler(this.btnClose_ItemClick);
            // 
            // barDockControlTop
            // 
            this.barDockControlTop.CausesValidation = false;
            this.barDockControlTop.Dock = System.Windows.Forms.DockStyle.Top;
            this.barDockControlTop.Location = new System.Drawing.Point(0, 0);
            this.barDockControlTop.Size = new System.Drawing.Size(713, 42);
            // 
            // barDockControlBottom
            // 
            this.barDockControlBottom.CausesValidation = false;
            this.barDockControlBottom.Dock = System.Windows.Forms.DockStyle.Bottom;
            this.barDockControlBottom.Location = new System.Drawing.Point(0, 703);
            this.barDockControlBottom.Size = new System.Drawing.Size(713, 0);
            // 
            // barDockControlLeft
            // 
            this.barDockControlLeft.CausesValidation = false;
            this.barDockControlLeft.Dock = System.Windows.Forms.DockStyle.Left;
            this.barDockControlLeft.Location = new System.Drawing.Point(0, 42);
            this.barDockControlLeft.Size = new System.Drawing.Size(0, 661);
            // 
            // barDockControlRight
            // 
            this.barDockControlRight.CausesValidation = false;
            this.barDockControlRight.Dock = System.Windows.Forms.DockStyle.Right;
            this.barDockControlRight.Location = new System.Drawing.Point(713, 42);
            this.barDockControlRight.Size = new System.Drawing.Size(0, 661);
            // 
            // txtAccountCode
            // 
            this.txtAccountCode.EditValue = " ";
            this.txtAccountCode.Location = new System.Drawing.Point(89, 53);
            this.txtAccountCode.MenuManager = this.barManager;
            this.txtAccountCode.Name = "txtAccountCode";
            this.txtAccountCode.Properties.Appearance.ForeColor = System.Drawing.Color.FromArgb(((int)(((byte)(0)))), ((int)(((byte)(0)))), ((int)(((byte)(192)))));
            this.txtAccountCode.Properties.Appearance.Options.UseForeColor = true;
            this.txtAccountCode.Properties.AppearanceFocused.BackColor = System.Drawing.Color.FromArgb(((int)(((byte)(192)))), ((int)(((byte)(255)))), ((int)(((byte)(255)))));
            this.txtAccountCode.Properties.AppearanceFocused.Options.UseBackColor = true;
            this.txtAccountCode.Properties.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper;
            this.txtAccountCode.Properties.ReadOnly = true;
            this.txtAccountCode.Size = new System.Drawing.Size(77, 20);
            this.txtAccountCode.TabIndex = 1;
            // 
            // txtMainName
            // 
            this.txtMainName.EditValue = " ";
            this.txtMainName.Location = new System.Drawing.Point(94, 119);
            this.txtMainName.MenuManager = this.barManager;
            this.txtMainName.Name = "txtMainName";
            this.txtMainName.Properties.Appearance.Font = new System.Drawing.Font("Tahoma", 8.25F, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.txtMainName.Properties.Appearance.Options.UseFont = true;
            this.txtMainName.Properties.AppearanceFocused.BackColor = System.Drawing.Color.FromArgb(((int)(((byte)(192)))), ((int)(((byte)(255)))), ((int)(((byte)(255)))));
            this.txtMainName.Properties.AppearanceFocused.Options.UseBackColor = true;
            this.txtMainName.Properties.ReadOnly = true;
            this.txtMainName.Size = new System.Drawing.Size(296, 20);
            this.txtMainName.TabIndex = 6;
            // 
            // txtCompany
            // 
            this.txtCompany.EditValue = " ";
            this.txtCompany.Location = new System.Drawing.Point(94, 143);
            this.txtCompany.MenuManager = this.barManager;
            this.txtCompany.Name = "txtCompany";
            this.txtCompany.Properties.AppearanceFocused.BackColor = System.Drawing.Color.FromArgb(((int)(((byte)(192)))), ((int)(((byte)(255)))), ((int)(((byte)(255)))));
            this.txtCompany.Properties.AppearanceFocused.Options.UseBackColor = true;
            this.txtCompany.Properties.ReadOnly = true;
            this.txtCompany.Size = new System.Drawing.Size(296, 20);
            this.txtCompany.TabIndex = 7;
            // 
            // txtSurname
            // 
            this.txtSurname.EditValue = " ";
            this.txtSurname.Location = new System.Drawing.Point(94, 167);
            this.txtSurname.MenuManager = this.barManager;
            this.txtSurname.Name = "txtSurname";
            this.txtSurname.Properties.AppearanceFocused.BackColor = System.Drawing.Color.FromArgb(((int)(((byte)(192)))), ((int)(((byte)(255)))), ((int)(((byte)(255)))));
            this.txtSurname.Properties.AppearanceFocused.Options.UseBackColor = true;
            this.txtSurname.Properties.ReadOnly = true;
            this.txtSurname.Size = new System.Drawing.Size(192, 20);
            this.txtSurname.TabIndex = 8;
            // 
            // txtFirstNames
            // 
            this.txtFirstNames.EditValue = " ";
            this.txtFirstNames.Location = new System.Drawing.Point(94, 191);
            this.txtFirstNames.MenuManager = this.barManager;
            this.txtFirstNames.Name = "txtFirstNames";
            this.txtFirstNames.Properties.AppearanceFocused.BackColor = System.Drawing.Color.FromArgb(((int)(((byte)(192)))), ((int)(((byte)(255)))), ((int)(((byte)(255)))));
            this.txtFirstNames.Properties.AppearanceFocused.Options.UseBackColor = true;
            this.txtFirstNames.Properties.ReadOnly = true;
            this.txtFirstNames.Size = new System.Drawing.Size(192, 20);
            this.txtFirstNames.TabIndex = 10;
            // 
            // txtInitial
            // 
            this.txtInitial.EditValue = " ";
            this.txtInitial.Location = new System.Drawing.Point(352, 166);
            this.txtInitial.MenuManager = this.barManager;
            this.txtInitial.Name = "txtInitial";
            this.txtInitial.Properties.AppearanceFocused.BackColor = System.Drawing.Color.FromArgb(((int)(((byte)(192)))), ((int)(((byte)(255)))), ((int)(((byte)(255)))));
            this.InitializeComponentPart2();
            this.InitializeComponentPart3();
            this.InitializeComponentPart4();
            this.InitializeComponentPart5();
            this.InitializeComponentPart6();
        }

        #endregion
    }
}

/*
 * Edits one asset service record in a DevExpress form built on BaseCRUD. RefreshData loads the
 * record, its part lines, the linked job and the lookup lists into binding sources. The Load
 * handler then takes one of two paths: a new record opens unlocked with the template picker, and a
 * stored record opens locked. Save goes through SaveService, which validates the fields, copies
 * the editors into EquipmentService, stores it and passes the new ID on to u and equipServiceID.
 * The boolNew flag decides whether Save writes anything; LockControls and DetailsChanged set it
 * and a successful save clears it. Templates, parts, jobs and purchase orders save the record
 * early so their rows can point at its ID.
 */
using System;
using System.Windows.Forms;
using DevExpress.XtraBars;
using NorlaVio.BusinessEntities;
using NorlaVio.BusinessLogicLayer;
using DevExpress.XtraEditors;
using System.Collections.Generic;
using DevExpress.XtraTreeList;
using DevExpress.XtraEditors.Controls;
using DevExpress.XtraGrid.Views.Base;
using DevExpress.XtraGrid.Views.Grid;

namespace NorlaVio.UserInterface
{
    /// <summary>
    /// Edit form for one asset service record. An ID of zero means a new record; the record is
    /// saved early whenever stock items or a job must point at it.
    /// </summary>
    public class CRUDEquipmentService : BaseCRUD
    {
        // The designer code below names the base form's bar manager and tool bar barManager1 and bar1.
        private DevExpress.XtraBars.BarManager barManager1 { get { return barManager; } }
        /// <summary>
        /// InitializeComponent inserts btnAddJob and btnCalcCosts through these aliases at index 8
        /// and 9, and the editors use barManager1 as their menu manager.
        /// </summary>
        private DevExpress.XtraBars.Bar bar1 { get { return barTools; } }

        /// <summary>
        /// Backing field for the lazily created EquipmentService property. It is replaced by
        /// RefreshData, so code must go through the property.
        /// </summary>
        private EquipmentService    _EquipmentService = null;
        /// <summary>
        /// True from the moment template part lines are written until a Save click gets past the
        /// mandatory check.
        /// </summary>
        private bool                unSaved;

        /// <summary>
        /// Public so the stock item browser, which gets this form as its owner, can read the ID the
        /// chosen items belong to. It is set just before that browser opens.
        /// </summary>
        public int                          equipServiceID;
        /// <summary>
        /// The asset GetDocs searches on. It starts as the constructor's equipID. Load replaces it
        /// with the stored asset of an existing record, and xcbEquipments_Closed replaces it with
        /// the drop-down choice.
        /// </summary>
        private int                         EquipID;
        /// <summary>
        /// Equipment type of EquipID. Only GetDocs sets and reads it.
        /// </summary>
        private int                         intEquipTypeID;
        /// <summary>
        /// Written from outside, by the purchase order form that gets this form as its owner.
        /// btnPO_Click reads it after that dialog closes.
        /// </summary>
        public int                          purchaseOrderID;
        /// <summary>
        /// Every stored service, bound to bsServices as the list for the parent service lookup.
        /// </summary>
        private List<EquipmentService>      services = new List<EquipmentService>();
        /// <summary>
        /// All assets, bound to the asset lookup, whose value is the asset ID.
        /// </summary>
        private List<Equipment>             equipments = new List<Equipment>();
		/// <summary>
		/// Asset of an existing record, used for the plant ID label and the document query in
		/// RefreshData. For a new record it keeps its earlier value, at first an empty Equipment.
		/// </summary>
		private Equipment                   Equipment = new Equipment();
        /// <summary>
        /// Every template, listed in the template picker.
        /// </summary>
        private List<EquipmentServiceTemplate> templates = new List<EquipmentServiceTemplate>();
        /// <summary>
        /// Public so the stock item browser can read or replace the part lines. The list is
        /// reloaded from storage after template parts are saved.
        /// </summary>
        public List<EquipmentServiceStockItem> serviceItems = new List<EquipmentServiceStockItem>();
        /// <summary>
        /// All stock items. The Parts grid's stock item column looks up descriptions by ID in this
        /// list.
        /// </summary>
        private List<StockItem>                 stockItems = new List<StockItem>();
        public List<StockItem>         selectedStockItems = new List<StockItem>();
        /// <summary>
        /// Documents on the Docs tab. RefreshData and GetDocs both replace this list, each with a
        /// different query.
        /// </summary>
        private List<BusinessEntities.DocManagement> docs = new List<BusinessEntities.DocManagement>();

        /// <summary>
        /// Never returns null. If nothing has been assigned, an empty record with ID 0 is created,
        /// and Load treats that as a new record.
        /// </summary>
        public EquipmentService EquipmentService
        {
            get
            {
                // The first read with nothing assigned creates the empty record. Later reads
                // return that same instance until RefreshData or the setter replaces it.
                if (_EquipmentService == null)
                {
                    _EquipmentService = new EquipmentService();
                }
                return _EquipmentService;
            }
            set
            {
                // Null is accepted, and the next read then creates a fresh empty record.
                _EquipmentService = value;
            }
        }
  
        /// <summary>
        /// Opens the record whose ID is id. An ID of 0 starts a new record with no asset chosen.
        /// </summary>
        public CRUDEquipmentService(int id)
        {
            // The designer controls must exist before anything below or in Load touches them.
            InitializeComponent();
            // u is the record ID that RefreshData passes to FindByID. SaveService later overwrites
            // it with the stored ID.
            u = id;
            // 0 means no asset is chosen in advance, so Load leaves the asset lookup alone.
            EquipID = 0;
        }
        /// <summary>
        /// Like the single-argument constructor, but equipID picks the asset in advance when a new
        /// record is started.
        /// </summary>
        public CRUDEquipmentService(int id, int equipID)
        {
            InitializeComponent();
            u = id;
            // Read by Load only when the record is new. For a stored record Load replaces it with
            // the record's own asset.
            EquipID = equipID;
        }

        /// <summary>
        /// The linked job, bound to bsJobs so the job lookup can show its number. RefreshData loads
        /// it by JobID, and btnJob_Click reloads it after linking a new job.
        /// </summary>
        private Job job = new Job();

        #region Forms
        /// <summary>
        /// Sets toolbar rights, then splits into the new-record and existing-record paths. It
        /// depends on RefreshData having filled EquipmentService, serviceItems and Equipment before
        /// this runs.
        /// </summary>
        private void CRUDEquipmentService_Load(object sender, EventArgs e)
        {
            base.LoadForm();

            // Add and Edit share the ModifyEquipmentServices permission. Delete has its own
            // permission.
            if (Employees.Authorise(GlobalVars.gcEffectivePermissions,
                Constants.Permissions.ModifyEquipmentServices))
            {
                btnAdd.Visibility = BarItemVisibility.Always;
            }
            else
            {
                btnAdd.Visibility = BarItemVisibility.Never;
            }

            if (Employees.Authorise(GlobalVars.gcEffectivePermissions,
                Constants.Permissions.ModifyEquipmentServices))
            {
                btnEdit.Visibility = BarItemVisibility.Always;
            }
            else
            {
                btnEdit.Visibility = BarItemVisibility.Never;
            }

            if (Employees.Authorise(GlobalVars.gcEffectivePermissions,
                Constants.Permissions.DeleteEquipmentServices))
            {
                btnDelete.Visibility = BarItemVisibility.Always;
            }
            else
            {
                btnDelete.Visibility = BarItemVisibility.Never;
            }

            // Add Job is hidden for every user. btnJob_Click is the path that creates a job and
            // links it to this service.
            btnAddJob.Visibility = BarItemVisibility.Never;

            // ID 0 means the record is not stored yet. Templates can only be applied in this
            // state.
            if (EquipmentService.ID == 0)
            {
                // Marks the record so the first Save click writes it.
                boolNew = true;

                xcbTemplates.Visible = true;
                lblTemplates.Visible = true;

                // Unlocking also shows the template picker and sets boolNew again.
                LockControls(false);

                if (EquipID > 0)
                {
                    // Setting EditValue does not raise the Closed event, so the document list has
                    // to be loaded here by hand.
                    xcbEquipments.EditValue = EquipID;

                    GetDocs();
                }

            }
            else
            {
                // A stored record opens read-only until Edit is clicked.
                LockControls(true);

                // Copies the stored asset ID into EquipID so that GetDocs searches on this
                // record's asset.
                EquipID = EquipmentService.EquipID;

                // Shows the plant ID of the asset that RefreshData loaded for this record.
                lblPlantDetails.Text = Equipment.PlantID;
                // GetDocs replaces the wider document list that RefreshData bound with the
                // type-only list.
                GetDocs();

                // Shows the Parts tab whenever stored part lines exist, whatever the saved
                // PartsRequired flag says.
                if (serviceItems.Count > 0)
                {
                    chkPartsRequired.Checked        = true;
                    xtabParts.PageVisible           = true;
                    btnAddStockItems.Visible        = true;
                }

                // BringToFront puts the button over lblParent, which sits at almost the same
                // position.
                if (!string.IsNullOrEmpty(xcbParents.Text))
                {
                    btnParent.Visible = true;
                    btnParent.BringToFront();
                }

                // For a stored record the job and purchase order labels give way to buttons that
                // create or open the linked job or order.
                lblJob.Visible = false;
                btnJob.Visible = true;
                lblPO.Visible = false;
                btnPO.Visible = true;

                // Works the expected cost out again from the current stock prices. This overwrites
                // the stored ExpectedCost shown by binding.
                CalcCosts();
            }
        }

        /// <summary>
        /// Reloads the record and every lookup list, then rebinds. Called again after a part or
        /// document dialog closes so the grids show any changes made there.
        /// </summary>
        public override void RefreshData()
        {
            this.Cursor                 = Cursors.WaitCursor;
            // Replaces the record object from storage by u. Values copied into the old object and
            // not yet saved are not carried over.
            EquipmentService            = EquipmentServices.FindByID(u);
            services                    = EquipmentServices.Find();
            equipments                  = Equipments.Find();
            templates					= EquipmentServiceTemplates.Find();
            stockItems                  = StockItems.Find();
            // For a new record this asks for lines with ServiceID 0.
            serviceItems                = EquipmentServiceStockItems.FindBy(Constants.EquipmentServiceStockItemFields.ServiceID, EquipmentService.ID);
            // Loaded by the record's JobID so the job lookup has that one job to take its display
            // number from.
            job                         = Jobs.FindByID(EquipmentService.JobID);

            // Equipment and the document list are loaded only for an existing record. Otherwise
            // they keep their earlier values.
            if (u > 0)
            {
                // Loads the asset by the stored EquipID. Load uses it for the plant ID label.
                Equipment					= Equipments.FindByID(EquipmentService.EquipID);
                // Finds documents that match either the asset's type or the asset itself. GetDocs
                // uses a narrower single-field query.
                docs                        = BusinessLogicLayer.DocManagement.FindBy(Constants.DocManagementFields.EquipTypeID,"=",Equipment.EquipType,"OR",Constants.DocManagementFields.EquipID,"=",EquipID);
            }

			// The grids and lookups show the reloaded data only because every source is rebound
			// here, since each list above is a new object.
			bsEquipmentService.DataSource   = EquipmentService;
			bsServices.DataSource			= services;
            bsEquipments.DataSource			= equipments;
            bsServiceTemplates.DataSource   = templates;
            bsEquipServiceItems.DataSource  = serviceItems;
            bsStockItems.DataSource         = stockItems;
            // bsJobs holds a single Job rather than a list.
            bsJobs.DataSource               = job;
            bsDocs.DataSource               = docs;
            this.Cursor                     = Cursors.Default;
        }


        #endregion

        #region Button Navigation

            /// <summary>
            /// Opens a second, independent form for a new record. This form stays open.
            /// </summary>
            protected override void btnAdd_ItemClick(object sender, ItemClickEventArgs e)
            {
                base.AddRecord();

                using (CRUDEquipmentService form = new CRUDEquipmentService(0))
                {
                    // Modal, so this form waits until the new record form closes. Its own lists
                    // are not refreshed afterwards.
                    form.ShowDialog();
                }
            }

            protected override void btnEdit_ItemClick(object sender, ItemClickEventArgs e)
            {
                base.EditRecord();
                // Unlocking sets boolNew, so the next Save writes the record even if nothing was
                // edited.
                LockControls(false);

                Utils.UpdateAudit("Edit Asset Service: " + EquipmentService.ID);
            }

            protected override void btnDelete_ItemClick(object sender, ItemClickEventArgs e)
            {
                // base.DeleteRecord runs before the question below, whatever the answer.
                base.DeleteRecord();
                
                // Button2 is the default, so pressing Enter cancels the delete.
                if(XtraMessageBox.Show("Are you sure you want to delete this Asset Service?","Are you sure", 
                    MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button2) == DialogResult.Yes)
                {
                    // Deletes the record, then writes the audit entry with the name still held in
                    // memory, then closes the form.
                    EquipmentServices.Delete(EquipmentService);
                    Utils.UpdateAudit("Delete Asset Service: " + EquipmentService.ServiceName);
                    CloseForm();
                }
            }

            protected override void btnSave_ItemClick(object sender, ItemClickEventArgs e)
            {
                // Only a record flagged by boolNew is written. LockControls and DetailsChanged
                // both set the flag, so it is usually true here.
                if (boolNew)
                {
                    SaveService();
                }
                // Still set when mandatory data is missing: the form stays open for editing.
                if (boolNew)
                    return;

                // Template picking ends once the record has been stored.
                xcbTemplates.Visible = false;
                lblTemplates.Visible = false;

                // LockControls sets boolNew again, so a later Save stores the record once more.
                LockControls(true);
                // Runs after saving, so the overdue check compares the asset against the intervals
                // just saved.
                UpdateNotifications();
                unSaved = false;
            }

            protected override void btnClose_ItemClick(object sender, ItemClickEventArgs e)
            {
                // unSaved is set only when template parts were added, so other edits close without
                // a prompt.
                if (unSaved == true)
                {
                    if (XtraMessageBox.Show("Are you sure you want to exit?","This service record has not been saved yet!",  
                        MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button2) == DialogResult.Yes)
                    {
                        CloseForm();
                    }
                }
                else
                {
                    CloseForm();
                }
            }

            /// <summary>
            /// CalcCosts replaces the expected cost with the sum over the current part lines.
            /// </summary>
            private void btnCalcCosts_ItemClick(object sender, ItemClickEventArgs e)
            {
                CalcCosts();
            }

        #endregion

        #region Controls

            /// <summary>
            /// Sets ReadOnly on the editable fields and shows the template picker only while
            /// unlocked.
            /// </summary>
            protected override void LockControls(bool boolLock)
            {
                // Sets boolNew on every call, locked or unlocked, so the next Save always writes.
                boolNew = true;

                xcbTemplates.Visible = !boolLock;
                lblTemplates.Visible = !boolLock;

                xcbTemplates.Properties.ReadOnly    = boolLock;
                xcbEquipments.Properties.ReadOnly		= boolLock;
                xcbParents.Properties.ReadOnly              = boolLock;
                txtServiceType.Properties.ReadOnly   		= boolLock;
                txtServiceName.Properties.ReadOnly   		= boolLock;
                spinServiceHours.Properties.ReadOnly        = boolLock;
                spinServiceKilometres.Properties.ReadOnly   = boolLock;
                memoServiceDetails.Properties.ReadOnly      = boolLock;
                chkPartsRequired.Properties.ReadOnly        = boolLock;
                txtPO.Properties.ReadOnly                   = boolLock;
                spinExpectedCost.Properties.ReadOnly        = boolLock;
                spinActualCost.Properties.ReadOnly          = boolLock;

                base.LockControls(boolLock);
            }

            protected override void BindDataToControls()
            {
                // Setting EditValue raises EditValueChanged. On the editors wired to
                // DetailsChanged this sets boolNew.
                xcbEquipments.EditValue					= EquipmentService.EquipID;
                xcbParents.EditValue                    = EquipmentService.ParentID;
                txtServiceType.Text   					= EquipmentService.ServiceType;
                txtServiceName.Text   					= EquipmentService.ServiceName;
                // The job lookup shows the number only if this ID matches the single job held in
                // bsJobs.
                xcbJobNum.EditValue                     = EquipmentService.JobID;  
                spinServiceHours.EditValue              = EquipmentService.ServiceHours;
                spinServiceKilometres.EditValue         = EquipmentService.ServiceKilometres;
                memoServiceDetails.Text                 = EquipmentService.ServiceDetails;
                // Setting Checked raises CheckStateChanged, which shows or hides the Parts tab.
                chkPartsRequired.Checked                = EquipmentService.PartsRequired;
                spinExpectedCost.EditValue              = EquipmentService.ExpectedCost;
                spinActualCost.EditValue                = EquipmentService.ActualCost;

                // A purchase order ID of 0 means none is linked. In that case txtPO keeps whatever
                // text it had before.
                if (EquipmentService.PurchaseOrderID != 0)
                {
                    PurchaseOrder purchaseOrder = PurchaseOrders.FindByID(EquipmentService.PurchaseOrderID);
                    if (purchaseOrder != null)
                    {
                        Supplier supplier = Suppliers.FindByID(purchaseOrder.SupplierID);

                        if (supplier != null)
                        {
                            // The box shows the supplier's name rather than an order number.
                            // GetDataFromControls relies on it being empty to mean no order.
                            txtPO.Text = supplier.SupplierName;
                        }
                        else
                        {
                            // An order whose supplier is missing leaves the box empty.
                            // GetDataFromControls then reads that as no order and clears
                            // PurchaseOrderID on the next save.
                            txtPO.Text = string.Empty;
                        }
                    }
                }

                base.BindDataToControls();
            }

            /// <summary>
            /// Copies the editors back into EquipmentService. Lookups with no value go through
            /// Convert.ToInt32, which turns null into 0.
            /// </summary>
            protected override void GetDataFromControls()
            {
                EquipmentService.EquipID            = Convert.ToInt32(xcbEquipments.EditValue);
                EquipmentService.ParentID			= Convert.ToInt32(xcbParents.EditValue);
                EquipmentService.ServiceType        = txtServiceType.Text;
                EquipmentService.ServiceName        = txtServiceName.Text;
                // The spin editors hold decimals without fractions. Convert.ToInt32 rounds a
                // decimal to the nearest whole number, with ties going to the even number.
                EquipmentService.ServiceHours       = Convert.ToInt32(spinServiceHours.EditValue);
                EquipmentService.ServiceKilometres  = Convert.ToInt32(spinServiceKilometres.EditValue);
                EquipmentService.ServiceDetails     = memoServiceDetails.Text;
                EquipmentService.JobID              = Convert.ToInt32(xcbJobNum.EditValue);

                // PurchaseOrderID is set only here, when it is cleared. A new link is stored by
                // btnPO_Click.
                if (txtPO.Text == string.Empty) { EquipmentService.PurchaseOrderID = 0;}
                EquipmentService.PartsRequired      = chkPartsRequired.Checked;
                // Convert.ToDecimal turns a null cost into 0.
                EquipmentService.ExpectedCost       = Convert.ToDecimal(spinExpectedCost.EditValue);
                EquipmentService.ActualCost         = Convert.ToDecimal(spinActualCost.EditValue);

                base.GetDataFromControls();
            }

            /// <summary>
            /// Shows a message and focuses the first empty required field, and then returns false.
            /// </summary>
            private bool CheckMandatory()
            {
                // The displayed text is tested rather than the value, so a value with no matching
                // row in the asset list also fails.
                if(string.IsNullOrWhiteSpace(xcbEquipments.Text))
                {
                    XtraMessageBox.Show("Please select an equipment item for this service to be based upon", "Small problem");
                    xcbEquipments.Focus();
                    return false;
                }

                // A name made only of whitespace fails as well.
                if(string.IsNullOrWhiteSpace(txtServiceName.Text))
                {
                    XtraMessageBox.Show("Please enter a name for this service.","Small problem");
                    txtServiceName.Focus();
                    return false;
                }
                return true;
            }
            /// <summary>
            /// Saves the record, then copies the new ID into EquipmentService, equipServiceID and u
            /// so that later child rows and reloads use it. With mandatory data missing nothing is
            /// saved and boolNew stays set.
            /// </summary>
            private void SaveService()
            {
                // Validation comes before GetDataFromControls, so a failed check leaves
                // EquipmentService as it was.
                if (!CheckMandatory())
                    return;
                GetDataFromControls();

                // Save takes its argument by ref, so the property's value has to be copied into a
                // local variable first.
                EquipmentService e = EquipmentService;
                // Save takes the record by ref and may hand back a different instance. That is why
                // the ID is copied back onto the property.
                EquipmentServices.Save(ref e);
                EquipmentService.ID = e.ID;

                // With u updated, a later RefreshData reloads this record instead of an empty one.
                // equipServiceID is what the stock item browser reads.
                equipServiceID      = e.ID;
                u                   = e.ID;
                // Part lines can now point at the record, so the Add Stock Items button appears.
                btnAddStockItems.Visible = true;
                
                // btnSave_ItemClick checks this flag to tell a successful save from a failed one.
                boolNew = false;
                Utils.UpdateAudit("Save Equipment Service: " + EquipmentService.ServiceName, GlobalVars.gintUserID);
            }

            /// <summary>
            /// Expected cost is the sum of ProductCost times Qty over the part lines. For example,
            /// 2 at 15.50 plus 1 at 4.00 gives 35.00. Lines whose stock item is missing count as 0.
            /// </summary>
            private void CalcCosts()
            {
                // Starts from zero, so a record with no part lines gets an expected cost of 0.
                decimal dectCost = new decimal(0.0);
                foreach(EquipmentServiceStockItem item in serviceItems)
                {
                    // Each line's price comes from its stock item as it is now, looked up one line
                    // at a time.
                    StockItem stockItem = StockItems.FindByID(item.StockItemID);
                    if (stockItem != null)
                    {
                        dectCost = dectCost + stockItem.ProductCost * item.Qty;
                    }
                }

                // Setting Value raises EditValueChanged, which sets boolNew, so the next Save
                // stores the new cost.
                spinExpectedCost.Value = dectCost;

            }
        #endregion

        #region Events
        /// <summary>
        /// Applying a template fills the fields and copies its stock lines into saved service
        /// lines. Applying the same template again saves those lines a second time.
        /// </summary>
        private void xcbTemplates_Closed(object sender, ClosedEventArgs e)
        {
            // Empty text means the drop-down closed with no template picked.
            if (!string.IsNullOrEmpty(xcbTemplates.Text))
            {
                // The template ID is read from the picked row's ID column.
                EquipmentServiceTemplate template = EquipmentServiceTemplates.FindByID(Convert.ToInt32(xcbTemplates.GetColumnValue("ID")));
                if (template != null)
                {
                    decimal dectCost = new decimal(0.0);

                    // The template's asset is used only when no asset has been chosen yet.
                    if (string.IsNullOrEmpty(xcbEquipments.Text))
                    {
                        xcbEquipments.EditValue = template.EquipID;
                    }

                    txtServiceType.Text             = template.ServiceType;
                    // The name is built from the asset text, the type and the template name, in
                    // that order. The asset must be filled first so the name includes it.
                    txtServiceName.Text             = xcbEquipments.Text + " " + txtServiceType.Text + " " + template.ServiceName;
                    spinServiceHours.EditValue      = template.IntervalHours;
                    spinServiceKilometres.EditValue = template.IntervalKilometres;
                    // Setting the check box shows or hides the Parts tab through
                    // chkPartsRequired_CheckStateChanged.
                    chkPartsRequired.Checked        = template.PartsRequired;
                    memoServiceDetails.Text         = template.ServiceDetails;
                    if (template.PartsRequired)
                    {
                        // Stock lines are copied only for templates flagged as needing parts. They
                        // are read by the template's ID.
                        List<EquipmentServiceTemplateStockItem> items = EquipmentServiceTemplateStockItems.FindBy(Constants.EquipmentServiceTemplateStockItemFields.ServiceTemplateID, template.ID);
                        foreach (EquipmentServiceTemplateStockItem item in items)
                        {
                            // A template line whose stock item no longer exists is skipped, so it
                            // adds neither a part line nor any cost.
                            StockItem stockItem = StockItems.FindByID(item.StockItemID);
                            if (stockItem != null)
                            {
                                EquipmentServiceStockItem equipItem  = new EquipmentServiceStockItem();
                                equipItem.Qty                       = item.Qty;
                                equipItem.StockItemID               = item.StockItemID;

                                // A part line needs a stored ServiceID, so the service is saved
                                // the first time a part is copied.
                                if (EquipmentService.ID == 0)
                                {
                                    SaveService();
                                    // Not saved for missing mandatory data, so no part is copied.
                                    if (EquipmentService.ID == 0)
                                        return;
                                }

                                // Every copied line gets the ID from the first SaveService call.
                                equipItem.ServiceID = EquipmentService.ID;
                                // Each line is stored as soon as it is built, with one save per
                                // line.
                                EquipmentServiceStockItems.Save(ref equipItem);
                                // Update Cost

                                unSaved = true;

                                // The running total counts only the lines added by this template,
                                // and it replaces any earlier expected cost.
                                dectCost = dectCost + stockItem.ProductCost * item.Qty;
                                // For example, lines of 2 at 15.50 and then 1 at 4.00 show 31.00
                                // and then 35.00.
                                spinExpectedCost.Value = dectCost;
                            }
                        }
                        // Reloads from storage so the grid shows the saved rows with their IDs.
                        serviceItems = EquipmentServiceStockItems.FindBy(Constants.EquipmentServiceStockItemFields.ServiceID, EquipmentService.ID);
                        // The grid is rebound because serviceItems is now a different list object.
                        bsEquipServiceItems.DataSource = serviceItems;
                    }

                }
            }
        }

        private void xcbParents_Closed(object sender, ClosedEventArgs e)
        {
            // Runs only when a parent is picked. Clearing the parent does not hide the button
            // again.
            if (!string.IsNullOrEmpty(xcbParents.Text))
            {
                // lblParent is hidden so only the button shows in that spot.
                lblParent.Visible   = false;
                btnParent.Visible   = true;
                btnParent.BringToFront();
            }
        }

        private void chkPartsRequired_CheckStateChanged(object sender, EventArgs e)
        {
            // Unchecking hides the Parts tab and button, but the stored part lines stay.
            if (chkPartsRequired.Checked == true)
            {
                xtabParts.PageVisible       = true;
                btnAddStockItems.Visible    = true;
            }
            else
            {
                xtabParts.PageVisible       = false;
                btnAddStockItems.Visible    = false;
            }
        }

        private void btnParent_Click(object sender, EventArgs e)
        {
            // Opens the parent service in its own modal form.
            using(CRUDEquipmentService form = new CRUDEquipmentService(EquipmentService.ParentID))
            {
                // The parent opens with its own data. This form is not refreshed when it closes.
                form.ShowDialog();
            }
        }

       /// <summary>
       /// With no job linked, this creates one of the configured job form type for this service,
       /// then links and saves it. With a job linked, it opens that job.
       /// </summary>
       private void btnJob_Click(object sender, EventArgs e)
       {
           BaseJob form;
           // An empty job box means no job is linked yet.
           if (xcbJobNum.Text == string.Empty)
           {
               // A null asset value stops job creation with a message.
               if (xcbEquipments.EditValue != null)
               {
                    int equipID = Convert.ToInt32(xcbEquipments.EditValue);

                   // Fallback for when the JobType preference is not 1 to 5. The plain BaseJob is
                   // then shown and its Job.ID is used.
                   form = new BaseJob();

                   // The job form type comes from a stored preference and is read again on each
                   // click.
                   int                jobType  = Convert.ToInt32(Job_Prefs.GetField(Constants.Job_PrefFields.JobForm));
                   switch             (jobType)
                       {
                           case (Int32)Constants.JobForms.Job1:
                               // New-job forms get the whole service record. The forms that open
                               // an existing job get only its job ID.
                               form = new CRUD1Job(EquipmentService);
                               break;
                           case (Int32)Constants.JobForms.Job2:
                               form = new CRUD2Job(EquipmentService);
                               break;
                           case (Int32)Constants.JobForms.Job3:
                               form = new CRUD3Job(EquipmentService);
                               break;
                           case (Int32)Constants.JobForms.Job4:
                               form = new CRUD4Job(EquipmentService);
                               break;
                           case (Int32)Constants.JobForms.Job5:
                               form = new CRUD5Job(EquipmentService);
                               break;
                       }


                   // Modal, so form.Job is read only after the job form closes.
                   form.ShowDialog();

                   // The job's ID is stored and saved straight away, without going through
                   // btnSave.
                   EquipmentService.JobID = form.Job.ID;

                    // This stores EquipmentService as it stands, without calling
                    // GetDataFromControls, so editor changes not yet copied into it are left out.
                    EquipmentService es = EquipmentService;
                   EquipmentServices.Save(ref es);
                   // The job box looks the new job up in bsJobs, so it is loaded again first.
                   job = Jobs.FindByID(EquipmentService.JobID);
                   bsJobs.DataSource = job;
                   // BindDataToControls refills every editor from EquipmentService, which
                   // overwrites edits that were not copied into it.
                   BindDataToControls();
               }
               else
               {
                   XtraMessageBox.Show("You must select a piece of equipment before adding a job.", "Please select equipment", MessageBoxButtons.OK, MessageBoxIcon.Information);
               }
           }
           else
           {
               // Same fallback as above, but here the configured form type opens the linked job by
               // its ID.
               form = new BaseJob();

               int                jobType = Convert.ToInt32(Job_Prefs.GetField(Constants.Job_PrefFields.JobForm));
               switch             (jobType)
               {
                   case (Int32)Constants.JobForms.Job1:
                       form = new CRUD1Job(EquipmentService.JobID);
                       break;
                   case (Int32)Constants.JobForms.Job2:
                       form = new CRUD2Job(EquipmentService.JobID);
                       break;
                   case (Int32)Constants.JobForms.Job3:
                       form = new CRUD3Job(EquipmentService.JobID);
                       break;
                   case (Int32)Constants.JobForms.Job4:
                       form = new CRUD4Job(EquipmentService.JobID);
                       break;
                   case (Int32)Constants.JobForms.Job5:
                       form = new CRUD5Job(EquipmentService.JobID);
                       break;
               }

               // Changes made in the job form are not read back into this form.
               form.ShowDialog();
           }
       }
        
       /// <summary>
       /// The service must have an ID before parts can point at it, so an unsaved record is saved
       /// first.
       /// </summary>
       private void btnAddStockItems_Click(object sender, EventArgs e)
       {
           // A record that is already stored but has boolNew set is saved again here with the
           // current editor values.
           if (boolNew)
            {
                SaveService();
            }
            // Not saved for missing mandatory data, so no part can point at it yet.
            if (EquipmentService.ID == 0)
                return;

            // Switches to the Parts tab before the browser opens.
            xtabControl.SelectedTabPage = xtabParts;
            // This form is passed as the owner. The browser reaches equipServiceID and
            // serviceItems through it.
            using (BrowseStockItems form = new BrowseStockItems(this))
            {
                // Set before the modal browser opens, because the browser reads it from this form.
                equipServiceID  = EquipmentService.ID;
                // No refresh follows the browser, so the grid shows whatever serviceItems holds
                // when the browser closes.
                form.ShowDialog();

            }
        }
        
       private void btnAddJob_ItemClick(object sender, ItemClickEventArgs e)
       {
           // The form is chosen as in btnJob_Click, but the job opens non-modally and its ID is
           // never linked back to this service.
           BaseJob form = new BaseJob();

           int  jobType = Convert.ToInt32     (Job_Prefs.GetField(Constants.Job_PrefFields.JobForm));
           switch                   (jobType)
           {
               case (Int32)Constants.JobForms.Job1:
                   form = new CRUD1Job(EquipmentService);
                   break;
               case (Int32)Constants.JobForms.Job2:
                   form = new CRUD2Job(EquipmentService);
                   break;
               case (Int32)Constants.JobForms.Job3:
                   form = new CRUD3Job(EquipmentService);
                   break;
               case (Int32)Constants.JobForms.Job4:
                   form = new CRUD4Job(EquipmentService);
                   break;
               case (Int32)Constants.JobForms.Job5:
                   form = new CRUD5Job(EquipmentService);
                   break;
           }
           form.Show();
       }
       
       private void gvwParts_DoubleClick(object sender, EventArgs e)
        {
            // The sender check only confirms that a grid view raised the event. The row used is
            // gvwParts' focused row.
            if (sender is BaseView)
            {
                // The focused row's ID is a part line ID, not a stock item ID.
                int _ID = Convert.ToInt32(gvwParts.GetFocusedRowCellValue("ID"));
                using (CRUDEquipmentServiceStockItem form = new CRUDEquipmentServiceStockItem(_ID))
                {
                    form.ShowDialog();
                }

                // RefreshData reloads the record and every list, not just the part lines.
                RefreshData();
            }
        }

        private void gvwDocs_DoubleClick(object sender, EventArgs e)
        {
            if (sender is BaseView)
            {
                // The ID read here is the document's own ID.
                int _ID = Convert.ToInt32(gvwDocs.GetFocusedRowCellValue("ID"));
                using (CRUDDoc form = new CRUDDoc(_ID))
                {
                    form.ShowDialog();
                }

                // The full reload replaces the type-only list from GetDocs with the wider list
                // RefreshData queries for a stored record.
                RefreshData();
            }
        }

        /// <summary>
        /// Warns when the asset's current hours or kilometres are beyond the interval entered. An
        /// interval of 0 turns that check off.
        /// </summary>
        private void UpdateNotifications()
        {

            // Looks up the asset by the lookup's value. With no value Convert.ToInt32 gives 0.
            Equipment eqp = Equipments.FindByID(Convert.ToInt32(xcbEquipments.EditValue));

            // For example, an interval of 250 with current hours of 260 gives a warning, while
            // current hours of 250 do not, because the test is strictly greater.
            if (spinServiceHours.Value > 0  && eqp.CurrentHours > spinServiceHours.Value)
            {
                Equipments.Save(ref eqp);
                XtraMessageBox.Show("This equipment item's hours indicate it is overdue for a service or inspection.", "Warning !");
            }

            // The two checks are independent, so an asset over both limits gets two messages.
            if (spinServiceKilometres.Value > 0 && eqp.CurrentKilometres > spinServiceKilometres.Value)
            {
                Equipments.Save(ref eqp);
                XtraMessageBox.Show("This equipment item's odometer indicates it is overdue for a service or inspection.", "Warning !");
            }
        }

        private void btnPO_Click(object sender, EventArgs e)
        {
            // An empty box means no order is linked, so a new order is created. Otherwise the
            // linked order is opened.
            if (txtPO.Text == string.Empty)
            {
                if (xcbEquipments.EditValue != null)
                {
                    // The new order form starts with the chosen asset.
                    int equipID = Convert.ToInt32(xcbEquipments.EditValue);

                    // This form is passed in as the owner so the order form can write back
                    // purchaseOrderID.
                    CRUDPurchaseOrder form = new CRUDPurchaseOrder(0, equipID, this);

                    // Modal, so purchaseOrderID is read only after the order form closes.
                    form.ShowDialog();

                    // If the order form leaves purchaseOrderID unchanged, the earlier value is
                    // saved again.
                    EquipmentService.PurchaseOrderID = purchaseOrderID;
                    // Stored without GetDataFromControls, the same way as the job link in
                    // btnJob_Click.
                    EquipmentService es = EquipmentService;
                    EquipmentServices.Save(ref es);
                    // Rebinding shows the supplier of the new order in txtPO.
                    BindDataToControls();
                }
                else
                {
                    XtraMessageBox.Show("You must select a piece of equipment before adding a purchase order.", "Please select equipment", MessageBoxButtons.OK, MessageBoxIcon.Information);
                }
            }
            else
            {
                // Opens the linked order by its ID. Changes made there are not read back.
                using (CRUDPurchaseOrder form = new CRUDPurchaseOrder(EquipmentService.PurchaseOrderID))
                {
                    form.ShowDialog();
                }
            }
        }

        /// <summary>
        /// Fires only when the drop-down closes, so asset changes made from code must call GetDocs
        /// themselves.
        /// </summary>
        private void xcbEquipments_Closed(object sender, ClosedEventArgs e)
        {
            // Empty text means the drop-down closed with no asset chosen.
            if (!string.IsNullOrEmpty(xcbEquipments.Text))
            {
                // EquipID follows the user's choice so GetDocs searches on the new asset.
                EquipID = Convert.ToInt32(xcbEquipments.EditValue);
                // The parts check box stays hidden until an asset is picked here.
                chkPartsRequired.Visible = true;

                GetDocs();


            }
        }

        /// <summary>
        /// Loads the documents of the equipment type of the asset EquipID. The Docs tab is
        /// shown when any are found but is never hidden again.
        /// </summary>
        private void GetDocs()
        {
            // Only the asset's type is used, so documents tied to the asset alone are not in this
            // list.
            intEquipTypeID  = Equipments.FindByID(EquipID).EquipType;
            docs            = BusinessLogicLayer.DocManagement.FindBy(Constants.DocManagementFields.EquipTypeID, intEquipTypeID);

            bsDocs.DataSource = docs;

            if (docs.Count > 0)
            {
                xtabDocs.PageVisible = true;
            }
        }

        /// <summary>
        /// Shared handler for field edits. It marks the record as due for saving on the next Save
        /// click.
        /// </summary>
        private void DetailsChanged(object sender, EventArgs e)
        {
            boolNew = true;
        }

        #endregion

        #region Designer

        /// <summary>
        /// Owns the binding sources created with it in InitializeComponent, and Dispose releases
        /// them through it.
        /// </summary>
        private System.ComponentModel.IContainer components = null;
        /// <summary>
        /// Bound to the single record that RefreshData loads.
        /// </summary>
        private System.Windows.Forms.BindingSource bsEquipmentService;
        private DevExpress.XtraEditors.TextEdit txtServiceType;
        private DevExpress.XtraEditors.TextEdit txtServiceName;
        private DevExpress.XtraEditors.SpinEdit spinServiceHours;
        private DevExpress.XtraEditors.SpinEdit spinServiceKilometres;
        private DevExpress.XtraEditors.CheckEdit chkPartsRequired;
        private DevExpress.XtraEditors.LabelControl lblEquipID;
        private DevExpress.XtraEditors.LabelControl lblServiceType;
        private DevExpress.XtraEditors.LabelControl lblServiceName;
        private DevExpress.XtraEditors.LabelControl lblServiceHours;
        private DevExpress.XtraEditors.LabelControl lblServiceKilometres;
        private DevExpress.XtraTab.XtraTabControl xtabControl;
        private DevExpress.XtraTab.XtraTabPage xtabDetails;
        private DevExpress.XtraTab.XtraTabPage xtabParts;
        private DevExpress.XtraEditors.LabelControl lblTemplates;
        /// <summary>
        /// Template picker, shown only while the form is unlocked.
        /// </summary>
        private DevExpress.XtraEditors.LookUpEdit xcbTemplates;
        /// <summary>
        /// Asset lookup whose value is the asset ID and whose text is the asset description.
        /// </summary>
        private DevExpress.XtraEditors.LookUpEdit xcbEquipments;
        private System.Windows.Forms.BindingSource bsEquipments;
        private System.Windows.Forms.BindingSource bsServiceTemplates;
        private DevExpress.XtraEditors.MemoEdit memoServiceDetails;
        private DevExpress.XtraGrid.GridControl xdgParts;
        private DevExpress.XtraGrid.Views.Grid.GridView gvwParts;
        private System.Windows.Forms.BindingSource bsStockItems;
        private DevExpress.XtraEditors.SimpleButton btnAddStockItems;
        private System.Windows.Forms.BindingSource bsEquipServiceItems;
        /// <summary>
        /// Not visible. It holds the part line ID read on double-click.
        /// </summary>
        private DevExpress.XtraGrid.Columns.GridColumn colID;
        private DevExpress.XtraGrid.Columns.GridColumn colStockItemID;
        private DevExpress.XtraGrid.Columns.GridColumn colQty;
        /// <summary>
        /// Maps the stock item IDs in the Parts grid to descriptions from bsStockItems.
        /// </summary>
        private DevExpress.XtraEditors.Repository.RepositoryItemLookUpEdit lupStockItems;
        private DevExpress.XtraBars.BarButtonItem btnAddJob;
        private DevExpress.XtraBars.BarButtonItem btnCalcCosts;
        private DevExpress.XtraEditors.LabelControl lblJob;
        /// <summary>
        /// Job lookup bound to bsJobs. It stays read-only in every state because LockControls never
        /// unlocks it.
        /// </summary>
        private DevExpress.XtraEditors.LookUpEdit xcbJobNum;
        private System.Windows.Forms.BindingSource bsJobs;
        private DevExpress.XtraEditors.LabelControl lblParent;
        private DevExpress.XtraEditors.LookUpEdit xcbParents;
        private System.Windows.Forms.BindingSource bsServices;
        private DevExpress.XtraEditors.SimpleButton btnJob;
        private DevExpress.XtraEditors.SimpleButton btnParent;
        private System.Windows.Forms.BindingSource bsPurchaseOrders;
        private DevExpress.XtraEditors.SimpleButton btnPO;
        private DevExpress.XtraEditors.TextEdit txtPO;
        private DevExpress.XtraEditors.SpinEdit spinActualCost;
        private DevExpress.XtraEditors.LabelControl labelControl1;
        private DevExpress.XtraEditors.SpinEdit spinExpectedCost;
        private DevExpress.XtraEditors.LabelControl labelControl2;
        private DevExpress.XtraTab.XtraTabPage xtabDocs;
        private DevExpress.XtraGrid.GridControl xdgDocs;
        private DevExpress.XtraGrid.Views.Grid.GridView gvwDocs;
        /// <summary>
        /// Not visible. It holds the document ID read on double-click.
        /// </summary>
        private DevExpress.XtraGrid.Columns.GridColumn colID1;
        private DevExpress.XtraGrid.Columns.GridColumn colDateIn;
        private DevExpress.XtraGrid.Columns.GridColumn colFileType;
        private DevExpress.XtraGrid.Columns.GridColumn colDocTitle;
        private DevExpress.XtraGrid.Columns.GridColumn colDocType;
        private DevExpress.XtraGrid.Columns.GridColumn colDocPath;
        private DevExpress.XtraGrid.Columns.GridColumn colRevision;
        private DevExpress.XtraGrid.Columns.GridColumn colDocUsed;
        private DevExpress.XtraGrid.Columns.GridColumn colChangeDate;
        private DevExpress.XtraGrid.Columns.GridColumn colChangedBy;
        private System.Windows.Forms.BindingSource bsDocs;
        private DevExpress.XtraEditors.LabelControl lblPO;
        /// <summary>
        /// Shows the asset's plant ID for a stored record. Otherwise it keeps its designer text.
        /// </summary>
        private DevExpress.XtraEditors.LabelControl lblPlantDetails;

        /// <summary>
        /// components owns the binding sources, so disposing it releases them before the base form
        /// is disposed.
        /// </summary>
        protected override void Dispose(bool disposing)
        {
            if (disposing && (components != null))
            {
                components.Dispose();
            }
            base.Dispose(disposing);
        }

        /// <summary>
        /// Builds the controls and inserts the two extra tool bar buttons into the base bar. It
        /// binds the grids and lookups to their binding sources and wires this form's own event
        /// handlers, including Load. Most editors start read-only and several controls start
        /// hidden; Load and LockControls change that.
        /// </summary>
        private void InitializeComponent()
        {
            components = new System.ComponentModel.Container();
            bsEquipmentService = new System.Windows.Forms.BindingSource(components);
            btnCalcCosts = new DevExpress.XtraBars.BarButtonItem();
            btnAddJob = new DevExpress.XtraBars.BarButtonItem();
            txtServiceType = new DevExpress.XtraEditors.TextEdit();
            txtServiceName = new DevExpress.XtraEditors.TextEdit();
            spinServiceHours = new DevExpress.XtraEditors.SpinEdit();
            spinServiceKilometres = new DevExpress.XtraEditors.SpinEdit();
            chkPartsRequired = new DevExpress.XtraEditors.CheckEdit();
            lblEquipID = new DevExpress.XtraEditors.LabelControl();
            lblServiceType = new DevExpress.XtraEditors.LabelControl();
            lblServiceName = new DevExpress.XtraEditors.LabelControl();
            lblServiceHours = new DevExpress.XtraEditors.LabelControl();
            lblServiceKilometres = new DevExpress.XtraEditors.LabelControl();
            xcbEquipments = new DevExpress.XtraEditors.LookUpEdit();
            bsEquipments = new System.Windows.Forms.BindingSource(components);
            bsServiceTemplates = new System.Windows.Forms.BindingSource(components);
            xcbTemplates = new DevExpress.XtraEditors.LookUpEdit();
            lblTemplates = new DevExpress.XtraEditors.LabelControl();
            xtabControl = new DevExpress.XtraTab.XtraTabControl();
            xtabDetails = new DevExpress.XtraTab.XtraTabPage();
            memoServiceDetails = new DevExpress.XtraEditors.MemoEdit();
            xtabParts = new DevExpress.XtraTab.XtraTabPage();
            xdgParts = new DevExpress.XtraGrid.GridControl();
            bsEquipServiceItems = new System.Windows.Forms.BindingSource(components);
            gvwParts = new DevExpress.XtraGrid.Views.Grid.GridView();
            colID = new DevExpress.XtraGrid.Columns.GridColumn();
            colStockItemID = new DevExpress.XtraGrid.Columns.GridColumn();
            lupStockItems = new DevExpress.XtraEditors.Repository.RepositoryItemLookUpEdit();
            bsStockItems = new System.Windows.Forms.BindingSource(components);
            colQty = new DevExpress.XtraGrid.Columns.GridColumn();
            xtabDocs = new DevExpress.XtraTab.XtraTabPage();
            xdgDocs = new DevExpress.XtraGrid.GridControl();
            bsDocs = new System.Windows.Forms.BindingSource(components);
            gvwDocs = new DevExpress.XtraGrid.Views.Grid.GridView();
            colID1 = new DevExpress.XtraGrid.Columns.GridColumn();
            colDateIn = new DevExpress.XtraGrid.Columns.GridColumn();
            colFileType = new DevExpress.XtraGrid.Columns.GridColumn();
            colDocTitle = new DevExpress.XtraGrid.Columns.GridColumn();
            colDocType = new DevExpress.XtraGrid.Columns.GridColumn();
            colDocPath = new DevExpress.XtraGrid.Columns.GridColumn();
            colRevision = new DevExpress.XtraGrid.Columns.GridColumn();
            colDocUsed = new DevExpress.XtraGrid.Columns.GridColumn();
            colChangeDate = new DevExpress.XtraGrid.Columns.GridColumn();
            colChangedBy = new DevExpress.XtraGrid.Columns.GridColumn();
            btnAddStockItems = new DevExpress.XtraEditors.SimpleButton();
            lblJob = new DevExpress.XtraEditors.LabelControl();
            xcbJobNum = new DevExpress.XtraEditors.LookUpEdit();
            bsJobs = new System.Windows.Forms.BindingSource(components);
            xcbParents = new DevExpress.XtraEditors.LookUpEdit();
            bsServices = new System.Windows.Forms.BindingSource(components);
            lblParent = new DevExpress.XtraEditors.LabelControl();
            btnJob = new DevExpress.XtraEditors.SimpleButton();
            btnParent = new DevExpress.XtraEditors.SimpleButton();
            bsPurchaseOrders = new System.Windows.Forms.BindingSource(components);
            txtPO = new DevExpress.XtraEditors.TextEdit();
            btnPO = new DevExpress.XtraEditors.SimpleButton();
            spinActualCost = new DevExpress.XtraEditors.SpinEdit();
            labelControl1 = new DevExpress.XtraEditors.LabelControl();
            spinExpectedCost = new DevExpress.XtraEditors.SpinEdit();
            labelControl2 = new DevExpress.XtraEditors.LabelControl();
            lblPO = new DevExpress.XtraEditors.LabelControl();
            lblPlantDetails = new DevExpress.XtraEditors.LabelControl();
            ((System.ComponentModel.ISupportInitialize)(bsEquipmentService)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(txtServiceType.Properties)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(txtServiceName.Properties)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(spinServiceHours.Properties)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(spinServiceKilometres.Properties)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(chkPartsRequired.Properties)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(xcbEquipments.Properties)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(bsEquipments)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(bsServiceTemplates)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(xcbTemplates.Properties)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(xtabControl)).BeginInit();
            xtabControl.SuspendLayout();
            xtabDetails.SuspendLayout();
            ((System.ComponentModel.ISupportInitialize)(memoServiceDetails.Properties)).BeginInit();
            xtabParts.SuspendLayout();
            ((System.ComponentModel.ISupportInitialize)(xdgParts)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(bsEquipServiceItems)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(gvwParts)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(lupStockItems)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(bsStockItems)).BeginInit();
            xtabDocs.SuspendLayout();
            ((System.ComponentModel.ISupportInitialize)(xdgDocs)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(bsDocs)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(gvwDocs)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(xcbJobNum.Properties)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(bsJobs)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(xcbParents.Properties)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(bsServices)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(bsPurchaseOrders)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(txtPO.Properties)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(spinActualCost.Properties)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(spinExpectedCost.Properties)).BeginInit();
            SuspendLayout();
            // 
            // bsEquipmentService
            // 
            bsEquipmentService.DataSource = typeof(EquipmentService);
            // 
            // barManager1
            // 
            barManager1.Items.Insert(8, btnAddJob);
            barManager1.Items.Insert(9, btnCalcCosts);
            // 
            // bar1
            // 
            bar1.LinksPersistInfo.Insert(8, new DevExpress.XtraBars.LinkPersistInfo(btnAddJob));
            bar1.LinksPersistInfo.Insert(9, new DevExpress.XtraBars.LinkPersistInfo(btnCalcCosts));
            // 
            // btnAddJob
            // 
            btnAddJob.Alignment = DevExpress.XtraBars.BarItemLinkAlignment.Left;
            btnAddJob.Glyph = NorlaVio.UserInterface.Properties.Resources.Work16;
            btnAddJob.Caption = "Add Job";
            btnAddJob.Name = "btnAddJob";
            btnAddJob.Id = 8;
            btnAddJob.ItemClick += new DevExpress.XtraBars.ItemClickEventHandler(btnAddJob_ItemClick);
            // 
            // btnCalcCosts
            // 
            btnCalcCosts.Alignment = DevExpress.XtraBars.BarItemLinkAlignment.Left;
            btnCalcCosts.Glyph = NorlaVio.UserInterface.Properties.Resources.CalculatorHS;
            btnCalcCosts.Caption = "Calc Costs";
            btnCalcCosts.Name = "btnCalcCosts";
            btnCalcCosts.Id = 9;
            btnCalcCosts.ItemClick += new DevExpress.XtraBars.ItemClickEventHandler(btnCalcCosts_ItemClick);
            // 
            // txtServiceType
            // 
            txtServiceType.EditValue = "";
            txtServiceType.Location = new System.Drawing.Point(100, 120);
            txtServiceType.MenuManager = barManager1;
            txtServiceType.Name = "txtServiceType";
            txtServiceType.Properties.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper;
            txtServiceType.Properties.ReadOnly = true;
            txtServiceType.Size = new System.Drawing.Size(100, 20);
            txtServiceType.TabIndex = 3;
            // 
            // txtServiceName
            // 
            txtServiceName.EditValue = "";
            txtServiceName.Location = new System.Drawing.Point(331, 120);
            txtServiceName.MenuManager = barManager1;
            txtServiceName.Name = "txtServiceName";
            txtServiceName.Properties.ReadOnly = true;
            txtServiceName.Size = new System.Drawing.Size(390, 20);
            txtServiceName.TabIndex = 4;
            txtServiceName.EditValueChanged += new System.EventHandler(DetailsChanged);
            // 
            // spinServiceHours
            // 
            spinServiceHours.EditValue = new decimal(new int[] { 1, 0, 0, 0 });
            spinServiceHours.Location = new System.Drawing.Point(623, 172);
            spinServiceHours.MenuManager = barManager1;
            spinServiceHours.Name = "spinServiceHours";
            spinServiceHours.Properties.Buttons.AddRange(new DevExpress.XtraEditors.Controls.EditorButton[] {
                new DevExpress.XtraEditors.Controls.EditorButton()});
            spinServiceHours.Properties.IsFloatValue = false;
            spinServiceHours.Properties.Mask.EditMask = "N00";
            spinServiceHours.Properties.ReadOnly = true;
            spinServiceHours.Size = new System.Drawing.Size(100, 20);
            spinServiceHours.TabIndex = 10;
            spinServiceHours.EditValueChanged += new System.EventHandler(DetailsChanged);
            // 
            // spinServiceKilometres
            // 
            spinServiceKilometres.EditValue = new decimal(new int[] { 1, 0, 0, 0 });
            spinServiceKilometres.Location = new System.Drawing.Point(621, 146);
            spinServiceKilometres.MenuManager = barManager1;
            spinServiceKilometres.Name = "spinServiceKilometres";
            spinServiceKilometres.Properties.Buttons.AddRange(new DevExpress.XtraEditors.Controls.EditorButton[] {
                new DevExpress.XtraEditors.Controls.EditorButton()});
            spinServiceKilometres.Properties.IsFloatValue = false;
            spinServiceKilometres.Properties.Mask.EditMask = "N00";
            spinServiceKilometres.Properties.ReadOnly = true;
            spinServiceKilometres.Size = new System.Drawing.Size(100, 20);
            spinServiceKilometres.TabIndex = 9;
            spinServiceKilometres.EditValueChanged += new System.EventHandler(DetailsChanged);
            // 
            // chkPartsRequired
            // 
            chkPartsRequired.Location = new System.Drawing.Point(98, 206);
            chkPartsRequired.MenuManager = barManager1;
            chkPartsRequired.Name = "chkPartsRequired";
            chkPartsRequired.Properties.Caption = "Stock Items Required?";
            chkPartsRequired.Properties.ReadOnly = true;
            chkPartsRequired.Size = new System.Drawing.Size(132, 18);
            chkPartsRequired.TabIndex = 5;
            chkPartsRequired.Visible = false;
            chkPartsRequired.CheckStateChanged += new System.EventHandler(chkPartsRequired_CheckStateChanged);
            chkPartsRequired.EditValueChanged += new System.EventHandler(DetailsChanged);
            // 
            // lblEquipID
            // 
            lblEquipID.Location = new System.Drawing.Point(60, 47);
            lblEquipID.Name = "lblEquipID";
            lblEquipID.Size = new System.Drawing.Size(34, 13);
            lblEquipID.TabIndex = 2;
            lblEquipID.Text = "Asset: ";
            // 
            // lblServiceType
            // 
            lblServiceType.Location = new System.Drawing.Point(27, 124);
            lblServiceType.Name = "lblServiceType";
            lblServiceType.Size = new System.Drawing.Size(69, 13);
            lblServiceType.TabIndex = 3;
            lblServiceType.Text = "Service Type: ";
            // 
            // lblServiceName
            // 
            lblServiceName.Location = new System.Drawing.Point(255, 124);
            lblServiceName.Name = "lblServiceName";
            lblServiceName.Size = new System.Drawing.Size(72, 13);
            lblServiceName.TabIndex = 4;
            lblServiceName.Text = "Service Name: ";
            // 
            // lblServiceHours
            // 
            lblServiceHours.Location = new System.Drawing.Point(544, 176);
            lblServiceHours.Name = "lblServiceHours";
            lblServiceHours.Size = new System.Drawing.Size(73, 13);
            lblServiceHours.TabIndex = 5;
            lblServiceHours.Text = "Service Hours: ";
            // 
            // lblServiceKilometres
            // 
            lblServiceKilometres.Location = new System.Drawing.Point(523, 150);
            lblServiceKilometres.Name = "lblServiceKilometres";
            lblServiceKilometres.Size = new System.Drawing.Size(94, 13);
            lblServiceKilometres.TabIndex = 6;
            lblServiceKilometres.Text = "Service Kilometres: ";
            // 
            // xcbEquipments
            // 
            xcbEquipments.EditValue = new decimal(new int[] { 1, 0, 0, 0 });
            xcbEquipments.Location = new System.Drawing.Point(100, 44);
            xcbEquipments.MenuManager = barManager1;
            xcbEquipments.Name = "xcbEquipments";
            xcbEquipments.Properties.Buttons.AddRange(new DevExpress.XtraEditors.Controls.EditorButton[] {
                new DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)});
            xcbEquipments.Properties.Columns.AddRange(new DevExpress.XtraEditors.Controls.LookUpColumnInfo[] {
                new DevExpress.XtraEditors.Controls.LookUpColumnInfo("ID", "ID", 34, DevExpress.Utils.FormatType.Numeric, "", false, DevExpress.Utils.HorzAlignment.Far),
                new DevExpress.XtraEditors.Controls.LookUpColumnInfo("PlantID", "Plant ID", 100, DevExpress.Utils.FormatType.None, "", true, DevExpress.Utils.HorzAlignment.Near),
                new DevExpress.XtraEditors.Controls.LookUpColumnInfo("Descrip", "Descrip", 200, DevExpress.Utils.FormatType.None, "", true, DevExpress.Utils.HorzAlignment.Near)});
            xcbEquipments.Properties.DataSource = bsEquipments;
            xcbEquipments.Properties.DisplayMember = "Descrip";
            xcbEquipments.Properties.DropDownRows = 50;
            xcbEquipments.Properties.NullText = "";
            xcbEquipments.Properties.PopupWidth = 350;
            xcbEquipments.Properties.ReadOnly = true;
            xcbEquipments.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.Standard;
            xcbEquipments.Properties.ValueMember = "ID";
            xcbEquipments.Size = new System.Drawing.Size(265, 20);
            xcbEquipments.TabIndex = 1;
            xcbEquipments.Closed += new DevExpress.XtraEditors.Controls.ClosedEventHandler(xcbEquipments_Closed);
            xcbEquipments.EditValueChanged += new System.EventHandler(DetailsChanged);
            // 
            // bsEquipments
            // 
            bsEquipments.DataSource = typeof(Equipment);
            // 
            // bsServiceTemplates
            // 
            bsServiceTemplates.DataSource = typeof(EquipmentServiceTemplate);
            // 
            // xcbTemplates
            // 
            xcbTemplates.EditValue = new decimal(new int[] { 1, 0, 0, 0 });
            xcbTemplates.Location = new System.Drawing.Point(456, 44);
            xcbTemplates.Name = "xcbTemplates";
            xcbTemplates.Properties.Buttons.AddRange(new DevExpress.XtraEditors.Controls.EditorButton[] {
                new DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)});
            xcbTemplates.Properties.Columns.AddRange(new DevExpress.XtraEditors.Controls.LookUpColumnInfo[] {
                new DevExpress.XtraEditors.Controls.LookUpColumnInfo("ID", "ID", 34, DevExpress.Utils.FormatType.Numeric, "", false, DevExpress.Utils.HorzAlignment.Far),
                new DevExpress.XtraEditors.Controls.LookUpColumnInfo("ServiceName", "Service Name", 250, DevExpress.Utils.FormatType.None, "", true, DevExpress.Utils.HorzAlignment.Near),
                new DevExpress.XtraEditors.Controls.LookUpColumnInfo("ServiceType", "Service Type", 100, DevExpress.Utils.FormatType.None, "", true, DevExpress.Utils.HorzAlignment.Near),
                new DevExpress.XtraEditors.Controls.LookUpColumnInfo("IntervalHours", "Interval Hours", 75, DevExpress.Utils.FormatType.Numeric, "", true, DevExpress.Utils.HorzAlignment.Far),
                new DevExpress.XtraEditors.Controls.LookUpColumnInfo("IntervalKilometres", "Interval Kilometres", 75, DevExpress.Utils.FormatType.Numeric, "", true, DevExpress.Utils.HorzAlignment.Far)});
            xcbTemplates.Properties.DataSource = bsServiceTemplates;
            xcbTemplates.Properties.DisplayMember = "ServiceName";
            xcbTemplates.Properties.DropDownRows = 20;
            xcbTemplates.Properties.NullText = "";
            xcbTemplates.Properties.PopupWidth = 500;
            xcbTemplates.Properties.ReadOnly = true;
            xcbTemplates.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.Standard;
            xcbTemplates.Properties.ValueMember = "ID";
            xcbTemplates.Size = new System.Drawing.Size(265, 20);
            xcbTemplates.TabIndex = 0;
            xcbTemplates.Visible = false;
            xcbTemplates.Closed += new DevExpress.XtraEditors.Controls.ClosedEventHandler(xcbTemplates_Closed);
            // 
            // lblTemplates
            // 
            lblTemplates.Location = new System.Drawing.Point(401, 48);
            lblTemplates.Name = "lblTemplates";
            lblTemplates.Size = new System.Drawing.Size(51, 13);
            lblTemplates.TabIndex = 2;
            lblTemplates.Text = "Template: ";
            lblTemplates.Visible = false;
            // 
            // xtabControl
            // 
            xtabControl.Anchor = ((System.Windows.Forms.AnchorStyles)((((System.Windows.Forms.AnchorStyles.Top | System.Windows.Forms.AnchorStyles.Bottom)
                        | System.Windows.Forms.AnchorStyles.Left)
                        | System.Windows.Forms.AnchorStyles.Right)));
            xtabControl.Location = new System.Drawing.Point(0, 238);
            xtabControl.Name = "xtabControl";
            xtabControl.SelectedTabPage = xtabDetails;
            xtabControl.Size = new System.Drawing.Size(748, 336);
            xtabControl.TabIndex = 13;
            xtabControl.TabPages.AddRange(new DevExpress.XtraTab.XtraTabPage[] {
                xtabDetails,
                xtabParts,
                xtabDocs});
            // 
            // xtabDetails
            // 
            xtabDetails.Controls.Add(memoServiceDetails);
            xtabDetails.Name = "xtabDetails";
            xtabDetails.Size = new System.Drawing.Size(740, 308);
            xtabDetails.Text = "Details";
            // 
            // memoServiceDetails
            // 
            memoServiceDetails.Dock = System.Windows.Forms.DockStyle.Fill;
            memoServiceDetails.EditValue = "ServiceDetails";
            memoServiceDetails.Location = new System.Drawing.Point(0, 0);
            memoServiceDetails.MenuManager = barManager1;
            memoServiceDetails.Name = "memoServiceDetails";
            memoServiceDetails.Properties.ReadOnly = true;
            memoServiceDetails.Size = new System.Drawing.Size(740, 308);
            memoServiceDetails.TabIndex = 0;
            // 
            // xtabParts
            // 
            xtabParts.Controls.Add(xdgParts);
            xtabParts.Name = "xtabParts";
            xtabParts.PageVisible = false;
            xtabParts.Size = new System.Drawing.Size(740, 308);
            xtabParts.Text = "Parts";
            // 
            // xdgParts
            // 
            xdgParts.DataSource = bsEquipServiceItems;
            xdgParts.Dock = System.Windows.Forms.DockStyle.Fill;
            xdgParts.Location = new System.Drawing.Point(0, 0);
            xdgParts.MainView = gvwParts;
            xdgParts.MenuManager = barManager1;
            xdgParts.Name = "xdgParts";
            xdgParts.RepositoryItems.AddRange(new DevExpress.XtraEditors.Repository.RepositoryItem[] {
                lupStockItems});
            xdgParts.Size = new System.Drawing.Size(740, 308);
            xdgParts.TabIndex = 13;
            xdgParts.ViewCollection.AddRange(new DevExpress.XtraGrid.Views.Base.BaseView[] {
                gvwParts});
            // 
            // bsEquipServiceItems
            // 
            bsEquipServiceItems.DataSource = typeof(EquipmentServiceStockItem);
            // 
            // gvwParts
            // 
            gvwParts.Appearance.ColumnFilterButton.BackColor = System.Drawing.Color.DimGray;
            gvwParts.Appearance.ColumnFilterButton.BackColor2 = System.Drawing.Color.DarkGray;
            gvwParts.Appearance.ColumnFilterButton.BorderColor = System.Drawing.Color.DimGray;
            gvwParts.Appearance.ColumnFilterButton.ForeColor = System.Drawing.Color.Silver;
            gvwParts.Appearance.ColumnFilterButton.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.ForwardDiagonal;
            gvwParts.Appearance.ColumnFilterButton.Options.UseBackColor = true;
            gvwParts.Appearance.ColumnFilterButton.Options.UseBorderColor = true;
            gvwParts.Appearance.ColumnFilterButton.Options.UseForeColor = true;
            gvwParts.Appearance.ColumnFilterButtonActive.BackColor = System.Drawing.Color.DarkGray;
            gvwParts.Appearance.ColumnFilterButtonActive.BackColor2 = System.Drawing.Color.Silver;
            gvwParts.Appearance.ColumnFilterButtonActive.BorderColor = System.Drawing.Color.DarkGray;
            gvwParts.Appearance.ColumnFilterButtonActive.ForeColor = System.Drawing.Color.Blue;
            gvwParts.Appearance.ColumnFilterButtonActive.Options.UseBackColor = true;
            gvwParts.Appearance.ColumnFilterButtonActive.Options.UseBorderColor = true;
            gvwParts.Appearance.ColumnFilterButtonActive.Options.UseForeColor = true;
            gvwParts.Appearance.Empty.BackColor = System.Drawing.Color.FromArgb(189, 189, 189);
            gvwParts.Appearance.Empty.Options.UseBackColor = true;
            gvwParts.Appearance.EvenRow.BackColor = System.Drawing.Color.DarkGray;
            gvwParts.Appearance.EvenRow.BackColor2 = System.Drawing.Color.GhostWhite;
            gvwParts.Appearance.EvenRow.Font = new System.Drawing.Font("Tahoma", 8F, System.Drawing.FontStyle.Bold);
            gvwParts.Appearance.EvenRow.ForeColor = System.Drawing.Color.Black;
            gvwParts.Appearance.EvenRow.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.ForwardDiagonal;
            gvwParts.Appearance.EvenRow.Options.UseBackColor = true;
            gvwParts.Appearance.EvenRow.Options.UseFont = true;
            gvwParts.Appearance.EvenRow.Options.UseForeColor = true;
            gvwParts.Appearance.FilterCloseButton.BackColor = System.Drawing.Color.FromArgb(212, 208, 200);
            gvwParts.Appearance.FilterCloseButton.BackColor2 = System.Drawing.Color.FromArgb(252, 252, 252);
            gvwParts.Appearance.FilterCloseButton.BorderColor = System.Drawing.Color.FromArgb(212, 208, 200);
            gvwParts.Appearance.FilterCloseButton.ForeColor = System.Drawing.Color.Black;
            gvwParts.Appearance.FilterCloseButton.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.ForwardDiagonal;
            gvwParts.Appearance.FilterCloseButton.Options.UseBackColor = true;
            gvwParts.Appearance.FilterCloseButton.Options.UseBorderColor = true;
            gvwParts.Appearance.FilterCloseButton.Options.UseForeColor = true;
            gvwParts.Appearance.FilterPanel.BackColor = System.Drawing.Color.FromArgb(162, 162, 162);
            gvwParts.Appearance.FilterPanel.BackColor2 = System.Drawing.Color.FromArgb(212, 208, 200);
            gvwParts.Appearance.FilterPanel.ForeColor = System.Drawing.Color.Black;
            gvwParts.Appearance.FilterPanel.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.ForwardDiagonal;
            gvwParts.Appearance.FilterPanel.Options.UseBackColor = true;
            gvwParts.Appearance.FilterPanel.Options.UseForeColor = true;
            gvwParts.Appearance.FixedLine.BackColor = System.Drawing.Color.FromArgb(58, 58, 58);
            gvwParts.Appearance.FixedLine.Options.UseBackColor = true;
            gvwParts.Appearance.FocusedCell.BackColor = System.Drawing.Color.White;
            gvwParts.Appearance.FocusedCell.ForeColor = System.Drawing.Color.Black;
            gvwParts.Appearance.FocusedCell.Options.UseBackColor = true;
            gvwParts.Appearance.FocusedCell.Options.UseForeColor = true;
            gvwParts.Appearance.FocusedRow.BackColor = System.Drawing.Color.Black;
            gvwParts.Appearance.FocusedRow.BackColor2 = System.Drawing.Color.FromArgb(100, 100, 100);
            gvwParts.Appearance.FocusedRow.ForeColor = System.Drawing.Color.White;
            gvwParts.Appearance.FocusedRow.Options.UseBackColor = true;
            gvwParts.Appearance.FocusedRow.Options.UseForeColor = true;
            gvwParts.Appearance.FooterPanel.BackColor = System.Drawing.Color.DimGray;
            gvwParts.Appearance.FooterPanel.BorderColor = System.Drawing.Color.DimGray;
            gvwParts.Appearance.FooterPanel.ForeColor = System.Drawing.Color.White;
            gvwParts.Appearance.FooterPanel.Options.UseBackColor = true;
            gvwParts.Appearance.FooterPanel.Options.UseBorderColor = true;
            gvwParts.Appearance.FooterPanel.Options.UseForeColor = true;
            gvwParts.Appearance.GroupButton.BackColor = System.Drawing.Color.FromArgb(138, 138, 138);
            gvwParts.Appearance.GroupButton.BorderColor = System.Drawing.Color.FromArgb(138, 138, 138);
            gvwParts.Appearance.GroupButton.ForeColor = System.Drawing.Color.Black;
            gvwParts.Appearance.GroupButton.Options.UseBackColor = true;
            gvwParts.Appearance.GroupButton.Options.UseBorderColor = true;
            gvwParts.Appearance.GroupButton.Options.UseForeColor = true;
            gvwParts.Appearance.GroupFooter.BackColor = System.Drawing.Color.FromArgb(115, 115, 115);
            gvwParts.Appearance.GroupFooter.BorderColor = System.Drawing.Color.FromArgb(115, 115, 115);
            gvwParts.Appearance.GroupFooter.ForeColor = System.Drawing.Color.White;
            gvwParts.Appearance.GroupFooter.Options.UseBackColor = true;
            gvwParts.Appearance.GroupFooter.Options.UseBorderColor = true;
            gvwParts.Appearance.GroupFooter.Options.UseForeColor = true;
            gvwParts.Appearance.GroupPanel.BackColor = System.Drawing.Color.Silver;
            gvwParts.Appearance.GroupPanel.BackColor2 = System.Drawing.Color.White;
            gvwParts.Appearance.GroupPanel.ForeColor = System.Drawing.Color.Black;
            gvwParts.Appearance.GroupPanel.Options.UseBackColor = true;
            gvwParts.Appearance.GroupPanel.Options.UseForeColor = true;
            gvwParts.Appearance.GroupRow.BackColor = System.Drawing.Color.Gray;
            gvwParts.Appearance.GroupRow.ForeColor = System.Drawing.Color.White;
            gvwParts.Appearance.GroupRow.Options.UseBackColor = true;
            gvwParts.Appearance.GroupRow.Options.UseForeColor = true;
            gvwParts.Appearance.HeaderPanel.BackColor = System.Drawing.Color.DimGray;
            gvwParts.Appearance.HeaderPanel.BorderColor = System.Drawing.Color.DimGray;
            gvwParts.Appearance.HeaderPanel.ForeColor = System.Drawing.Color.Maroon;
            gvwParts.Appearance.HeaderPanel.Options.UseBackColor = true;
            gvwParts.Appearance.HeaderPanel.Options.UseBorderColor = true;
            gvwParts.Appearance.HeaderPanel.Options.UseFont = true;
            gvwParts.Appearance.HeaderPanel.Options.UseForeColor = true;
            gvwParts.Appearance.HeaderPanel.Options.UseTextOptions = true;
            gvwParts.Appearance.HeaderPanel.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center;
            gvwParts.Appearance.HeaderPanel.TextOptions.WordWrap = DevExpress.Utils.WordWrap.Wrap;
            gvwParts.Appearance.HideSelectionRow.BackColor = System.Drawing.Color.Gray;
            gvwParts.Appearance.HideSelectionRow.ForeColor = System.Drawing.Color.FromArgb(212, 208, 200);
            gvwParts.Appearance.HideSelectionRow.Options.UseBackColor = true;
            gvwParts.Appearance.HideSelectionRow.Options.UseForeColor = true;
            gvwParts.Appearance.HorzLine.BackColor = System.Drawing.Color.Black;
            gvwParts.Appearance.HorzLine.Options.UseBackColor = true;
            gvwParts.Appearance.Preview.BackColor = System.Drawing.Color.FromArgb(229, 229, 229);
            gvwParts.Appearance.Preview.BackColor2 = System.Drawing.Color.White;
            gvwParts.Appearance.Preview.ForeColor = System.Drawing.Color.DimGray;
            gvwParts.Appearance.Preview.Options.UseBackColor = true;
            gvwParts.Appearance.Preview.Options.UseForeColor = true;
            gvwParts.Appearance.Row.BackColor = System.Drawing.Color.White;
            gvwParts.Appearance.Row.ForeColor = System.Drawing.Color.Black;
            gvwParts.Appearance.Row.Options.UseBackColor = true;
            gvwParts.Appearance.Row.Options.UseForeColor = true;
            gvwParts.Appearance.RowSeparator.BackColor = System.Drawing.Color.White;
            gvwParts.Appearance.RowSeparator.BackColor2 = System.Drawing.Color.FromArgb(189, 189, 189);
            gvwParts.Appearance.RowSeparator.Options.UseBackColor = true;
            gvwParts.Appearance.SelectedRow.BackColor = System.Drawing.Color.FromArgb(10, 10, 10);
            gvwParts.Appearance.SelectedRow.ForeColor = System.Drawing.Color.White;
            gvwParts.Appearance.SelectedRow.Options.UseBackColor = true;
            gvwParts.Appearance.SelectedRow.Options.UseForeColor = true;
            gvwParts.Appearance.VertLine.BackColor = System.Drawing.Color.Black;
            gvwParts.Appearance.VertLine.Options.UseBackColor = true;
            gvwParts.ColumnPanelRowHeight = 35;
            gvwParts.Columns.AddRange(new DevExpress.XtraGrid.Columns.GridColumn[] {
                colID,
                colStockItemID,
                colQty});
            gvwParts.FocusRectStyle = DevExpress.XtraGrid.Views.Grid.DrawFocusRectStyle.RowFocus;
            gvwParts.GridControl = xdgParts;
            gvwParts.GroupFormat = "[#image]{1} {2}";
            gvwParts.Name = "gvwParts";
            gvwParts.OptionsBehavior.AllowIncrementalSearch = true;
            gvwParts.OptionsBehavior.Editable = false;
            gvwParts.OptionsView.ColumnAutoWidth = false;
            gvwParts.OptionsView.EnableAppearanceEvenRow = true;
            gvwParts.OptionsView.ShowFooter = true;
            gvwParts.DoubleClick += new System.EventHandler(gvwParts_DoubleClick);
            // 
            // colID
            // 
            colID.FieldName = "ID";
            colID.Name = "colID";
            // 
            // colStockItemID
            // 
            colStockItemID.AppearanceHeader.Options.UseTextOptions = true;
            colStockItemID.AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Near;
            colStockItemID.Caption = "     Stock Item";
            colStockItemID.ColumnEdit = lupStockItems;
            colStockItemID.FieldName = "StockItemID";
            colStockItemID.Name = "colStockItemID";
            colStockItemID.Visible = true;
            colStockItemID.VisibleIndex = 1;
            colStockItemID.Width = 624;
            // 
            // lupStockItems
            // 
            lupStockItems.AutoHeight = false;
            lupStockItems.Buttons.AddRange(new DevExpress.XtraEditors.Controls.EditorButton[] {
                new DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)});
            lupStockItems.DataSource = bsStockItems;
            lupStockItems.DisplayMember = "Description";
            lupStockItems.DropDownRows = 20;
            lupStockItems.Name = "lupStockItems";
            lupStockItems.NullText = "";
            lupStockItems.ValueMember = "ID";
            // 
            // bsStockItems
            // 
            bsStockItems.DataSource = typeof(StockItem);
            // 
            // colQty
            // 
            colQty.FieldName = "Qty";
            colQty.Name = "colQty";
            colQty.Visible = true;
            colQty.VisibleIndex = 0;
            // 
            // xtabDocs
            // 
            xtabDocs.Controls.Add(xdgDocs);
            xtabDocs.Name = "xtabDocs";
            xtabDocs.PageVisible = false;
            xtabDocs.Size = new System.Drawing.Size(740, 308);
            xtabDocs.Text = "Docs";
            // 
            // xdgDocs
            // 
            xdgDocs.DataSource = bsDocs;
            xdgDocs.Dock = System.Windows.Forms.DockStyle.Fill;
            xdgDocs.EmbeddedNavigator.Buttons.Append.Visible = false;
            xdgDocs.EmbeddedNavigator.Buttons.CancelEdit.Visible = false;
            xdgDocs.EmbeddedNavigator.Buttons.Edit.Visible = false;
            xdgDocs.EmbeddedNavigator.Buttons.EndEdit.Visible = false;
            xdgDocs.EmbeddedNavigator.Buttons.First.Visible = false;
            xdgDocs.EmbeddedNavigator.Buttons.Last.Visible = false;
            xdgDocs.EmbeddedNavigator.Buttons.Next.Visible = false;
            xdgDocs.EmbeddedNavigator.Buttons.NextPage.Visible = false;
            xdgDocs.EmbeddedNavigator.Buttons.Prev.Visible = false;
            xdgDocs.EmbeddedNavigator.Buttons.PrevPage.Visible = false;
            xdgDocs.EmbeddedNavigator.ButtonStyle = DevExpress.XtraEditors.Controls.BorderStyles.UltraFlat;
            xdgDocs.EmbeddedNavigator.TextStringFormat = "Doc {0} of {1}";
            xdgDocs.Location = new System.Drawing.Point(0, 0);
            xdgDocs.MainView = gvwDocs;
            xdgDocs.MenuManager = barManager1;
            xdgDocs.Name = "xdgDocs";
            xdgDocs.Size = new System.Drawing.Size(740, 308);
            xdgDocs.TabIndex = 1;
            xdgDocs.UseEmbeddedNavigator = true;
            xdgDocs.ViewCollection.AddRange(new DevExpress.XtraGrid.Views.Base.BaseView[] {
                gvwDocs});
            // 
            // bsDocs
            // 
            bsDocs.DataSource = typeof(BusinessEntities.DocManagement);
            // 
            // gvwDocs
            // 
            gvwDocs.Columns.AddRange(new DevExpress.XtraGrid.Columns.GridColumn[] {
                colID1,
                colDateIn,
                colFileType,
                colDocTitle,
                colDocType,
                colDocPath,
                colRevision,
                colDocUsed,
                colChangeDate,
                colChangedBy});
            gvwDocs.FocusRectStyle = DevExpress.XtraGrid.Views.Grid.DrawFocusRectStyle.RowFocus;
            gvwDocs.GridControl = xdgDocs;
            gvwDocs.Name = "gvwDocs";
            gvwDocs.OptionsBehavior.AllowIncrementalSearch = true;
            gvwDocs.OptionsBehavior.Editable = false;
            gvwDocs.OptionsView.ColumnAutoWidth = false;
            gvwDocs.OptionsView.EnableAppearanceEvenRow = true;
            gvwDocs.OptionsView.EnableAppearanceOddRow = true;
            gvwDocs.DoubleClick += new System.EventHandler(gvwDocs_DoubleClick);
            // 
            // colID1
            // 
            colID1.FieldName = "ID";
            colID1.Name = "colID1";
            // 
            // colDateIn
            // 
            colDateIn.FieldName = "DateIn";
            colDateIn.Name = "colDateIn";
            colDateIn.Visible = true;
            colDateIn.VisibleIndex = 6;
            // 
            // colFileType
            // 
            colFileType.FieldName = "FileType";
            colFileType.Name = "colFileType";
            colFileType.Visible = true;
            colFileType.VisibleIndex = 2;
            // 
            // colDocTitle
            // 
            colDocTitle.FieldName = "DocTitle";
            colDocTitle.Name = "colDocTitle";
            colDocTitle.Visible = true;
            colDocTitle.VisibleIndex = 0;
            colDocTitle.Width = 221;
            // 
            // colDocType
            // 
            colDocType.FieldName = "DocType";
            colDocType.Name = "colDocType";
            colDocType.Visible = true;
            colDocType.VisibleIndex = 1;
            colDocType.Width = 99;
            // 
            // colDocPath
            // 
            colDocPath.FieldName = "DocPath";
            colDocPath.Name = "colDocPath";
            colDocPath.Visible = true;
            colDocPath.VisibleIndex = 3;
            colDocPath.Width = 126;
            // 
            // colRevision
            // 
            colRevision.FieldName = "Revision";
            colRevision.Name = "colRevision";
            colRevision.Visible = true;
            colRevision.VisibleIndex = 5;
            // 
            // colDocUsed
            // 
            colDocUsed.FieldName = "DocUsed";
            colDocUsed.Name = "colDocUsed";
            colDocUsed.Visible = true;
            colDocUsed.VisibleIndex = 4;
            // 
            // colChangeDate
            // 
            colChangeDate.FieldName = "ChangeDate";
            colChangeDate.Name = "colChangeDate";
            colChangeDate.Visible = true;
            colChangeDate.VisibleIndex = 7;
            // 
            // colChangedBy
            // 
            colChangedBy.FieldName = "ChangedBy";
            colChangedBy.Name = "colChangedBy";
            colChangedBy.Visible = true;
            colChangedBy.VisibleIndex = 8;
            // 
            // btnAddStockItems
            // 
            btnAddStockItems.Appearance.BackColor = System.Drawing.Color.FromArgb(192, 255, 192);
            btnAddStockItems.Appearance.BackColor2 = System.Drawing.Color.Green;
            btnAddStockItems.Appearance.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.Vertical;
            btnAddStockItems.Appearance.Options.UseBackColor = true;
            btnAddStockItems.Location = new System.Drawing.Point(6, 202);
            btnAddStockItems.LookAndFeel.Style = DevExpress.LookAndFeel.LookAndFeelStyle.Style3D;
            btnAddStockItems.LookAndFeel.UseDefaultLookAndFeel = false;
            btnAddStockItems.Name = "btnAddStockItems";
            btnAddStockItems.Size = new System.Drawing.Size(90, 23);
            btnAddStockItems.TabIndex = 6;
            btnAddStockItems.Text = "Add Stock Items";
            btnAddStockItems.Visible = false;
            btnAddStockItems.Click += new System.EventHandler(btnAddStockItems_Click);
            // 
            // lblJob
            // 
            lblJob.Location = new System.Drawing.Point(292, 150);
            lblJob.Name = "lblJob";
            lblJob.Size = new System.Drawing.Size(35, 13);
            lblJob.TabIndex = 3;
            lblJob.Text = "Job #: ";
            // 
            // xcbJobNum
            // 
            xcbJobNum.EditValue = "";
            xcbJobNum.Location = new System.Drawing.Point(331, 146);
            xcbJobNum.Name = "xcbJobNum";
            xcbJobNum.Properties.Buttons.AddRange(new DevExpress.XtraEditors.Controls.EditorButton[] {
                new DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)});
            xcbJobNum.Properties.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper;
            xcbJobNum.Properties.Columns.AddRange(new DevExpress.XtraEditors.Controls.LookUpColumnInfo[] {
                new DevExpress.XtraEditors.Controls.LookUpColumnInfo("ID", "ID", 34, DevExpress.Utils.FormatType.Numeric, "", false, DevExpress.Utils.HorzAlignment.Far),
                new DevExpress.XtraEditors.Controls.LookUpColumnInfo("JobNum", "Job Num", 150, DevExpress.Utils.FormatType.None, "", true, DevExpress.Utils.HorzAlignment.Near),
                new DevExpress.XtraEditors.Controls.LookUpColumnInfo("DueDate", "Due Date", 150, DevExpress.Utils.FormatType.DateTime, "d/MM/yyyy", true, DevExpress.Utils.HorzAlignment.Near)});
            xcbJobNum.Properties.DataSource = bsJobs;
            xcbJobNum.Properties.DisplayMember = "JobNum";
            xcbJobNum.Properties.DropDownRows = 20;
            xcbJobNum.Properties.NullText = "";
            xcbJobNum.Properties.PopupWidth = 300;
            xcbJobNum.Properties.ReadOnly = true;
            xcbJobNum.Properties.ValueMember = "ID";
            xcbJobNum.Size = new System.Drawing.Size(129, 20);
            xcbJobNum.TabIndex = 7;
            xcbJobNum.EditValueChanged += new System.EventHandler(DetailsChanged);
            // 
            // bsJobs
            // 
            bsJobs.DataSource = typeof(Job);
            // 
            // xcbParents
            // 
            xcbParents.EditValue = new decimal(new int[] { 1, 0, 0, 0 });
            xcbParents.Location = new System.Drawing.Point(100, 94);
            xcbParents.Name = "xcbParents";
            xcbParents.Properties.Buttons.AddRange(new DevExpress.XtraEditors.Controls.EditorButton[] {
                new DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)});
            xcbParents.Properties.Columns.AddRange(new DevExpress.XtraEditors.Controls.LookUpColumnInfo[] {
                new DevExpress.XtraEditors.Controls.LookUpColumnInfo("ID", "ID", 34, DevExpress.Utils.FormatType.Numeric, "", false, DevExpress.Utils.HorzAlignment.Far),
                new DevExpress.XtraEditors.Controls.LookUpColumnInfo("ServiceName", "Service Name", 250, DevExpress.Utils.FormatType.None, "", true, DevExpress.Utils.HorzAlignment.Near),
                new DevExpress.XtraEditors.Controls.LookUpColumnInfo("ServiceType", "Service Type", 100, DevExpress.Utils.FormatType.None, "", true, DevExpress.Utils.HorzAlignment.Near),
                new DevExpress.XtraEditors.Controls.LookUpColumnInfo("IntervalHours", "Interval Hours", 75, DevExpress.Utils.FormatType.Numeric, "", true, DevExpress.Utils.HorzAlignment.Far),
                new DevExpress.XtraEditors.Controls.LookUpColumnInfo("IntervalKilometres", "Interval Kilometres", 75, DevExpress.Utils.FormatType.Numeric, "", true, DevExpress.Utils.HorzAlignment.Far)});
            xcbParents.Properties.DataSource = bsServices;
            xcbParents.Properties.DisplayMember = "ServiceName";
            xcbParents.Properties.DropDownRows = 20;
            xcbParents.Properties.NullText = "";
            xcbParents.Properties.PopupWidth = 500;
            xcbParents.Properties.ReadOnly = true;
            xcbParents.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.Standard;
            xcbParents.Properties.ValueMember = "ID";
            xcbParents.Size = new System.Drawing.Size(265, 20);
            xcbParents.TabIndex = 2;
            xcbParents.Closed += new DevExpress.XtraEditors.Controls.ClosedEventHandler(xcbParents_Closed);
            xcbParents.EditValueChanged += new System.EventHandler(DetailsChanged);
            // 
            // bsServices
            // 
            bsServices.DataSource = typeof(EquipmentService);
            // 
            // lblParent
            // 
            lblParent.Location = new System.Drawing.Point(17, 98);
            lblParent.Name = "lblParent";
            lblParent.Size = new System.Drawing.Size(77, 13);
            lblParent.TabIndex = 2;
            lblParent.Text = "Parent Service: ";
            // 
            // btnJob
            // 
            btnJob.Appearance.BackColor = System.Drawing.Color.FromArgb(255, 255, 128);
            btnJob.Appearance.ForeColor = System.Drawing.Color.Black;
            btnJob.Appearance.Options.UseBackColor = true;
            btnJob.Appearance.Options.UseForeColor = true;
            btnJob.Image = NorlaVio.UserInterface.Properties.Resources.Work16;
            btnJob.Location = new System.Drawing.Point(278, 146);
            btnJob.LookAndFeel.Style = DevExpress.LookAndFeel.LookAndFeelStyle.Style3D;
            btnJob.LookAndFeel.UseDefaultLookAndFeel = false;
            btnJob.Name = "btnJob";
            btnJob.Size = new System.Drawing.Size(51, 20);
            btnJob.TabIndex = 8;
            btnJob.Text = "Job: ";
            btnJob.Visible = false;
            btnJob.Click += new System.EventHandler(btnJob_Click);
            // 
            // btnParent
            // 
            btnParent.Appearance.BackColor = System.Drawing.Color.RosyBrown;
            btnParent.Appearance.ForeColor = System.Drawing.Color.Black;
            btnParent.Appearance.Options.UseBackColor = true;
            btnParent.Appearance.Options.UseForeColor = true;
            btnParent.Location = new System.Drawing.Point(9, 94);
            btnParent.LookAndFeel.Style = DevExpress.LookAndFeel.LookAndFeelStyle.Style3D;
            btnParent.LookAndFeel.UseDefaultLookAndFeel = false;
            btnParent.Name = "btnParent";
            btnParent.Size = new System.Drawing.Size(87, 20);
            btnParent.TabIndex = 19;
            btnParent.Text = "Parent Service: ";
            btnParent.Visible = false;
            btnParent.Click += new System.EventHandler(btnParent_Click);
            // 
            // bsPurchaseOrders
            // 
            bsPurchaseOrders.DataSource = typeof(PurchaseOrder);
            // 
            // txtPO
            // 
            txtPO.Location = new System.Drawing.Point(331, 172);
            txtPO.MenuManager = barManager1;
            txtPO.Name = "txtPO";
            txtPO.Properties.ReadOnly = true;
            txtPO.Size = new System.Drawing.Size(121, 20);
            txtPO.TabIndex = 84;
            txtPO.EditValueChanged += new System.EventHandler(DetailsChanged);
            // 
            // btnPO
            // 
            btnPO.Location = new System.Drawing.Point(242, 172);
            btnPO.LookAndFeel.Style = DevExpress.LookAndFeel.LookAndFeelStyle.Style3D;
            btnPO.LookAndFeel.UseDefaultLookAndFeel = false;
            btnPO.Name = "btnPO";
            btnPO.Size = new System.Drawing.Size(87, 21);
            btnPO.TabIndex = 85;
            btnPO.Text = "Purchase Order:";
            btnPO.Visible = false;
            btnPO.Click += new System.EventHandler(btnPO_Click);
            // 
            // spinActualCost
            // 
            spinActualCost.EditValue = new decimal(new int[] { 1, 0, 0, 0 });
            spinActualCost.Location = new System.Drawing.Point(100, 172);
            spinActualCost.MenuManager = barManager1;
            spinActualCost.Name = "spinActualCost";
            spinActualCost.Properties.Buttons.AddRange(new DevExpress.XtraEditors.Controls.EditorButton[] {
                new DevExpress.XtraEditors.Controls.EditorButton()});
            spinActualCost.Properties.DisplayFormat.FormatString = "c";
            spinActualCost.Properties.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Custom;
            spinActualCost.Properties.IsFloatValue = false;
            spinActualCost.Properties.Mask.EditMask = "c";
            spinActualCost.Properties.ReadOnly = true;
            spinActualCost.Size = new System.Drawing.Size(115, 20);
            spinActualCost.TabIndex = 93;
            spinActualCost.EditValueChanged += new System.EventHandler(DetailsChanged);
            // 
            // labelControl1
            // 
            labelControl1.Location = new System.Drawing.Point(34, 176);
            labelControl1.Name = "labelControl1";
            labelControl1.Size = new System.Drawing.Size(62, 13);
            labelControl1.TabIndex = 90;
            labelControl1.Text = "Actual Cost: ";
            // 
            // spinExpectedCost
            // 
            spinExpectedCost.EditValue = new decimal(new int[] { 1, 0, 0, 0 });
            spinExpectedCost.Location = new System.Drawing.Point(100, 146);
            spinExpectedCost.MenuManager = barManager1;
            spinExpectedCost.Name = "spinExpectedCost";
            spinExpectedCost.Properties.Buttons.AddRange(new DevExpress.XtraEditors.Controls.EditorButton[] {
                new DevExpress.XtraEditors.Controls.EditorButton()});
            spinExpectedCost.Properties.DisplayFormat.FormatString = "c";
            spinExpectedCost.Properties.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Custom;
            spinExpectedCost.Properties.IsFloatValue = false;
            spinExpectedCost.Properties.Mask.EditMask = "c";
            spinExpectedCost.Properties.ReadOnly = true;
            spinExpectedCost.Size = new System.Drawing.Size(115, 20);
            spinExpectedCost.TabIndex = 92;
            spinExpectedCost.EditValueChanged += new System.EventHandler(DetailsChanged);
            // 
            // labelControl2
            // 
            labelControl2.Location = new System.Drawing.Point(19, 150);
            labelControl2.Name = "labelControl2";
            labelControl2.Size = new System.Drawing.Size(77, 13);
            labelControl2.TabIndex = 91;
            labelControl2.Text = "Expected Cost: ";
            // 
            // lblPO
            // 
            lblPO.Location = new System.Drawing.Point(247, 176);
            lblPO.Name = "lblPO";
            lblPO.Size = new System.Drawing.Size(82, 13);
            lblPO.TabIndex = 98;
            lblPO.Text = "Purchase Order: ";
            // 
            // lblPlantDetails
            // 
            lblPlantDetails.Appearance.Font = new System.Drawing.Font("Tahoma", 8.25F, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            lblPlantDetails.Location = new System.Drawing.Point(100, 71);
            lblPlantDetails.Name = "lblPlantDetails";
            lblPlantDetails.Size = new System.Drawing.Size(71, 13);
            lblPlantDetails.TabIndex = 103;
            lblPlantDetails.Text = "Plant Details";
            // 
            // CRUDEquipmentService
            // 
            AutoScaleDimensions = new System.Drawing.SizeF(6F, 13F);
            AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font;
            ClientSize = new System.Drawing.Size(748, 572);
            ControlBox = false;
            Controls.Add(lblPlantDetails);
            Controls.Add(lblPO);
            Controls.Add(spinActualCost);
            Controls.Add(labelControl1);
            Controls.Add(spinExpectedCost);
            Controls.Add(labelControl2);
            Controls.Add(btnPO);
            Controls.Add(txtPO);
            Controls.Add(lblParent);
            Controls.Add(btnAddStockItems);
            Controls.Add(xtabControl);
            Controls.Add(lblTemplates);
            Controls.Add(lblEquipID);
            Controls.Add(lblJob);
            Controls.Add(txtServiceType);
            Controls.Add(lblServiceType);
            Controls.Add(txtServiceName);
            Controls.Add(lblServiceName);
            Controls.Add(spinServiceHours);
            Controls.Add(lblServiceHours);
            Controls.Add(spinServiceKilometres);
            Controls.Add(lblServiceKilometres);
            Controls.Add(chkPartsRequired);
            Controls.Add(xcbParents);
            Controls.Add(xcbTemplates);
            Controls.Add(xcbEquipments);
            Controls.Add(xcbJobNum);
            Controls.Add(btnJob);
            Controls.Add(btnParent);
            Name = "CRUDEquipmentService";
            StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen;
            Text = "Asset Service Details";
            Load += new System.EventHandler(CRUDEquipmentService_Load);
            ((System.ComponentModel.ISupportInitialize)(bsEquipmentService)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(barManager1)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(txtServiceType.Properties)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(txtServiceName.Properties)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(spinServiceHours.Properties)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(spinServiceKilometres.Properties)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(chkPartsRequired.Properties)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(xcbEquipments.Properties)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(bsEquipments)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(bsServiceTemplates)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(xcbTemplates.Properties)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(xtabControl)).EndInit();
            xtabControl.ResumeLayout(false);
            xtabDetails.ResumeLayout(false);
            ((System.ComponentModel.ISupportInitialize)(memoServiceDetails.Properties)).EndInit();
            xtabParts.ResumeLayout(false);
            ((System.ComponentModel.ISupportInitialize)(xdgParts)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(bsEquipServiceItems)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(gvwParts)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(lupStockItems)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(bsStockItems)).EndInit();
            xtabDocs.ResumeLayout(false);
            ((System.ComponentModel.ISupportInitialize)(xdgDocs)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(bsDocs)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(gvwDocs)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(xcbJobNum.Properties)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(bsJobs)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(xcbParents.Properties)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(bsServices)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(bsPurchaseOrders)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(txtPO.Properties)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(spinActualCost.Properties)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(spinExpectedCost.Properties)).EndInit();
            ResumeLayout(false);
            PerformLayout();
        }

        #endregion
    }
}

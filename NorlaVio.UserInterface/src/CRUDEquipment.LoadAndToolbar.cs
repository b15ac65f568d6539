/*
 * Runs the asset editing form. On load it fetches the asset and every lookup list, binds them to
 * the form's binding sources, and sets the toolbar buttons from the user's permissions; an unsaved
 * asset opens ready for editing. The toolbar handlers then create, edit, save, clone, delete or
 * print the asset, and most of them repeat a permission check. LockControls holds the form in
 * either a locked view state or an unlocked edit state: it flips the editors' ReadOnly flags,
 * swaps the New/Edit and Save buttons, and records the state in boolEditMode. intID is the key
 * shared by the constructors, RefreshData and the save and clone paths, so a save sets it before
 * RefreshData reloads.
 */
using System;
using System.Windows.Forms;
using DevExpress.XtraGrid;
using System.Collections.Generic;
using DevExpress.XtraEditors;
using System.Reflection;
using NorlaVio.BusinessEntities;
using NorlaVio.BusinessLogicLayer;

namespace NorlaVio.UserInterface
{
    public partial class CRUDEquipment 
    {
        /// <summary>
        /// The asset being edited
        /// </summary>
        public Equipment Equipment { get { return _Equipment ?? (_Equipment = new Equipment()); } set { _Equipment = value; } }

        public CRUDEquipment()
        {
            InitializeComponent();
        }

        /// <summary>
        /// Constructor with ID
        /// </summary>
        /// <param name="id"></param>
        public CRUDEquipment(int id)
        {
            InitializeComponent();
            // intID is only stored here. The asset itself is fetched later by RefreshData during
            // Load, and the New button passes 0 here to open an empty form.
            this.intID = id;
        }

        public CRUDEquipment(int custID, int id)
        {
            InitializeComponent();
            this.intID = id;
            // A positive CustID makes Load look up that customer and preselect it in the owner
            // combo.
            this.CustID = custID;
        }

        public CRUDEquipment(int id, string name)
        {
            InitializeComponent();
            this.intID = id;
            this.Name = name;
        }

        private void CRUDEquipment_Load(object sender, EventArgs e)
        {
            // The wait cursor covers the database fetches below and is reset at the end of the
            // handler.
            this.Cursor = Cursors.WaitCursor;
            
            // RefreshData must run first: the checks below read Equipment, which it loads by
            // intID, and BindDataToControls then fills the editors from that object.
            RefreshData();
            BindDataToControls();

            // Toolbar visibility follows permissions. EditAssets governs New and Edit, and
            // DeleteAssets governs Delete.
            if (!Employees.Authorise(GlobalVars.gcEffectivePermissions, Constants.Permissions.EditAssets))
                this.btnNew.Visibility = DevExpress.XtraBars.BarItemVisibility.Never;
            else
                this.btnNew.Visibility = DevExpress.XtraBars.BarItemVisibility.Always;
            if (!Employees.Authorise(GlobalVars.gcEffectivePermissions, Constants.Permissions.EditAssets))
                this.btnEdit.Visibility = DevExpress.XtraBars.BarItemVisibility.Never;
            else
                this.btnEdit.Visibility = DevExpress.XtraBars.BarItemVisibility.Always;
            if (!Employees.Authorise(GlobalVars.gcEffectivePermissions, Constants.Permissions.DeleteAssets))
                this.btnDelete.Visibility = DevExpress.XtraBars.BarItemVisibility.Never;
            else
                this.btnDelete.Visibility = DevExpress.XtraBars.BarItemVisibility.Always;
            
            // An ID of 0 means the asset is not saved yet, so the form opens unlocked.
            // LockControls(false) runs after the permission checks, so it hides New and Edit and
            // shows Save whatever they decided. The customer button stays hidden until the first
            // save.
            if (Equipment.ID == 0)
            {
                boolNew = true;
                LockControls(false);
                this.btnCustomer.Visible = false;
            }
            
            // A customer passed to the constructor is preselected only if it still resolves.
            // Without one, a sole owner is chosen automatically: with one customer its ID fills
            // the combo, and with two or more the combo is left as bound.
            if (CustID > 0)
            {
                Customer = Customers.FindByID(CustID);
                if (Customer != null)
                    this.xcbOwners.EditValue = CustID;
            }
            else
            {
                if (this.owners.Count == 1)
                    this.xcbOwners.EditValue = this.owners[0].ID;
            }
            
            this.xcbOwners.Focus();                                         
            // The preferred tab name is read here but applied only after SetServiceBase has run.
            string pagename = Equipment_Prefs.GetField(Constants.Equipment_PrefFields.DefaultTab).ToString();
            
            // Reminders and remaining hours and kilometres are computed only for a saved asset.
            // With automatic updates on, the next service date is recalculated too, which is why
            // LockControls leaves those fields alone in that mode.
            if (Equipment.ID > 0)
            {
                //Update the Audit Date
                Utils.UpdateAudit("Open CRUD Asset: " + Equipment.PlantID);
                // Set Remainder Date Texts
                GetPriorNotifs();
                GetRemainingHours();
                GetRemainingKilometres();
                if (Convert.ToBoolean(Equipment_Prefs.GetField(Constants.Equipment_PrefFields.AutomaticUpdates)))
                    SetNextServiceDate();
            }            

            SetServiceBase();
            // GetTabPageByName resolves the stored preference name to a page of xtabEquipment.
            this.xtabEquipment.SelectedTabPage = UIUtils.GetTabPageByName(xtabEquipment, pagename);

            this.Cursor = Cursors.Default;
            this.BringToFront();
        }
        /// <summary>
        /// Reloads the asset and lookup lists from the database and rebinds them
        /// </summary>
        public void RefreshData()
        {
            // Equipment is replaced by a fresh fetch for intID, and AssetType follows its
            // EquipType. Values typed into the old object but not saved are not carried over.
            this.Equipment = Equipments.FindByID(intID);
            this.AssetType = EquipmentTypes.FindByID(Equipment.EquipType);

            // Each lookup list is fetched in full, not filtered by this asset, and becomes the
            // DataSource of a binding source below.
            this.owners = Customers.Find();
            this.eqChargeRates = EquipmentChargeRates.Find();
            this.parents = Equipments.Find();
            this.eStatus = EquipStatus.Find();
            this.locations = Locations.Find();
            this.costCodes = GLAccounts.Find();
            this.equipTypes = EquipmentTypes.Find();
            this.categories = EquipmentCategorys.Find();
            this.departments = Departments.Find();
            this.groups = Groups.Find();
            this.employees = Employees.Find();
            this.suppliers = Suppliers.Find();
            this.couriers = Couriers.Find();
            this.sites = Sites.Find();                                 


            // Setting each DataSource rebinds its editors to the newly fetched object or list.
            // When this runs after a save, the form shows the stored asset and the current lookup
            // data.
            bsEquipment.DataSource = this.Equipment;
            bsCustomers.DataSource = this.owners;
            bsEquipmentTypes.DataSource = this.equipTypes;
            bsEmployees.DataSource = this.employees;
            bsCategory.DataSource = this.categories;
            bsDepartments.DataSource = this.departments;
            bsGroups.DataSource = this.groups;
            bsParents.DataSource = this.parents;
            bsStatus.DataSource = this.eStatus;
            bsLocations.DataSource = this.locations;
            bsCostCodes.DataSource = this.costCodes;
            bsEquipmentTypes.DataSource = this.equipTypes;
            bsEmployees.DataSource = this.employees;
            bsCategory.DataSource = this.categories;
            bsDepartments.DataSource = this.departments;
            bsGroups.DataSource = this.groups;
            bsSuppliers.DataSource = this.suppliers;
            bsCouriers.DataSource = this.couriers;
            bsSite.DataSource = this.sites;
        }

        /// <summary>
        /// Opens a blank copy of this form, whose ID of 0 makes Load start it unlocked, and then
        /// closes this one.
        /// </summary>
        private void btnAdd_ItemClick(object sender, DevExpress.XtraBars.ItemClickEventArgs e)
        {
            CRUDEquipment scrn = new CRUDEquipment(0);
            scrn.Show();
            this.Close();
        }

        private void btnEdit_ItemClick(object sender, DevExpress.XtraBars.ItemClickEventArgs e)
        {
            // Permission is checked again at click time, and a security level above 2 also grants
            // access. Unlocking writes an audit entry with the user's ID.
            if (Employees.Authorise(GlobalVars.gcEffectivePermissions, Constants.Permissions.EditAssets) || GlobalVars.gintSecurityLevel > 2)
            {
                LockControls(false);
                Utils.UpdateAudit("Edit Asset: " + Equipment.PlantID, GlobalVars.gintUserID);
            }
        }

        private void btnDelete_ItemClick(object sender, DevExpress.XtraBars.ItemClickEventArgs e)
        {
            // Deletion needs DeleteAssets or a security level above StandardUser, and then a
            // confirmation whose default button is No.
            if (Employees.Authorise(GlobalVars.gcEffectivePermissions, Constants.Permissions.DeleteAssets) || GlobalVars.gintSecurityLevel > (byte)Constants.SecurityLevels.StandardUser)
            {
                if (XtraMessageBox.Show("Are you sure you want to delete this asset?", "Are you sure", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button2) == DialogResult.Yes)
                {   
                    //Check to see if this is in any Jobs
                    List<Job> list = Jobs.FindBy(Constants.JobFields.SerialNum, Equipment.ID);
                    // Any job found for this asset's ID blocks deletion: the handler returns at
                    // once and the form stays open.
                    if (list.Count > 0)
                    {
                        XtraMessageBox.Show("Jobs exist! You cannot delete this Asset", "Invalid Action");
                        return;
                    }

                    //Check to see if this is in any Prestarts too
                    List<PreStart> prestart_list = PreStarts.FindBy(Constants.PreStartFields.EquipmentID, Equipment.ID);
                    // Inspections and then project links are checked in turn. Only when both lists
                    // are empty is the asset deleted and the deletion audited.
                    if (prestart_list.Count > 0)
                    {
                        XtraMessageBox.Show("Inspections exist! You cannot delete this asset", "Invalid Action");
                    }
                    else
                    {
                        //Check to see if this is in any Projects too
                        List<ProjectEquipment> proj_equip_list = ProjectEquipments.FindBy(Constants.ProjectEquipmentFields.EquipID, Equipment.ID);
                        if (proj_equip_list.Count > 0)
                        {
                            XtraMessageBox.Show("Projects exist! You cannot delete this asset", "Invalid Action");
                        }
                        else
                        {
                            //Delete the Asset
                            Equipments.Delete(Equipment);
                            //Update the Audit Date
                            Utils.UpdateAudit("Delete Asset: " + Equipment.PlantID, GlobalVars.gintUserID);
                        }
                    }

                    this.DialogResult = DialogResult.OK;
                    this.Close();
                }
            }
        }

        private void btnPrint_ItemClick(object sender, DevExpress.XtraBars.ItemClickEventArgs e)
        {
            // Both reports are built for this asset's ID and disposed when the preview dialog
            // closes. The preview shows the rptEquipment report.
            using (rptEquipment report = new rptEquipment(Equipment.ID))
            {
                using (rptJobsList report2 = new rptJobsList(Equipment.ID))
                    report.ShowPreviewDialog();
            }
        }

        private void btnSave_ItemClick(object sender, DevExpress.XtraBars.ItemClickEventArgs e)
        {
            // Nothing is saved unless CheckMandatory passes. GetDataFromControls then copies the
            // editors into Equipment before the defaults below are filled in.
            if (CheckMandatory())
            {
                GetDataFromControls();
                // A blank plant ID takes the next one from the equipment preferences. A blank
                // description is built from the trimmed brand and model: brand " B7 " and model
                // "M2" give "B7 M2".
                if(Equipment.PlantID.Trim() == string.Empty)
                    Equipment.PlantID = Equipment_Prefs.GetNextPlantID();
                if(Equipment.Descrip.Trim() == string.Empty)
                    Equipment.Descrip = string.Format("{0} {1}", Equipment.Brand.Trim(), Equipment.Model.Trim());

                // A property cannot be passed as a ref argument, so Save receives a local variable
                // holding Equipment.
                Equipment equipment = Equipment;
                Equipments.Save(ref equipment);
                Utils.UpdateAudit("Save Asset: " + Equipment.PlantID, GlobalVars.gintUserID);
                // After saving, the stored service date is updated for this ID. intID takes the
                // asset's ID so RefreshData reloads this record, and the form returns to the
                // locked state with the customer button shown.
                Equipments.UpdateServiceDate(Equipment.ID);
                intID = Equipment.ID;
                RefreshData();
                this.btnCustomer.Visible = true;
                LockControls(true);

                // The CloseAfterSaving preference decides whether the form closes or stays open
                // locked.
                if (Convert.ToBoolean(NorlaVio_Prefs.GetField(Constants.NorlaVio_PrefFields.CloseAfterSaving)))
                    this.Close();
            }
        }

        private void btnClone_ItemClick(object sender, DevExpress.XtraBars.ItemClickEventArgs e)
        {
            // Cloning needs the same access as editing: EditAssets, or a security level above
            // StandardUser.
            if (Employees.Authorise(GlobalVars.gcEffectivePermissions, Constants.Permissions.EditAssets) || GlobalVars.gintSecurityLevel > (byte)Constants.SecurityLevels.StandardUser)
            {
                if (XtraMessageBox.Show("Are you sure you want to Clone this Asset (including Services)?", "Cloning", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button2) == DialogResult.Yes)
                {
                    //Grab service details before cloning
                    List<EquipmentService> services = EquipmentServices.FindBy(Constants.EquipmentServiceFields.EquipID, Equipment.ID);
                    
                    //Create clone of this equipment
                    Equipment clone = Equipment;
                    // The services were fetched above while Equipment.ID still held the source
                    // asset's ID. The ID is then reset to 0, the value Load treats as unsaved, and
                    // the next plant ID is taken. clone.ID is read back after the ref call to Save
                    // and kept for reopening.
                    clone.ID = 0;
                    clone.PlantID = Equipment_Prefs.GetNextPlantID();
                    Equipments.Save(ref clone);
                    int id = clone.ID;
                    Utils.UpdateAudit("Clone Asset: " + Equipment.PlantID, GlobalVars.gintUserID);


                    //Clone Services
                    if (services.Count > 0)
                    {
                        foreach (EquipmentService service in services)
                        {

                            // Stock items are looked up by the service's current ID before that ID
                            // is reset below.
                            List<EquipmentServiceStockItem> stockItems = EquipmentServiceStockItems.FindBy(Constants.EquipmentServiceStockItemFields.ServiceID, service.ID);


                            EquipmentService eqService = service;
                            // Each service is reset to ID 0, pointed at the clone and stamped with
                            // the current time. After saving, its ID is used to attach the copied
                            // stock items.
                            eqService.ID = 0;
                            eqService.EquipID = clone.ID;
                            eqService.Updated = DateTime.Now;
                            EquipmentServices.Save(ref eqService);

                            //Clone Stockitems attached to service

                            if (stockItems.Count > 0)
                            {
                                foreach (EquipmentServiceStockItem item in stockItems)
                                {
                                    // Each stock item is likewise reset to ID 0 and linked to the
                                    // service ID that the save above returned.
                                    EquipmentServiceStockItem saveStockItem = item;
                                    saveStockItem.ID = 0;
                                    saveStockItem.ServiceID = eqService.ID;
                                    EquipmentServiceStockItems.Save(ref saveStockItem);
                                }

                            }
                        }
                        // This audit entry is written once after all services, and only if the
                        // source asset had any.
                        Utils.UpdateAudit("Clone Asset Services: " + Equipment.PlantID, GlobalVars.gintUserID);
                    }



                    // This form closes first, then the clone opens in a new form by the ID
                    // captured after saving.
                    this.Close();
                    CRUDEquipment scrn = new CRUDEquipment(id);
                    scrn.Show();
                }
            }
        }

        private void btnClose_ItemClick(object sender, DevExpress.XtraBars.ItemClickEventArgs e)
        {
            // Cancel sets this exit apart from a delete, which closes with OK.
            this.DialogResult = System.Windows.Forms.DialogResult.Cancel;
            Close();
            Dispose(true);
        }

        /// <summary>
        /// Passing true puts the form in view mode: every listed editor becomes read-only, New and
        /// Edit are shown and Save is hidden. Passing false reverses all of this. Some editors
        /// appear twice in the list, and boolEditMode records the resulting state.
        /// </summary>
        private void LockControls(bool boolLock)
        {         
            txtPlantID.Properties.ReadOnly = boolLock;
            xcbParents.Properties.ReadOnly = boolLock;
            txtSerialNum.Properties.ReadOnly = boolLock;
            xcbOwners.Properties.ReadOnly = boolLock;
            txtDescrip.Properties.ReadOnly = boolLock;
            txtModel.Properties.ReadOnly = boolLock;
            txtBrand.Properties.ReadOnly = boolLock;           
            xcbEquipStatus.Properties.ReadOnly = boolLock;
            xcbEquipTypes.Properties.ReadOnly = boolLock;
            xcbCategory.Properties.ReadOnly = boolLock;
            xcbDepartments.Properties.ReadOnly = boolLock;
            xcbGroups.Properties.ReadOnly = boolLock;
            xcbEmployee.Properties.ReadOnly = boolLock;
            chkActive.Properties.ReadOnly = boolLock;
            chkVehicle.Properties.ReadOnly = boolLock;
            chkIncludeInReports.Properties.ReadOnly = boolLock;
            chkIncludeInProjectAssets.Properties.ReadOnly = boolLock;
            chkInstallList.Properties.ReadOnly = boolLock;
            txtWarrantyDuration.Properties.ReadOnly = boolLock;
            txtLastJobNum.Properties.ReadOnly = boolLock;
            txtLat.Properties.ReadOnly = boolLock;
            txtLong.Properties.ReadOnly = boolLock;
            dteWarrantyExpires.Properties.ReadOnly = boolLock;
            dteInspection.Properties.ReadOnly = boolLock;
            dteCertification.Properties.ReadOnly = boolLock;
            dteInsurance.Properties.ReadOnly = boolLock;
            dtePermit.Properties.ReadOnly = boolLock;
            dteTested.Properties.ReadOnly = boolLock;
            dteCompliance.Properties.ReadOnly = boolLock;
            dteLastServiced.Properties.ReadOnly = boolLock;
            dteInvDate.Properties.ReadOnly = boolLock;
            dteAcquired.Properties.ReadOnly = boolLock;
            dteDestroyed.Properties.ReadOnly = boolLock;
            dteLastContact.Properties.ReadOnly = boolLock;
            dteNextContact.Properties.ReadOnly = boolLock;            
            spinPurchaseValue.Properties.ReadOnly = boolLock;
            spinSaleValue.Properties.ReadOnly = boolLock;
            spinMaintIntervalMonths.Properties.ReadOnly = boolLock;
            spinMaintIntervalHours.Properties.ReadOnly = boolLock;
            spinMaintIntervalKilometres.Properties.ReadOnly = boolLock;
            spinCurrentHours.Properties.ReadOnly = boolLock;
            spinCurrentKilometres.Properties.ReadOnly = boolLock;
            spinLastServicedHours.Properties.ReadOnly = boolLock;
            spinLastServicedKlms.Properties.ReadOnly = boolLock;
            dteRego.Properties.ReadOnly = boolLock;
            txtRegoNum.Properties.ReadOnly = boolLock;
            memoNotes.Properties.ReadOnly = boolLock;
            // The next-service fields are toggled only when automatic updates are off. When they
            // are on, the fields keep their current ReadOnly state, since Load recalculates the
            // next service date in that mode.
            if (!Convert.ToBoolean(Equipment_Prefs.GetField(Constants.Equipment_PrefFields.AutomaticUpdates)))
            {
                dteNextService.Properties.ReadOnly = boolLock;
                spinNextServiceHours.Properties.ReadOnly = boolLock;
                spinNextServiceKilometres.Properties.ReadOnly = boolLock;
            }
            xcbGLCode.Properties.ReadOnly = boolLock;
            xcbSuppliers.Properties.ReadOnly = boolLock;
            txtYearManufactured.Properties.ReadOnly = boolLock;
            txtCostCentre.Properties.ReadOnly= boolLock;
            dteAcquired.Properties.ReadOnly= boolLock;
            dteDestroyed.Properties.ReadOnly= boolLock;
            spinPurchaseValue.Properties.ReadOnly= boolLock;
            spinSaleValue.Properties.ReadOnly= boolLock;
            spinTotalCosts.Properties.ReadOnly = boolLock;
            spinTotalSales.Properties.ReadOnly = boolLock;
            dteVehicleRego.Properties.ReadOnly= boolLock;
            txtVehicleRegoNum.Properties.ReadOnly= boolLock;
            txtEngineNum.Properties.ReadOnly= boolLock;
            dteInvDate.Properties.ReadOnly= boolLock;
            txtSupplierInvoice.Properties.ReadOnly= boolLock;
            txtAddress.Properties.ReadOnly= boolLock;
            txtSuburb.Properties.ReadOnly= boolLock;
            txtState.Properties.ReadOnly= boolLock;
            txtPostCode.Properties.ReadOnly= boolLock;
            txtChargeRate1.Properties.ReadOnly = boolLock;
            txtChargeRate2.Properties.ReadOnly = boolLock;
            txtChargeRate3.Properties.ReadOnly = boolLock;
            txtChargeRate4.Properties.ReadOnly = boolLock;
            txtChargeRate5.Properties.ReadOnly = boolLock;
            txtChargeRate6.Properties.ReadOnly = boolLock;
            txtChargeRate7.Properties.ReadOnly = boolLock;
            txtChargeRate8.Properties.ReadOnly = boolLock;
            txtCostRate.Properties.ReadOnly = boolLock;
            spinGross.Properties.ReadOnly = boolLock;
            spinTare.Properties.ReadOnly = boolLock;
            spinMinHeight.Properties.ReadOnly = boolLock;
            spinMaxHeight.Properties.ReadOnly = boolLock;
            spinMinLength.Properties.ReadOnly = boolLock;
            spinMaxLength.Properties.ReadOnly = boolLock;
            spinMinWidth.Properties.ReadOnly = boolLock;
            spinMaxWidth.Properties.ReadOnly = boolLock;
            spinCapacity.Properties.ReadOnly = boolLock;
            spinShiftHourTarget.Properties.ReadOnly = boolLock;
            spinShiftProdTarget.Properties.ReadOnly = boolLock;
            spinYearHourTarget.Properties.ReadOnly = boolLock;
            spinYearProdTarget.Properties.ReadOnly = boolLock;
            txtVINNum.Properties.ReadOnly = boolLock;


            // The charge-rate lookup button is hidden and Recalc is disabled while the form is
            // locked.
            btnGetChargeRates.Visible = !boolLock;
            btnRecalc.Enabled = !boolLock;
            // In the locked state New and Edit are shown without consulting permissions, and
            // btnEdit_ItemClick checks them again on click.
            if (boolLock == true)
            {
                this.btnNew.Visibility = DevExpress.XtraBars.BarItemVisibility.Always;
                this.btnEdit.Visibility = DevExpress.XtraBars.BarItemVisibility.Always;
                this.btnSave.Visibility = DevExpress.XtraBars.BarItemVisibility.Never;

                boolEditMode = false;
            }
            else
            {
                this.btnNew.Visibility = DevExpress.XtraBars.BarItemVisibility.Never;
                this.btnEdit.Visibility = DevExpress.XtraBars.BarItemVisibility.Never;
                this.btnSave.Visibility = DevExpress.XtraBars.BarItemVisibility.Always;

                boolEditMode = true;
            }
        }
    }
}

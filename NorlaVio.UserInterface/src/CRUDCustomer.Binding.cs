/*
 * Moves one customer record between the data layer and the form's editors, and handles the
 * toolbar, grid and tab events around it. RefreshData loads the customer and every lookup list
 * into binding sources, BindDataToControls copies the record into the editors, and
 * GetDataFromControls copies the edits back. Saving runs these in a fixed order: validate, gather,
 * save, reload, rebind, lock. LockControls switches between view and edit mode and records the
 * mode in boolEditMode. The per-tab boolAssets…boolOpportunities flags are shared with the
 * Get*Data loaders, and resetting one forces its list to be read again.
 */
using System;
using System.Windows.Forms;
using DevExpress.XtraEditors;
using NorlaVio.BusinessEntities;
using NorlaVio.BusinessLogicLayer;

namespace NorlaVio.UserInterface
{
    public partial class CRUDCustomer : DevExpress.XtraEditors.XtraForm
    {
        /// <summary>
        /// Loads the customer and the lookup lists of its detail fields and the shown tab's list; the
        /// other tab lists load when their tab is chosen.
        /// </summary>
        private void RefreshData()
        {
            // A failed lookup, as with an id of 0, falls back to an empty Customer, so the rest of
            // the form never works on a null record.
            this.Customer = Customers.FindByID(intCustID) ?? new BusinessEntities.Customer();
            // The client list is itself the customer list, so a customer's ClientID refers to
            // another customer; xcbClients_EditValueChanged relies on this.
            clients = Customers.Find();
            employees = Employees.Find();
            custTypes = CustomerTypes.Find();
            categories = CustomerCategories.Find();
            marketTypes = MarketTypes.Find();
            glCodes = GLAccounts.Find();
            payTypes = PayTypes.Find();
            siteConditions = CustomerSiteConditions.Find();

            // Only the binding sources change here; the editors get their values from
            // BindDataToControls, which callers run after this method.
            this.bsCustomer.DataSource = this.Customer;
            this.bsClients.DataSource = clients;
            this.bsEmployees.DataSource = employees;
            this.bsCustTypes.DataSource = custTypes;
            this.bsCustCategory.DataSource = categories;
            this.bsMarketTypes.DataSource = marketTypes;
            this.bsGLCodes.DataSource = glCodes;
            this.bsPayTypes.DataSource = payTypes;
            this.bsSiteCondition.DataSource = siteConditions;

            // The shown tab's list is read again now, the others when their tab is next shown.
            boolAssets = boolJobs = boolProjects = boolInvoices = boolCOs = boolPhoneCalls = boolContacts = boolDocs = boolOpportunities = false;
            // The handler is called directly with a null previous page, as if the current tab had
            // just been chosen; it only reads e.Page.
            xTabCustomers_SelectedPageChanged(xTabCustomers, new DevExpress.XtraTab.TabPageChangedEventArgs(null, xTabCustomers.SelectedTabPage));
        }

        private void BindDataToControls()
        {
            txtAccountCode.Text = Customer.AccountCode;
            txtMainName.Text = Customer.MainName;
            txtCompany.Text = Customer.Company;
            txtSurname.Text = Customer.Surname;
            txtFirstNames.Text = Customer.FirstNames;
            txtInitial.Text = Customer.Initial;
            txtTitle.Text = Customer.Title;
            chkAccount.Checked = Customer.Account;
            chkCredit.Checked = Customer.Credit;
            chkAccountOnHold.Checked = Customer.AccountOnHold;
            chkActive.Checked = Customer.Active;
            txtTwitter.Text = Customer.Twitter;
            txtSkype.Text = Customer.Skype;
            txtEmail.Text = Customer.Email;
            txtWorkPhone.Text = Customer.WorkPhone;
            txtHomePhone.Text = Customer.HomePhone;
            txtMobile.Text = Customer.Mobile;
            txtFax.Text = Customer.Fax;
            txtInternational.Text = Customer.International;
            memoComments.Text = Customer.Comments;
            memoNotes.Text = Customer.Notes;
            dateUpdated.DateTime = Customer.Updated;
            xcbMarketType.EditValue = Customer.MarketType;
            xcbCustType.EditValue = Customer.CustType;
            xcbUser.EditValue = Customer.UpdateUser;
            xcbGLAccount.EditValue = Customer.GLAccount;
            txtLat.Text = Customer.Latitude;
            txtLong.Text = Customer.Longtitude;
            cbState.Text = Customer.State;
            txtAddr1.Text = Customer.Addr1;
            txtAddr2.Text = Customer.Addr2;
            txtSuburb.Text = Customer.Suburb;
            txtPostCode.Text = Customer.PostCode;
            txtCountry.Text = Customer.Country;
            txtCustCode.Text = Customer.CustCode;
            txtClientCode.Text = Customer.ClientCode;
            xcbClients.EditValue = Customer.ClientID;
            txtWebURL.Text = Customer.WebURL;
            xcbPayTypes.EditValue = Customer.PaymentMethod;
            xcbSiteConditions.EditValue = Customer.SiteCondition;
            xcbCustCategory.EditValue = Customer.CustCategory;
            // PriceCode is used as a position in cbPricing's item list, so the order of that list
            // must match the stored codes; GetDataFromControls writes SelectedIndex back the same
            // way.
            cbPricing.SelectedIndex = Customer.PriceCode;
        }

        private void GetDataFromControls()
        {
            // Text fields are trimmed, so a value of only spaces is stored as an empty string.
            Customer.AccountCode = txtAccountCode.Text.Trim();
            Customer.MainName = txtMainName.Text.Trim();
            Customer.Company = txtCompany.Text.Trim();
            Customer.Surname = txtSurname.Text.Trim();
            Customer.FirstNames = txtFirstNames.Text.Trim();
            Customer.Initial = txtInitial.Text.Trim();
            Customer.Title = txtTitle.Text.Trim();
            Customer.Account = chkAccount.Checked;
            Customer.Credit = chkCredit.Checked;
            Customer.AccountOnHold = chkAccountOnHold.Checked;
            Customer.Active = chkActive.Checked;
            Customer.Twitter = txtTwitter.Text.Trim();
            Customer.Skype = txtSkype.Text.Trim();
            Customer.Email = txtEmail.Text.Trim();
            Customer.WorkPhone = txtWorkPhone.Text.Trim();
            Customer.HomePhone = txtHomePhone.Text.Trim();
            Customer.Mobile = txtMobile.Text.Trim();
            Customer.Fax = txtFax.Text.Trim();
            Customer.International = txtInternational.Text.Trim();
            Customer.Comments = memoComments.Text.Trim();
            Customer.Notes = memoNotes.Text.Trim();
            Customer.Updated = dateUpdated.DateTime;
            // Convert.ToInt32 turns an empty lookup (null EditValue) into 0 and throws if the
            // value can't be converted to a number.
            Customer.MarketType = Convert.ToInt32(xcbMarketType.EditValue);
            Customer.CustType = Convert.ToInt32(xcbCustType.EditValue);
            Customer.UpdateUser = Convert.ToInt32(xcbUser.EditValue);
            Customer.GLAccount = Convert.ToInt32(xcbGLAccount.EditValue);
            Customer.Latitude = txtLat.Text.Trim();
            Customer.Longtitude = txtLong.Text.Trim();
            Customer.State = cbState.Text.Trim();
            Customer.Addr1 = txtAddr1.Text.Trim();
            Customer.Addr2 = txtAddr2.Text.Trim();
            Customer.Suburb = txtSuburb.Text.Trim();
            Customer.PostCode = txtPostCode.Text.Trim();
            Customer.Country = txtCountry.Text.Trim();
            Customer.CustCode = txtCustCode.Text.Trim();
            Customer.ClientCode = txtClientCode.Text.Trim();
            Customer.ClientID = Convert.ToInt32(xcbClients.EditValue);
            Customer.WebURL = txtWebURL.Text.Trim();
            Customer.PaymentMethod = Convert.ToInt32(xcbPayTypes.EditValue);
            Customer.SiteCondition = Convert.ToInt32(xcbSiteConditions.EditValue);
            Customer.CustCategory = Convert.ToInt32(xcbCustCategory.EditValue);
            Customer.PriceCode = cbPricing.SelectedIndex;
            // These two lines replace the values read from xcbUser and dateUpdated above, so each
            // save stores the current user id and the current time.
            Customer.UpdateUser = GlobalVars.gintUserID;
            Customer.Updated = DateTime.Now;
        }

        /// <summary>
        /// True is view mode (New, Edit and Delete shown), false is edit mode (Save shown).
        /// </summary>
        private void LockControls(bool boolLock)
        {
            // xcbUser, dateUpdated and xcbClients are not in this list, so this method leaves
            // their read-only state as it is.
            txtAccountCode.Properties.ReadOnly = boolLock;
            txtMainName.Properties.ReadOnly = boolLock;
            txtCompany.Properties.ReadOnly = boolLock;
            txtSurname.Properties.ReadOnly = boolLock;
            txtFirstNames.Properties.ReadOnly = boolLock;
            txtInitial.Properties.ReadOnly = boolLock;
            txtTitle.Properties.ReadOnly = boolLock;
            chkAccount.Properties.ReadOnly = boolLock;
            chkCredit.Properties.ReadOnly = boolLock;
            chkAccountOnHold.Properties.ReadOnly = boolLock;
            chkActive.Properties.ReadOnly = boolLock;
            txtTwitter.Properties.ReadOnly = boolLock;
            txtSkype.Properties.ReadOnly = boolLock;
            txtEmail.Properties.ReadOnly = boolLock;
            txtWorkPhone.Properties.ReadOnly = boolLock;
            txtHomePhone.Properties.ReadOnly = boolLock;
            txtMobile.Properties.ReadOnly = boolLock;
            txtFax.Properties.ReadOnly = boolLock;
            txtInternational.Properties.ReadOnly = boolLock;
            memoComments.Properties.ReadOnly = boolLock;
            memoNotes.Properties.ReadOnly = boolLock;
            xcbMarketType.Properties.ReadOnly = boolLock;
            xcbCustType.Properties.ReadOnly = boolLock;
            xcbGLAccount.Properties.ReadOnly = boolLock;
            txtLat.Properties.ReadOnly = boolLock;
            txtLong.Properties.ReadOnly = boolLock;
            cbState.Properties.ReadOnly = boolLock;
            txtAddr1.Properties.ReadOnly = boolLock;
            txtAddr2.Properties.ReadOnly = boolLock;
            txtSuburb.Properties.ReadOnly = boolLock;
            txtPostCode.Properties.ReadOnly = boolLock;
            txtCountry.Properties.ReadOnly = boolLock;
            txtCustCode.Properties.ReadOnly = boolLock;
            txtClientCode.Properties.ReadOnly = boolLock;
            cbPricing.Properties.ReadOnly = boolLock;
            txtWebURL.Properties.ReadOnly = boolLock;
            xcbPayTypes.Properties.ReadOnly = boolLock;
            xcbSiteConditions.Properties.ReadOnly = boolLock;
            xcbCustCategory.Properties.ReadOnly = boolLock;
            // Set before the buttons change, so code that reads boolEditMode sees the new mode as
            // soon as this method returns.
            boolEditMode = !boolLock;
            // Only New, Edit and Save are switched; the Delete button's visibility is not changed
            // here.
            if (boolLock)
            {
                this.btnNew.Visibility = DevExpress.XtraBars.BarItemVisibility.Always;
                this.btnEdit.Visibility = DevExpress.XtraBars.BarItemVisibility.Always;
                this.btnSave.Visibility = DevExpress.XtraBars.BarItemVisibility.Never;
            }
            else
            {
                this.btnNew.Visibility = DevExpress.XtraBars.BarItemVisibility.Never;
                this.btnEdit.Visibility = DevExpress.XtraBars.BarItemVisibility.Never;
                this.btnSave.Visibility = DevExpress.XtraBars.BarItemVisibility.Always;
            }
        }

        private void btnAdd_ItemClick(object sender, DevExpress.XtraBars.ItemClickEventArgs e)
        {
            // A separate form for the new customer; this one stays as it is.
            CRUDCustomer c = new CRUDCustomer(0);
            // Shown without a dialog, so this form stays open and is not refreshed when the new
            // customer is saved.
            c.Show();
        }

        private void btnEdit_ItemClick(object sender, DevExpress.XtraBars.ItemClickEventArgs e)
        {
            LockControls(false);
            // The audit entry is written when editing starts, before anything has been saved.
            Utils.UpdateAudit("Edit Customer: " + Customer.MainName, GlobalVars.gintUserID);
        }

        private void btnSave_ItemClick(object sender, DevExpress.XtraBars.ItemClickEventArgs e)
        {
            // The name is the only field checked; a name of only spaces fails, because the check
            // trims first.
            if (txtMainName.Text.Trim() == string.Empty)
            {
                XtraMessageBox.Show("A name is required", "Small problem");
                txtMainName.Focus();
                return;
            }
            GetDataFromControls();
            // A property can't be passed by ref, so the record is copied to a local first; the id
            // is read from whatever Save leaves in that local.
            BusinessEntities.Customer customer = Customer;
            Customers.Save(ref customer);
            // intCustID must be set before RefreshData, which reloads the record by this id; for a
            // new customer it changes from 0 to the saved id.
            intCustID = customer.ID;
            boolNew = false;
            Utils.UpdateAudit("Save Customer: " + Customer.MainName, GlobalVars.gintUserID);
            // Reloading, rebinding and then locking shows the record as stored and returns the
            // form to view mode.
            RefreshData();
            BindDataToControls();
            LockControls(true);

            // Convert.ToBoolean gives false for a null preference and throws if the stored value
            // isn't a boolean.
            if (Convert.ToBoolean(NorlaVio_Prefs.GetField(Constants.NorlaVio_PrefFields.CloseAfterSaving)))
                this.Close();
        }

        /// <summary>
        /// A customer with jobs or assets is kept, as assets with jobs are.
        /// </summary>
        private void btnDelete_ItemClick(object sender, DevExpress.XtraBars.ItemClickEventArgs e)
        {
            // Button2 makes No the default, so pressing Enter cancels the delete.
            if (XtraMessageBox.Show("Are you sure you want to delete this customer?", "Are you sure", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button2) == DialogResult.Yes)
            {
                // Jobs are checked before assets, so a customer with both gets only the jobs
                // message.
                if (Jobs.FindBy(Constants.JobFields.CustomerID, Customer.ID).Count > 0)
                {
                    XtraMessageBox.Show("Jobs exist! You cannot delete this Customer", "Invalid Action");
                    return;
                }
                if (Equipments.FindBy(Constants.EquipmentFields.CustomerID, Customer.ID).Count > 0)
                {
                    XtraMessageBox.Show("Assets exist! You cannot delete this Customer", "Invalid Action");
                    return;
                }
                Customers.Delete(Customer);
                // The audit text uses the in-memory record, which still holds the name after the
                // delete.
                Utils.UpdateAudit("Delete Customer: " + Customer.MainName, GlobalVars.gintUserID);
                // OK tells a caller that opened this form as a dialog that the customer is gone;
                // Close (at 427) reports Cancel instead.
                this.DialogResult = DialogResult.OK;
                this.Close();
            }
        }

        /// <summary>
        /// Prints the customer's jobs.
        /// </summary>
        private void btnPrint_ItemClick(object sender, DevExpress.XtraBars.ItemClickEventArgs e)
        {
            // The job list is loaded first, so printing works even when the Jobs tab has never
            // been shown.
            GetJobData();
            gvwJobs.ShowRibbonPrintPreview();
        }

        private void btnClose_ItemClick(object sender, DevExpress.XtraBars.ItemClickEventArgs e)
        {
            this.DialogResult = DialogResult.Cancel;
            this.Close();
        }

        private void gvwEquipment_DoubleClick(object sender, EventArgs e)
        {
            // The check makes sure the double-click came from a grid view, where a focused row
            // makes sense.
            if (sender is DevExpress.XtraGrid.Views.Base.BaseView)
            {
                // A null ID cell converts to 0, which is passed on to the equipment form.
                int intEquipRow = Convert.ToInt32(gvwEquipment.GetFocusedRowCellValue("ID"));
                using (CRUDEquipment dlg = new CRUDEquipment(intEquipRow))
                {
                    // Shown as a modal dialog, so the asset list below is reloaded only after the
                    // equipment form closes; the using block disposes of that form afterwards.
                    dlg.ShowDialog();
                }
                // Clearing the flag forces GetAssetData to read the list again, so edits made in
                // the dialog show up.
                boolAssets = false;
                GetAssetData();
            }
        }

        private void gvwJobs_DoubleClick(object sender, EventArgs e)
        {
            if (sender is DevExpress.XtraGrid.Views.Base.BaseView)
            {
                int intJobRow = Convert.ToInt32(gvwJobs.GetFocusedRowCellValue("ID"));
                // The plain BaseJob is a fallback: if the JobForm preference matches none of the
                // cases, that empty base form is what gets shown.
                BaseJob job = new BaseJob();
                // For example, a preference equal to JobForms.Job2 opens CRUD2Job(intJobRow),
                // which loads that job by its id.
                switch (Convert.ToInt32(Job_Prefs.GetField(Constants.Job_PrefFields.JobForm)))
                {
                    case (Int32)Constants.JobForms.Job1: job = new CRUD1Job(intJobRow); break;
                    case (Int32)Constants.JobForms.Job2: job = new CRUD2Job(intJobRow); break;
                    case (Int32)Constants.JobForms.Job3: job = new CRUD3Job(intJobRow); break;
                    case (Int32)Constants.JobForms.Job4: job = new CRUD4Job(intJobRow); break;
                    case (Int32)Constants.JobForms.Job5: job = new CRUD5Job(intJobRow); break;
                }
                // Shown without a dialog and without reloading the jobs list, so changes made
                // there appear only after the Jobs list is read again.
                job.Show();
            }
        }

        /// <summary>
        /// Each tab's list is read the first time its tab is shown.
        /// </summary>
        private void xTabCustomers_SelectedPageChanged(object sender, DevExpress.XtraTab.TabPageChangedEventArgs e)
        {
            if (e.Page == xtabEquipment) GetAssetData();
            else if (e.Page == xtabJobs) { GetJobData(); SetGridStyleConditions(); }
            else if (e.Page == xtabDocs) GetDocsData();
            else if (e.Page == xtabInvoices) GetInvoiceData();
            else if (e.Page == xtabContacts) GetContactData();
            else if (e.Page == xtabProjects) GetProjectData();
            else if (e.Page == xtabOrders) GetCOData();
            else if (e.Page == xtabActivities) GetActivityData();
            else if (e.Page == xtabCommunications) GetCallData();
            else if (e.Page == xtabOpportunities) GetOpportunityData();
        }

        private void xcbClients_EditValueChanged(object sender, EventArgs e)
        {
            // Clients are looked up among customers by id; an empty selection converts to 0 and is
            // looked up like any other id.
            Client = Customers.FindByID(Convert.ToInt32(xcbClients.EditValue));
        }
    }
}

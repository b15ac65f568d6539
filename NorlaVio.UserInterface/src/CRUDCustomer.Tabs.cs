/*
 * Handles the customer form's tabs, toolbar and contact buttons, mostly by opening other dialogs
 * keyed on the current Customer or on the ID in a grid's focused row. Tab data is loaded lazily:
 * each Get*Data method queries the business layer once, binds the result to its binding source and
 * sets a bool flag so later calls reuse the list. Grid double-clicks open the matching edit dialog
 * and most then call RefreshData so the grid shows the changes. The map code turns the customer's
 * address into "lat,long" text, shows it on a Map form and saves it back to the customer. Credit
 * card, category and job-status grid styling read from the business layer on demand.
 */
using System;
using System.Collections.Generic;
using System.Windows.Forms;
using DevExpress.XtraBars;
using DevExpress.XtraEditors;
using DevExpress.XtraReports.UI;
using NorlaVio.BusinessEntities;
using NorlaVio.BusinessLogicLayer;
using System.Diagnostics;
using System.IO;
using System.Net.Mail;
using System.Drawing;
using System.Xml;
using System.Xml.XPath;
using NorlaVio.UserInterface.Maps;
using System.Net;

namespace NorlaVio.UserInterface
{
    public partial class CRUDCustomer : DevExpress.XtraEditors.XtraForm
    {
      #region Grid Methods
        /// <summary>
        /// Opens the focused document in one of two ways. Under SQL Express the DocPath column
        /// holds a path that is handed straight to the shell; otherwise the row's ID is used to
        /// load the full record and the business layer opens it.
        /// </summary>
        private void gvwDocs_DoubleClick(object sender, EventArgs e)
        {
            if (sender is DevExpress.XtraGrid.Views.Base.BaseView)
            {
                if (GlobalVars.gboolSQLExpress)
                {
                    // Returns here so the database lookup below runs only when documents are
                    // stored in the database rather than as paths.
                    string docPath = gvwDocs.GetFocusedRowCellValue("DocPath").ToString();
                    Process.Start(docPath);
                    return;
                }
                int intDocRow = Convert.ToInt32(gvwDocs.GetFocusedRowCellValue("ID"));
                BusinessEntities.DocManagement doc = BusinessLogicLayer.DocManagement.FindByID(intDocRow);
                BusinessLogicLayer.DocManagement.OpenDocument(doc, false);
            }
        }
        /// <summary>
        /// Opens the focused invoice modally and reloads the form once the dialog closes, so edits
        /// made there show in the grid.
        /// </summary>
        private void gvwInvoices_DoubleClick(object sender, EventArgs e)
        {
            if (sender is DevExpress.XtraGrid.Views.Base.BaseView)
            {
                int intInvoiceRow = Convert.ToInt32(gvwInvoices.GetFocusedRowCellValue("ID"));
                using (CRUDInvoiceHeader dlg = new CRUDInvoiceHeader(intInvoiceRow))
                {
                    dlg.ShowDialog();
                }
                this.RefreshData();
            }
        }
        /// <summary>
        /// Same pattern as the invoice grid: modal edit of the focused contact, then a refresh.
        /// </summary>
        private void gvwContacts_DoubleClick(object sender, EventArgs e)
        {
            if (sender is DevExpress.XtraGrid.Views.Base.BaseView)
            {
                int intContactRow = Convert.ToInt32(gvwContacts.GetFocusedRowCellValue("ID"));
                using (CRUDContact dlg = new CRUDContact(intContactRow))
                {
                    dlg.ShowDialog();
                }
                this.RefreshData();
            }
        }
        /// <summary>
        /// Modal edit of the focused opportunity followed by a refresh of the form's data.
        /// </summary>
        private void gvwOpportunities_DoubleClick(object sender, EventArgs e)
        {
            if (sender is DevExpress.XtraGrid.Views.Base.BaseView)
            {
                int intOppRow = Convert.ToInt32(gvwOpportunities.GetFocusedRowCellValue("ID"));
                using (CRUDOpportunity dlg = new CRUDOpportunity(intOppRow))
                {
                    dlg.ShowDialog();
                }
                this.RefreshData();
            }
        }
        /// <summary>
        /// Opens the focused phone call for editing; unlike the other grid handlers, no refresh
        /// follows the dialog.
        /// </summary>
        private void gvwPhoneCalls_DoubleClick(object sender, EventArgs e)
        {
            if (sender is DevExpress.XtraGrid.Views.Base.BaseView)
            {
                int intPhoneRow = Convert.ToInt32(gvwPhoneCalls.GetFocusedRowCellValue("ID"));
                using (CRUDPhoneCall dlg = new CRUDPhoneCall(intPhoneRow))
                {
                    dlg.ShowDialog();
                }
            }
        }
        #endregion
      #region Standard XtraForm Methods
        /// <summary>
        /// Opens the notification dialog in SMS mode, prefilled with placeholder text and addressed
        /// to the customer's mobile number.
        /// </summary>
        private void btnSMS_Click(object sender, EventArgs e)
        {
            using (CRUDNotification dlg = new CRUDNotification(0, 0, "SMS", "Type SMS message here.....",
                Customer, Customer.MainName, Customer.Mobile))
            {
                dlg.ShowDialog();
            }
        }

        /// <summary>
        /// Builds an email notification and opens it in the notification dialog, with the focused
        /// document attached when the user asks for it.
        /// </summary>
        private void btnEmail_Click(object sender, EventArgs e)
        {
            Notification email = new Notification();
            string mailSubject = string.Empty;
            Attachment mainAttachment = null;
            // Attaching is offered only when the Docs tab is in front, and the highlighted
            // document is used. No document found, or one with no blob, sends the email without
            // an attachment.
            if (this.xTabCustomers.SelectedTabPage.Name == "xtabDocs")
            {
                if (XtraMessageBox.Show("Do you want to attach the highlighted document to this email?", "Attach Document", 
                    MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button2) == DialogResult.Yes)
                {
                    int intDocRow = Convert.ToInt32(gvwDocs.GetFocusedRowCellValue("ID"));
                    BusinessEntities.DocManagement doc = BusinessLogicLayer.DocManagement.FindByID(intDocRow);
                    if (doc != null && doc.DocBlob != null)
                    {
                        // The stream wraps the stored bytes and becomes the attachment's content,
                        // named by the document's title.
                        MemoryStream ms = new MemoryStream(doc.DocBlob);
                        mainAttachment = new Attachment(ms, doc.DocTitle);
                    }
                    doc = null;
                }
        }
            // CreateMessage fills the email's body and the subject; if it rejects the address it
            // shows a warning and leaves both as they were, and the dialog still opens with
            // whatever Message holds.
            CreateMessage("text@test.com", "text", ref email, ref mailSubject);
            // Two dialog constructors are used: the one taking an Attachment is chosen only when a
            // document was actually attached above.
            if (mainAttachment != null)
            {
                using (CRUDNotification dlg1 = new CRUDNotification(0, 0, "EMAIL", email.Message,
                    Customer.MainName, Customer.Email, mainAttachment))
                {
                    dlg1.ShowDialog();
                }
            }
            else
            {
                using (CRUDNotification dlg2 = new CRUDNotification(0, 0, "EMAIL", email.Message,
                    Customer.MainName, Customer.Email))
                {
                    dlg2.ShowDialog();
                }
        }
            // Appends a timestamped note to the in-memory Customer's Comments after the dialog
            // closes, whatever was done in it; nothing in this method saves it.
            Customer.Comments += Environment.NewLine + "Document emailed to customer at " + DateTime.Now;
            email = null;
            mainAttachment = null;
        }
        /// <summary>
        /// Hands a skype: URI built from the text box to the shell, then logs a USER activity
        /// against the customer. The log text uses Customer.Skype, which may differ from unsaved
        /// text in the box.
        /// </summary>
        private void btnSkype_Click(object sender, EventArgs e)
        {
            Process.Start("skype:" + this.txtSkype.Text + "?call");
            Activitys.UpdateActivity(ActivityTypes.USER, GlobalVars.gintUserID, "Skype call to " + Customer.Skype, Customer.ID, 0, 0);
        }
        /// <summary>
        /// Same pattern as the Skype button with a twitter: URI, logging the send as an activity
        /// for this customer.
        /// </summary>
        private void btnTwitter_Click(object sender, EventArgs e)
        {
            Process.Start("twitter:" + this.txtTwitter.Text + "?send");
            Activitys.UpdateActivity(ActivityTypes.USER, GlobalVars.gintUserID, "Tweet sent " + Customer.Twitter, Customer.ID, 0, 0);
        }
        /// <summary>
        /// Enables the Skype button only when the Skype box has non-blank text. hasSkype is only
        /// ever set to true here; the else branch leaves it as it was.
        /// </summary>
        public void CheckSkypeStatus()
        {
            if (this.txtSkype.Text.Trim() != string.Empty)
            {
                this.btnSkype.Enabled = true;
                hasSkype = true;
            }
            else
            {
                this.btnSkype.Enabled = false;
            }
        }
        /// <summary>
        /// Enables and colours the Twitter button green when a handle is present; hasTwitter is set
        /// only in the true branch.
        /// </summary>
        public void CheckTwitterStatus()
        {
            if (this.txtTwitter.Text.Trim() != string.Empty)
            {
                this.btnTwitter.Enabled = true;
                hasTwitter = true;
                this.btnTwitter.Appearance.BackColor = Color.Green;
            }
            else
            {
                this.btnTwitter.Enabled = false;
            }
        }
        /// <summary>
        /// Enables the email button and marks it green when an address is entered; a blank box
        /// disables it without resetting hasEmail.
        /// </summary>
        public void CheckEmailStatus()
        {
            if (this.txtEmail.Text.Trim() != string.Empty)
            {
                this.btnEmail.Enabled = true;
                hasEmail = true;
                this.btnEmail.Appearance.BackColor = Color.Green;
            }
            else
            {
                this.btnEmail.Enabled = false;
            }
        }
        /// <summary>
        /// Enables the SMS button when a mobile number is entered; hasSMS is set only when the box
        /// has text.
        /// </summary>
        public void CheckSMSStatus()
        {
            if (this.txtMobile.Text.Trim() != string.Empty)
            {
                this.btnSMS.Enabled = true;
                hasSMS = true;
                this.btnSMS.Appearance.BackColor = Color.Green;
            }
            else
            {
                this.btnSMS.Enabled = false;
            }
        }
        /// <summary>
        /// Fills the passed-in Notification as an email to emailAddress and sets subject from the
        /// trading name. Both are ref so the caller's variables receive the values.
        /// </summary>
        public void CreateMessage(string emailAddress, string name, ref Notification email, ref string subject)
        {
            if (String.IsNullOrEmpty(emailAddress) || emailAddress.IndexOf("@") <= 1)
            {
                XtraMessageBox.Show(String.Format("This is not a valid email address. {0}An email will not be sent to: {1}", Environment.NewLine, emailAddress), 
                    "Small Problem", MessageBoxButtons.OK, MessageBoxIcon.Warning);
                return;
            }
            subject = String.Format("Message from {0}", GlobalVars.gstrTradingAs);

            email.NotificationType = "EMAIL";
            email.NotificationAddress = emailAddress;
            email.NotificationDateTime = DateTime.Now;
            email.NotificationTo = name;
            // The body is only a placeholder and sign-off; the user types the real text in the
            // notification dialog.
            email.Message = " - Place your subject text here... " + Environment.NewLine + Environment.NewLine + "Regards," + Environment.NewLine;
        }
        #endregion
      #region Google Map Methods
        /// <summary>
        /// Maps the customer, using stored coordinates when present or geocoding the address
        /// otherwise, and saves newly found coordinates on the customer record.
        /// </summary>
        private void btnMap_Click(object sender, EventArgs e)
        {
            List<string> addresses = new List<string>();
            string address=string.Empty;
            // A blank or "0" latitude counts as no coordinates, so the address text is built and
            // sent to Map_Prefs.CalcLatLong instead.
            if (string.IsNullOrWhiteSpace(txtLat.Text) || txtLat.Text == "0")
            {
                // Joins the address parts with ", " and skips any that are blank, e.g. Addr1 "1
                // Main St", no Addr2, Suburb "Town" gives "1 Main St, Town".
                string add = Customer.Addr1.Trim();
                if (!string.IsNullOrWhiteSpace(Customer.Addr2))
                {
                    add = add + ", " + Customer.Addr2.Trim();
                }
                if (!string.IsNullOrWhiteSpace(Customer.Suburb))
                {
                    add = add + ", " + Customer.Suburb.Trim();
                }
                if (!string.IsNullOrWhiteSpace(Customer.State))
                {
                    add = add + ", " + Customer.State.Trim();
                }
                if (!string.IsNullOrWhiteSpace(Customer.Country))
                {
                    add = add + ", " + Customer.Country.Trim();
                }
                address = Map_Prefs.CalcLatLong(add);
            }
            else
            {
                address = txtLat.Text.Trim() + "," + txtLong.Text.Trim();
            }
            // "0,0" is treated as no location, which covers both stored zero coordinates and a
            // geocode result of 0,0.
            if (address != "0,0")
            {
                addresses.Add(address);
                Map frmMap = new Map(addresses);
                frmMap.Show();
                // Only coordinates that came from geocoding are written back; coordinates already
                // in the boxes are left as they are and not re-saved.
                if (string.IsNullOrWhiteSpace(txtLat.Text) || txtLat.Text == "0")
                {
                    // update
                    int intPos = address.IndexOf(",");
                    // Splits at the first comma: "-33.8,151.2" gives intPos 5, latitude "-33.8"
                    // and longitude "151.2".
                    txtLat.Text = address.Substring(0, intPos);
                    txtLong.Text = address.Substring(intPos + 1, address.Length - (intPos+1));
                    // Customers.Save takes the customer by ref, so a local copy of the reference
                    // is passed.
                    Customer cus = Customer;
                    cus.Latitude = txtLat.Text;
                    cus.Longtitude = txtLong.Text;
                    Customers.Save(ref cus);
                }
            }
            else
            {
                XtraMessageBox.Show("No valid address or GPS co-ordinates to map", "Small problem");
            }
            addresses = null;
        }      
        /// <summary>
        /// Fills the latitude and longitude boxes from an XML geocode lookup of the typed address.
        /// The URI is built only when the AutoCalcGeo preference is on and Addr1 has text;
        /// otherwise it stays empty.
        /// </summary>
        private void CalcLatLong()
        {
            string URI = string.Empty;
            if (Convert.ToBoolean(Map_Prefs.GetField(Constants.Map_PrefsFields.AutoCalcGeo)))
            {
                if (!string.IsNullOrWhiteSpace(txtAddr1.Text))
                {
                    // The address parts go into the query string unencoded, with the suburb
                    // followed by a comma; the fifth placeholder is always filled with an empty
                    // string.
                    URI = string.Format(
                        "http://maps.googleapis.com/maps/api/geocode/xml?address={0} +{1} +{2} +{3} +{4}&output=xml&oe=utf8&sensor=false",
                        txtAddr1.Text, txtSuburb.Text + ", ", cbState.Text, txtPostCode.Text, string.Empty);
                }
            }
            System.Net.WebResponse myResponse = null;
            try
            {
                System.Net.HttpWebRequest myRequest = (HttpWebRequest)WebRequest.Create(URI);
                myRequest.Method = "GET";
                myResponse = myRequest.GetResponse();
                if (myResponse != null)
                {
                    // The reader forbids DTDs and has no resolver, so the response is parsed
                    // without processing a document type or fetching external resources.
                    XPathDocument xmlDoc = new XPathDocument(XmlReader.Create(myResponse.GetResponseStream(),
                        new XmlReaderSettings { DtdProcessing = DtdProcessing.Prohibit, XmlResolver = null }));
                    XPathNavigator nav = xmlDoc.CreateNavigator();
                    // Any status other than "OK" is shown to the user and ends the method before
                    // any coordinates are read, leaving the boxes unchanged.
                    XPathNodeIterator it0 = nav.Select("/GeocodeResponse/status");
                    while (it0.MoveNext())
                    {
                        if (it0.Current.Value != "OK")
                        {
                            XtraMessageBox.Show(it0.Current.Value, "Error: response status");
                            return;
                        }
                    }
                    XPathNodeIterator it00 = nav.Select("/GeocodeResponse/result");
                    // Walks result/geometry/location for every result returned; each lat and lng
                    // found overwrites the boxes, so the last result in the response wins.
                    while (it00.MoveNext())
                    {
                        XPathNodeIterator it2 = it00.Current.Select("geometry");
                        while (it2.MoveNext())
                        {
                            XPathNodeIterator it3 = it2.Current.Select("location");
                            while (it3.MoveNext())
                            {
                                XPathNodeIterator it4 = it3.Current.Select("lat");
                                while (it4.MoveNext())
                                {
                                    txtLat.Text = it4.Current.Value;
                                }
                                XPathNodeIterator it5 = it3.Current.Select("lng");
                                while (it5.MoveNext())
                                {
                                    txtLong.Text = it5.Current.Value;
                                }
                            }
                        }
                    }
                }
            }
            catch (System.Exception ex)
            {
                Console.WriteLine(ex.Message);
            }
            finally
            {
                // Closes the response in every path, including the early return on a bad status.
                if (myResponse != null)
                {
                    myResponse.Close();
                    myResponse = null;
                }
            }
        }
        /// <summary>
        /// Geocodes when the user leaves the country box, but only while editing and while no
        /// latitude is present, so existing coordinates are never overwritten from here.
        /// </summary>
        private void txtCountry_Leave(object sender, EventArgs e)
        {
            if (string.IsNullOrWhiteSpace(txtLat.Text) && boolEditMode)
            {
                if (Convert.ToBoolean(Map_Prefs.GetField(Constants.Map_PrefsFields.AutoCalcGeo)))
                {
                    CalcLatLong();
                }
            }
        }

        /// <summary>
        /// Same trigger as the country box: a geocode lookup on leaving the suburb box when editing
        /// and the latitude is blank.
        /// </summary>
        private void txtSuburb_Leave(object sender, EventArgs e)
        {
            if (string.IsNullOrWhiteSpace(txtLat.Text) && boolEditMode)
            {
                if (Convert.ToBoolean(Map_Prefs.GetField(Constants.Map_PrefsFields.AutoCalcGeo)))
                {
                    CalcLatLong();
                }
        }
        }
        #endregion
      #region MenuStrip Methods
        private void btnCommAll_ItemClick(object sender, ItemClickEventArgs e)
        {
        }
        /// <summary>
        /// Opens the equipment form for this customer when the user has Admin_Supervisor permission
        /// or a security level of 3 or more; otherwise shows a refusal.
        /// </summary>
        private void btnAddEquipment_ItemClick(object sender, ItemClickEventArgs e)
        {        
            if (Employees.Authorise(GlobalVars.gcEffectivePermissions, Constants.Permissions.Admin_Supervisor) || GlobalVars.gintSecurityLevel > 2)
            {
                // Shown modelessly, so this form stays usable while equipment is added and no
                // refresh follows.
                CRUDEquipment dlg = new CRUDEquipment(this.Customer.ID, 0);
                dlg.Show();
            }
            else
            {
                XtraMessageBox.Show("You do not have authority to access this information", "Small Problem");
        }
        }
        /// <summary>
        /// Opens a new job for this customer in the job form chosen by the JobForm preference,
        /// subject to Jobs_Add permission or security level 3 or more.
        /// </summary>
        private void btnAddJob_ItemClick(object sender, ItemClickEventArgs e)
        {    
            if (Employees.Authorise(GlobalVars.gcEffectivePermissions, Constants.Permissions.Jobs_Add) || GlobalVars.gintSecurityLevel > 2)
            {
                // Starts as a plain BaseJob, so a preference value that matches none of the cases
                // shows that base form.
                BaseJob baseJobCustomer = new BaseJob();
                switch (Convert.ToInt32(Job_Prefs.GetField(Constants.Job_PrefFields.JobForm)))
                {
                    case (Int32)Constants.JobForms.Job1:
                        // Each job form gets this form and the customer ID, so the new job is tied
                        // to this customer.
                        baseJobCustomer = new CRUD1Job(this, this.Customer.ID);
                        break;
                    case (Int32)Constants.JobForms.Job2:
                        baseJobCustomer = new CRUD2Job(this, this.Customer.ID);
                        break;
                    case (Int32)Constants.JobForms.Job3:
                        baseJobCustomer = new CRUD3Job(this, this.Customer.ID);
                        break;
                    case (Int32)Constants.JobForms.Job4:
                        baseJobCustomer = new CRUD4Job(this, this.Customer.ID);
                        break;
                    case (Int32)Constants.JobForms.Job5:
                        baseJobCustomer = new CRUD5Job(this, this.Customer.ID);
                        break;
                }
                baseJobCustomer.Show();
        }
            else
            {
                XtraMessageBox.Show("You do not have authority to access this information", "Small Problem");
            }
        }
        /// <summary>
        /// Adds a contact only for a customer that already has an ID above 0; the new contact
        /// dialog gets ID 0 plus the customer's ID, and the form refreshes once it closes.
        /// </summary>
        private void btnAddContact_ItemClick(object sender, ItemClickEventArgs e)
        {  
            if (this.Customer.ID > 0)
            {
        using (CRUDContact dlg = new CRUDContact(0, this.Customer.ID))
        {
            dlg.ShowDialog();
                    this.RefreshData();
        }
        }

        }
        /// <summary>
        /// Hands the trimmed URL text straight to the shell to open.
        /// </summary>
        private void btnWebURL_Click(object sender, EventArgs e)
        {
            Process.Start(this.txtWebURL.Text.Trim());
        }
        #endregion
      #region Load and Refresh Data
        /// <summary>
        /// Finds a tab by its caption (Text), not its Name, and returns null when no caption
        /// matches.
        /// </summary>
        private DevExpress.XtraTab.XtraTabPage GetTabPageByName(string name)
        {
            foreach (DevExpress.XtraTab.XtraTabPage tabpage in this.xTabCustomers.TabPages)
            {
                if (tabpage.Text == name)
                {
                    return tabpage;
                }
            }
            return null;
        }
        /// <summary>
        /// Loads this customer's equipment and the equipment status list once, guarded by
        /// boolAssets; later calls reuse the bound lists until the flag is false again.
        /// </summary>
        private void GetAssetData()
        {
            if (boolAssets == false)
            {
                equipment = Equipments.FindBy(Constants.EquipmentFields.CustomerID, this.Customer.ID);
                equipStatus = EquipStatus.Find();
                this.bsEquipment.DataSource = equipment;
                this.bsEquipStatus.DataSource = equipStatus;
                boolAssets = true;
            }
        }
        /// <summary>
        /// Uses the short document query for the grid; the full record with its blob is loaded only
        /// when a document is opened or attached.
        /// </summary>
        private void GetDocsData()
        {
            if (boolDocs == false)
            {
                docs = BusinessLogicLayer.DocManagement.ShortFindBy(Constants.DocManagementFields.CustomerID, this.Customer.ID);
                this.bsDocs.DataSource = docs;
                boolDocs = true;
            }
        }
        /// <summary>
        /// Lazily loads this customer's orders into their binding source, guarded by boolCOs.
        /// </summary>
        private void GetCOData()
        {
            if (boolCOs == false)
            {
                custOrders = CustomerOrders.FindBy(Constants.CustomerOrderFields.CustomerID, this.Customer.ID);
                this.bsCustomerOrders.DataSource = custOrders;
                boolCOs = true;
            }
        }
        private void GetCertData()
        {
        }
        private void GetServiceData()
        {
        }
        /// <summary>
        /// Loads the customer's jobs together with the job status and job type lookups the grid
        /// needs, all behind a single boolJobs flag.
        /// </summary>
        private void GetJobData()
        {
            if (boolJobs == false)
            {
                jobs = Jobs.FindBy(Constants.JobFields.CustomerID, this.Customer.ID);
                jobStatus = BusinessLogicLayer.JobStatuses.Find();
                jobTypes = JobTypes.Find();
                this.bsJobs.DataSource = jobs;
                this.bsJobStatus.DataSource = jobStatus;
                this.bsJobTypes.DataSource = jobTypes;
                boolJobs = true;
        }
        }

        /// <summary>
        /// Loads this customer's contacts once and binds them, guarded by boolContacts.
        /// </summary>
        private void GetContactData()
        {
            if (boolContacts == false)
            {
                contacts = Contacts.FindBy(Constants.ContactFields.CustomerID, this.Customer.ID);
                this.bsContacts.DataSource = contacts;
                boolContacts = true;
            }
        }
        /// <summary>
        /// Projects are matched on ClientID, the project side's name for the customer.
        /// </summary>
        private void GetProjectData()
        {
            if (boolProjects == false)
            {
                projects = Projects.FindBy(Constants.ProjectFields.ClientID, this.Customer.ID);
                this.bsProjects.DataSource = projects;
                boolProjects = true;
            }
        }
        private void GetIncidentData()
        {
        }
        /// <summary>
        /// Unlike the other loaders there is no flag, so activities are queried again on every
        /// call.
        /// </summary>
        private void GetActivityData()
        {
                activities = Activitys.FindBy(Constants.ActivityFields.CustomerID, this.Customer.ID);
            this.bsActivities.DataSource = activities;
        }
        /// <summary>
        /// Invoices are matched on InvClient, the invoice header's customer field.
        /// </summary>
        private void GetInvoiceData()
        {
            if (boolInvoices == false)
            {
            invoices = InvoiceHeaders.FindBy(Constants.InvoiceHeaderFields.InvClient, this.Customer.ID);
                this.bsInvoices.DataSource = invoices;
                boolInvoices = true;
            }
        }
        /// <summary>
        /// Lazily loads this customer's phone calls, guarded by boolPhoneCalls.
        /// </summary>
        private void GetCallData()
        {
            if (boolPhoneCalls == false)
            {
                phoneCalls = PhoneCalls.FindBy(Constants.PhoneCallsFields.CustomerID,this.Customer.ID);
                this.bsPhoneCalls.DataSource = phoneCalls;
                boolPhoneCalls = true;
            }
        }
        /// <summary>
        /// Lazily loads this customer's opportunities, guarded by boolOpportunities.
        /// </summary>
        private void GetOpportunityData()
        {
            if (boolOpportunities == false)
            {
                opportunities = Opportunitys.FindBy(Constants.OpportunityFields.CustomerID, this.Customer.ID);
                this.bsOpportunities.DataSource = opportunities;
                boolOpportunities = true;
            }
        }
        #endregion
        /// <summary>
        /// Adds one cell style per job status to the jobs grid so the status column is coloured by
        /// its status ID. jobStatus must already be loaded, as GetJobData does.
        /// </summary>
        private void SetGridStyleConditions()
        {
            foreach (BusinessEntities.JobStatuses jS in jobStatus)
            {
            //--- Style format conditions
                DevExpress.XtraGrid.StyleFormatCondition styleColumn1 = new DevExpress.XtraGrid.StyleFormatCondition();
                
                // Colours are looked up by name from the status record, and the font comes from
                // the record's font name at a fixed 8.25 point size.
                styleColumn1.Appearance.BackColor = System.Drawing.Color.FromName(jS.BackColor1);
                styleColumn1.Appearance.BackColor2 = System.Drawing.Color.FromName(jS.BackColor2);
                styleColumn1.Appearance.ForeColor = System.Drawing.Color.FromName(jS.ForeColor);
                styleColumn1.Appearance.Font = new Font(jS.Font, 8.25F, FontStyle.Regular);
                styleColumn1.Appearance.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.Vertical;
                styleColumn1.Appearance.Options.UseBackColor = true;
                styleColumn1.Appearance.Options.UseFont = true;
            
                // The condition styles only the colJobStatus2 cell whose value equals this
                // status's ID, not the whole row.
                styleColumn1.ApplyToRow = false;
                styleColumn1.Column = this.colJobStatus2;
                styleColumn1.Condition = DevExpress.XtraGrid.FormatConditionEnum.Equal;
                styleColumn1.Value1 = jS.ID;
                
                // Conditions are appended to the grid's collection rather than replacing it, so
                // each call adds another full set.
                this.gvwJobs.FormatConditions.AddRange(new DevExpress.XtraGrid.StyleFormatCondition[] {styleColumn1});
            }
    
        }

        /// <summary>
        /// Shows the customer synopsis dialog modally for the current customer.
        /// </summary>
        private void btnSynopsis_Click(object sender, EventArgs e)
        {
            using (CustomerSynopsis dlg = new CustomerSynopsis(this.Customer))
            {
            dlg.ShowDialog();
            }
        }

        /// <summary>
        /// Filters the category list to the chosen customer type, falling back to all categories
        /// when that type has none so the list is never left empty.
        /// </summary>
        private void xcbCustType_EditValueChanged(object sender, EventArgs e)
        {
            if (!string.IsNullOrWhiteSpace(this.xcbCustType.Text))
            {
                int intCustType = Convert.ToInt32(this.xcbCustType.EditValue);
                categories = CustomerCategories.FindBy(Constants.CustomerCategoryFields.CustomerType, intCustType);
                if (categories.Count <= 0)
                {
                    categories = CustomerCategories.Find();
                }
                this.bsCustCategory.DataSource = categories;
            }
        }

        /// <summary>
        /// Picking "Credit Card" opens the card editor on the customer's first stored card, or a
        /// new card (ID 0) when none exist.
        /// </summary>
        private void xcbPayTypes_Closed(object sender, DevExpress.XtraEditors.Controls.ClosedEventArgs e)
        {
            if (this.xcbPayTypes.Text == "Credit Card")
            {
                List<BusinessEntities.CCDetails> ccs = BusinessLogicLayer.CCDetails.FindBy(Constants.CCDetailsFields.CustomerID, Customer.ID);
                if (ccs.Count > 0)
                {
                    using (CRUDCCDetails dlg = new CRUDCCDetails(ccs[0].ID))
                    {
                    dlg.ShowDialog();
                }
            }
                else
                {
                    using (CRUDCCDetails dlg = new CRUDCCDetails(0))
                    {
                        dlg.ShowDialog();
                    }
                }
            }
        }

        /// <summary>
        /// Shows the last four digits of the customer's first card and whether it is current;
        /// nothing changes when the customer has no card.
        /// </summary>
        private void GetCCDetails()
        {
            List<BusinessEntities.CCDetails> ccs = BusinessLogicLayer.CCDetails.FindBy(Constants.CCDetailsFields.CustomerID, Customer.ID);
            if (ccs.Count > 0)
            {
                this.lblCCNum.Text = ("... -" + ccs[0].CCNumber.Right(4));
                // The expiry's first two characters are read as the month and its last two as the
                // year, prefixed with "20".
                string month = ccs[0].CCExpiry.Substring(0,2);
                string year = "20" + ccs[0].CCExpiry.Right(2);
                // A later year is current and an earlier one expired; within the same year the
                // card stays current through its expiry month, so month 03 read during month 04
                // shows Expired.
                if (Convert.ToInt32(year) > DateTime.Today.Year)
                {
                    this.lblCurrent.Text = "Current";
                    this.lblCurrent.Appearance.ForeColor = Color.Green;
                }
                else if (Convert.ToInt32(year) < DateTime.Today.Year)
                {
                    this.lblCurrent.Text = "Expired !";
                    this.lblCurrent.Appearance.ForeColor = Color.Red;
                }
                else  //year matches
                {
                    if (Convert.ToInt32(month) < DateTime.Today.Month)
                    {
                        this.lblCurrent.Text = "Expired !";
                        this.lblCurrent.Appearance.ForeColor = Color.Red;
                    }
                    else
                    {
                        this.lblCurrent.Text = "Current";
                        this.lblCurrent.Appearance.ForeColor = Color.Green;
                    }
                }
                this.lblCCNum.Visible = true;
                this.lblCurrent.Visible = true;
            }
        }

        /// <summary>
        /// Opens the first stored card for editing; with no card on file the button does nothing.
        /// </summary>
        private void btnCC_Click(object sender, EventArgs e)
        {
            List<BusinessEntities.CCDetails> ccs = BusinessLogicLayer.CCDetails.FindBy(Constants.CCDetailsFields.CustomerID, Customer.ID);
            if (ccs.Count > 0)
            {
                int intRow = ccs[0].ID;
                using (CRUDCCDetails dlg = new CRUDCCDetails(intRow))
                {
                    dlg.ShowDialog();
                }
            }
        }

        /// <summary>
        /// Disposes the designer's component container along with the form when disposing is true.
        /// </summary>
        protected override void Dispose(bool disposing)
        {
            if (disposing && components != null)
            {
                components.Dispose();
            }
            base.Dispose(disposing);
        }
    }
}

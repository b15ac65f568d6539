/*
 * Shows one stored document record, with its details and its links to customers, assets, jobs,
 * projects, staff and other records, and lets the user edit, save, delete, open and email it.
 * RefreshData loads the record and every lookup list into the designer's binding sources.
 * BindDataToControls copies the record's fields into the editors, and GetDataFromControls copies
 * them back; unless the program runs on SQL Express, it may also read the chosen file into the
 * record's byte blob. SaveDoc then stores the record. The constructors decide which links a new
 * record starts with, and the email handlers find each recipient from the ID selected in a lookup
 * and attach the stored bytes.
 */
using System;
using System.Collections.Generic;
using System.ComponentModel;
using System.Windows.Forms;
using Arrow.BusinessEntities;
using Arrow.BusinessLogicLayer;
using BusinessEntities = NorlaVio.BusinessEntities;
using BusinessLogicLayer = NorlaVio.BusinessLogicLayer;
using System.Diagnostics;
using System.IO;
using DevExpress.XtraBars;
using DevExpress.XtraRichEdit;
using DevExpress.XtraPrinting;
using System.Reflection;
using System.Drawing.Printing;
using BrideRa.BusinessTier.BusinessLogicLayer;
using BrideRa.BusinessTier.BusinessEntities;
using DevExpress.XtraEditors.Controls;
using DevExpress.XtraEditors;
using DevExpress.XtraEditors.Repository;
using NorlaVio.Presentation.PE;
using System.Net.Mail;

namespace NorlaVio.UserInterface
{
    public partial class CRUDDoc : BaseCRUD
    {
        /// <summary>
        /// ID of the record shown. Zero means a new record: CRUDDoc_Load then unlocks the editors
        /// and applies the preset links.
        /// </summary>
        private int intDocID;
        /// <summary>
        /// Project preset for a new record. It is written into xcbProjects on load only when
        /// intDocID is zero, and it stays 0 unless the two-int constructor sets it.
        /// </summary>
        private int intProjectID;
        /// <summary>
        /// Document type preset, set only by the three-int constructor, which btnSaveAdd uses to
        /// carry the current type into the next new record.
        /// </summary>
        private int intDocType;
        /// <summary>
        /// Category preset, set only by the same three-int constructor as the type preset.
        /// </summary>
        private int intDocCat;
        /// <summary>
        /// Purchase order preset. It is applied only when oCallingForm is non-null.
        /// </summary>
        private int intPOrderID;
        /// <summary>
        /// Certification preset. It is applied only when oCallingAsset is non-null.
        /// </summary>
        private int intCertID;
        /// <summary>
        /// This class only ever sets the flag to true: on load of a new record and after a file is
        /// browsed. GetDataFromControls reads the file without asking when this flag is set and no
        /// bytes are stored yet.
        /// </summary>
        private bool boolNewDoc;
        /// <summary>
        /// Follows the lock state. LockControls sets it true when the editors are unlocked and
        /// false when they are locked.
        /// </summary>
        private bool editMode;
        /// <summary>
        /// Holds the bytes last bound from the record or read from disk. What is saved is
        /// Doc.DocBlob.
        /// </summary>
        private byte[] byteDoc;
        /// <summary>
        /// The form only checks whether this is null, to decide whether the purchase order preset
        /// applies.
        /// </summary>
        private CRUDPurchaseOrder oCallingForm;
        /// <summary>
        /// The form only checks whether this is null, to decide whether the certification preset
        /// applies.
        /// </summary>
        private CertifyAsset oCallingAsset;

        /// <summary>
        /// RefreshData loads each of these lists and hands it to the matching binding source.
        /// btnClose_ItemClick sets them all back to null.
        /// </summary>
        private List<BusinessEntities.Customer> customers;
        private List<BusinessEntities.Equipment> equipment;
        private List<BusinessEntities.EquipmentType> equipTypes;
        private List<BusinessEntities.Job> jobs;
        private List<BusinessEntities.JobType> jobTypes;
        private List<BusinessEntities.Employee> employees;
        private List<BusinessEntities.DocType> docTypes;
        private List<BusinessEntities.DocGroup> docGroups;
        private List<BusinessEntities.DocCategory> docCategories;
        private List<BusinessEntities.Project> projects;
        private List<BusinessEntities.PreStart> preStarts;
        private List<BusinessEntities.TimeSheet> timeSheets;
        private List<BusinessEntities.Training> trainings;
        private List<BusinessEntities.PurchaseOrder> purchaseOrders;
        private List<BusinessEntities.StockItem> stockItems;
        private List<BusinessEntities.Supplier> suppliers;
        private List<BusinessEntities.MSDSRegister> msds;
        private List<BusinessEntities.Certification> certifications;
        private List<BusinessEntities.SOP> SOPs;
        /// <summary>
        /// The DocType whose description is "Template". It is looked up only when an existing
        /// record loads, so it stays null for new records and SaveDoc's template check is then
        /// skipped.
        /// </summary>
        private BusinessEntities.DocType docType;

        #region Constructors
        /// <summary>
        /// intDocID stays 0, so the form opens as a new record with no presets.
        /// </summary>
        public CRUDDoc()
        {
            InitializeComponent();
        }
        /// <summary>
        /// Stores the ID both here and in the base member u, and clears the project preset.
        /// </summary>
        public CRUDDoc(int nDocID)
        {
            InitializeComponent();

            intDocID = nDocID;
            this.u = nDocID;
            intProjectID = 0;
        }
		
		/// <summary>
		/// Opens a record, or a new one when nDocID is 0, with a project preset.
		/// </summary>
		public CRUDDoc(int nDocID, int nProject)
        {
            InitializeComponent();
            intDocID = nDocID;
			intProjectID = nProject;
        }

        /// <summary>
        /// Keeps the calling purchase order form so that a new record is pre-linked to pOrderID on
        /// load.
        /// </summary>
        public CRUDDoc(int nDocID, CRUDPurchaseOrder callingForm, int pOrderID)
        {
            InitializeComponent();
            intDocID = nDocID;
            oCallingForm = callingForm;
            intPOrderID = pOrderID;
        }

        /// <summary>
        /// Keeps the calling asset form so that a new record is pre-linked to certID on load.
        /// </summary>
        public CRUDDoc(int nDocID,CertifyAsset callingForm,int certID)
        {
            InitializeComponent();
            intDocID = nDocID;
            oCallingAsset = callingForm;
            intCertID = certID;
        }

        /// <summary>
        /// btnSaveAdd passes the current type and category here, so the next new record starts with
        /// both.
        /// </summary>
        public CRUDDoc(int nDocID, int nDocType, int nDocCat)
        {
            InitializeComponent();
            intDocID = nDocID;
            intDocType = nDocType;
            intDocCat = nDocCat;
        }
        #endregion

        #region Properties
        BusinessEntities.DocManagement _Doc;
        /// <summary>
        /// Created on first read, so reading Doc never returns null. After btnClose_ItemClick sets
        /// it to null, the next read gets a fresh empty record.
        /// </summary>
        public BusinessEntities.DocManagement Doc
        {
            get
            {
                if (_Doc == null)
                {
                    _Doc = new BusinessEntities.DocManagement();
                }
                return _Doc;
            }
            set { _Doc = value; }
        }
        #endregion

        #region Form Events
        /// <summary>
        /// The email buttons are disabled in the designer and are turned on here only for lookups
        /// that already show a name.
        /// </summary>
        private void CRUDDoc_Load(object sender, EventArgs e)
        {
            editMode = false; 
			
			// Hide the Reports menu and the ac item on load of this form.
            mnuReports.Visibility = BarItemVisibility.Never;
            ac.Visibility = BarItemVisibility.Never;
			
			// Enable the email buttons where a recipient is selected
            if (!string.IsNullOrWhiteSpace(xcbChangedBy.Text))
                btnEmailToApprover.Enabled = true;
            if (!string.IsNullOrWhiteSpace(xcbCustomer.Text))
                btnEmailToClient.Enabled = true;
            if (!string.IsNullOrWhiteSpace(xcbEmployees.Text))
                btnEmailToPerson.Enabled = true;
            if (!string.IsNullOrWhiteSpace(xcbSupervisor.Text))
                btnEmailToSupervisor.Enabled = true;

            // New record: unlock the editors and pre-select whatever links the constructor
            // supplied.
            if (intDocID == 0)   // check for New Record
            {
                LockControls(false);
                boolNewDoc = true;
                btnOpenDoc.Visible = false;
                // Presets that no constructor supplied are still 0 here.
                xcbProjects.EditValue = intProjectID;
                xcbDocCategory.EditValue = intDocCat;
                xcbDocType.EditValue = intDocType;
                if (oCallingForm != null)
                    xcbPOs.EditValue = intPOrderID;
                if (oCallingAsset != null)
                    xcbCertifications.EditValue = intCertID;
            }
            else
        {
                // The window caption becomes the document title.
                this.Text = Doc.DocTitle;
				
				//we are editing an existing doc... if it is a TEMPLATE, show the button to update the template
                List<BusinessEntities.DocType> lstDocType = BusinessLogicLayer.DocTypes.FindBy(BusinessEntities.Constants.DocTypeFields.Description, "Template");
                // Only the first match is used. When there is none, docType stays null and the
                // Update Template button keeps its designer setting of hidden.
                if (lstDocType.Count > 0)
                {
                    docType = lstDocType[0];
                    if (Doc.DocType == docType.ID)
                    {
                        btnTemplate.Visible = true;
                    }
                }



                // Opening an existing record is written to the audit trail with its title.
                BusinessLogicLayer.Utils.UpdateAudit("Open CRUD Doc: " + Doc.DocTitle);
            }
        }

        /// <summary>
        /// Reloads the record by intDocID, then every lookup list. Customers, equipment, employees
        /// and suppliers are filtered to active rows, and the other lists load all rows. Document
        /// categories are not loaded here; xcbDocType_EditValueChanged fills them for the selected
        /// type.
        /// </summary>
        public override void RefreshData()
        {
            Doc = BusinessLogicLayer.DocManagement.FindByID(intDocID);
            customers = BusinessLogicLayer.Customers.FindBy(BusinessEntities.Constants.CustomerFields.Active, true);
            equipment = BusinessLogicLayer.Equipments.FindBy(BusinessEntities.Constants.EquipmentFields.Active, true);
            equipTypes = BusinessLogicLayer.EquipmentTypes.Find();
            jobs = BusinessLogicLayer.Jobs.Find();
            jobTypes = BusinessLogicLayer.JobTypes.Find();
            employees = BusinessLogicLayer.Employees.FindBy(BusinessEntities.Constants.EmployeeFields.Active, true);
            docTypes = BusinessLogicLayer.DocTypes.Find();
            docGroups = BusinessLogicLayer.DocGroups.Find();
            projects = BusinessLogicLayer.Projects.Find();
            preStarts = BusinessLogicLayer.PreStarts.Find();
            timeSheets = BusinessLogicLayer.TimeSheets.Find();
            trainings = BusinessLogicLayer.Trainings.Find();
            purchaseOrders = BusinessLogicLayer.PurchaseOrders.Find();
            msds = BusinessLogicLayer.MSDSRegisters.Find();
            stockItems = BusinessLogicLayer.StockItems.Find();
            suppliers = BusinessLogicLayer.Suppliers.FindBy(BusinessEntities.Constants.SupplierFields.Active, true);
            certifications = BusinessLogicLayer.Certifications.Find();
            SOPs = BusinessLogicLayer.SOPs.Find();

            // Points each binding source, which the designer set to an entity type, at the loaded
            // list, so the lookups have rows whose ID matches the record's stored values.
            bsCustomers.DataSource = customers;
            bsEquipment.DataSource = equipment;
            bsEquipTypes.DataSource = equipTypes;
            bsJobs.DataSource = jobs;
            bsJobType.DataSource = jobTypes;
            bsEmployees.DataSource = employees;
            bsDocTypes.DataSource = docTypes;
            bsDocGroups.DataSource = docGroups;
            bsProjects.DataSource = projects;
            bsPreStarts.DataSource = preStarts;
            bsTimeSheets.DataSource = timeSheets;
            bsTraining.DataSource = trainings;
            bsStockItems.DataSource = stockItems;
            bsSuppliers.DataSource = suppliers;
            bsMSDS.DataSource = msds;
            bsPOrders.DataSource = purchaseOrders;
            bsCertifications.DataSource = certifications;
            bsSOPs.DataSource = SOPs;
        }

        /// <summary>
        /// Opens a second, blank document form beside this one, which stays open.
        /// </summary>
        protected override void btnAdd_ItemClick(object sender, ItemClickEventArgs e)
        {
            base.AddRecord();
            CRUDDoc document = new CRUDDoc(0);
            document.Show();
        }

        protected override void btnEdit_ItemClick(object sender, ItemClickEventArgs e)
        {
            base.EditRecord();
            // The audit entry names the document being edited.
            BusinessLogicLayer.Utils.UpdateAudit("Edit Document: " + Doc.DocTitle);
        }

        protected override void btnDelete_ItemClick(object sender, ItemClickEventArgs e)
        {
            // The confirmation below defaults to Yes. After Yes the form closes whether or not the
            // delete succeeded, and the audit entry is written only when Delete returns true.
            base.DeleteRecord();
            if (XtraMessageBox.Show("Are you sure you want to remove this document from NorlaVio's document management system?", "Remove Document",
                MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button1) == DialogResult.Yes)
            {
                if (BusinessLogicLayer.DocManagement.Delete(Doc))
                {
                    BusinessLogicLayer.Utils.UpdateAudit("DELETE Document: " + Doc.DocTitle);
                }
                this.CloseForm();
            }
        }

        protected override void btnSave_ItemClick(object sender, ItemClickEventArgs e)
        {
            // All saving goes through SaveDoc, so Save and Save-and-Add follow the same steps.
            SaveDoc();
        }

        /// <summary>
        /// Drops the form's references to the record, the lists and the binding sources before
        /// closing.
        /// </summary>
        protected override void btnClose_ItemClick(object sender, ItemClickEventArgs e)
        {
            Doc = null;
            customers = null;
            equipment = null;
            equipTypes = null;
            jobs = null;
            jobTypes = null;
            employees = null;
            docTypes = null;
            docGroups = null;
            projects = null;
            preStarts = null;
            timeSheets = null;
            trainings = null;
            purchaseOrders = null;
            msds = null;
            stockItems = null;
            suppliers = null;
            certifications = null;
            SOPs = null;
            bsCustomers = null;
            bsEquipment = null;
            bsEquipTypes = null;
            bsJobs = null;
            bsJobType = null;
            bsEmployees = null;
            bsDocTypes = null;
            bsDocGroups = null;
            bsProjects = null;
            bsPreStarts = null;
            bsTimeSheets = null;
            bsTraining = null;
            bsStockItems = null;
            bsSuppliers = null;
            bsMSDS = null;
            bsPOrders = null;
            bsCertifications = null;
            bsSOPs = null;
            CloseForm();
        }

        /// <summary>
        /// Passing true makes every editor read-only and passing false makes every one editable,
        /// including the link lookups inside the Links group.
        /// </summary>
        protected override void LockControls(bool boolLock)
        {
            dteDateIn.Properties.ReadOnly = boolLock;
            dteReview.Properties.ReadOnly = boolLock;
            dteApprovedDate.Properties.ReadOnly = boolLock;
            txtFileType.Properties.ReadOnly = boolLock;
            xcbDocType.Properties.ReadOnly = boolLock;
            xcbDocCategory.Properties.ReadOnly = boolLock;
            xcbDocGroup.Properties.ReadOnly = boolLock;
            txtRFIDTag.Properties.ReadOnly = boolLock;
            txtRevision.Properties.ReadOnly = boolLock;
            txtTitle.Properties.ReadOnly = boolLock;
            txtTags.Properties.ReadOnly = boolLock;
            xcbCustomer.Properties.ReadOnly = boolLock;
            xcbEquipment.Properties.ReadOnly = boolLock;
            xcbEquipType.Properties.ReadOnly = boolLock;
            xcbJob.Properties.ReadOnly = boolLock;
            xcbJobType.Properties.ReadOnly = boolLock;
            xcbProjects.Properties.ReadOnly = boolLock;
            xcbPreStarts.Properties.ReadOnly = boolLock;
            xcbTimeSheets.Properties.ReadOnly = boolLock;
            xcbTraining.Properties.ReadOnly = boolLock;
            xcbPOs.Properties.ReadOnly = boolLock;
            xcbSupervisor.Properties.ReadOnly = boolLock;
            btnDocPath.Properties.ReadOnly = boolLock;
            xcbChangedBy.Properties.ReadOnly = boolLock;
            chkActive.Properties.ReadOnly = boolLock;
			xcbEmployees.Properties.ReadOnly = boolLock;
			xcbStockItems.Properties.ReadOnly = boolLock;
            xcbSupplier.Properties.ReadOnly = boolLock;
            xcbMSDS.Properties.ReadOnly = boolLock;
            xcbSOPs.Properties.ReadOnly = boolLock;
            xcbCertifications.Properties.ReadOnly = boolLock;
            xcbQuotes.Properties.ReadOnly = boolLock;
            // The base form's own lock handling runs before editMode is updated.
            base.LockControls(boolLock);
            if (boolLock)
            {
                editMode = false;
                this.ac.Visibility = BarItemVisibility.Never;
            }
            else
            {
                editMode = true;
                this.ac.Visibility = BarItemVisibility.Always;
            }
            
        }

        /// <summary>
        /// Lookups receive stored IDs as EditValue and show the matching row through ValueMember
        /// "ID". ChangeDate and ChangedBy appear as the approved date and approver, and DocUsed
        /// appears as the Active check.
        /// </summary>
        protected override void BindDataToControls()
        {
            txtDocID.Text = Doc.ID.ToString();
            dteDateIn.DateTime = Doc.DateIn;
            dteReview.DateTime = Doc.ReviewDate;
            dteApprovedDate.DateTime = Doc.ChangeDate; 
            xcbChangedBy.EditValue = Doc.ChangedBy;
            txtFileType.Text = Doc.FileType;
            txtTitle.Text = Doc.DocTitle;
            txtTags.Text = Doc.DocTags;
            txtRFIDTag.Text = Doc.RFIDTag;
            xcbDocType.EditValue = Doc.DocType;
            xcbDocCategory.EditValue = Doc.DocCategory;
            xcbDocGroup.EditValue = Doc.DocGroup;
            txtRevision.Text = Doc.Revision;
            xcbSupervisor.EditValue = Doc.Supervisor;
            btnDocPath.Text = Doc.DocPath;
            xcbCustomer.EditValue = Doc.CustomerID;
            xcbEquipment.EditValue = Doc.EquipID;
            xcbEquipType.EditValue = Doc.EquipTypeID;
            xcbJob.EditValue = Doc.JobID;
            xcbJobType.EditValue = Doc.JobTypeID;
            xcbProjects.EditValue = Doc.ProjectID;
            xcbPreStarts.EditValue = Doc.PreStartID;
            xcbTimeSheets.EditValue = Doc.TimeSheetID;
            xcbTraining.EditValue = Doc.TrainingID;
            xcbPOs.EditValue = Doc.PurchaseOrderID;
            chkActive.Checked = Doc.DocUsed;
            xcbEmployees.EditValue = Doc.EmployeeID;
            xcbMSDS.EditValue = Doc.MSDSID;
            xcbQuotes.EditValue = Doc.QuoteID;
            xcbStockItems.EditValue = Doc.StockItemID;
            xcbSupplier.EditValue = Doc.SupplierID;
            xcbCertifications.EditValue = Doc.CertificationID;
            xcbSOPs.EditValue = Doc.SOPID;
            // The stored bytes are kept only when the program is not on SQL Express.
            if (!BusinessLogicLayer.GlobalVars.gboolSQLExpress)
            {
                byteDoc = Doc.DocBlob;
            }
        }

        /// <summary>
        /// Convert.ToInt32 turns a null EditValue into 0, so every link left unselected is saved as
        /// 0. Only the title and tags are trimmed.
        /// </summary>
        protected override void GetDataFromControls()
        {
            Doc.DateIn = dteDateIn.DateTime;
            Doc.ReviewDate = dteReview.DateTime;
            Doc.ChangeDate = dteApprovedDate.DateTime;
            Doc.FileType = txtFileType.Text;
            Doc.ChangedBy = Convert.ToInt32(xcbChangedBy.EditValue);
            Doc.DocGroup = Convert.ToInt32(xcbDocGroup.EditValue);
            Doc.DocType = Convert.ToInt32(xcbDocType.EditValue);
            Doc.DocCategory = Convert.ToInt32(xcbDocCategory.EditValue);
            Doc.DocTitle = txtTitle.Text.Trim();
            Doc.DocTags = txtTags.Text.Trim();
            Doc.Revision = txtRevision.Text;
            Doc.DocPath = btnDocPath.Text;
            Doc.RFIDTag = txtRFIDTag.Text;
            Doc.DocUsed = chkActive.Checked;
            Doc.Supervisor = Convert.ToInt32(xcbSupervisor.EditValue);
            Doc.CustomerID = Convert.ToInt32(xcbCustomer.EditValue);
            Doc.EquipID = Convert.ToInt32(xcbEquipment.EditValue);
            Doc.EquipTypeID = Convert.ToInt32(xcbEquipType.EditValue);
            Doc.JobID = Convert.ToInt32(xcbJob.EditValue);
            Doc.JobTypeID = Convert.ToInt32(xcbJobType.EditValue);
            Doc.ProjectID = Convert.ToInt32(xcbProjects.EditValue);
            Doc.PreStartID = Convert.ToInt32(xcbPreStarts.EditValue);
            Doc.TimeSheetID = Convert.ToInt32(xcbTimeSheets.EditValue);
            Doc.TrainingID = Convert.ToInt32(xcbTraining.EditValue);
            Doc.PurchaseOrderID = Convert.ToInt32(xcbPOs.EditValue);
            Doc.EmployeeID = Convert.ToInt32(xcbEmployees.EditValue);
            Doc.StockItemID = Convert.ToInt32(xcbStockItems.EditValue);
            Doc.SupplierID = Convert.ToInt32(xcbSupplier.EditValue);
            Doc.MSDSID = Convert.ToInt32(xcbMSDS.EditValue);
            Doc.SOPID = Convert.ToInt32(xcbSOPs.EditValue);
            Doc.CertificationID = Convert.ToInt32(xcbCertifications.EditValue);
            Doc.QuoteID = Convert.ToInt32(xcbQuotes.EditValue);

            // On SQL Express only the path is kept, and the blob is cleared.
            if (BusinessLogicLayer.GlobalVars.gboolSQLExpress)
            {
                Doc.DocBlob = null;
            }
            else
            {
                // A new document with no stored bytes reads the file at DocPath without asking;
                // with no file chosen it reads none and, as on SQL Express, the blob stays null.
                // Any other save with a DocPath asks whether to replace the stored copy, and
                // declining, or having no DocPath, keeps the existing bytes.
                if (Doc.DocBlob == null && boolNewDoc)
                {
                    // If the path names a file that is missing or cannot be read, ReadAllBytes
                    // throws, and the exception leaves this method before SaveDoc reaches the
                    // store call.
                    byteDoc = string.IsNullOrWhiteSpace(Doc.DocPath) ? null : File.ReadAllBytes(Doc.DocPath);
                    Doc.DocBlob = byteDoc;
                }
                else
                {
                    // The replace prompt defaults to Yes.
                    if (!string.IsNullOrWhiteSpace(Doc.DocPath) && XtraMessageBox.Show("Are you sure you want to replace this document?", "Replace Document",
                        MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button1) == DialogResult.Yes)
                    {
                        byteDoc = File.ReadAllBytes(Doc.DocPath);
                        Doc.DocBlob = byteDoc;
                    }
                }
            }
        }

        /// <summary>
        /// The controls are read first, because GetDataFromControls may prompt and read the file,
        /// and the record must hold the final blob before it is stored.
        /// </summary>
        private void SaveDoc()
        {
            GetDataFromControls();
            // The store call takes the record by ref, and a property cannot be passed that way, so
            // a local copy of the reference is passed.
            var f = Doc;

            bool saved = BusinessLogicLayer.DocManagement.Save(ref f);
            if (saved)
            {
                BusinessLogicLayer.Utils.UpdateAudit("SAVE Document: " + Doc.DocTitle);
            }
            // The base form's Save runs whether or not the store call succeeded.
            Save();
        
        // When the document preference for deleting files is on, the file last chosen in the open
        // dialog is removed from its folder after a save that stored its bytes in the database
        // copy. Without a stored copy (SQL Express, or a failed save) the file is kept.
        if (saved && Doc.DocBlob != null && Convert.ToBoolean(BusinessLogicLayer.Doc_Prefs.GetField(BusinessEntities.Constants.Doc_PrefsFields.DeleteFileFromFolder)))
        {
            File.Delete(ofdDocs.FileName);
            BusinessLogicLayer.Utils.UpdateAudit(String.Format("DELETED file {0} from folder", ofdDocs.FileName));
        }
		
		//if this is a template, show the button to update the template
		if (docType != null)
            {
                // docType is set only when an existing record loads, so a new record saved as a
                // Template shows the button only after it is reopened.
                if (Doc.DocType == docType.ID)
                {
                    btnTemplate.Visible = true;
                }
            }
        }

        /// <summary>
        /// Choosing a file fills the path, file type, title and dates from the file itself.
        /// </summary>
        private void btnDocPath_Click(object sender, EventArgs e)
        {
            if (ofdDocs.ShowDialog() == DialogResult.OK)
            {
                btnDocPath.Text = ofdDocs.FileName.Trim();

                // The file type keeps the leading dot and takes only the last extension. For
                // example, "C:\Docs\Report.v2.pdf" gives ".pdf"; a file with no extension gives "".
                txtFileType.Text = Path.GetExtension(ofdDocs.FileName);

                // SafeFileName has no folder, so "Report.v2.pdf" gives the title "Report.v2".
                txtTitle.Text = Path.GetFileNameWithoutExtension(ofdDocs.SafeFileName);

                // The issue date is the file's last write time, and the approved date is set to
                // the same value.
                dteDateIn.DateTime = File.GetLastWriteTime(ofdDocs.FileName);
                dteApprovedDate.DateTime = dteDateIn.DateTime;
                
                // For an existing record with no stored bytes, this makes the next save read the
                // new file without asking.
                boolNewDoc = true;
            }
        }

        /// <summary>
        /// A record with no stored bytes is opened from disk by the shell. A record with bytes is
        /// handed to DocManagement.OpenDocument.
        /// </summary>
        private void btnOpenDoc_Click(object sender, EventArgs e)
        {
            if (Doc.DocBlob == null)
            {
                try
                {
                    // The check uses the saved path, but the shell opens the path currently shown
                    // in the editor.
                    if (File.Exists(Doc.DocPath))
                    {
                        Process.Start(btnDocPath.Text.Trim());
                    }
                    else
                    {
                        XtraMessageBox.Show("The document could not be found in the location specified.", "Small problem");
                    }
                }
                catch (Exception)
                {
                    XtraMessageBox.Show("The document was not found in the location indicated by the DocPath or another user has it open", "Small problem");
                }
            }
            else
            {
                try
                {
                    // A false return is reported as the document not being held in the database.
                    if (!BusinessLogicLayer.DocManagement.OpenDocument(Doc, false))
                    {
                        MessageBox.Show("The document is not stored inside the database", "Small problem");
                    }

                }
                catch (Exception)
                {
                    XtraMessageBox.Show("The document is either missing or another user has it open", "Small problem");
                }
            }
        }

        /// <summary>
        /// Saves, opens a new blank record that keeps the current type and category, then closes
        /// this form. For example, type 4 with category 7 opens CRUDDoc(0, 4, 7). The new form
        /// opens even if the save failed.
        /// </summary>
        protected override void btnSaveAdd_ItemClick(object sender, ItemClickEventArgs e)
        {
            SaveDoc();
            CRUDDoc document = new CRUDDoc(0, Convert.ToInt32(xcbDocType.EditValue), Convert.ToInt32(xcbDocCategory.EditValue));
            document.Show();
            this.CloseForm();
        }
        
        /// <summary>
        /// Runs when text typed into the customer lookup matches no row. It creates a customer from
        /// that text.
        /// </summary>
        private void xcbCustomer_ProcessNewValue(object sender, ProcessNewValueEventArgs e)
        {
            RepositoryItemLookUpEdit edit = ((LookUpEdit)sender).Properties;

            if (e.DisplayValue == null)
                return;

            // Blank input and input equal to the lookup's null text create no customer.
            if (edit.NullText.Equals(e.DisplayValue))
                return;

            if (string.Empty.Equals(e.DisplayValue))
                return;

            // The typed text is passed to a new-customer form as the starting name, and that form
            // is shown modally.
            using (CRUDCustomer editForm = new CRUDCustomer(0,e.DisplayValue.ToString()))
            {
                editForm.ShowDialog();
            }

            // This reloads every list so the new customer can be chosen. It also reloads Doc from
            // the store by intDocID.
            RefreshData();

            // Marks the typed value as handled, so the lookup does not treat it as an error.
            e.Handled = true;
        }

        /// <summary>
        /// Limits the category list to the selected document type. Nothing happens when the type
        /// lookup shows no text.
        /// </summary>
        private void xcbDocType_EditValueChanged(object sender, EventArgs e)
        {            
            if (!string.IsNullOrWhiteSpace(xcbDocType.Text))
            {
                // This local hides the intDocType field, which keeps its constructor value.
                int intDocType = Convert.ToInt32(xcbDocType.EditValue);
                docCategories = BusinessLogicLayer.DocCategorys.FindBy(BusinessEntities.Constants.DocCategoryFields.DocType, intDocType);
                // A type with no categories of its own shows the full category list instead of an
                // empty one.
                if (docCategories.Count <= 0)
                    docCategories = BusinessLogicLayer.DocCategorys.Find();
                bsDocCategories.DataSource = docCategories;
            }
        }

        /// <summary>
        /// Sends the document to the selected customer through the notification dialog.
        /// </summary>
        private void btnEmailToClient_Click(object sender, EventArgs e)
        {
            BusinessEntities.Notification notification = new BusinessEntities.Notification();
            string subject = string.Empty;
            Attachment attachment = null;
            
            // Here the prompt defaults to No. Saying Yes attaches the document only when bytes are
            // stored.
            if (XtraMessageBox.Show("Do you want to attach the highlighted document to this email?", "Attach Document",
                MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button2) == DialogResult.Yes)
            {
                if (Doc.DocBlob != null)
                {
                    MemoryStream stream = new MemoryStream(Doc.DocBlob);
                    attachment = new Attachment(stream, Doc.DocTitle);
                }
            }

            // An unselected customer becomes ID 0.
            BusinessEntities.Customer customer = BusinessLogicLayer.Customers.FindByID(Convert.ToInt32(xcbCustomer.EditValue));
            if (customer != null)
            {
                // Fills the notification body that is passed into the dialog below.
                CreateMessage("text@test.com", "text", ref notification, ref subject);
                if (attachment != null)
                {
                    // The dialog is given the customer's name and address, with the attachment or
                    // without it.
                    using (CRUDNotification child = new CRUDNotification(0, 0, "EMAIL", notification.Message, customer.MainName, customer.Email, attachment))
                    {
                        child.ShowDialog();
                    }
                }
                else
                {
                    using (CRUDNotification child = new CRUDNotification(0, 0, "EMAIL", notification.Message, customer.MainName, customer.Email))
                    {
                        child.ShowDialog();
                    }
                }

                // After the dialog closes, a dated line naming the document is added to the
                // customer's comments, and the customer is saved.
                customer.Comments = customer.Comments + Environment.NewLine +
                        "Document " + Doc.DocTitle + " emailed to customer at " + DateTime.Now;
                BusinessLogicLayer.Customers.Save(ref customer);
                notification = null;
                attachment = null;
            }
        }

        /// <summary>
        /// Three buttons share this handler, and the button's Name picks which lookup holds the
        /// recipient. An unmatched name leaves person null, so nothing is sent.
        /// </summary>
        private void btnEmailToPerson_Click(object sender, EventArgs e)
        {
            SimpleButton currentBtn = (SimpleButton)sender;
            BusinessEntities.Employee person = null;
            switch (currentBtn.Name)
            {
                case "btnEmailToSupervisor":
                    person = BusinessLogicLayer.Employees.FindByID(Convert.ToInt32(xcbSupervisor.EditValue));
                    break;
                case "btnEmailToApprover":
                    person = BusinessLogicLayer.Employees.FindByID(Convert.ToInt32(xcbChangedBy.EditValue));
                    break;
                case "btnEmailToPerson":
                    person = BusinessLogicLayer.Employees.FindByID(Convert.ToInt32(xcbEmployees.EditValue));
                    break;
            }
           
            if (person != null)
                EmailPerson(person);
        }

        /// <summary>
        /// Each later lookup that shows text replaces the earlier pick, so at most one employee is
        /// emailed: the Person lookup wins over the approver, and the approver wins over the
        /// supervisor. For example, with a supervisor and an approver both set, only the approver
        /// gets the email. The customer, if one is shown, is emailed separately.
        /// </summary>
        private void btnEmail_ItemClick(object sender, ItemClickEventArgs e)
        {
            BusinessEntities.Employee person = null;
            if (!string.IsNullOrWhiteSpace(xcbSupervisor.Text))
            {
                person = BusinessLogicLayer.Employees.FindByID(Convert.ToInt32(xcbSupervisor.EditValue));
            }
            if (!string.IsNullOrWhiteSpace(xcbChangedBy.Text))
            {
                person = BusinessLogicLayer.Employees.FindByID(Convert.ToInt32(xcbChangedBy.EditValue));
            }
            if (!string.IsNullOrWhiteSpace(xcbEmployees.Text))
            {
                person = BusinessLogicLayer.Employees.FindByID(Convert.ToInt32(xcbEmployees.EditValue));
            }

            if (person != null)
                EmailPerson(person);

            if (!string.IsNullOrWhiteSpace(xcbCustomer.Text))
            {
                BusinessEntities.Customer cu = BusinessLogicLayer.Customers.FindByID(Convert.ToInt32(xcbCustomer.EditValue));
                EmailCustomer(cu);
            }
        }

        /// <summary>
        /// The attachment is built from Doc.DocBlob; without stored bytes (SQL Express) the email
        /// goes with no attachment. The audit entry and confirmation appear only when SendEmail reports success.
        /// </summary>
        private void EmailPerson(BusinessEntities.Employee emp)
        {
            // The address and name come from the employee record, not from the lookup's display
            // text.
            BusinessEntities.Notification notification = new BusinessEntities.Notification();

            notification.NotificationType = "EMAIL";
            notification.NotificationAddress = emp.Email;
            notification.NotificationTo = emp.AKA;
            notification.Message = notification.Message + "Document attached: " + Doc.DocTitle;

            Attachment docAttachment = null;
            if (Doc.DocBlob != null)
                docAttachment = new Attachment(new MemoryStream(Doc.DocBlob), Doc.DocTitle);

            // The subject is "Document attached from " followed by the trading name.
            bool emailSent = BusinessLogicLayer.Notifications.SendEmail(notification, "Document attached from " + BusinessLogicLayer.GlobalVars.gstrTradingAs, docAttachment);
            if (emailSent)
            {
                BusinessLogicLayer.Utils.UpdateAudit("Notification sent to " + emp.AKA, BusinessLogicLayer.GlobalVars.gintUserID);
                XtraMessageBox.Show("Document sent.", "Email sent", MessageBoxButtons.OK);
            }
        }

        /// <summary>
        /// Like EmailPerson, this attaches the stored bytes when there are any. The customer's comments are updated
        /// and saved only when the send succeeds.
        /// </summary>
        private void EmailCustomer(BusinessEntities.Customer cust)
        {
            // The address and name come from the customer record that btnEmail_ItemClick looked
            // up.
            BusinessEntities.Notification notification = new BusinessEntities.Notification();

            notification.NotificationType = "EMAIL";
            notification.NotificationAddress = cust.Email;
            notification.NotificationTo = cust.MainName;
            notification.Message = notification.Message + "Document attached: " + Doc.DocTitle;

            Attachment docAttachment = null;
            if (Doc.DocBlob != null)
                docAttachment = new Attachment(new MemoryStream(Doc.DocBlob), Doc.DocTitle);

            // Uses the same subject as EmailPerson.
            bool emailSent = BusinessLogicLayer.Notifications.SendEmail(notification, "Document attached from " + BusinessLogicLayer.GlobalVars.gstrTradingAs, docAttachment);
            if (emailSent)
            {
                cust.Comments = cust.Comments + Environment.NewLine +
                        "Document " + Doc.DocTitle + " emailed to customer at " + DateTime.Now;
                BusinessLogicLayer.Customers.Save(ref cust);

                BusinessLogicLayer.Utils.UpdateAudit("Notification sent to " + cust.MainName, BusinessLogicLayer.GlobalVars.gintUserID);
                XtraMessageBox.Show("Document sent.", "Email sent", MessageBoxButtons.OK);
            }
        }
        
        /// <summary>
        /// Fills the notification and subject passed in. An invalid address shows a warning and
        /// leaves both unchanged.
        /// </summary>
        public void CreateMessage(String emailAddress, String name, ref BusinessEntities.Notification email, ref string subject)
        {
            if (String.IsNullOrEmpty(emailAddress) || emailAddress.IndexOf("@") <= 1)
            {
                XtraMessageBox.Show(String.Format("This is not a valid email address. {0}A email will not be sent to: {1}", Environment.NewLine, emailAddress),
                    "Small Problem", MessageBoxButtons.OK, MessageBoxIcon.Warning);
                return;
            }
            // For example, with app name "NorlaVio" and title "Policy" the subject is "NorlaVio -
            // Document attached: Policy".
            subject = string.Format("{0} - Document attached: {1}", BusinessLogicLayer.GlobalVars.gstrAppName, Doc.DocTitle);

            // Only this method stamps NotificationDateTime. EmailPerson and EmailCustomer leave it
            // unset.
            email.NotificationType = "EMAIL";
            email.NotificationAddress = emailAddress;
            email.NotificationDateTime = DateTime.Now;
            email.NotificationTo = name;
            email.Message = BusinessLogicLayer.GlobalVars.gstrAppName +" - Notification of supply of document: " + Doc.DocTitle + Environment.NewLine + "--- START OF MESSAGE ---" + Environment.NewLine + Environment.NewLine +
                    "This attached document is for your reference. " + Environment.NewLine + "Please peruse the contents of the document and contact the sender if you have questions." + Environment.NewLine + Environment.NewLine
                    + "--- END OF MESSAGE ---";
        }

        /// <summary>
        /// Opens the template editor modally for this record's ID.
        /// </summary>
        private void btnTemplate_Click(object sender, EventArgs e)
        {
            using (CRUDTemplate editForm = new CRUDTemplate(Doc.ID))
            {
                editForm.ShowDialog();
            }
        }
        #endregion

      }
}

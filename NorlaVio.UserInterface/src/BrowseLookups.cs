/*
 * Defines one browse class per business entity, each built by passing a fixed set of arguments to
 * the generic BrowseLookup base: two display strings, the entity's Find, FindByID, Save and Delete
 * methods, then field names of that entity. The only member these classes override is
 * CreateEditor, which takes the record id given by the base and returns the form to open. Where a
 * column refers to another entity, the constructor calls SetLookup with that entity's list and the
 * field to read from it. The classes declare no fields of their own, and they share data only
 * through the business-layer lists they fetch.
 */
using System.Windows.Forms;

using BE = NorlaVio.BusinessEntities;
using BLL = NorlaVio.BusinessLogicLayer;

namespace NorlaVio.UserInterface
{
    // Browse lists over one entity each (lookup tables, safety and control files, and the main
    // lists the main window opens). Each names its business-layer methods, the fields it shows
    // and, where the entity has one, its own editor; the others open a CRUDLookup over the same
    // fields. BrowseList holds the grid, toolbar and delete handling.

    public class BrowseIncidentTypes : BrowseLookup<BE.IncidentType>
    {
        /// <summary>
        /// Every constructor in this file has this shape. The four business-layer methods are
        /// passed as method groups without being called, so this class reads no data itself and the
        /// base decides when each one runs. Everything after Delete is a field name of the entity.
        /// </summary>
        public BrowseIncidentTypes()
            : base("Incident Types", "Incident Type", BLL.IncidentTypes.Find, BLL.IncidentTypes.FindByID, BLL.IncidentTypes.Save, BLL.IncidentTypes.Delete, "Description", "IsActive")
        {
        }
    }

    public class BrowseIncidentCategories : BrowseLookup<BE.IncidentCategory>
    {
        public BrowseIncidentCategories()
            : base("Incident Categories", "Incident Category", BLL.IncidentCategories.Find, BLL.IncidentCategories.FindByID, BLL.IncidentCategories.Save, BLL.IncidentCategories.Delete, "Description", "IsActive")
        {
        }
    }

    public class BrowseIncidentStatus : BrowseLookup<BE.IncidentStatus>
    {
        /// <summary>
        /// Both display strings are the same here, as in the other status browses, and TypeCode is
        /// listed ahead of Description and IsActive.
        /// </summary>
        public BrowseIncidentStatus()
            : base("Incident Status", "Incident Status", BLL.IncidentStatuses.Find, BLL.IncidentStatuses.FindByID, BLL.IncidentStatuses.Save, BLL.IncidentStatuses.Delete, "TypeCode", "Description", "IsActive")
        {
        }
    }

    public class BrowseInjuryTypes : BrowseLookup<BE.InjuryType>
    {
        public BrowseInjuryTypes()
            : base("Injury Types", "Injury Type", BLL.InjuryTypes.Find, BLL.InjuryTypes.FindByID, BLL.InjuryTypes.Save, BLL.InjuryTypes.Delete, "Description", "IsActive")
        {
        }
    }

    /// <summary>
    /// Shows the same two fields as the incident and injury lookups above, but is the first class
    /// in this file to override CreateEditor.
    /// </summary>
    public class BrowseInjuryResponses : BrowseLookup<BE.InjuryResponse>
    {
        public BrowseInjuryResponses()
            : base("Injury Responses", "Injury Response", BLL.InjuryResponses.Find, BLL.InjuryResponses.FindByID, BLL.InjuryResponses.Save, BLL.InjuryResponses.Delete, "Description", "IsActive")
        {
        }
    
        /// <summary>
        /// Overriding CreateEditor replaces the generic editor with a dedicated form. Only the id
        /// from the base reaches that form; the field names given to the constructor are not passed
        /// on to it.
        /// </summary>
        protected override Form CreateEditor(int id)
        {
            return new CRUDInjuryResponse(id);
        }
    }

    public class BrowseInjuryBodyParts : BrowseLookup<BE.InjuryBodyPart>
    {
        public BrowseInjuryBodyParts()
            : base("Injury Body Parts", "Injury Body Part", BLL.InjuryBodyParts.Find, BLL.InjuryBodyParts.FindByID, BLL.InjuryBodyParts.Save, BLL.InjuryBodyParts.Delete, "Description", "IsActive")
        {
        }
    }

    public class BrowseDamageTypes : BrowseLookup<BE.DamageType>
    {
        public BrowseDamageTypes()
            : base("Damage Types", "Damage Type", BLL.DamageTypes.Find, BLL.DamageTypes.FindByID, BLL.DamageTypes.Save, BLL.DamageTypes.Delete, "StatusCode", "Description", "IsActive")
        {
        }
    }

    public class BrowseDamageResponses : BrowseLookup<BE.DamageResponse>
    {
        public BrowseDamageResponses()
            : base("Damage Responses", "Damage Response", BLL.DamageResponses.Find, BLL.DamageResponses.FindByID, BLL.DamageResponses.Save, BLL.DamageResponses.Delete, "Description", "IsActive")
        {
        }
    }

    public class BrowseSafetyControlHierarchy : BrowseLookup<BE.SafetyControlHierarchy>
    {
        /// <summary>
        /// The safety control and corrective action browses list a code field before Description
        /// and have no IsActive field, and both open dedicated editors.
        /// </summary>
        public BrowseSafetyControlHierarchy()
            : base("Safety Control Hierarchy", "Safety Control", BLL.SafetyControlHierarchy.Find, BLL.SafetyControlHierarchy.FindByID, BLL.SafetyControlHierarchy.Save, BLL.SafetyControlHierarchy.Delete, "ControlCode", "Description")
        {
        }
    
        protected override Form CreateEditor(int id)
        {
            return new CRUDSafetyControlHierarchy(id);
        }
    }

    public class BrowseCorrectiveActionType : BrowseLookup<BE.CorrectiveActionType>
    {
        public BrowseCorrectiveActionType()
            : base("Corrective Action Types", "Corrective Action Type", BLL.CorrectiveActionType.Find, BLL.CorrectiveActionType.FindByID, BLL.CorrectiveActionType.Save, BLL.CorrectiveActionType.Delete, "ActionCode", "Description")
        {
        }
    
        protected override Form CreateEditor(int id)
        {
            return new CRUDCorrectiveActionType(id);
        }
    }

    public class BrowsePayTypes : BrowseLookup<BE.PayType>
    {
        public BrowsePayTypes()
            : base("Pay Types", "Pay Type", BLL.PayTypes.Find, BLL.PayTypes.FindByID, BLL.PayTypes.Save, BLL.PayTypes.Delete, "Description", "Deposit")
        {
        }
    }

    public class BrowseCustomerCategories : BrowseLookup<BE.CustomerCategory>
    {
        public BrowseCustomerCategories()
            : base("Customer Categories", "Customer Category", BLL.CustomerCategories.Find, BLL.CustomerCategories.FindByID, BLL.CustomerCategories.Save, BLL.CustomerCategories.Delete, "Description", "CustomerType")
        {
            // SetLookup pairs the CustomerType column with the list that BLL.CustomerTypes.Find()
            // returns and names Description as the field to read from it. Unlike the Find passed
            // to the base, this Find is called here, so the list is fetched once while the
            // constructor runs.
            SetLookup("CustomerType", BLL.CustomerTypes.Find(), "Description");
        }

        /// <summary>
        /// The editor is the generic CRUDLookup with Description as its only plain field.
        /// CustomerType is left out of that list and added through WithLookup with the label
        /// "Customer Type". BLL.CustomerTypes.Find() runs again each time an editor is created,
        /// separately from the list fetched in the constructor.
        /// </summary>
        protected override Form CreateEditor(int id)
        {
            return new CRUDLookup<BE.CustomerCategory>("Customer Category", id, BLL.CustomerCategories.FindByID, BLL.CustomerCategories.Save, BLL.CustomerCategories.Delete, "Description")
                .WithLookup("CustomerType", "Customer Type", BLL.CustomerTypes.Find(), "Description");
        }
    }

    public class BrowseCustomerTypes : BrowseLookup<BE.CustomerType>
    {
        /// <summary>
        /// This is the list that BrowseCustomerCategories reads for its CustomerType column, in
        /// both its browse and its editor.
        /// </summary>
        public BrowseCustomerTypes()
            : base("Customer Types", "Customer Type", BLL.CustomerTypes.Find, BLL.CustomerTypes.FindByID, BLL.CustomerTypes.Save, BLL.CustomerTypes.Delete, "Description")
        {
        }
    }

    public class BrowseMarketTypes : BrowseLookup<BE.MarketType>
    {
        public BrowseMarketTypes()
            : base("Market Types", "Market Type", BLL.MarketTypes.Find, BLL.MarketTypes.FindByID, BLL.MarketTypes.Save, BLL.MarketTypes.Delete, "Description")
        {
        }
    
        protected override Form CreateEditor(int id)
        {
            return new CRUDMarketType(id);
        }
    }

    public class BrowseSatisfactions : BrowseLookup<BE.Satisfaction>
    {
        public BrowseSatisfactions()
            : base("Satisfactions", "Satisfaction", BLL.Satisfactions.Find, BLL.Satisfactions.FindByID, BLL.Satisfactions.Save, BLL.Satisfactions.Delete, "Description", "Points")
        {
        }
    }

    public class BrowseCustomerSiteConditions : BrowseLookup<BE.CustomerSiteCondition>
    {
        public BrowseCustomerSiteConditions()
            : base("Customer Site Conditions", "Site Condition", BLL.CustomerSiteConditions.Find, BLL.CustomerSiteConditions.FindByID, BLL.CustomerSiteConditions.Save, BLL.CustomerSiteConditions.Delete, "Description")
        {
        }
    }

    public class BrowseDocCategorys : BrowseLookup<BE.DocCategory>
    {
        public BrowseDocCategorys()
            : base("Document Categories", "Document Category", BLL.DocCategorys.Find, BLL.DocCategorys.FindByID, BLL.DocCategorys.Save, BLL.DocCategorys.Delete, "Description", "DocType")
        {
            // Same pairing as in BrowseCustomerCategories: the DocType column is tied to
            // BLL.DocTypes.Find(), fetched once here, and read by Description.
            SetLookup("DocType", BLL.DocTypes.Find(), "Description");
        }

        /// <summary>
        /// DocType is kept out of the plain field list and supplied through WithLookup under the
        /// label "Document Type". The document type list is fetched again for each editor created.
        /// </summary>
        protected override Form CreateEditor(int id)
        {
            return new CRUDLookup<BE.DocCategory>("Document Category", id, BLL.DocCategorys.FindByID, BLL.DocCategorys.Save, BLL.DocCategorys.Delete, "Description")
                .WithLookup("DocType", "Document Type", BLL.DocTypes.Find(), "Description");
        }
    }

    public class BrowseDocTypes : BrowseLookup<BE.DocType>
    {
        /// <summary>
        /// Supplies the list that BrowseDocCategorys uses for its DocType column.
        /// </summary>
        public BrowseDocTypes()
            : base("Document Types", "Document Type", BLL.DocTypes.Find, BLL.DocTypes.FindByID, BLL.DocTypes.Save, BLL.DocTypes.Delete, "Description")
        {
        }
    }

    public class BrowseDocGroups : BrowseLookup<BE.DocGroup>
    {
        public BrowseDocGroups()
            : base("Document Groups", "Document Group", BLL.DocGroups.Find, BLL.DocGroups.FindByID, BLL.DocGroups.Save, BLL.DocGroups.Delete, "Description")
        {
        }
    }

    public class BrowseEquipmentCategorys : BrowseLookup<BE.EquipmentCategory>
    {
        public BrowseEquipmentCategorys()
            : base("Equipment Categories", "Equipment Category", BLL.EquipmentCategorys.Find, BLL.EquipmentCategorys.FindByID, BLL.EquipmentCategorys.Save, BLL.EquipmentCategorys.Delete, "Description", "EquipmentType")
        {
            // The EquipmentType column is paired with the equipment type list by Description,
            // fetched once when this browse is built.
            SetLookup("EquipmentType", BLL.EquipmentTypes.Find(), "Description");
        }

        /// <summary>
        /// Follows the same pattern as the customer and document category editors: one plain
        /// Description field, and EquipmentType added through WithLookup with its own label and a
        /// fresh fetch of the type list.
        /// </summary>
        protected override Form CreateEditor(int id)
        {
            return new CRUDLookup<BE.EquipmentCategory>("Equipment Category", id, BLL.EquipmentCategorys.FindByID, BLL.EquipmentCategorys.Save, BLL.EquipmentCategorys.Delete, "Description")
                .WithLookup("EquipmentType", "Equipment Type", BLL.EquipmentTypes.Find(), "Description");
        }
    }

    public class BrowseEquipmentTypes : BrowseLookup<BE.EquipmentType>
    {
        /// <summary>
        /// Supplies the list that BrowseEquipmentCategorys reads for its EquipmentType column.
        /// Unlike most plain lookups here, it also shows Capacity and ServiceCycleDays.
        /// </summary>
        public BrowseEquipmentTypes()
            : base("Equipment Types", "Equipment Type", BLL.EquipmentTypes.Find, BLL.EquipmentTypes.FindByID, BLL.EquipmentTypes.Save, BLL.EquipmentTypes.Delete, "Description", "Capacity", "ServiceCycleDays")
        {
        }
    
        protected override Form CreateEditor(int id)
        {
            return new CRUDEquipmentType(id);
        }
    }

    public class BrowseEquipmentServiceTemplates : BrowseLookup<BE.EquipmentServiceTemplate>
    {
        /// <summary>
        /// Lists four fields and no Description column. ServiceName comes first, followed by the
        /// type and the two interval fields.
        /// </summary>
        public BrowseEquipmentServiceTemplates()
            : base("Service Templates", "Service Template", BLL.EquipmentServiceTemplates.Find, BLL.EquipmentServiceTemplates.FindByID, BLL.EquipmentServiceTemplates.Save, BLL.EquipmentServiceTemplates.Delete, "ServiceName", "ServiceType", "IntervalHours", "IntervalKilometres")
        {
        }
    
        protected override Form CreateEditor(int id)
        {
            return new CRUDEquipmentServiceTemplate(id);
        }
    }

    public class BrowseEquipStatus : BrowseLookup<BE.EquipStatu>
    {
        public BrowseEquipStatus()
            : base("Equipment Status", "Equipment Status", BLL.EquipStatus.Find, BLL.EquipStatus.FindByID, BLL.EquipStatus.Save, BLL.EquipStatus.Delete, "StatusCode", "StatusDescription")
        {
        }
    
        protected override Form CreateEditor(int id)
        {
            return new CRUDEquipStatu(id);
        }
    }

    public class BrowseJobTypes : BrowseLookup<BE.JobType>
    {
        public BrowseJobTypes()
            : base("Job Types", "Job Type", BLL.JobTypes.Find, BLL.JobTypes.FindByID, BLL.JobTypes.Save, BLL.JobTypes.Delete, "TypeCode", "Description", "IsActive")
        {
        }
    
        protected override Form CreateEditor(int id)
        {
            return new CRUDJobType(id);
        }
    }

    public class BrowseSupplierTypes : BrowseLookup<BE.SupplierType>
    {
        public BrowseSupplierTypes()
            : base("Supplier Types", "Supplier Type", BLL.SupplierTypes.Find, BLL.SupplierTypes.FindByID, BLL.SupplierTypes.Save, BLL.SupplierTypes.Delete, "Description")
        {
        }
    }

    public class BrowseEmployeeChargeRates : BrowseLookup<BE.EmployeeChargeRate>
    {
        public BrowseEmployeeChargeRates()
            : base("Employee Charge Rates", "Employee Charge Rate", BLL.EmployeeChargeRates.Find, BLL.EmployeeChargeRates.FindByID, BLL.EmployeeChargeRates.Save, BLL.EmployeeChargeRates.Delete, "ChargeName", "ChargingRate")
        {
        }
    
        protected override Form CreateEditor(int id)
        {
            return new CRUDEmployeeChargeRate(id);
        }
    }

    public class BrowseQuoteStatus : BrowseLookup<BE.QuoteStatus>
    {
        /// <summary>
        /// The status entries kept here are also the list that BrowseQuotes pairs with its
        /// QuoteStatus column, by Description.
        /// </summary>
        public BrowseQuoteStatus()
            : base("Quote Status", "Quote Status", BLL.QuoteStatus.Find, BLL.QuoteStatus.FindByID, BLL.QuoteStatus.Save, BLL.QuoteStatus.Delete, "StatusCode", "Description", "IsActive", "OpenQuotesList")
        {
        }
    
        protected override Form CreateEditor(int id)
        {
            return new CRUDQuoteStatus(id);
        }
    }

    public class BrowseTaskStatus : BrowseLookup<BE.TaskStatuses>
    {
        /// <summary>
        /// The field named TaskStatus belongs to BE.TaskStatuses and shares its name with the
        /// business-layer class passed above.
        /// </summary>
        public BrowseTaskStatus()
            : base("Task Status", "Task Status", BLL.TaskStatus.Find, BLL.TaskStatus.FindByID, BLL.TaskStatus.Save, BLL.TaskStatus.Delete, "StatusCode", "TaskStatus", "IsActive", "UpdateJobStatus")
        {
        }
    
        protected override Form CreateEditor(int id)
        {
            return new CRUDTaskStatu(id);
        }
    }

    public class BrowseTaskTypes : BrowseLookup<BE.TaskType>
    {
        public BrowseTaskTypes()
            : base("Task Types", "Task Type", BLL.TaskTypes.Find, BLL.TaskTypes.FindByID, BLL.TaskTypes.Save, BLL.TaskTypes.Delete, "Description", "IsActive")
        {
        }
    
        protected override Form CreateEditor(int id)
        {
            return new CRUDTaskType(id);
        }
    }

    public class BrowseChargeGroups : BrowseLookup<BE.ChargeGroup>
    {
        public BrowseChargeGroups()
            : base("Charge Groups", "Charge Group", BLL.ChargeGroups.Find, BLL.ChargeGroups.FindByID, BLL.ChargeGroups.Save, BLL.ChargeGroups.Delete, "Groupname", "GroupRate")
        {
        }
    }

    public class BrowseRosterTemplates : BrowseLookup<BE.RosterTemplate>
    {
        public BrowseRosterTemplates()
            : base("Roster Templates", "Roster Template", BLL.RosterTemplates.Find, BLL.RosterTemplates.FindByID, BLL.RosterTemplates.Save, BLL.RosterTemplates.Delete, "RosterName", "Duration")
        {
        }
    }

    public class BrowseRole : BrowseLookup<BE.Role>
    {
        public BrowseRole()
            : base("Roles", "Role", BLL.Roles.Find, BLL.Roles.FindByID, BLL.Roles.Save, BLL.Roles.Delete, "Description")
        {
        }
    
        protected override Form CreateEditor(int id)
        {
            return new CRUDRoles(id);
        }
    }

    public class BrowseTrainings : BrowseLookup<BE.Training>
    {
        public BrowseTrainings()
            : base("Training", "Training Record", BLL.Trainings.Find, BLL.Trainings.FindByID, BLL.Trainings.Save, BLL.Trainings.Delete, "TrainingCode", "TrainingLevel", "EmpID", "SOPID", "DateCommenced", "DateCompleted", "RenewalDate", "Competent")
        {
            // EmpID is paired with the employee list by AKA, and SOPID with the SOP list by Title.
            // Both lists are fetched once, when this browse is created. The SOP list is the one
            // that BrowseSOPs edits.
            SetLookup("EmpID", BLL.Employees.Find(), "AKA");
            SetLookup("SOPID", BLL.SOPs.Find(), "Title");
        }
    
        protected override Form CreateEditor(int id)
        {
            return new CRUDTraining(id);
        }
    }

    public class BrowseSOPs : BrowseLookup<BE.SOP>
    {
        public BrowseSOPs()
            : base("SOPs", "SOP", BLL.SOPs.Find, BLL.SOPs.FindByID, BLL.SOPs.Save, BLL.SOPs.Delete, "SOPNum", "Title", "RenewalPeriod")
        {
        }
    
        protected override Form CreateEditor(int id)
        {
            return new CRUDSOP(id);
        }
    }

    public class BrowseMSDSRegisters : BrowseLookup<BE.MSDSRegister>
    {
        public BrowseMSDSRegisters()
            : base("MSDS Register", "MSDS", BLL.MSDSRegisters.Find, BLL.MSDSRegisters.FindByID, BLL.MSDSRegisters.Save, BLL.MSDSRegisters.Delete, "StockID", "SupplierID", "IssueDate", "EmergencyPhone", "Approved", "ApprovalDate")
        {
            // StockID and SupplierID each get their own list: stock items are read by Description
            // and suppliers by SupplierName. BrowsePurchaseOrders and BrowseSupplierInvoices use
            // the same supplier pairing.
            SetLookup("StockID", BLL.StockItems.Find(), "Description");
            SetLookup("SupplierID", BLL.Suppliers.Find(), "SupplierName");
        }
    
        protected override Form CreateEditor(int id)
        {
            return new CRUDMSDSRegister(id);
        }
    }

    public class BrowseApprovedParts : BrowseLookup<BE.ApprovedPart>
    {
        public BrowseApprovedParts()
            : base("Approved Parts", "Approved Part", BLL.ApprovedParts.Find, BLL.ApprovedParts.FindByID, BLL.ApprovedParts.Save, BLL.ApprovedParts.Delete, "StockItemID", "EquipmentID")
        {
            // StockItemID uses the stock item list, as StockID does in BrowseMSDSRegisters.
            // EquipmentID is read by PlantID from the equipment list, the same pairing that
            // BrowseEquipmentServices uses for EquipID.
            SetLookup("StockItemID", BLL.StockItems.Find(), "Description");
            SetLookup("EquipmentID", BLL.Equipments.Find(), "PlantID");
        }
    
        protected override Form CreateEditor(int id)
        {
            return new CRUDApprovedPart(id);
        }
    }

    public class BrowseParts : BrowseLookup<BE.Part>
    {
        /// <summary>
        /// JobID is listed here without a SetLookup call, unlike the ID columns that other browses
        /// in this file pair with a list.
        /// </summary>
        public BrowseParts()
            : base("Parts", "Part", BLL.Parts.Find, BLL.Parts.FindByID, BLL.Parts.Save, BLL.Parts.Delete, "PartCode", "Descrip", "JobID", "Qty", "SellPrice", "DateOrdered", "DateReceived", "SerialNum")
        {
        }
    
        protected override Form CreateEditor(int id)
        {
            return new CRUDPart(id);
        }
    }

    public class BrowseStockTransfers : BrowseLookup<BE.StockTransfer>
    {
        public BrowseStockTransfers()
            : base("Stock Transfers", "Stock Transfer", BLL.StockTransfers.Find, BLL.StockTransfers.FindByID, BLL.StockTransfers.Save, BLL.StockTransfers.Delete, "StockCode", "QtyTransferred", "FromLocation", "ToLocation", "ActivityDate", "ActivityType")
        {
        }
    
        protected override Form CreateEditor(int id)
        {
            return new CRUDStockTransfer(id);
        }
    }

    public class BrowseEquipmentServices : BrowseLookup<BE.EquipmentService>
    {
        public BrowseEquipmentServices()
            : base("Equipment Services", "Equipment Service", BLL.EquipmentServices.Find, BLL.EquipmentServices.FindByID, BLL.EquipmentServices.Save, BLL.EquipmentServices.Delete, "EquipID", "ServiceName", "ServiceType", "ServiceHours", "ServiceKilometres", "JobID", "ExpectedCost", "ActualCost")
        {
            // Only EquipID is paired with a list. JobID, which also appears in the field list, has
            // no SetLookup call, as in BrowseParts.
            SetLookup("EquipID", BLL.Equipments.Find(), "PlantID");
        }
    
        protected override Form CreateEditor(int id)
        {
            return new CRUDEquipmentService(id);
        }
    }

    public class BrowsePhoneCalls : BrowseLookup<BE.PhoneCall>
    {
        public BrowsePhoneCalls()
            : base("Phone Calls", "Phone Call", BLL.PhoneCalls.Find, BLL.PhoneCalls.FindByID, BLL.PhoneCalls.Save, BLL.PhoneCalls.Delete, "CallDate", "CallIn", "CallParty", "PhoneNumber", "TakenBy", "ReferredTo", "CallNotes")
        {
            // TakenBy and ReferredTo both draw on employees, and each calls BLL.Employees.Find()
            // separately, so the employee list is fetched twice while this browse is built. Both
            // show AKA, as EmpID does in BrowseTrainings.
            SetLookup("TakenBy", BLL.Employees.Find(), "AKA");
            SetLookup("ReferredTo", BLL.Employees.Find(), "AKA");
        }
    
        protected override Form CreateEditor(int id)
        {
            return new CRUDPhoneCall(id);
        }
    }

    public class BrowseContacts : BrowseLookup<BE.Contact>
    {
        public BrowseContacts()
            : base("Contacts", "Contact", BLL.Contacts.Find, BLL.Contacts.FindByID, BLL.Contacts.Save, BLL.Contacts.Delete, "AKA", "FirstNames", "Surname", "Position", "WorkPhone", "Mobile", "Email")
        {
        }
    
        protected override Form CreateEditor(int id)
        {
            return new CRUDContact(id);
        }
    }

    public class BrowseSuppliers : BrowseLookup<BE.Supplier>
    {
        public BrowseSuppliers()
            : base("Suppliers", "Supplier", BLL.Suppliers.Find, BLL.Suppliers.FindByID, BLL.Suppliers.Save, BLL.Suppliers.Delete, "SupplierCode", "SupplierName", "Phone", "Email", "Active")
        {
        }
    
        protected override Form CreateEditor(int id)
        {
            return new CRUDSupplier(id);
        }
    }

    public class BrowsePurchaseOrders : BrowseLookup<BE.PurchaseOrder>
    {
        public BrowsePurchaseOrders()
            : base("Purchase Orders", "Purchase Order", BLL.PurchaseOrders.Find, BLL.PurchaseOrders.FindByID, BLL.PurchaseOrders.Save, BLL.PurchaseOrders.Delete, "PONumber", "OrderDate", "SupplierID", "OrderTotal", "DeliveryDate", "Approved", "POCompleted")
        {
            // SupplierID is read by SupplierName from the supplier list that BrowseSuppliers
            // maintains.
            SetLookup("SupplierID", BLL.Suppliers.Find(), "SupplierName");
        }
    
        protected override Form CreateEditor(int id)
        {
            return new CRUDPurchaseOrder(id);
        }
    }

    public class BrowseSupplierInvoices : BrowseLookup<BE.SupplierInvoice>
    {
        public BrowseSupplierInvoices()
            : base("Supplier Invoices", "Supplier Invoice", BLL.SupplierInvoices.Find, BLL.SupplierInvoices.FindByID, BLL.SupplierInvoices.Save, BLL.SupplierInvoices.Delete, "SupplierID", "InvoiceNum", "InvoiceDate", "PurchaseOrderID", "InvoiceTotal", "Invoice", "DeliveryDocket", "Paid", "Comments")
        {
            // The browse shows SupplierID through the supplier list, while the editor below gets
            // the same list again through WithLookup.
            SetLookup("SupplierID", BLL.Suppliers.Find(), "SupplierName");
        }

        /// <summary>
        /// The plain field list leaves out SupplierID, which WithLookup adds under the label
        /// "Supplier", and keeps the other eight fields in the same order as the browse.
        /// PurchaseOrderID is the only field string in this file written with a '|' and a second
        /// text. It is also the only CRUDLookup override here with more than one plain field.
        /// </summary>
        protected override Form CreateEditor(int id)
        {
            return new CRUDLookup<BE.SupplierInvoice>("Supplier Invoice", id, BLL.SupplierInvoices.FindByID, BLL.SupplierInvoices.Save, BLL.SupplierInvoices.Delete,
                "InvoiceNum", "InvoiceDate", "PurchaseOrderID|Purchase Order ID", "InvoiceTotal", "Invoice", "DeliveryDocket", "Paid", "Comments")
                .WithLookup("SupplierID", "Supplier", BLL.Suppliers.Find(), "SupplierName");
        }
    }

    public class BrowseVehicleTransactions : BrowseLookup<BE.VehicleTransaction>
    {
        public BrowseVehicleTransactions()
            : base("Vehicle Transactions", "Vehicle Transaction", BLL.VehicleTransactions.Find, BLL.VehicleTransactions.FindByID, BLL.VehicleTransactions.Save, BLL.VehicleTransactions.Delete, "VehicleID", "TransDate", "TransType", "Litres", "Hours", "Kilometres", "TransTotal")
        {
            // The VehicleID column is paired with the vehicle list by a field that is also named
            // VehicleID.
            SetLookup("VehicleID", BLL.Vehicles.Find(), "VehicleID");
        }
    
        protected override Form CreateEditor(int id)
        {
            return new CRUDVehicleTransaction(id);
        }
    }

    public class BrowseQuotes : BrowseLookup<BE.Quote>
    {
        public BrowseQuotes()
            : base("Quotes", "Quote", BLL.Quotes.Find, BLL.Quotes.FindByID, BLL.Quotes.Save, BLL.Quotes.Delete, "QuoteNum", "QuoteName", "CustomerID", "QuoteDateTime", "QuoteStatus", "QuoteValue")
        {
            // CustomerID is read by MainName from the customer list, and QuoteStatus by
            // Description from the same status list that BrowseQuoteStatus maintains. Both lists
            // are fetched once, in this constructor.
            SetLookup("CustomerID", BLL.Customers.Find(), "MainName");
            SetLookup("QuoteStatus", BLL.QuoteStatus.Find(), "Description");
        }
    
        protected override Form CreateEditor(int id)
        {
            return new CRUDQuote(id);
        }
    }

    public class BrowseProjectFormulae : BrowseLookup<BE.ProjectFormulae>
    {
        public BrowseProjectFormulae()
            : base("Project Formulae", "Project Formula", BLL.ProjectFormulaes.Find, BLL.ProjectFormulaes.FindByID, BLL.ProjectFormulaes.Save, BLL.ProjectFormulaes.Delete, "ProjectID", "ActivityID", "FormulaNum", "Field1", "Operand", "Parameter", "Parent", "Connector")
        {
            // ProjectID is read by ProjectName from the project list. This is the only class in
            // this file that calls SetLookup without overriding CreateEditor, so its editor is the
            // one the base provides.
            SetLookup("ProjectID", BLL.Projects.Find(), "ProjectName");
        }
    }
}

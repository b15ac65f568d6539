/*
 * Each class below hands one lookup table's business-layer methods and its column fields to
 * BrowseLookup, which builds the grid, toolbar and default editor from them. A few override
 * CreateEditor to open a different editor, or call SetLookup so that a foreign-key column shows a
 * name instead of a number.
 */
using System.Windows.Forms;

using BE = NorlaVio.BusinessEntities;
using BLL = NorlaVio.BusinessLogicLayer;

namespace NorlaVio.UserInterface
{
    // Browse lists of the Control Files lookup tables that the main window's menu names and that
    // had no list of their own (see BrowseLookups.cs for the others).

    public class BrowseCouriers : BrowseLookup<BE.Courier>
    {
        /// <summary>
        /// The title becomes the window text "Browse Couriers", and BrowseLookup puts an ID column
        /// first. Field names without a caption are split at their capitals, so "CourierName" is
        /// headed "Courier Name".
        /// </summary>
        public BrowseCouriers()
            : base("Couriers", "Courier", BLL.Couriers.Find, BLL.Couriers.FindByID, BLL.Couriers.Save, BLL.Couriers.Delete, "CourierName", "FreightType", "Phone", "Fax", "Email")
        {
        }
    }

    public class BrowseDepartments : BrowseLookup<BE.Department>
    {
        public BrowseDepartments()
            : base("Departments", "Department", BLL.Departments.Find, BLL.Departments.FindByID, BLL.Departments.Save, BLL.Departments.Delete, "Name", "Email")
        {
        }
    }

    public class BrowseLocations : BrowseLookup<BE.Location>
    {
        public BrowseLocations()
            : base("Locations", "Location", BLL.Locations.Find, BLL.Locations.FindByID, BLL.Locations.Save, BLL.Locations.Delete, "LocationCode", "Name", "FuelLocation")
        {
        }
    }

    public class BrowseChargeTypes : BrowseLookup<BE.ChargeType>
    {
        public BrowseChargeTypes()
            : base("Charge Types", "Charge Type", BLL.ChargeTypes.Find, BLL.ChargeTypes.FindByID, BLL.ChargeTypes.Save, BLL.ChargeTypes.Delete, "Name", "ChargeDescrip", "Chargeable")
        {
        }
    }

    public class BrowseJobStatuses : BrowseLookup<BE.JobStatuses>
    {
        /// <summary>
        /// Digits are not split off by the caption rule, so "BackColor1" is headed "Back Color1",
        /// while "OpenJobsList" becomes "Open Jobs List".
        /// </summary>
        public BrowseJobStatuses()
            : base("Job Status", "Job Status", BLL.JobStatuses.Find, BLL.JobStatuses.FindByID, BLL.JobStatuses.Save, BLL.JobStatuses.Delete, "StatusCode", "JobStatus", "IsActive", "OpenJobsList", "BackColor1", "BackColor2", "ForeColor", "Font")
        {
        }

        // The table takes the ID its caller gives (the job list treats statuses below 300 as open); the data layer
        // finds no status with an ID of 0 or less again, so such a status is not saved.
        protected override Form CreateEditor(int id)
        {
            // Unlike the default editor, this one lists ID among its fields. The save lambda
            // short-circuits: for an ID of 0 or less it returns false without calling
            // JobStatuses.Save, and otherwise it returns what Save returns.
            return new CRUDLookup<BE.JobStatuses>("Job Status", id, BLL.JobStatuses.FindByID, (ref BE.JobStatuses s) => s.ID > 0 && BLL.JobStatuses.Save(ref s), BLL.JobStatuses.Delete, "ID", "StatusCode", "JobStatus", "IsActive", "OpenJobsList", "BackColor1", "BackColor2", "ForeColor", "Font");
        }
    }

    public class BrowseAllowances : BrowseLookup<BE.Allowance>
    {
        public BrowseAllowances()
            : base("Allowances", "Allowance", BLL.Allowances.Find, BLL.Allowances.FindByID, BLL.Allowances.Save, BLL.Allowances.Delete, "Description")
        {
        }
    }

    public class BrowseCertificationGroups : BrowseLookup<BE.CertificationGroup>
    {
        public BrowseCertificationGroups()
            : base("Certification Groups", "Certification Group", BLL.CertificationGroups.Find, BLL.CertificationGroups.FindByID, BLL.CertificationGroups.Save, BLL.CertificationGroups.Delete, "Description")
        {
        }
    }

    public class BrowseCertificationTypes : BrowseLookup<BE.CertificationType>
    {
        public BrowseCertificationTypes()
            : base("Certification Types", "Certification Type", BLL.CertificationTypes.Find, BLL.CertificationTypes.FindByID, BLL.CertificationTypes.Save, BLL.CertificationTypes.Delete, "Description")
        {
        }
    }

    public class BrowseCertificationCategories : BrowseLookup<BE.CertificationCategory>
    {
        public BrowseCertificationCategories()
            : base("Certification Categories", "Certification Category", BLL.CertificationCategorys.Find, BLL.CertificationCategorys.FindByID, BLL.CertificationCategorys.Save, BLL.CertificationCategorys.Delete, "Description", "CertificationType", "SerialChange")
        {
            // The certification types are read once, when the window is built, and the grid shows
            // each category's CertificationType by that type's Description. Types added later
            // appear only in a new window.
            SetLookup("CertificationType", BLL.CertificationTypes.Find(), "Description");
        }

        protected override Form CreateEditor(int id)
        {
            // The editor leaves CertificationType out of its plain fields and adds it through
            // WithLookup as a choice among the types. Those types are read again each time an
            // editor opens.
            return new CRUDLookup<BE.CertificationCategory>("Certification Category", id, BLL.CertificationCategorys.FindByID, BLL.CertificationCategorys.Save, BLL.CertificationCategorys.Delete, "Description", "SerialChange")
                .WithLookup("CertificationType", "Certification Type", BLL.CertificationTypes.Find(), "Description");
        }
    }

    public class BrowseLayouts : BrowseLookup<BE.Layout>
    {
        public BrowseLayouts()
            : base("Layouts", "Layout", BLL.Layouts.Find, BLL.Layouts.FindByID, BLL.Layouts.Save, BLL.Layouts.Delete, "LayoutName", "FileName", "LayoutType")
        {
        }
    }

    public class BrowseGLAccounts : BrowseLookup<BE.GLAccount>
    {
        /// <summary>
        /// The caption rule splits only where a lower-case letter meets a capital, so "GLCode" and
        /// "GLDescrip" keep their names as headings.
        /// </summary>
        public BrowseGLAccounts()
            : base("General Ledger", "General Ledger Account", BLL.GLAccounts.Find, BLL.GLAccounts.FindByID, BLL.GLAccounts.Save, BLL.GLAccounts.Delete, "GLCode", "GLDescrip", "Balance")
        {
        }

        protected override Form CreateEditor(int id)
        {
            // Only the editor changes; Delete still goes through BrowseLookup with
            // GLAccounts.FindByID and GLAccounts.Delete.
            return new CRUDGLAccount(id);
        }
    }
}

using System.Collections.Generic;
using NorlaVio.BusinessLogicLayer;
using BE = NorlaVio.BusinessEntities;

namespace NorlaVio.UserInterface
{
    public partial class Preferences : DevExpress.XtraEditors.XtraForm
    {
        /// <summary>
        /// Loads every settings row (ID 1 of each settings table) and the lists the tabs show, and
        /// points the binding sources and lookups at them.
        /// </summary>
        private void RefreshData()
        {
            Sys = NorlaVio_Sys.FindByID(1);
            Prefs = NorlaVio_Prefs.FindByID(1);
            commPrefs = Comms_Prefs.FindByID(1);
            AISys = JalnoLor_Sys.FindByID(1);
            jobPrefs = Job_Prefs.FindByID(1);
            WAPsys = WAP_Sys.FindByID(1);
            stockPrefs = StockControl_Prefs.FindByID(1);
            equipPrefs = Equipment_Prefs.FindByID(1);
            invPrefs = Invoice_Prefs.FindByID(1);
            projectPrefs = ProjectPrefs.FindByID(1);
            operationPrefs = Operations_Prefs.FindByID(1);
            accountingPrefs = Account_Prefs.FindByID(1);
            MapPrefs = Map_Prefs.FindByID(1);
            phonePrefs = Phone_Prefs.FindByID(1);
            docPrefs = Doc_Prefs.FindByID(1);
            customerPrefs = Customer_Prefs.FindByID(1);
            quotePrefs = Quote_Prefs.FindByID(1);

            jobStatuses = JobStatuses.Find();
            stockTypes = StockItemTypes.Find();
            glAccounts = GLAccounts.Find();
            projectStatuses = ProjectStatus.Find();
            tips = BusinessLogicLayer.Tips.Find();

            bsSys.DataSource = Sys;
            bsPrefs.DataSource = Prefs;
            bsComms.DataSource = commPrefs;
            bsAISys.DataSource = AISys;
            bsJobPrefs.DataSource = jobPrefs;
            bsWAPSys.DataSource = WAPsys;
            bsStockPrefs.DataSource = stockPrefs;
            bsEquipPrefs.DataSource = equipPrefs;
            bsInvPrefs.DataSource = invPrefs;
            bsProjectPrefs.DataSource = projectPrefs;
            bsOpPrefs.DataSource = operationPrefs;
            bsQuotePrefs.DataSource = quotePrefs;
            bsJobStatus.DataSource = jobStatuses;
            bsStockTypes.DataSource = stockTypes;
            bsGLCodes.DataSource = glAccounts;
            bsProjectStatus.DataSource = projectStatuses;
            bsTips.DataSource = tips;
            xcbNewJobStatus.Properties.DataSource = jobStatuses;
            xcbStock1.Properties.DataSource = stockTypes;
            xcbStock2.Properties.DataSource = stockTypes;
            xcbStock3.Properties.DataSource = stockTypes;
            xcbStock4.Properties.DataSource = stockTypes;
        }

        /// <summary>
        /// Writes every settings row and the edited lists back through the business layer.
        /// </summary>
        private void SaveData()
        {
            NorlaVio_Sys.Save(ref Sys);
            NorlaVio_Prefs.Save(ref Prefs);
            Comms_Prefs.Save(ref commPrefs);
            JalnoLor_Sys.Save(ref AISys);
            Job_Prefs.Save(ref jobPrefs);
            WAP_Sys.Save(ref WAPsys);
            StockControl_Prefs.Save(ref stockPrefs);
            Equipment_Prefs.Save(ref equipPrefs);
            Invoice_Prefs.Save(ref invPrefs);
            ProjectPrefs.Save(ref projectPrefs);
            Operations_Prefs.Save(ref operationPrefs);
            Account_Prefs.Save(ref accountingPrefs);
            Map_Prefs.Save(ref MapPrefs);
            Phone_Prefs.Save(ref phonePrefs);
            Doc_Prefs.Save(ref docPrefs);
            Customer_Prefs.Save(ref customerPrefs);
            Quote_Prefs.Save(ref quotePrefs);

            for (int i = 0; i < jobStatuses.Count; i++) { BE.JobStatuses item = jobStatuses[i]; JobStatuses.Save(ref item); }
            for (int i = 0; i < stockTypes.Count; i++) { BE.StockItemType item = stockTypes[i]; StockItemTypes.Save(ref item); }
            for (int i = 0; i < glAccounts.Count; i++) { BE.GLAccount item = glAccounts[i]; GLAccounts.Save(ref item); }
            for (int i = 0; i < projectStatuses.Count; i++) { BE.ProjectStatus item = projectStatuses[i]; ProjectStatus.Save(ref item); }
            for (int i = 0; i < tips.Count; i++) { BE.Tip item = tips[i]; BusinessLogicLayer.Tips.Save(ref item); }
        }
    }

    /// <summary>
    /// The session's system name, kept when Preferences enters edit mode or saves. A system name
    /// not set (NULL in the database) is kept as empty text, so Resetter's null never equals it.
    /// </summary>
    internal static class Session
    {
        private static string systemName = string.Empty;

        public static string SystemName
        {
            get { return systemName; }
            set { systemName = value ?? string.Empty; }
        }
    }

    /// <summary>
    /// The registration-code reset that Preferences' Rego button calls. The code scheme is not part
    /// of this code base, so no entered code decodes to the system name and every code is refused;
    /// the registration check stays in force.
    /// </summary>
    internal static class Resetter
    {
        public static string Decrypt(string code)
        {
            return null;
        }
    }

    internal class ValidationLogic
    {
        public void ResetCode(string code)
        {
        }
    }
}

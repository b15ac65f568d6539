/*
 * Holds program-wide state in static fields: the signed-in user and permissions, database
 * connection settings, and settings loaded from preference rows. UpdateGlobals fills the settings
 * by reading row 1 of five preference tables in turn and copying each value into its matching
 * field. It then copies gintUserID into gintEmpID, so the login should set gintUserID before
 * calling it. Anything not assigned here keeps its default until other code sets it.
 */
using System;
using NorlaVio.BusinessEntities;

namespace NorlaVio.BusinessLogicLayer
{
    /// <summary>
    /// Program-wide values: the logged-in user (set by the login), the database in use, and the
    /// settings UpdateGlobals copies from the preference rows (ID 1).
    /// </summary>
    public class GlobalVars
    {
        public static bool gbTesting;

        /// <summary>
        /// UpdateGlobals copies this into gintEmpID, so it must already hold the signed-in user's
        /// ID when that method runs.
        /// </summary>
        public static int gintUserID;
        public static int gintEmpID;
        public static int gintSecurityLevel;
        public static string gstrUser = string.Empty;
        public static string gstrUserCode = string.Empty;
        public static Constants.Permissions gcEffectivePermissions;

        public static string gstrServerName = string.Empty;
        public static string gstrDatabaseName = string.Empty;
        public static string gstrDatabaseUserID = string.Empty;
        public static string gstrDatabasePassword = string.Empty;

        public static string gstrAppName = "NorlaVio";
        public static string gstrTradingAs = string.Empty;
        public static string gstrThemeSkin = string.Empty;
        public static string gstrThemeStyle = string.Empty;
        public static bool gboolSaveLayouts;
        public static bool gboolSQLExpress;
        /// <summary>
        /// Loaded from the GSTRate column of preference row 1.
        /// </summary>
        public static decimal gdecTaxRate;

        public static bool gboolEmail;
        public static string gstrSMTPServer = string.Empty;
        public static string gstrSenderEmail = string.Empty;
        public static string gstrBCCEmail = string.Empty;
        public static bool gboolSMS;
        public static string gstrSMSUser = string.Empty;
        public static string gstrSMSPassword = string.Empty;
        public static string gstrSMSOriginator = string.Empty;
        public static string gstrSMSURL = string.Empty;

        public static string aiHQEmail = string.Empty;
        public static bool gboolAIIncludeJobHistory;
        public static bool gboolMultiStockLocations;
        public static bool gboolComplexCalcs;
        /// <summary>
        /// UpdateGlobals does not assign gboolWebModule, gboolWebUpdate or gboolDashboard, so they
        /// stay false unless set elsewhere.
        /// </summary>
        public static bool gboolWebModule;
        public static bool gboolWebUpdate;
        public static bool gboolDashboard;

        /// <summary>Record type and ID handed to the main window to open (e.g. from a link).</summary>
        public static string gstrParamKey = string.Empty;
        public static int gintParamValue;

        /// <summary>
        /// Copies the settings from the preference rows. False when a row is missing or cannot be read.
        /// </summary>
        public static bool UpdateGlobals()
        {
            // Any exception from a lookup or property read, such as a null row being dereferenced,
            // goes to the catch. Fields assigned before the failure keep their new values, so a
            // false result can leave old and new settings mixed.
            try
            {
                NorlaVio_Pref pref = NorlaVio_Prefs.FindByID(1);
                gstrTradingAs = pref.TradingAs;
                gstrThemeSkin = pref.ThemeSkin;
                gstrThemeStyle = pref.ThemeStyle;
                gboolSaveLayouts = pref.SaveLayouts;
                gboolSQLExpress = pref.SQLExpress;
                gdecTaxRate = pref.GSTRate;

                Comms_Pref comms = Comms_Prefs.FindByID(1);
                gboolEmail = comms.HasEmail;
                gstrSMTPServer = comms.SMTPServer;
                gstrSenderEmail = comms.SenderEmail;
                gstrBCCEmail = comms.BCCEmail;
                gboolSMS = comms.HasSMS;
                gstrSMSUser = comms.SMSUsername;
                gstrSMSPassword = comms.SMSPassword;
                gstrSMSOriginator = comms.SMSOriginator;
                gstrSMSURL = comms.SMSURL;

                JalnoLor_Sy ai = JalnoLor_Sys.FindByID(1);
                aiHQEmail = ai.DefaultHQEmail;
                gboolAIIncludeJobHistory = ai.IncludeJobHistory;

                // Each of these reads one property directly from the row returned by FindByID(1).
                gboolMultiStockLocations = StockControl_Prefs.FindByID(1).MultiStockLocations;
                gboolComplexCalcs = ProjectPrefs.FindByID(1).ComplexCalculations;

                // This runs only after every preference read has succeeded.
                gintEmpID = gintUserID;
                return true;
            }
            catch (Exception)
            {
                // The exception is discarded; callers only see false.
                return false;
            }
        }
    }
}

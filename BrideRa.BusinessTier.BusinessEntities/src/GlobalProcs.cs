/*
 * Holds application-wide settings in mutable static fields that any code can read or overwrite,
 * along with a few string helpers for text layout. The database fields stay empty until
 * UpdateGlobals copies them from the app config. The centring helpers only add leading spaces,
 * sized for a 40-column line.
 */
namespace BrideRa.BusinessTier.BusinessEntities
{
    public class GlobalProcs
    {
        /// <summary>
        /// This is worked out once, when the class is first used, from the current directory at
        /// that moment; for example C:\App becomes C:\App\Data\ with a hard-coded backslash.
        /// </summary>
        public static string gstrDataFolder = string.Format("{0}\\Data\\", System.Environment.CurrentDirectory.ToString().Trim());
        public static string gstrThemeStyle;
        public static string gstrThemeSkin;

        public static string gstrAppName = string.Empty;
        public static string gstrTradingAs = string.Empty;
        public static string gstrABN = string.Empty;
        public static string gstrAdminPassword = string.Empty;
        public static string gstrSMTPServer = string.Empty;
        public static string gstrSenderEmail = string.Empty;
        public static string gstrEmployee = string.Empty;
        public static string gstrUserID = string.Empty;
        public static string gstrServerName = string.Empty;
        public static string gstrDatabaseName = string.Empty;
        public static string gstrDatabaseUserID = string.Empty;
        public static string gstrDatabasePassword = string.Empty;
        public static string gstrBackupPath = string.Empty;
        public static string gstrMDFPath = string.Empty;
        public static string gstrReportPath = string.Empty;
        /// <summary>
        /// These two start as true, while the flags and ints below without initialisers default to
        /// false and 0 and the theme strings to null.
        /// </summary>
        public static bool gboolAutoConfirm = true;
        public static bool gboolSecurity = true;
        public static int gintMode = 0;
      
        public static bool gboolAdmin;
        public static bool gboolAutoEdit;
        public static bool gboolAutoEmail;
        public static bool gboolPrintOn;
        public static int gintSecurityLevel;

        public static int gintEmpID ;
        
        /// <summary>
        /// Call this before reading the server, database, user ID or password fields.
        /// AppSettingsReader.GetValue throws if the ServerName, DatabaseName, UserName or Password
        /// key is missing.
        /// </summary>
        public static void UpdateGlobals()
        {

            //Get Connection String from App.config


            #region "Connection String"
            System.Configuration.AppSettingsReader configurationAppSettings = new System.Configuration.AppSettingsReader();

            gstrServerName = ((string)(configurationAppSettings.GetValue("ServerName", typeof(string))));
            gstrDatabaseName = ((string)(configurationAppSettings.GetValue("DatabaseName", typeof(string))));
            gstrDatabaseUserID = ((string)(configurationAppSettings.GetValue("UserName", typeof(string))));
            gstrDatabasePassword = ((string)(configurationAppSettings.GetValue("Password", typeof(string))));
            #endregion
           
        }

        /// <summary>
        /// Writes the input to the console and then returns the sum of its character codes as
        /// decimal text: "AB" gives 65+66 = "131", and an empty string gives "0". Any ordering of
        /// the same characters gives the same result.
        /// </summary>
        public static string ParseRego(string cText)
        {
            System.Console.WriteLine(cText);
            string nSum;
            string bText = cText;
            int nChar;
            int xPos = 0;
            int bSum = 0;

            System.CharEnumerator enumerator = bText.GetEnumerator();
            // The enumerator only counts iterations, and xPos does the actual indexing into the
            // string.
            while (enumerator.MoveNext())
            {                
                nChar = System.Convert.ToInt32(bText[xPos]);
                bSum += nChar;
                xPos++;
            }
            nSum = bSum.ToString();
            return nSum;      
        }
        
        /// <summary>
        /// Pads the left side with (40 - length) / 2 spaces: "abc" gets 37/2 = 18. Text of 39 or
        /// more characters comes back unchanged, because integer division gives zero or a negative
        /// count.
        /// </summary>
        public static string CentreText(string cText)
        {
            int xLen;
            int xPos;
            int padSpace;
            string bText;
                      
            xLen = cText.Length;
            padSpace = (40 - xLen) / 2;

            for (xPos = 0; xPos < padSpace; xPos++)
            {
                bText = string.Format(" {0}", cText);
                cText = bText;
            }
            return cText;
        }


        /// <summary>
        /// Treats each character as two columns and divides the free space by 6, so "abc" gives (40
        /// - 6) / 6 = 5 leading spaces.
        /// </summary>
        public static string CentreDoubleText(string cText)
        {
            int xLen;
            int xPos;
            int padSpace;
            string bText;

            xLen = cText.Length * 2;
            padSpace = (40 - xLen) / 6;

            for (xPos = 0; xPos < padSpace; xPos++)
            {
                bText = string.Format(" {0}", cText);
                cText = bText;
            }
            return cText;
        } 
    }
}

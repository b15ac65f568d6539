/*
 * Provides the business-layer entry point for document records: the finders and Save/Delete
 * forward to DataAccessLayer.DocManagement, while the remaining methods add file handling.
 * ParseFile turns a file on disk into a new record, taking an entry date and a project from the
 * file name, optionally loading the file's bytes, then storing it through Save and writing an
 * audit line. OpenDocument does the reverse for a loaded record, writing its stored bytes to the
 * user's application-data folder and launching the file. GetField reloads a record by ID and
 * returns one chosen field as an object, and the two path helpers trim backslash-separated path
 * strings.
 */
#region Using Directives

using System;
using System.Collections.Generic;
using System.Web;
using NorlaVio.BusinessEntities;
using NorlaVio.BusinessEntities.Constants;
using NorlaVio.DataAccessLayer;
using BrideRa.BusinessTier.BusinessEntities;
using System.Linq;
using System.IO;

#endregion

namespace NorlaVio.BusinessLogicLayer
{
	/// <summary>
	/// Business Logic Layer Class for DocManagement
	/// </summary>
	public class DocManagement
	{
		#region Finder methods
		/// <summary>
		/// Method to Get all Objects
		/// </summary> 
		public static List<NorlaVio.BusinessEntities.DocManagement> Find()
		{
            return DataAccessLayer.DocManagement.SelectAll();
		}

        /// <summary>
        /// Forwards to SelectSome; which rows or columns come back is decided in the data access
        /// layer, not here.
        /// </summary>
        public static List<NorlaVio.BusinessEntities.DocManagement> FindSome()
        {
            return DataAccessLayer.DocManagement.SelectSome();
        }


        /// <summary>
        /// Method to Get Record By Primary Key
        /// </summary> 
        public static NorlaVio.BusinessEntities.DocManagement FindByID(int ID)
        {
            return DataAccessLayer.DocManagement.SelectById(ID);
        }

        /// <summary>
        /// Method to Get Record By Primary Key
        /// </summary> 
        public static NorlaVio.BusinessEntities.DocManagement ShortFindByID(int ID)
        {
            return DataAccessLayer.DocManagement.ShortSelectById(ID);
        }

        /// <summary>
        /// Method to Find Records By Specified Filter
        /// </summary> 
        public static List<NorlaVio.BusinessEntities.DocManagement> FindBy(DocManagementFields fieldName, object value)
        {
            return DataAccessLayer.DocManagement.SelectBy(fieldName, value);
        }

        /// <summary>
        /// Method to Find Records By Specified Filter
        /// </summary> 
        public static List<NorlaVio.BusinessEntities.DocManagement> ShortFindBy(DocManagementFields fieldName, object value)
        {
            return DataAccessLayer.DocManagement.ShortSelectBy(fieldName, value);
        }

        /// <summary>
        /// Method to Find Records By Specified Filter
        /// </summary> 
        public static List<NorlaVio.BusinessEntities.DocManagement> FindBy(DocManagementFields fieldName, string operatorType, object value)
        {
            return DataAccessLayer.DocManagement.SelectBy(fieldName, operatorType, value);
        }

        /// <summary>
        /// Method to Find Records By Specified Filter
        /// </summary> 
        public static List<NorlaVio.BusinessEntities.DocManagement> FindBy(DocManagementFields fieldName1, string operatorType1, object value1, DocManagementFields fieldName2, string operatorType2, object value2)
        {
            return DataAccessLayer.DocManagement.SelectBy(fieldName1, operatorType1, value1, fieldName2, operatorType2, value2);
        }

        /// <summary>
        /// Method to Find Records By Specified Filter
        /// </summary> 
        public static List<NorlaVio.BusinessEntities.DocManagement> FindBy(DocManagementFields fieldName1, string operatorType1, object value1, string joinCondition, DocManagementFields fieldName2, string operatorType2, object value2)
        {
            // joinCondition is passed through unchanged to sit between the two field tests; the
            // values it accepts are set by the data access layer.
            return DataAccessLayer.DocManagement.SelectBy(fieldName1, operatorType1, value1, joinCondition, fieldName2, operatorType2, value2);
        }

        /// <summary>
        /// Method to Find Records By Specified Filter
        /// </summary> 
        public static List<NorlaVio.BusinessEntities.DocManagement> ShortFindBy(DocManagementFields fieldName1, string operatorType1, object value1, string joinCondition, DocManagementFields fieldName2, string operatorType2, object value2)
        {
            return DataAccessLayer.DocManagement.ShortSelectBy(fieldName1, operatorType1, value1, joinCondition, fieldName2, operatorType2, value2);
        }

		/// <summary>
		/// Method to Find Records By Specified Filter
		/// </summary> 
		public static List<NorlaVio.BusinessEntities.DocManagement> FindBy(DocManagementFields fieldName1, string operatorType1, object value1, string joinCondition1, DocManagementFields fieldName2, string operatorType2, object value2, string joinCondition2, DocManagementFields fieldName3, string operatorType3, object value3)
		{
            return DataAccessLayer.DocManagement.SelectBy(fieldName1, operatorType1, value1, joinCondition1, fieldName2, operatorType2, value2, joinCondition2, fieldName3, operatorType3, value3);
        }

        /// <summary>
        /// Method to Find Records By Specified Filter
        /// </summary> 
        public static List<NorlaVio.BusinessEntities.DocManagement> FindBy(DocManagementFields fieldName, object value, DocManagementFields sortField)
        {
            return DataAccessLayer.DocManagement.SelectBy(fieldName, value, sortField);
        }

        /// <summary>
        /// Method to Find Records By Specified Filter
        /// </summary> 
        public static List<NorlaVio.BusinessEntities.DocManagement> FindBy(DocManagementFields fieldName, string operatorType, object value, DocManagementFields sortField)
        {
            return DataAccessLayer.DocManagement.SelectBy(fieldName, operatorType, value, sortField);
        }

        #endregion

        #region Non-Static members

        /// <summary>
        /// Method to Save DocManagement
        /// </summary>
        /// <param name="docmanagement"></param>
        public static bool Save(ref NorlaVio.BusinessEntities.DocManagement docmanagement)
		{
            bool success = false;

            // An existing row with the same ID is updated, otherwise the record is inserted, so
            // each save does one SelectById read before writing; ref lets Insert replace the
            // caller's reference.
            if(DataAccessLayer.DocManagement.SelectById(docmanagement.ID) != null)
			{
				success = DataAccessLayer.DocManagement.Update(docmanagement);
			}
			else
			{
                success = DataAccessLayer.DocManagement.Insert(ref docmanagement);
			}

			return success;
        }

        /// <summary>
        /// Method to Delete DocManagement 
        /// </summary>
        /// <param name="docmanagement"></param>
        public static bool Delete(NorlaVio.BusinessEntities.DocManagement docmanagement)
		{
            return DataAccessLayer.DocManagement.Delete(docmanagement);
		}

        #endregion
        /// <summary>
        /// Returns true only after writing and launching a file. A null document, a null DocBlob or
        /// createFile set to true returns false without touching the disk.
        /// </summary>
        public static bool OpenDocument(NorlaVio.BusinessEntities.DocManagement doc, bool createFile)
        {
           
            if (null != doc && null != doc.DocBlob && !createFile)
            {
                string path = Environment.GetFolderPath(Environment.SpecialFolder.ApplicationData);
                // Only the file name part of DocPath is kept, so "C:\Docs\plan.pdf" is written as
                // plan.pdf directly under the application-data folder.
                path = path + "\\" + Path.GetFileName(doc.DocPath);
                // File.WriteAllBytes replaces any file of the same name already there.
                File.WriteAllBytes(path, doc.DocBlob);
                // Process.Start on a file path opens it with the program the system associates
                // with its extension.
                System.Diagnostics.Process.Start(path);
                path = null;
                
                return true;
            }
            
            return false;

        }

        /// <summary>
        /// Loads a fresh copy of the record on every call, so reading several fields costs one
        /// query each.
        /// </summary>
        public static object GetField(int nID, DocManagementFields fieldName)
        {
            object objValue=null;
            NorlaVio.BusinessEntities.DocManagement doc;

            // doc is used without a null check, so nID must name an existing record.
            doc = FindByID(nID);

            // Any field with no case below, such as DocBlob or DocGroup, leaves objValue null.
            switch (fieldName)
            {
                case DocManagementFields.CertificationID:
                    objValue = doc.CertificationID;
                    break;
                case DocManagementFields.ChangeDate:
                    objValue = doc.ChangeDate;
                    break;
                case DocManagementFields.ID:
                    objValue = doc.ID;
                    break;
                case DocManagementFields.ChangedBy:
                    objValue = doc.ChangedBy;
                    break;
                case DocManagementFields.CustomerID:
                    objValue = doc.CustomerID;
                    break;
                case DocManagementFields.DateIn:
                    objValue = doc.DateIn;
                    break;
                case DocManagementFields.DocCategory:
                    objValue = doc.DocCategory;
                    break;
                case DocManagementFields.DocPath:
                    objValue = doc.DocPath;
                    break;
                case DocManagementFields.DocTags:
                    objValue = doc.DocTags;
                    break;
                case DocManagementFields.DocTitle:
                    objValue = doc.DocTitle;
                    break;
                case DocManagementFields.DocType:
                    objValue = doc.DocType;
                    break;
                case DocManagementFields.DocUsed:
                    objValue = doc.DocUsed;
                    break;
                case DocManagementFields.EmployeeID:
                    objValue = doc.EmployeeID;
                    break;
                case DocManagementFields.EquipID:
                    objValue = doc.EquipID;
                    break;
                case DocManagementFields.EquipTypeID:
                    objValue = doc.EquipTypeID;
                    break;
                case DocManagementFields.FileType:
                    objValue = doc.FileType;
                    break;
                case DocManagementFields.JobID:
                    objValue = doc.JobID;
                    break;
                case DocManagementFields.JobTypeID:
                    objValue = doc.JobTypeID;
                    break;
                case DocManagementFields.MSDSID:
                    objValue = doc.MSDSID;
                    break;
                case DocManagementFields.PreStartID:
                    objValue = doc.PreStartID;
                    break;
                case DocManagementFields.ProjectID:
                    objValue = doc.ProjectID;
                    break;
                case DocManagementFields.PurchaseOrderID:
                    objValue = doc.PurchaseOrderID;
                    break;
                case DocManagementFields.QuoteID:
                    objValue = doc.QuoteID;
                    break;
                case DocManagementFields.ReviewDate:
                    objValue = doc.ReviewDate;
                    break;
                case DocManagementFields.Revision:
                    objValue = doc.Revision;
                    break;
                case DocManagementFields.RFIDTag:
                    objValue = doc.RFIDTag;
                    break;
                case DocManagementFields.SOPID:
                    objValue = doc.SOPID;
                    break;
                case DocManagementFields.StockItemID:
                    objValue = doc.StockItemID;
                    break;
                case DocManagementFields.Supervisor:
                    objValue = doc.Supervisor;
                    break;
                case DocManagementFields.SupplierID:
                    objValue = doc.SupplierID;
                    break;
                case DocManagementFields.TimeSheetID:
                    objValue = doc.TimeSheetID;
                    break;
                case DocManagementFields.TrainingID:
                    objValue = doc.TrainingID;
                    break;


            }

            doc = null;

            return objValue;
        }

        /// <summary>
        /// Builds a new record from fi with defaults of 0 for the link IDs, "1.0" as revision and
        /// DocUsed true, then saves it and writes an audit entry; the name is expected to start
        /// with a six-digit yymmdd date and may start with a project number.
        /// </summary>
        public static  void ParseFile(string strDir, FileInfo fi, int userID, bool sqlExpr)
        {
            
            string Dateby;
            string day = "";
            string month = "";
            NorlaVio.BusinessEntities.DocManagement DM;

            string DateField;

            //Remove the file extension
            int index = fi.Name.Trim().Length;
            // Drops the last four characters of the trimmed name, so "050315 plan.pdf" gives
            // "050315 plan".
            string RefField = fi.Name.Trim().Substring(0, index - 4);
            index = RefField.Length;

            // Names shorter than six characters after stripping cannot carry a date, so the
            // creation date's short string is tested instead.
            if (index >= 6)
            {
                    DateField = RefField.Substring(0, 6);
            }
            else
            {
                    DateField = fi.CreationTime.ToShortDateString(); 
            }


            //If not getting the date from the file name then deal with it
            if (BrideRa.BusinessTier.BusinessLogicLayer.Utils.IsInteger(DateField))
            {
                // Splits yymmdd into parts: "050315" gives Dateby "05", month "03", day "15".
                Dateby = DateField.Substring(0, 2);
                month = DateField.Substring(2, 2);
                day = DateField.Substring(4, 2);
            }
            else 
            {
                // Here Dateby is a four-digit year, which is what the Length == 4 test below picks
                // up.
                Dateby = fi.CreationTime.Year.ToString();
                month = fi.CreationTime.Month.ToString();
                day = fi.CreationTime.Day.ToString();
            }


            DM = new NorlaVio.BusinessEntities.DocManagement();

            // In the fallback, DateIn is the creation date. Otherwise it is set only when Dateby
            // converts to 2 through 7; the value "24" leaves it unset.
            if (Dateby.Length == 4)
            {
                    DM.DateIn = fi.CreationTime.Date;
            }
            else if (Convert.ToInt32(Dateby) > 1 & Convert.ToInt32(Dateby) < 8)
            {
                    // The string is day/month/year with a two-digit year, so "05", "03", "15"
                    // becomes "15/03/05", parsed by the current culture's date rules.
                    DM.DateIn = Convert.ToDateTime(day + "/" + month + "/" + Dateby);
            }

            DM.ChangeDate = DateTime.Now;
            DM.ChangedBy = userID;
            DM.FileType = fi.Extension;
            DM.DocType = 0;
            DM.DocCategory = 0;
            // Title is the name up to its first dot, so "a.b.pdf" gives "a".
            DM.DocTitle = fi.Name.Substring(0, fi.Name.IndexOf("."));
            DM.Revision = "1.0";
            DM.Supervisor = 0;
            DM.CustomerID = 0;
            DM.EquipID = 0;
            DM.EquipTypeID = 0;
            DM.JobID = 0;
            DM.JobTypeID = 0;

            //project id
            int indexPos = fi.Name.IndexOf("-");
            // A project is looked up only when the name has both a dash and a space.
            int indexPos2 = fi.Name.IndexOf(" ");

            if ((indexPos != -1) && (indexPos2 != -1))
            {
                Project project = null;
                int projectNo;
                // The prefix ends at whichever of the space or dash comes first: "1234 - site
                // plan.pdf" has its space at 4 and dash at 5, so "1234" is parsed.
                if (indexPos2 < indexPos)
                {
                    // A prefix that is not numeric leaves the project unset.
                    if (int.TryParse(fi.Name.Substring(0, indexPos2), out projectNo))
                        project = Projects.FindByID(projectNo);
                }
                else
                {
                    if (int.TryParse(fi.Name.Substring(0, indexPos), out projectNo))
                        project = Projects.FindByID(projectNo);
                }
                // A number with no matching project also stores 0.
                DM.ProjectID = project != null ? project.ID : 0;
            }
            else
            {
                DM.ProjectID = 0;
            }

            // The stored path joins strDir and the trimmed name with a backslash; the file read
            // below uses this same path.
            DM.DocPath = strDir + "\\" + fi.Name.Trim();
            DM.DocUsed = true;
            DM.EmployeeID = 0;
            DM.DocGroup = 0;

            // With sqlExpr true no file content is stored; otherwise the whole file is read into
            // memory as the blob.
            if (sqlExpr)
            {
                DM.DocBlob = null;
            }
            else
            {
                byte[] objArr = File.ReadAllBytes(DM.DocPath);
                DM.DocBlob = objArr;
            }

            
            // Save's result is not checked, so the audit entry below is written whether or not the
            // save succeeded.
            DocManagement.Save(ref DM);

            Utils.UpdateAudit("SAVE Document: " + DM.DocPath, userID);
        }

        /* <summary>
         * Function to get the path from the directory string that was selected
         * </summary>
         * <returns>String with the path to directory</returns>
         */
        protected string GetPathName(string stringPath)
        {
            // Returns the last backslash-separated segment: "C:\a\b" gives "b", and a trailing
            // backslash gives an empty string.
            string[] stringSplitArray = stringPath.Split('\\');
            int arrayLoc = stringSplitArray.Length;
            

            return stringSplitArray[arrayLoc-1];
        }


        public  static string GetFullPath( string stringPath)
        {
            string path = "";
            // Removes every occurrence of "My Computer\", so "My Computer\C:\Docs" becomes
            // "C:\Docs"; other strings come back unchanged.
            path = stringPath.Replace("My Computer\\", "");

            

            return path;
        }


    }
}

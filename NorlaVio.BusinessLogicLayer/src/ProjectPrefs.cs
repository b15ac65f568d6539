/*
 * Wraps the data layer's project preference storage in static calls, with pass-through find
 * overloads and a Save that updates or inserts depending on whether the ID already exists.
 * GetNextProjectNum and GetField both read the preference row with ID 1 as the single settings
 * record. GetNextProjectNum keeps the running project counter as a string in LastProjectNum and
 * writes it back through Save.
 */
using System;
using System.Collections.Generic;
using NorlaVio.DataAccessLayer;
using NorlaVio.BusinessEntities;
using NorlaVio.BusinessEntities.Constants;

namespace NorlaVio.BusinessLogicLayer
{
    public class ProjectPrefs 
    {
	    
        public static List<ProjectPref> Find()
        {
            return DataAccessLayer.ProjectPrefs.SelectAll();
        }

        public static ProjectPref FindByID(int ID)
        {
            return DataAccessLayer.ProjectPrefs.SelectById(ID);
        }

        public static List<ProjectPref> FindBy(ProjectPrefFields fieldName, object value)
        {
            return DataAccessLayer.ProjectPrefs.SelectBy(fieldName, value);
        }

        public static List<ProjectPref> FindBy(ProjectPrefFields fieldName, string operatorType, object value)
        {
            return DataAccessLayer.ProjectPrefs.SelectBy(fieldName, operatorType, value);

        }

        /// <summary>
        /// This two-condition overload takes no join operand, so how the conditions combine is left
        /// to the data layer; the next overloads pass an explicit join string.
        /// </summary>
        public static List<ProjectPref> FindBy(ProjectPrefFields fieldName1, string operatorType1, object value1, ProjectPrefFields fieldName2, string operatorType2, object value2)
        {
            return DataAccessLayer.ProjectPrefs.SelectBy(fieldName1, operatorType1, value1, fieldName2, operatorType2, value2);

        }

        public static List<ProjectPref> FindBy(ProjectPrefFields fieldName1, string operatorType1, object value1, string joinOperand, ProjectPrefFields fieldName2, string operatorType2, object value2)
        {
            return DataAccessLayer.ProjectPrefs.SelectBy(fieldName1, operatorType1, value1, joinOperand, fieldName2, operatorType2, value2);
        }

        public static List<ProjectPref> FindBy(ProjectPrefFields fieldName1, string operatorType1, object value1, string joinOperand1, ProjectPrefFields fieldName2, string operatorType2, object value2, string joinOperand2, ProjectPrefFields fieldName3, string operatorType3, object value3)
        {
            return DataAccessLayer.ProjectPrefs.SelectBy(fieldName1, operatorType1, value1, joinOperand1, fieldName2, operatorType2, value2, joinOperand2, fieldName3, operatorType3, value3);

        }

        public static List<ProjectPref> FindBy(ProjectPrefFields fieldName, object value, ProjectPrefFields sortField)
        {
            return DataAccessLayer.ProjectPrefs.SelectBy(fieldName, value, sortField);
        }

        public static List<ProjectPref> FindBy(ProjectPrefFields fieldName, string operatorType, object value, ProjectPrefFields sortField)
        {
            return DataAccessLayer.ProjectPrefs.SelectBy(fieldName, operatorType, value, sortField);
        }

        /// <summary>
        /// A row found by ID is updated; otherwise the object goes to Insert by ref, so the caller
        /// may receive a changed object back.
        /// </summary>
        public static bool Save(ref ProjectPref projectpref)
        {
            bool result;
            if (DataAccessLayer.ProjectPrefs.SelectById(projectpref.ID) != null)
            {
                result = DataAccessLayer.ProjectPrefs.Update(projectpref);
            }
            else
            {
                result = DataAccessLayer.ProjectPrefs.Insert(ref projectpref);
            }
            return result;

        }

        public static bool Delete(ProjectPref projectpref)
        {
            return DataAccessLayer.ProjectPrefs.Delete(projectpref);
        }

        /// <summary>
        /// One lock for the whole process, taken only by GetNextProjectNum; Save, GetField and the
        /// find methods do not take it.
        /// </summary>
        private static readonly object projectNumLock = new object();

        public static String GetNextProjectNum()
        {
            lock (projectNumLock)
            {
                // Requires a preference row with ID 1; if FindByID returns null, reading
                // LastProjectNum on the next line throws.
                ProjectPref projpref = ProjectPrefs.FindByID(1);

                // Convert.ToInt32 turns a null string into 0, so the first number issued is 1.
                // Non-numeric text throws a FormatException. Example: a stored value of "1041"
                // becomes 1042, which is stored and returned.
                int projektnum = Convert.ToInt32(projpref.LastProjectNum);
                projektnum++;
                projpref.LastProjectNum = projektnum.ToString();
                // DateTime.Now records local time, not UTC.
                projpref.LastProjectDate = DateTime.Now;
                // Read, increment and save run under a lock, so callers in this process get distinct
                // numbers. The save result is not checked, so the number is returned even if it was
                // not stored.
                ProjectPrefs.Save(ref projpref);


                // Only the digits are returned; ProjectPrefix is not added here.
                return projektnum.ToString();
            }
        }

        /// <summary>
        /// Reads row 1 fresh on every call and returns the property that matches fieldName, boxed
        /// as object. Like GetNextProjectNum, it fails if that row is missing.
        /// </summary>
        public static object GetField(ProjectPrefFields fieldName)
        {
            object result = null;
            ProjectPref pref = ProjectPrefs.FindByID(1);
            switch (fieldName)
            {
                case ProjectPrefFields.ID:
                    result = pref.ID;
                    break;

                case ProjectPrefFields.TradingAs:
                    result = pref.TradingAs;
                    break;

                case ProjectPrefFields.LastProjectNum:
                    result = pref.LastProjectNum;
                    break;

                case ProjectPrefFields.LastProjectDate:
                    result = pref.LastProjectDate;
                    break;

                case ProjectPrefFields.ProjectPrefix:
                    result = pref.ProjectPrefix;
                    break;

                case ProjectPrefFields.AutoProjectNum:
                    result = pref.AutoProjectNum;
                    break;

                case ProjectPrefFields.AutoEmail:
                    result = pref.AutoEmail;
                    break;

                case ProjectPrefFields.EveryChange:
                    result = pref.EveryChange;
                    break;

                case ProjectPrefFields.ClientNotif:
                    result = pref.ClientNotif;
                    break;

                case ProjectPrefFields.CustNotif:
                    result = pref.CustNotif;
                    break;

                case ProjectPrefFields.SuperNotif:
                    result = pref.SuperNotif;
                    break;

                case ProjectPrefFields.NotificationEmails:
                    result = pref.NotificationEmails;
                    break;

                case ProjectPrefFields.ProjectConditions:
                    result = pref.ProjectConditions;
                    break;

                case ProjectPrefFields.ProjectForm:
                    result = pref.ProjectForm;
                    break;

                case ProjectPrefFields.ComplexCalculations:
                    result = pref.ComplexCalculations;
                    break;

                case ProjectPrefFields.UseProjectStores:
                    result = pref.UseProjectStores;
                    break;
                case ProjectPrefFields.GetAssetsFromProjectCharges:
                    result = pref.GetAssetsFromProjectCharges;
                    break;

                case ProjectPrefFields.UpdateUser:
                    result = pref.UpdateUser;
                    break;

                case ProjectPrefFields.Updated:
                    result = pref.Updated;
                    break;
            }
            // A fieldName with no case above leaves result null, so callers cannot tell an
            // unlisted field from a stored null.
            return result;
        }
        

    } //end of class

}

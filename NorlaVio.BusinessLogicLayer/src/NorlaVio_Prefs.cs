/*
 * Exposes NorlaVio_Pref records to callers through static methods, each lookup, save and delete
 * being forwarded unchanged to the data access class of the same name, so filtering, sorting and
 * SQL live there. Save adds one decision of its own: it first looks the record up by ID to choose
 * between update and insert. GetField treats the row with ID 1 as the single preferences record
 * and returns one of its properties, chosen by the field enum, as an object.
 */
using System.Collections.Generic;

using NorlaVio.DataAccessLayer;
using NorlaVio.BusinessEntities;

namespace NorlaVio.BusinessLogicLayer
{
    /// <summary>
    /// Business Logic Layer of NorlaVio_Pref
    /// </summary>
    public class NorlaVio_Prefs
    {
        /// <summary>
        /// Select all entries
        /// </summary>
        public static List<NorlaVio_Pref> Find()
        {
            // The data access class is written with its full namespace because, inside this
            // namespace, the bare name NorlaVio_Prefs resolves to this class, which has no
            // SelectAll.
            return NorlaVio.DataAccessLayer.NorlaVio_Prefs.SelectAll();
        }

        /// <summary>
        /// Select by a particular ID
        /// </summary>
        public static NorlaVio_Pref FindByID(int ID)
        {
            // Whatever the data access layer returns for an unknown ID is passed straight back;
            // Save treats a null result as meaning the record does not exist yet.
            return NorlaVio.DataAccessLayer.NorlaVio_Prefs.SelectById(ID);
        }

        /// <summary>
        /// Select by a particular field's value
        /// </summary>
        public static List<NorlaVio_Pref> FindBy(Constants.NorlaVio_PrefFields fieldName, object value)
        {
            return NorlaVio.DataAccessLayer.NorlaVio_Prefs.SelectBy(fieldName, value);
        }

        /// <summary>
        /// Select by particular fields value and its operator type.
        /// </summary>
        public static List<NorlaVio_Pref> FindBy(Constants.NorlaVio_PrefFields fieldName, string operatorType, object value)
        {
            // operatorType is passed through as text with no checks here, so which operators are
            // accepted is decided by the data access layer.
            return NorlaVio.DataAccessLayer.NorlaVio_Prefs.SelectBy(fieldName, operatorType, value);
        }

        /// <summary>
        /// Select by a particular field's value and specify the column to sort by
        /// </summary>
        public static List<NorlaVio_Pref> FindBy(Constants.NorlaVio_PrefFields fieldName, object value, Constants.NorlaVio_PrefFields sortField)
        {
            return NorlaVio.DataAccessLayer.NorlaVio_Prefs.SelectBy(fieldName, value, sortField);
        }

        /// <summary>
        /// Select by particular fields value and its operator type and specify the column to sort by.
        /// </summary>
        public static List<NorlaVio_Pref> FindBy(Constants.NorlaVio_PrefFields fieldName, string operatorType, object value, Constants.NorlaVio_PrefFields sortField)
        {
            return NorlaVio.DataAccessLayer.NorlaVio_Prefs.SelectBy(fieldName, operatorType, value, sortField);
        }

        /// <summary>
        /// Save a entry by passing its object reference; returns true for successfull save, false otherwise.
        /// </summary>
        public static bool Save(ref NorlaVio_Pref norlavio_pref)
        {
            bool result = false;
            // A stored row with the same ID means the object is updated; any other result sends it
            // to insert. This costs one extra read before every write.
            if (NorlaVio.DataAccessLayer.NorlaVio_Prefs.SelectById(norlavio_pref.ID) != null)
            {
                result = NorlaVio.DataAccessLayer.NorlaVio_Prefs.Update(norlavio_pref);
            }
            else
            {
                // Passing by ref lets Insert reassign the caller's variable itself, which a plain
                // parameter could not do.
                result = NorlaVio.DataAccessLayer.NorlaVio_Prefs.Insert(ref norlavio_pref);
            }
            return result;
        }

        /// <summary>
        /// Delete a entry by passing its object reference; returns true for successfull delete, false otherwise.
        /// </summary>
        public static bool Delete(NorlaVio_Pref norlavio_pref)
        {
            return NorlaVio.DataAccessLayer.NorlaVio_Prefs.Delete(norlavio_pref);
        }

        public static object GetField(Constants.NorlaVio_PrefFields fieldName)
        {
            object result = null;
            // Each call reads row 1 again, so reading several fields costs one query per field and
            // always sees the latest stored values. Row 1 must exist, because its properties are
            // read directly.
            NorlaVio_Pref norlavio = NorlaVio_Prefs.FindByID(1);
            // Value-type properties come back boxed, so callers convert the result, as
            // UpdateLoginCount in NorlaVio_Sys does with Convert.ToInt32 on another GetField.
            switch (fieldName)
            {
                case Constants.NorlaVio_PrefFields.ID:
                    result = norlavio.ID;
                    break;
                case Constants.NorlaVio_PrefFields.TradingAs:
                    result = norlavio.TradingAs;
                    break;
                case Constants.NorlaVio_PrefFields.AutoEdit:
                    result = norlavio.AutoEdit;
                    break;
                case Constants.NorlaVio_PrefFields.AutoConfirm:
                    result = norlavio.AutoConfirm;
                    break;
                case Constants.NorlaVio_PrefFields.CloseAfterSaving:
                    result = norlavio.CloseAfterSaving;
                    break;
                case Constants.NorlaVio_PrefFields.AutoEmail:
                    result = norlavio.AutoEmail;
                    break;
                case Constants.NorlaVio_PrefFields.EnforceQA:
                    result = norlavio.EnforceQA;
                    break;
                case Constants.NorlaVio_PrefFields.SimpleJob:
                    result = norlavio.SimpleJob;
                    break;
                case Constants.NorlaVio_PrefFields.AppLaunch:
                    result = norlavio.AppLaunch;
                    break;
                case Constants.NorlaVio_PrefFields.ShowTips:
                    result = norlavio.ShowTips;
                    break;
                case Constants.NorlaVio_PrefFields.StartJobs:
                    result = norlavio.StartJobs;
                    break;
                case Constants.NorlaVio_PrefFields.StartDiary:
                    result = norlavio.StartDiary;
                    break;
                case Constants.NorlaVio_PrefFields.SaveLayouts:
                    result = norlavio.SaveLayouts;
                    break;
                case Constants.NorlaVio_PrefFields.UserLayouts:
                    result = norlavio.UserLayouts;
                    break;
                case Constants.NorlaVio_PrefFields.GSTRate:
                    result = norlavio.GSTRate;
                    break;
                case Constants.NorlaVio_PrefFields.ManagerRpt:
                    result = norlavio.ManagerRpt;
                    break;
                case Constants.NorlaVio_PrefFields.MgrRptFreq:
                    result = norlavio.MgrRptFreq;
                    break;
                case Constants.NorlaVio_PrefFields.DestFax:
                    result = norlavio.DestFax;
                    break;
                case Constants.NorlaVio_PrefFields.DestEmail:
                    result = norlavio.DestEmail;
                    break;
                case Constants.NorlaVio_PrefFields.RptPath:
                    result = norlavio.RptPath;
                    break;
                case Constants.NorlaVio_PrefFields.BackupPath:
                    result = norlavio.BackupPath;
                    break;
                case Constants.NorlaVio_PrefFields.MDFPath:
                    result = norlavio.MDFPath;
                    break;
                case Constants.NorlaVio_PrefFields.ThemeStyle:
                    result = norlavio.ThemeStyle;
                    break;
                case Constants.NorlaVio_PrefFields.ThemeSkin:
                    result = norlavio.ThemeSkin;
                    break;
                case Constants.NorlaVio_PrefFields.SQLExpress:
                    result = norlavio.SQLExpress;
                    break;
            }
            // A field enum value with no case above leaves result null, so a new
            // NorlaVio_PrefFields member needs its own case to be readable through this method.
            return result;
        }
    }
}

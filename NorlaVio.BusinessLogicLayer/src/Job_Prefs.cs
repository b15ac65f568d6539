/*
 * Manages the job preferences record through NorlaVio.DataAccessLayer.Job_Prefs, and treats the
 * row with ID 1 as the single settings record that GetNextJobNum and GetField read. GetNextJobNum
 * hands out job numbers under a lock shared across the process. It reads that row's last number,
 * adds one, saves it back with the current time, and returns it with the configured prefix.
 * GetField returns one setting from row 1, picked by a Job_PrefFields value. The other methods
 * pass lookups, saves and deletes to the data layer, and Save reads by ID to choose Update or
 * Insert.
 */
using System;
using System.Collections.Generic;
using NorlaVio.BusinessEntities;
using NorlaVio.BusinessEntities.Constants;

namespace NorlaVio.BusinessLogicLayer
{
    public class Job_Prefs
    {
        #region Select methods

        public static List<NorlaVio.BusinessEntities.Job_Pref> Find()
        {
            return NorlaVio.DataAccessLayer.Job_Prefs.SelectAll();
        }
        
		public static Job_Pref FindByID(int ID)
        {
            return NorlaVio.DataAccessLayer.Job_Prefs.SelectById(ID);
        }

        public static List<Job_Pref> FindBy(Job_PrefFields fieldName, object value)
        {
            return NorlaVio.DataAccessLayer.Job_Prefs.SelectBy(fieldName, value);
        }
        public static List<Job_Pref> FindBy(Job_PrefFields fieldName, string operatorType, object value)
        {
            return NorlaVio.DataAccessLayer.Job_Prefs.SelectBy(fieldName, operatorType, value);
        }
        public static List<Job_Pref> FindBy(Job_PrefFields fieldName, object value, Job_PrefFields sortField)
        {
            return NorlaVio.DataAccessLayer.Job_Prefs.SelectBy(fieldName, value, sortField);
        }
        public static List<Job_Pref> FindBy(Job_PrefFields fieldName, string operatorType, object value, Job_PrefFields sortField)
        {
            return NorlaVio.DataAccessLayer.Job_Prefs.SelectBy(fieldName, operatorType, value, sortField);
        }
        #endregion


        #region Save methods

        /// <summary>
        /// Uses Update when a row with job_pref.ID exists and Insert otherwise. GetNextJobNum saves
        /// row 1 after reading it, so its save takes the Update path.
        /// </summary>
        public static bool Save(ref Job_Pref job_pref)
        {
            bool result = false;

            // Select the job_pref from the database
            Job_Pref select = NorlaVio.DataAccessLayer.Job_Prefs.SelectById(job_pref.ID);
            if (select != null)
            {
                // If the job_pref already exist then update it
                result = NorlaVio.DataAccessLayer.Job_Prefs.Update(job_pref);
            }

            else
            {
                // Otherwise add a new job_pref
                result = NorlaVio.DataAccessLayer.Job_Prefs.Insert(ref job_pref);
            }

            return result;
        }
        #endregion


        #region Delete methods

        public static bool Delete(Job_Pref job_pref)
        {
            return NorlaVio.DataAccessLayer.Job_Prefs.Delete(job_pref);
        }
        #endregion

        /// <summary>
        /// Shared by all callers of GetNextJobNum in this process, so that the read, increment and
        /// save of LastJobNum run one at a time. It has no effect on other processes using the same
        /// database.
        /// </summary>
        private static readonly object jobNumLock = new object();

        /// <summary>
        /// Example: LastJobNum "41" with JobPrefix "J" saves "42" and returns "J42"; with a blank
        /// prefix it returns "42". If row 1 is missing, the null job_pref makes the next step throw
        /// NullReferenceException.
        /// </summary>
        public static string GetNextJobNum()
        {
            lock (jobNumLock)
            {
                //1. Get the Job_Pref
                Job_Pref job_pref = Job_Prefs.FindByID(1);
                //2. Make increment on the LastJobNum
                int i = Convert.ToInt32(job_pref.LastJobNum);
                i++;
                // Only the bare number is stored, without the prefix, so changing JobPrefix does
                // not change the count.
                job_pref.LastJobNum = i.ToString();
                job_pref.LastJobDate = DateTime.Now;
                //3. Save
                Job_Prefs.Save(ref job_pref);
                //4. Return the info
                if (! String.IsNullOrWhiteSpace(job_pref.JobPrefix))
                {
                    // A prefix made only of spaces counts as no prefix, and the plain number is
                    // returned instead.
                    return job_pref.JobPrefix + i.ToString();
                }
                else
                {
                    return i.ToString();
                }
            }
        }

        /// <summary>
        /// Always reads row 1, fetching it again on every call, so a number saved by GetNextJobNum
        /// shows up in the next read. A missing row throws NullReferenceException at the property
        /// read, and a field with no case returns null.
        /// </summary>
        public static object GetField(Job_PrefFields fieldName)
        {
            object oVal = null;
            Job_Pref jp = FindByID(1);
            switch (fieldName)
            {
                case Job_PrefFields.ID:
                    oVal = jp.ID;
                    break;
                case Job_PrefFields.TradingAs:
                    oVal = jp.TradingAs;
                    break;
                case Job_PrefFields.LastJobNum:
                    oVal = jp.LastJobNum;
                    break;
                case Job_PrefFields.LastJobDate:
                    oVal = jp.LastJobDate;
                    break;
                case Job_PrefFields.JobPrefix:
                    oVal = jp.JobPrefix;
                    break;
                case Job_PrefFields.AutoJobNum:
                    oVal = jp.AutoJobNum;
                    break;
                case Job_PrefFields.JobIsTask:
                    oVal = jp.JobIsTask;
                    break;
                case Job_PrefFields.RoundHours:
                    oVal = jp.RoundHours;
                    break;
                case Job_PrefFields.DefaultRate:
                    oVal = jp.DefaultRate;
                    break;
                case Job_PrefFields.BillingInterval:
                    oVal = jp.BillingInterval;
                    break;
                case Job_PrefFields.AutoEscalate:
                    oVal = jp.AutoEscalate;
                    break;
                case Job_PrefFields.EscalateRate:
                    oVal = jp.EscalateRate;
                    break;
                case Job_PrefFields.TATTarget:
                    oVal = jp.TATTarget;
                    break;
                case Job_PrefFields.FTFTarget:
                    oVal = jp.FTFTarget;
                    break;
                case Job_PrefFields.RRUWTarget:
                    oVal = jp.RRUWTarget;
                    break;
                case Job_PrefFields.AutoEmail:
                    oVal = jp.AutoEmail;
                    break;
                case Job_PrefFields.EveryChange:
                    oVal = jp.EveryChange;
                    break;
                case Job_PrefFields.ClientNotif:
                    oVal = jp.ClientNotif;
                    break;
                case Job_PrefFields.CustNotif:
                    oVal = jp.CustNotif;
                    break;
                case Job_PrefFields.SuperNotif:
                    oVal = jp.SuperNotif;
                    break;
                case Job_PrefFields.TechNotif:
                    oVal = jp.TechNotif;
                    break;
                case Job_PrefFields.OrderLimit:
                    oVal = jp.OrderLimit;
                    break;
                case Job_PrefFields.DefaultOrderNote:
                    oVal = jp.DefaultOrderNote;
                    break;
                case Job_PrefFields.GoodsTime:
                    oVal = jp.GoodsTime;
                    break;
                case Job_PrefFields.JobConditions:
                    oVal = jp.JobConditions;
                    break;
                case Job_PrefFields.JobForm:
                    oVal = jp.JobForm;
                    break;
                case Job_PrefFields.TaskUpdatesJob:
                    oVal = jp.TaskUpdatesJob;
                    break;
                case Job_PrefFields.UpdateUser:
                    oVal = jp.UpdateUser;
                    break;
                case Job_PrefFields.Updated:
                    oVal = jp.Updated;
                    break;
                case Job_PrefFields.UnifyInspectionJobs:
                    oVal = jp.UnifyInspectionJobs;
                    break;
                case Job_PrefFields.ShowThresholdOnly:
                    oVal = jp.ShowThresholdOnly;
                    break;
                case Job_PrefFields.ShowAllPartsOrdering:
                    oVal = jp.ShowAllPartsOrdering;
                    break;
                case Job_PrefFields.NewJobStatus:
                    oVal = jp.NewJobStatus;
                    break;
                case Job_PrefFields.DefaultTab:
                    oVal = jp.DefaultTab;
                    break;
                case Job_PrefFields.UseSWMS:
                    oVal = jp.UseSWMS;
                    break;
            }

            return oVal;
        }
    }
}

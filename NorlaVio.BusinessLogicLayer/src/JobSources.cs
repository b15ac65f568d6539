/*
 * Passes job source lookups, saves and deletes straight through to
 * NorlaVio.DataAccessLayer.JobSources, and adds only one rule of its own. Save decides between
 * update and insert by first reading the record with the same ID, so callers never choose the
 * operation themselves. Each call goes to the data layer separately, and nothing is cached or
 * shared between calls.
 */
using System.Collections.Generic;
using NorlaVio.BusinessEntities;
using NorlaVio.BusinessEntities.Constants;

namespace NorlaVio.BusinessLogicLayer
{
    public class JobSources
    {
        #region Select methods

        public static List<JobSource> Find()
        {
            return NorlaVio.DataAccessLayer.JobSources.SelectAll();
        }
        
		public static JobSource FindByID(int ID)
        {
            return NorlaVio.DataAccessLayer.JobSources.SelectById(ID);
        }

        public static List<JobSource> FindBy(JobSourceFields fieldName, object value)
        {
            return NorlaVio.DataAccessLayer.JobSources.SelectBy(fieldName, value);
        }
        /// <summary>
        /// The operatorType overloads hand the comparison text to the data layer's SelectBy
        /// unchanged, and the sortField overloads add an ordering column to the same filter.
        /// </summary>
        public static List<JobSource> FindBy(JobSourceFields fieldName, string operatorType, object value)
        {
            return NorlaVio.DataAccessLayer.JobSources.SelectBy(fieldName, operatorType, value);
        }
        public static List<JobSource> FindBy(JobSourceFields fieldName, object value, JobSourceFields sortField)
        {
            return NorlaVio.DataAccessLayer.JobSources.SelectBy(fieldName, value, sortField);
        }
        public static List<JobSource> FindBy(JobSourceFields fieldName, string operatorType, object value, JobSourceFields sortField)
        {
            return NorlaVio.DataAccessLayer.JobSources.SelectBy(fieldName, operatorType, value, sortField);
        }
        #endregion


        #region Save methods

        /// <summary>
        /// Makes two data-layer calls per save: a read by jobsource.ID, then Update when a row
        /// exists or Insert when none does. The object goes to Insert by ref so that any
        /// replacement Insert makes reaches the caller, and the data layer's bool is returned as
        /// is.
        /// </summary>
        public static bool Save(ref JobSource jobsource)
        {
            bool result = false;

            // Select the jobsource from the database
            JobSource select = NorlaVio.DataAccessLayer.JobSources.SelectById(jobsource.ID);
            if (select != null)
            {
                // If the jobsource already exist then update it
                result = NorlaVio.DataAccessLayer.JobSources.Update(jobsource);
            }

            else
            {
                // Otherwise add a new jobsource
                result = NorlaVio.DataAccessLayer.JobSources.Insert(ref jobsource);
            }

            return result;
        }
        #endregion


        #region Delete methods

        public static bool Delete(JobSource jobsource)
        {
            return NorlaVio.DataAccessLayer.JobSources.Delete(jobsource);
        }
        #endregion
    }
}

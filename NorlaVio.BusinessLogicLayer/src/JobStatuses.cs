/*
 * Wraps NorlaVio.DataAccessLayer.JobStatuses for reading, saving and deleting job status records.
 * The entity type has the same name as this class, so it is always written fully qualified. Save
 * chooses update or insert by first looking the ID up. FindByCode looks a status up by its code.
 * GetField loads one status by ID and returns a single property, boxed as object, picked by a
 * JobStatusesFields value.
 */
using System.Collections.Generic;
using NorlaVio.BusinessEntities;
using NorlaVio.BusinessEntities.Constants;

namespace NorlaVio.BusinessLogicLayer
{
    public class JobStatuses
    {
        #region Select methods

        public static List<NorlaVio.BusinessEntities.JobStatuses> Find()
        {
            return NorlaVio.DataAccessLayer.JobStatuses.SelectAll();
        }
        
		public static NorlaVio.BusinessEntities.JobStatuses FindByID(int ID)
        {
            return NorlaVio.DataAccessLayer.JobStatuses.SelectById(ID);
        }

        public static List<NorlaVio.BusinessEntities.JobStatuses> FindBy(JobStatusesFields fieldName, object value)
        {
            return NorlaVio.DataAccessLayer.JobStatuses.SelectBy(fieldName, value);
        }
        /// <summary>
        /// operatorType is passed to SelectBy as given, and this layer adds no check on it.
        /// </summary>
        public static List<NorlaVio.BusinessEntities.JobStatuses> FindBy(JobStatusesFields fieldName, string operatorType, object value)
        {
            return NorlaVio.DataAccessLayer.JobStatuses.SelectBy(fieldName, operatorType, value);
        }
        public static List<NorlaVio.BusinessEntities.JobStatuses> FindBy(JobStatusesFields fieldName, object value, JobStatusesFields sortField)
        {
            return NorlaVio.DataAccessLayer.JobStatuses.SelectBy(fieldName, value, sortField);
        }
        public static List<NorlaVio.BusinessEntities.JobStatuses> FindBy(JobStatusesFields fieldName, string operatorType, object value, JobStatusesFields sortField)
        {
            return NorlaVio.DataAccessLayer.JobStatuses.SelectBy(fieldName, operatorType, value, sortField);
        }
        #endregion


        #region Save methods

        /// <summary>
        /// Reads by jobstatu.ID first: a found row means Update, and a null result means Insert.
        /// Insert takes the record by ref so that a changed object reaches the caller.
        /// </summary>
        public static bool Save(ref NorlaVio.BusinessEntities.JobStatuses jobstatu)
        {
            bool result = false;

            // Select the jobstatu from the database
            NorlaVio.BusinessEntities.JobStatuses select = NorlaVio.DataAccessLayer.JobStatuses.SelectById(jobstatu.ID);
            if (select != null)
            {
                // If the jobstatu already exist then update it
                result = NorlaVio.DataAccessLayer.JobStatuses.Update(jobstatu);
            }

            else
            {
                // Otherwise add a new jobstatu
                result = NorlaVio.DataAccessLayer.JobStatuses.Insert(ref jobstatu);
            }

            return result;
        }
        #endregion


        #region Delete methods

        public static bool Delete(NorlaVio.BusinessEntities.JobStatuses jobstatu)
        {
            return NorlaVio.DataAccessLayer.JobStatuses.Delete(jobstatu);
        }
        #endregion

        /// <summary>
        /// The code lookup goes straight to SelectByCode, and what comes back when nothing matches
        /// is up to the data layer.
        /// </summary>
        public static NorlaVio.BusinessEntities.JobStatuses FindByCode(string code)
        {
            return NorlaVio.DataAccessLayer.JobStatuses.SelectByCode(code);
        }

        /// <summary>
        /// Fetches the record again through FindByID on every call. If no status has nID and null
        /// comes back, the first property read throws NullReferenceException.
        /// </summary>
        public static object GetField(int nID, JobStatusesFields fieldName)
        {
            object oVal = null;
            NorlaVio.BusinessEntities.JobStatuses js = FindByID(nID);
            // A JobStatusesFields value with no case here leaves oVal null, so the caller gets
            // null rather than an error.
            switch (fieldName)
            {
                case JobStatusesFields.ID:
                    oVal = js.ID;
                    break;
                case JobStatusesFields.StatusCode:
                    oVal = js.StatusCode;
                    break;
                case JobStatusesFields.JobStatus:
                    oVal = js.JobStatus;
                    break;
                case JobStatusesFields.IsActive:
                    oVal = js.IsActive;
                    break;
                case JobStatusesFields.OpenJobsList:
                    oVal = js.OpenJobsList;
                    break;
                case JobStatusesFields.EscalateTo:
                    oVal = js.EscalateTo;
                    break;
                case JobStatusesFields.EscalateTime:
                    oVal = js.EscalateTime;
                    break;
            }

            js = null;
            return oVal;
        }
    }
}

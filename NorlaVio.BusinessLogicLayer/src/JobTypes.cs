/*
 * Gives the rest of the program job type lookups, saves and deletes by passing them to
 * NorlaVio.DataAccessLayer.JobTypes, plus two field helpers built on those lookups. GetIDFromField
 * works the reverse way to GetField: it searches by one column and returns the ID of the first
 * match. GetField loads a job type by ID and returns one column. Save reads by ID before choosing
 * Update or Insert, and no state is kept between calls.
 */
using System;
using System.Collections.Generic;
using NorlaVio.BusinessEntities;
using NorlaVio.BusinessEntities.Constants;

namespace NorlaVio.BusinessLogicLayer
{
    public class JobTypes
    {
        #region Select methods

        public static List<JobType> Find()
        {
            return NorlaVio.DataAccessLayer.JobTypes.SelectAll();
        }

        public static JobType FindByID(int ID)
        {
            return NorlaVio.DataAccessLayer.JobTypes.SelectById(ID);
        }

        public static List<JobType> FindBy(JobTypeFields fieldName, object value)
        {
            return NorlaVio.DataAccessLayer.JobTypes.SelectBy(fieldName, value);
        }
        public static List<JobType> FindBy(JobTypeFields fieldName, string operatorType, object value)
        {
            return NorlaVio.DataAccessLayer.JobTypes.SelectBy(fieldName, operatorType, value);
        }
        public static List<JobType> FindBy(JobTypeFields fieldName, object value, JobTypeFields sortField)
        {
            return NorlaVio.DataAccessLayer.JobTypes.SelectBy(fieldName, value, sortField);
        }
        public static List<JobType> FindBy(JobTypeFields fieldName, string operatorType, object value, JobTypeFields sortField)
        {
            return NorlaVio.DataAccessLayer.JobTypes.SelectBy(fieldName, operatorType, value, sortField);
        }
        #endregion


        #region Save methods

        /// <summary>
        /// An existing row for jobtype.ID means Update; otherwise the record goes to Insert, passed
        /// by ref so that a changed object reaches the caller.
        /// </summary>
        public static bool Save(ref JobType jobtype)
        {
            bool result = false;

            // Select the jobtype from the database
            JobType select = NorlaVio.DataAccessLayer.JobTypes.SelectById(jobtype.ID);
            if (select != null)
            {
                // If the jobtype already exist then update it
                result = NorlaVio.DataAccessLayer.JobTypes.Update(jobtype);
            }

            else
            {
                // Otherwise add a new jobtype
                result = NorlaVio.DataAccessLayer.JobTypes.Insert(ref jobtype);
            }

            return result;
        }
        #endregion


        #region Delete methods

        public static bool Delete(JobType jobtype)
        {
            return NorlaVio.DataAccessLayer.JobTypes.Delete(jobtype);
        }
        #endregion

        /// <summary>
        /// The text in field is used as the search value for the chosen column, and only the ID of
        /// the first row in the result list is returned. With duplicates, the order the data layer
        /// returns decides which ID wins. For example, a TypeCode held by two rows returns the
        /// first row's ID.
        /// </summary>
        public static object GetIDFromField(JobTypeFields fieldName, string field)
        {
            object oVal = null;
            // AverageDuration and FillAIFormWithInspectionIssues have no case here. For those, as
            // for any other unlisted field, null is returned without running a query.
            switch (fieldName)
            {
                case JobTypeFields.ID:
                    // An empty result makes colID[0] throw ArgumentOutOfRangeException, and every
                    // case below behaves the same way.
                    List<JobType> colID = JobTypes.FindBy(JobTypeFields.ID, field);
                    JobType jtID = colID[0];
                    oVal = jtID.ID;
                    break;
                case JobTypeFields.TypeCode:
                    List<JobType> colTypeCode = JobTypes.FindBy(JobTypeFields.TypeCode, field);
                    JobType jtCode = colTypeCode[0];
                    oVal = jtCode.ID;
                    break;
                case JobTypeFields.Description:
                    List<JobType> colDescription = JobTypes.FindBy(JobTypeFields.Description, field);
                    JobType jtDescription = colDescription[0];
                    oVal = jtDescription.ID;
                    break;
                case JobTypeFields.IsActive:
                    // The IsActive, Timed and Rate searches also receive field as a string, and
                    // how it is compared with those columns is left to SelectBy.
                    List<JobType> colIsActive = JobTypes.FindBy(JobTypeFields.IsActive, field);
                    JobType jtIsActive = colIsActive[0];
                    oVal = jtIsActive.ID;
                    break;
                case JobTypeFields.Timed:
                    List<JobType> colTimed = JobTypes.FindBy(JobTypeFields.Timed, field);
                    JobType jtTimed = colTimed[0];
                    oVal = jtTimed.ID;
                    break;
                case JobTypeFields.Rate:
                    List<JobType> colRate = JobTypes.FindBy(JobTypeFields.Rate, field);
                    JobType jtRate = colRate[0];
                    oVal = jtRate.ID;
                    break;
                case JobTypeFields.GLAccount:
                    List<JobType> colGLAccount = JobTypes.FindBy(JobTypeFields.GLAccount, field);
                    JobType jtGLAccount = colGLAccount[0];
                    oVal = jtGLAccount.ID;
                    break;
                case JobTypeFields.AIForm1:
                    List<JobType> colAIForm1 = JobTypes.FindBy(JobTypeFields.AIForm1, field);
                    JobType jtAIForm1 = colAIForm1[0];
                    oVal = jtAIForm1.ID;
                    break;
                case JobTypeFields.AIForm2:
                    List<JobType> colAIForm2 = JobTypes.FindBy(JobTypeFields.AIForm2, field);
                    JobType jtAIForm2 = colAIForm2[0];
                    oVal = jtAIForm2.ID;
                    break;
            }

            return oVal;
        }


        /// <summary>
        /// Loads the job type through FindByID on every call. A null result for an unknown nID
        /// makes the property read throw NullReferenceException, and a field with no case returns
        /// null.
        /// </summary>
        public static object GetField(int nID, JobTypeFields fieldName)
        {
            object oVal = null;
            JobType jt = FindByID(nID);
            switch (fieldName)
            {
                case JobTypeFields.ID:
                    oVal = Convert.ToInt32(jt.ID);
                    break;
                case JobTypeFields.TypeCode:
                    oVal = jt.TypeCode;
                    break;
                case JobTypeFields.Description:
                    oVal = jt.Description;
                    break;
                case JobTypeFields.IsActive:
                    oVal = jt.IsActive;
                    break;
                case JobTypeFields.Timed:
                    oVal = jt.Timed;
                    break;
                case JobTypeFields.Rate:
                    oVal = jt.Rate;
                    break;
                case JobTypeFields.GLAccount:
                    oVal = jt.GLAccount;
                    break;
                case JobTypeFields.AIForm1:
                    oVal = jt.AIForm1;
                    break;
                case JobTypeFields.AIForm2:
                    oVal = jt.AIForm2;
                    break;
                case JobTypeFields.AverageDuration:
                    oVal = jt.AverageDuration;
                    break;
                case JobTypeFields.FillAIFormWithInspectionIssues:
                    oVal = jt.FillAIFormWithInspectionIssues;
                    break;
            }

            return oVal;
        }

        /// <summary>
        /// Looks a job type up by its code through SelectByCode. Unlike GetIDFromField with
        /// TypeCode, it returns the whole record rather than just the ID.
        /// </summary>
        public static JobType FindByCode(string code)
        {
            return NorlaVio.DataAccessLayer.JobTypes.SelectByCode(code);
        }
    }
}

/*
 * Pass-through over JobCausesDB for job cause entities, plus GetJobCause, which maps a description
 * to an ID. This class is itself named JobCauses, so inside it the simple name resolves to the
 * class. That is why the entity type is always written as NorlaVio.BusinessEntities.JobCauses.
 */
using System;
using System.Collections.Generic;

using NorlaVio.BusinessEntities;
using JobCausesDB = NorlaVio.DataAccessLayer.JobCauses;

namespace NorlaVio.BusinessLogicLayer
{
	public class JobCauses
	{
		public JobCauses()
		{
		}

		#region Select Methods

		public static List<NorlaVio.BusinessEntities.JobCauses> Find()
		{
			return JobCausesDB.SelectAll();
		}

		public static NorlaVio.BusinessEntities.JobCauses FindByID(Int32 ID)
		{
			return JobCausesDB.SelectById(ID);
		}

		public static List<NorlaVio.BusinessEntities.JobCauses> FindBy(Constants.JobCauseFields fieldName, object value)
		{
			return JobCausesDB.SelectBy(fieldName, value);
		}

		public static List<NorlaVio.BusinessEntities.JobCauses> FindBy(Constants.JobCauseFields fieldName, string operatorType, object value)
		{
			return JobCausesDB.SelectBy(fieldName, operatorType, value);
		}

		public static List<NorlaVio.BusinessEntities.JobCauses> FindBy(Constants.JobCauseFields fieldName, object value, Constants.JobCauseFields sortField)
		{
			return JobCausesDB.SelectBy(fieldName, value, sortField);
		}

		public static List<NorlaVio.BusinessEntities.JobCauses> FindBy(Constants.JobCauseFields fieldName, string operatorType, object value, Constants.JobCauseFields sortField)
		{
			return JobCausesDB.SelectBy(fieldName, operatorType, value, sortField);
		}

		#endregion

		#region Insert, Update, Delete Methods
		
		/// <summary>
		/// Update is used when jobcause.ID already finds a record, and Insert otherwise; only
		/// Insert takes the entity by ref.
		/// </summary>
		public static bool Save(ref NorlaVio.BusinessEntities.JobCauses jobcause)
		{
			bool result = false;

			if (JobCausesDB.SelectById(jobcause.ID) != null)
			{
				// is an update
				result = JobCausesDB.Update(jobcause);
			}
			else
			{
				// is an insert
				result = JobCausesDB.Insert(ref jobcause);
			}

			return result;
		}

		public static bool Delete(NorlaVio.BusinessEntities.JobCauses jobcause)
		{
			return JobCausesDB.Delete(jobcause); 
		}
		#endregion

		/// <summary>
		/// Calls this class's two-argument FindBy on Description, with no sort field. It returns
		/// the ID of the first entity in the list, or 0 when the list is empty. For example, two
		/// matches with IDs 7 and 9 in that order give 7.
		/// </summary>
		public static int GetJobCause(string sCause)
		{
			int nID = 0;

			List<NorlaVio.BusinessEntities.JobCauses> l = JobCauses.FindBy(Constants.JobCauseFields.Description, (object)sCause);
			if (l.Count > 0)
			{
				nID = l[0].ID;
			}
			return nID;

		}
	}
}

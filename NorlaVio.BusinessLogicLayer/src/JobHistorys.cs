/*
 * Static wrapper over JobHistorysDB for JobHistory records. Every lookup forwards its arguments
 * and returns the data layer's list or record as is. Save reads by ID first to choose between an
 * update and an insert.
 */
using System;
using System.Collections.Generic;

using NorlaVio.BusinessEntities;
using JobHistorysDB = NorlaVio.DataAccessLayer.JobHistorys;

namespace NorlaVio.BusinessLogicLayer
{
	public class JobHistorys
	{
		public JobHistorys()
		{
		}

		#region Select Methods

		public static List<JobHistory> Find()
		{
			return JobHistorysDB.SelectAll();
		}

		public static JobHistory FindByID(Int32 ID)
		{
			return JobHistorysDB.SelectById(ID);
		}

		public static List<JobHistory> FindBy(Constants.JobHistoryFields fieldName, object value)
		{
			return JobHistorysDB.SelectBy(fieldName, value);
		}

		/// <summary>
		/// The operator string passes straight to SelectBy; nothing here checks it.
		/// </summary>
		public static List<JobHistory> FindBy(Constants.JobHistoryFields fieldName, string operatorType, object value)
		{
			return JobHistorysDB.SelectBy(fieldName, operatorType, value);
		}

		public static List<JobHistory> FindBy(Constants.JobHistoryFields fieldName, object value, Constants.JobHistoryFields sortField)
		{
			return JobHistorysDB.SelectBy(fieldName, value, sortField);
		}

		public static List<JobHistory> FindBy(Constants.JobHistoryFields fieldName, string operatorType, object value, Constants.JobHistoryFields sortField)
		{
			return JobHistorysDB.SelectBy(fieldName, operatorType, value, sortField);
		}

		#endregion

		#region Insert, Update, Delete Methods
		
		/// <summary>
		/// A stored record under jobhistory.ID sends the entity to Update, and a null lookup sends
		/// it to Insert. Insert gets it by ref, so a replaced reference comes back to the caller.
		/// </summary>
		public static bool Save(ref JobHistory jobhistory)
		{
			bool result = false;

			if (JobHistorysDB.SelectById(jobhistory.ID) != null)
			{
				// is an update
				result = JobHistorysDB.Update(jobhistory);
			}
			else
			{
				// is an insert
				result = JobHistorysDB.Insert(ref jobhistory);
			}

			return result;
		}

		public static bool Delete(JobHistory jobhistory)
		{
			return JobHistorysDB.Delete(jobhistory); 
		}

		#endregion
	}
}

/*
 * Static access point for JobResponse records over JobResponsesDB. The Find methods return the
 * data layer's results unchanged, Delete forwards directly, and Save looks the record up by ID to
 * decide between update and insert.
 */
using System;
using System.Collections.Generic;

using NorlaVio.BusinessEntities;
using JobResponsesDB = NorlaVio.DataAccessLayer.JobResponses;

namespace NorlaVio.BusinessLogicLayer
{
	public class JobResponses
	{
		public JobResponses()
		{
		}

		#region Select Methods

		public static List<JobResponse> Find()
		{
			return JobResponsesDB.SelectAll();
		}

		public static JobResponse FindByID(Int32 ID)
		{
			return JobResponsesDB.SelectById(ID);
		}

		public static List<JobResponse> FindBy(Constants.JobResponseFields fieldName, object value)
		{
			return JobResponsesDB.SelectBy(fieldName, value);
		}

		/// <summary>
		/// operatorType is not validated here; JobResponsesDB.SelectBy receives it together with
		/// the field and value.
		/// </summary>
		public static List<JobResponse> FindBy(Constants.JobResponseFields fieldName, string operatorType, object value)
		{
			return JobResponsesDB.SelectBy(fieldName, operatorType, value);
		}

		public static List<JobResponse> FindBy(Constants.JobResponseFields fieldName, object value, Constants.JobResponseFields sortField)
		{
			return JobResponsesDB.SelectBy(fieldName, value, sortField);
		}

		public static List<JobResponse> FindBy(Constants.JobResponseFields fieldName, string operatorType, object value, Constants.JobResponseFields sortField)
		{
			return JobResponsesDB.SelectBy(fieldName, operatorType, value, sortField);
		}

		#endregion

		#region Insert, Update, Delete Methods
		
		/// <summary>
		/// When jobresponse.ID finds a stored record, Update runs; when the lookup returns null,
		/// Insert runs by ref, so Insert can replace the caller's reference. The bool from the
		/// chosen call is returned.
		/// </summary>
		public static bool Save(ref JobResponse jobresponse)
		{
			bool result = false;

			if (JobResponsesDB.SelectById(jobresponse.ID) != null)
			{
				// is an update
				result = JobResponsesDB.Update(jobresponse);
			}
			else
			{
				// is an insert
				result = JobResponsesDB.Insert(ref jobresponse);
			}

			return result;
		}

		public static bool Delete(JobResponse jobresponse)
		{
			return JobResponsesDB.Delete(jobresponse); 
		}

		#endregion
	}
}

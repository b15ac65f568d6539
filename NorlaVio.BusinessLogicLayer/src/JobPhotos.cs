/*
 * Forwards JobPhoto queries, saves and deletes to JobPhotosDB and returns its results unchanged.
 * Save is the only method making two data-layer calls, a lookup by ID followed by Update or
 * Insert.
 */
using System;
using System.Collections.Generic;

using NorlaVio.BusinessEntities;
using JobPhotosDB = NorlaVio.DataAccessLayer.JobPhotos;

namespace NorlaVio.BusinessLogicLayer
{
	public class JobPhotos
	{
		public JobPhotos()
		{
		}

		#region Select Methods

		public static List<JobPhoto> Find()
		{
			return JobPhotosDB.SelectAll();
		}

		public static JobPhoto FindByID(Int32 ID)
		{
			return JobPhotosDB.SelectById(ID);
		}

		public static List<JobPhoto> FindBy(Constants.JobPhotoFields fieldName, object value)
		{
			return JobPhotosDB.SelectBy(fieldName, value);
		}

		public static List<JobPhoto> FindBy(Constants.JobPhotoFields fieldName, string operatorType, object value)
		{
			return JobPhotosDB.SelectBy(fieldName, operatorType, value);
		}

		public static List<JobPhoto> FindBy(Constants.JobPhotoFields fieldName, object value, Constants.JobPhotoFields sortField)
		{
			return JobPhotosDB.SelectBy(fieldName, value, sortField);
		}

		/// <summary>
		/// Filter field, operator, value and sort field all reach SelectBy exactly as given.
		/// </summary>
		public static List<JobPhoto> FindBy(Constants.JobPhotoFields fieldName, string operatorType, object value, Constants.JobPhotoFields sortField)
		{
			return JobPhotosDB.SelectBy(fieldName, operatorType, value, sortField);
		}

		#endregion

		#region Insert, Update, Delete Methods
		
		/// <summary>
		/// Example: a photo whose ID is not found by SelectById is inserted, and one that is found
		/// is updated. The bool from that call is returned.
		/// </summary>
		public static bool Save(ref JobPhoto jobphoto)
		{
			bool result = false;

			if (JobPhotosDB.SelectById(jobphoto.ID) != null)
			{
				// is an update
				result = JobPhotosDB.Update(jobphoto);
			}
			else
			{
				// is an insert
				result = JobPhotosDB.Insert(ref jobphoto);
			}

			return result;
		}

		public static bool Delete(JobPhoto jobphoto)
		{
			return JobPhotosDB.Delete(jobphoto); 
		}

		#endregion
	}
}

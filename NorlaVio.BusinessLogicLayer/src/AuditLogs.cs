using System.Collections.Generic;

namespace NorlaVio.BusinessLogicLayer
{
	/// <summary>
	/// Contains the business-layer logic for the audit logs.
	/// </summary>
	public class AuditLogs
	{
		/// <summary>
		/// Retrieve a list of audit logs.
		/// </summary>
		public static List<BusinessEntities.AuditLog> Find()
		{
			// Pure pass-through; every audit log row the data layer selects is returned,
			// unfiltered.
			return DataAccessLayer.AuditLogs.SelectAll();
		}

		/// <summary>
		/// Gets an audit log.
		/// </summary>
		public static BusinessEntities.AuditLog FindByID(int ID)
		{
			return DataAccessLayer.AuditLogs.SelectById(ID);
		}

		/// <summary>
		/// Retrieve a list of audit logs by the specified field name and value.
		/// </summary>
		public static List<BusinessEntities.AuditLog> FindBy(BusinessEntities.Constants.AuditLogFields fieldName, object value)
		{
			return DataAccessLayer.AuditLogs.SelectBy(fieldName, value);
		}

		/// <summary>
		/// Retrieve a list of audit logs by the specified field name and value.
		/// </summary>
		public static List<BusinessEntities.AuditLog> FindBy(BusinessEntities.Constants.AuditLogFields fieldName, string operatorType, object value)
		{
			// The operator string is forwarded unchecked; its valid values are defined by the data
			// layer.
			return DataAccessLayer.AuditLogs.SelectBy(fieldName, operatorType, value);
		}

		/// <summary>
		/// Retrieve a list of audit logs by the specified field name, value and sort field.
		/// </summary>
		public static List<BusinessEntities.AuditLog> FindBy(BusinessEntities.Constants.AuditLogFields fieldName, object value, BusinessEntities.Constants.AuditLogFields sortField)
		{
			return DataAccessLayer.AuditLogs.SelectBy(fieldName, value, sortField);
		}

		/// <summary>
		/// Retrieve a list of audit logs by the specified field name, value and sort field.
		/// </summary>
		public static List<BusinessEntities.AuditLog> FindBy(BusinessEntities.Constants.AuditLogFields fieldName, string operatorType, object value, BusinessEntities.Constants.AuditLogFields sortField)
		{
			return DataAccessLayer.AuditLogs.SelectBy(fieldName, operatorType, value, sortField);
		}

		/// <summary>
		/// Retrieve a list of audit logs by the similarity of their specified field name and value.
		/// </summary>
		public static List<BusinessEntities.AuditLog> FindLike(BusinessEntities.Constants.AuditLogFields fieldName, object value)
		{
			// Only this class offers a similarity search; the matching rule, such as wildcard
			// handling, lives entirely in the data layer.
			return DataAccessLayer.AuditLogs.SelectLike(fieldName, value);
		}

		/// <summary>
		/// Saves an audit log.
		/// </summary>
		public static bool Save(ref BusinessEntities.AuditLog auditlog)
		{
			bool success = false;

			// Determine if we need to add or update
			if(DataAccessLayer.AuditLogs.SelectById(auditlog.ID) != null)
			{
				success = DataAccessLayer.AuditLogs.Update(auditlog);
			}
			else
			{
				// By ref so the data layer can hand back the stored record, including any ID it
				// assigns.
				success = DataAccessLayer.AuditLogs.Insert(ref auditlog);
			}

			return success;
		}

		/// <summary>
		/// Deletes an audit log.
		/// </summary>
		public static bool Delete(BusinessEntities.AuditLog auditlog)
		{
			// The data layer's success flag is returned as is.
			return DataAccessLayer.AuditLogs.Delete(auditlog);
		}
    }
}

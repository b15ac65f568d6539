using System.Collections.Generic;
using System.Linq;
using NorlaVio.BusinessEntities;
using NorlaVio.DataAccessLayer;
using NorlaVio.BusinessEntities.Constants;

namespace NorlaVio.BusinessLogicLayer
{
    public class ProjectStatus
    {
        #region Standard Methods
        /// <summary>
        /// Finds all instances of ProjectStatus
        /// </summary>
        public static List<NorlaVio.BusinessEntities.ProjectStatus> Find()
        {
            return DataAccessLayer.ProjectStatus.SelectAll();
        }

        /// <summary>
        /// Finds a record in the ProjectStatus table using the ID
        /// </summary>
        public static NorlaVio.BusinessEntities.ProjectStatus FindByID(int ID)
        {
        return DataAccessLayer.ProjectStatus.SelectById(ID);
        }

        /// <summary>
        /// Finds all instances of ProjectStatus using a field name and a value. 
        /// </summary>
        /// <remarks>
        /// This will use the "=" operator in the search.
        /// </remarks>
        public static List<NorlaVio.BusinessEntities.ProjectStatus> FindBy(ProjectStatusFields fieldName, object value)
        {
            return DataAccessLayer.ProjectStatus.SelectBy(fieldName, value);
        }

        /// <summary>
        /// Finds all instances of ProjectStatus using a field name and a value. 
        /// </summary>
        /// <remarks>
        /// This will accept any operator, however, it is the responsibility of the 
        /// developer to ensure that the operator is valid.
        /// </remarks>
        public static List<NorlaVio.BusinessEntities.ProjectStatus> FindBy(ProjectStatusFields fieldName, string operatorType, object value)
        {
            return DataAccessLayer.ProjectStatus.SelectBy(fieldName, operatorType, value);
        }

        /// <summary>
        /// Finds all instances of ProjectStatus using sorted by a specific field, using 
        /// a field name and a value. 
        /// </summary>
        /// <remarks>
        /// This will use the "=" operator in the search.
        /// </remarks>
        public static List<NorlaVio.BusinessEntities.ProjectStatus> FindBy(ProjectStatusFields fieldName, object value, ProjectStatusFields sortField)
        {
            return DataAccessLayer.ProjectStatus.SelectBy(fieldName, value, sortField);
        }

        /// <summary>
        /// Finds all instances of ProjectStatus using sorted by a specific field, using 
        /// a field name and a value. 
        /// </summary>
        /// <remarks>
        /// This will accept any operator, however, it is the responsibility of the 
        /// developer to ensure that the operator is valid.
        /// </remarks>
        public static List<NorlaVio.BusinessEntities.ProjectStatus> FindBy(ProjectStatusFields fieldName, string operatorType, object value, ProjectStatusFields sortField)
        {
            return DataAccessLayer.ProjectStatus.SelectBy(fieldName, operatorType, value, sortField);
        }

        /// <summary>
        /// Save an instance of ProjectStatus. If the object does not exist in the database, it 
        /// will be created. If it exists in the database, it will be updated.
        /// </summary>
        public static bool Save(ref NorlaVio.BusinessEntities.ProjectStatus projectstatu)
        {
            bool operationSuccessful = false;
            
            if (DataAccessLayer.ProjectStatus.SelectById(projectstatu.ID) != null)
            {
                operationSuccessful = DataAccessLayer.ProjectStatus.Update(projectstatu);
            }
            else
            {
                operationSuccessful = DataAccessLayer.ProjectStatus.Insert(ref projectstatu);
            }

            return operationSuccessful;
        }

        /// <summary>
        /// Deletes a record from the ProjectStatus table. 
        /// </summary>
        public static bool Delete(NorlaVio.BusinessEntities.ProjectStatus projectstatu)
        {
            return DataAccessLayer.ProjectStatus.Delete(projectstatu);
        }
        #endregion
    }
}

using System.Collections.Generic;
using System.Linq;
using NorlaVio.BusinessEntities;
using NorlaVio.DataAccessLayer;
using NorlaVio.BusinessEntities.Constants;

namespace NorlaVio.BusinessLogicLayer
{
    public class ProjectTypes
    {
        #region Standard Methods
        /// <summary>
        /// Finds all instances of ProjectTypes
        /// </summary>
        public static List<NorlaVio.BusinessEntities.ProjectType> Find()
        {
            return DataAccessLayer.ProjectTypes.SelectAll();
        }

        /// <summary>
        /// Finds a record in the ProjectTypes table using the ID
        /// </summary>
        public static NorlaVio.BusinessEntities.ProjectType FindByID(int ID)
        {
        return DataAccessLayer.ProjectTypes.SelectById(ID);
        }

        /// <summary>
        /// Finds all instances of ProjectTypes using a field name and a value. 
        /// </summary>
        /// <remarks>
        /// This will use the "=" operator in the search.
        /// </remarks>
        public static List<NorlaVio.BusinessEntities.ProjectType> FindBy(ProjectTypeFields fieldName, object value)
        {
            return DataAccessLayer.ProjectTypes.SelectBy(fieldName, value);
        }

        /// <summary>
        /// Finds all instances of ProjectTypes using a field name and a value. 
        /// </summary>
        /// <remarks>
        /// This will accept any operator, however, it is the responsibility of the 
        /// developer to ensure that the operator is valid.
        /// </remarks>
        public static List<NorlaVio.BusinessEntities.ProjectType> FindBy(ProjectTypeFields fieldName, string operatorType, object value)
        {
            return DataAccessLayer.ProjectTypes.SelectBy(fieldName, operatorType, value);
        }

        /// <summary>
        /// Finds all instances of ProjectTypes using sorted by a specific field, using 
        /// a field name and a value. 
        /// </summary>
        /// <remarks>
        /// This will use the "=" operator in the search.
        /// </remarks>
        public static List<NorlaVio.BusinessEntities.ProjectType> FindBy(ProjectTypeFields fieldName, object value, ProjectTypeFields sortField)
        {
            return DataAccessLayer.ProjectTypes.SelectBy(fieldName, value, sortField);
        }

        /// <summary>
        /// Finds all instances of ProjectTypes using sorted by a specific field, using 
        /// a field name and a value. 
        /// </summary>
        /// <remarks>
        /// This will accept any operator, however, it is the responsibility of the 
        /// developer to ensure that the operator is valid.
        /// </remarks>
        public static List<NorlaVio.BusinessEntities.ProjectType> FindBy(ProjectTypeFields fieldName, string operatorType, object value, ProjectTypeFields sortField)
        {
            return DataAccessLayer.ProjectTypes.SelectBy(fieldName, operatorType, value, sortField);
        }

        /// <summary>
        /// Save an instance of ProjectTypes. If the object does not exist in the database, it 
        /// will be created. If it exists in the database, it will be updated.
        /// </summary>
        public static bool Save(ref NorlaVio.BusinessEntities.ProjectType projecttype)
        {
            bool operationSuccessful = false;
            
            if (DataAccessLayer.ProjectTypes.SelectById(projecttype.ID) != null)
            {
                operationSuccessful = DataAccessLayer.ProjectTypes.Update(projecttype);
            }
            else
            {
                operationSuccessful = DataAccessLayer.ProjectTypes.Insert(ref projecttype);
            }

            return operationSuccessful;
        }

        /// <summary>
        /// Deletes a record from the ProjectTypes table. 
        /// </summary>
        public static bool Delete(NorlaVio.BusinessEntities.ProjectType projecttype)
        {
            return DataAccessLayer.ProjectTypes.Delete(projecttype);
        }
        #endregion
    }
}

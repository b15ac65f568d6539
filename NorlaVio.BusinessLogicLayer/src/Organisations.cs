/*
 * Passes organisation queries and deletes straight to the data access layer and decides between
 * update and insert when saving. Every query overload forwards its field, optional operator
 * string, value and optional sort field unchanged, and returns the list the data layer builds.
 */
using System.Collections.Generic;
using NorlaVio.BusinessEntities;
using NorlaVio.DataAccessLayer;


namespace NorlaVio.BusinessLogicLayer
{
    public class Organisations
    {
        public static List<Organisation> Find()
        {
            return NorlaVio.DataAccessLayer.Organisations.SelectAll();
        }

        public static Organisation FindByID(int ID)
        {
            return NorlaVio.DataAccessLayer.Organisations.SelectById(ID);
        }

        public static List<Organisation> FindBy(Constants.OrganisationFields fieldName, object value)
        {
            return NorlaVio.DataAccessLayer.Organisations.SelectBy(fieldName, value);
        }

        public static List<Organisation> FindBy(Constants.OrganisationFields fieldName, string operatorType, object value)
        {
            return NorlaVio.DataAccessLayer.Organisations.SelectBy(fieldName, operatorType, value);
        }

        public static List<Organisation> FindBy(Constants.OrganisationFields fieldName, object value, Constants.OrganisationFields sortField)
        {
            return NorlaVio.DataAccessLayer.Organisations.SelectBy(fieldName, value, sortField);
        }

        public static List<Organisation> FindBy(Constants.OrganisationFields fieldName, string operatorType, object value, Constants.OrganisationFields sortField)
        {
            return NorlaVio.DataAccessLayer.Organisations.SelectBy(fieldName, operatorType, value, sortField);
        }

        /// <summary>
        /// Looks the ID up first, then updates a found row or otherwise inserts the organisation,
        /// and returns the data layer's success flag. The ref parameter lets anything Insert
        /// assigns to it reach the caller's variable.
        /// </summary>
        public static bool Save(ref Organisation organisation)
        {
            bool retVal = false;

            if (NorlaVio.DataAccessLayer.Organisations.SelectById(organisation.ID) != null)
            {
                retVal = NorlaVio.DataAccessLayer.Organisations.Update(organisation);
            }
            else
            {
                retVal = NorlaVio.DataAccessLayer.Organisations.Insert(ref organisation);
            }

            return retVal;
        }

        public static bool Delete(Organisation organisation)
        {
            return NorlaVio.DataAccessLayer.Organisations.Delete(organisation);
        }
    }
}

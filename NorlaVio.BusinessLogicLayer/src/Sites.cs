/*
 * Lets callers work with Site records through static methods that each forward to the matching
 * NorlaVio.DataAccessLayer.Sites method and return its result. Save checks whether the record
 * already exists before it writes, so one call covers both new and existing sites.
 */
using System.Collections.Generic;
using NorlaVio.DataAccessLayer;
using NorlaVio.BusinessEntities;

namespace NorlaVio.BusinessLogicLayer
{
    public class Sites
    {
        #region Methods (8)

        // Public Methods (8) 

        public static List<Site> Find()
        {
            return NorlaVio.DataAccessLayer.Sites.SelectAll();
        }

        public static Site FindByID(int ID)
        {
            return NorlaVio.DataAccessLayer.Sites.SelectById(ID);
        }

        public static List<Site> FindBy(Constants.SiteFields fieldName, object value)
        {
            return NorlaVio.DataAccessLayer.Sites.SelectBy(fieldName, value);
        }

        public static List<Site> FindBy(Constants.SiteFields fieldName, string operatorType, object value)
        {
            return NorlaVio.DataAccessLayer.Sites.SelectBy(fieldName, operatorType, value);
        }

        /// <summary>
        /// This overload has no operator argument and adds sortField, which is handed through to
        /// order the matching rows.
        /// </summary>
        public static List<Site> FindBy(Constants.SiteFields fieldName, object value, Constants.SiteFields sortField)
        {
            return NorlaVio.DataAccessLayer.Sites.SelectBy(fieldName, value, sortField);
        }

        public static List<Site> FindBy(Constants.SiteFields fieldName, string operatorType, object value, Constants.SiteFields sortField)
        {
            return NorlaVio.DataAccessLayer.Sites.SelectBy(fieldName, operatorType, value, sortField);
        }

        /// <summary>
        /// Reading site.ID throws if site is null. A non-null lookup result sends the object to
        /// Update. A null result sends it to Insert, and because that call takes the ref, the
        /// caller's variable can be replaced. Example: a site whose ID has no stored row is
        /// inserted; calling Save again with the same stored ID then updates it. The bool is
        /// whatever the chosen data call returns.
        /// </summary>
        public static bool Save(ref Site site)
        {
            bool retVal = false;
            if (NorlaVio.DataAccessLayer.Sites.SelectById(site.ID) != null)
            {
                retVal = NorlaVio.DataAccessLayer.Sites.Update(site);
            }
            else
            {
                retVal = NorlaVio.DataAccessLayer.Sites.Insert(ref site);
            }
            return retVal;
        }

        public static bool Delete(Site site)
        {
            return NorlaVio.DataAccessLayer.Sites.Delete(site);
        }

        #endregion Methods
    }
}

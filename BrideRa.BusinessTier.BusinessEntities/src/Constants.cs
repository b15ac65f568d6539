/*
 * Declares the enums used by the entities, split over two namespaces, so code using AddressType,
 * Country, AdoDotNetDataProvider or ConnectionStringFields needs the Constants sub-namespace as
 * well.
 */
namespace BrideRa.BusinessTier.BusinessEntities
{
    /// <summary>
    /// No member has an explicit value, so each takes its position from 0; inserting or reordering
    /// members changes the number of every later one.
    /// </summary>
    public enum ActivityType
    {
        Create,
        Read,
        Update,
        Delete,
        Click,
    }

    public enum EmailType
    {
        Home,
        Work,
        FaceBook,
        Twitter,
        Other
    }

    public enum EmploymentType
    {
        Fulltime,
        Parttime,
        Casual
    }

    public enum PhoneType
    {
        Home,
        Work,
        WorkMobile,
        HomeMobile,
        Fax,
        Sat
    }
}

namespace BrideRa.BusinessTier.BusinessEntities.Constants
{
    public enum AddressType
    {
        Unknown,
        Home,
        Business,
        Postal,
        Delivery
    }

    public enum AdoDotNetDataProvider
    {
        SqlClient,
        OleDb,
        Odbc
    }

    public enum Country
    {
        Unknown,
        Australia,
        NewZealand
    }

    /// <summary>
    /// These names match the ConnectionString properties from Organisation to Active, in the same
    /// order, and leave out ID.
    /// </summary>
    public enum ConnectionStringFields
    {
        Organisation,
        OrgCode,
        Server,
        DatabaseName,
        Description,
        Username,
        Password,
        DBClient,
        OrgEmail,
        Active
    }

}

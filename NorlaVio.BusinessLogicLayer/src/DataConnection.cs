/*
 * Exposes the data access layer's connection settings to callers of the business logic layer; each
 * property reads and writes the matching static in NorlaVio.DataAccessLayer.DataConnection, so no
 * value is held here.
 */
using System.Dynamic;
using NorlaVio.BusinessEntities;
using NorlaVio.BusinessEntities.Constants;
using NorlaVio.DataAccessLayer;
using BrideRa.BusinessTier.BusinessEntities;

#region Namespace NorlaVio.BusinessLogicLayer
namespace NorlaVio.BusinessLogicLayer
{
    public  class DataConnection
    {
        /// <summary>
        /// A set here changes process-wide static state in the data access layer, seen by every
        /// later caller.
        /// </summary>
        public static AdoDotNetDataProvider DataProvider { get { return NorlaVio.DataAccessLayer.DataConnection.DataProvider; } set { NorlaVio.DataAccessLayer.DataConnection.DataProvider = value; } }
        public static string DefaultConnectionString { get { return NorlaVio.DataAccessLayer.DataConnection.DefaultConnectionString; } set { NorlaVio.DataAccessLayer.DataConnection.DefaultConnectionString = value; } }
        public static string ConnectionString2 { get { return NorlaVio.DataAccessLayer.DataConnection.ConnectionString2; } set { NorlaVio.DataAccessLayer.DataConnection.ConnectionString2 = value; } }
    }
}
#endregion

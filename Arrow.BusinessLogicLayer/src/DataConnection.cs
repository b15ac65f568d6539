/*
 * Passes reads and writes of the data provider and connection string through to static properties
 * of the data-access layer's DataConnection, so there is one shared value rather than one per
 * object.
 */
using Arrow.BusinessEntities.Constants;

namespace Arrow.BusinessLogicLayer
{
    public class DataConnection
    { 
        public static AdoDotNetDataProvider DataProvider 
        {
            get { return Arrow.DataAccessLayer.DataConnection.DataProvider; }
            set { Arrow.DataAccessLayer.DataConnection.DataProvider = value; } 
        }
        public static string ConnectionString
        {
            get { return Arrow.DataAccessLayer.DataConnection.ConnectionString; }
            set { Arrow.DataAccessLayer.DataConnection.ConnectionString = value; }
        }
    }
}

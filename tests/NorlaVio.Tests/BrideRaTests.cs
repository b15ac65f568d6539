/*
 * Checks that GlobalProcs.UpdateGlobals fills the static server, database, user and password
 * settings with the values the test run's configuration gives.
 */
using BrideRa.BusinessTier.BusinessEntities;
using Xunit;

namespace NorlaVio.Tests
{
    public class BrideRaTests
    {
        [Fact]
        public void UpdateGlobalsReadsTheDatabaseSettingsFromAppSettings()
        {
            GlobalProcs.UpdateGlobals();
            Assert.Equal("127.0.0.1", GlobalProcs.gstrServerName);
            Assert.Equal("NorlaVio", GlobalProcs.gstrDatabaseName);
            Assert.Equal("sa", GlobalProcs.gstrDatabaseUserID);
            Assert.Equal("test", GlobalProcs.gstrDatabasePassword);
        }
    }
}

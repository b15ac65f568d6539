/*
 * Builds NorlaVioMain and walks its MenuStrip through Control Files and then Configurations to
 * reach the Permissions item. The item is clicked through the BarItem held in its Tag.
 * Screens.Closing collects what that click opens. One test runs as admin; the other clears the
 * permission and security-level globals and restores them afterwards.
 */
using System;
using System.Linq;
using System.Windows.Forms;
using DevExpress.XtraBars;
using Xunit;

namespace NorlaVio.Tests
{
    /// <summary>The main window's menus (011 NorlaVioMain), built as the program builds them, without logging in.</summary>
    [Collection("NorlaVio screens")]
    public class MainWindowTests
    {
        [Fact]
        public void ConfigurationsMenuOpensThePermissionsBesidePreferences()
        {
            // The Permissions item is gated like Preferences; the first user (admin) may open it.
            Screens.LogInAsAdmin();
            using (var main = new NorlaVioMain())
            {
                var configurations = Screens.All(main).OfType<MenuStrip>().SelectMany(m => m.Items.OfType<ToolStripMenuItem>())
                    .Single(i => i.Text == "Control Files").DropDownItems.OfType<ToolStripMenuItem>().Single(i => i.Text == "Configurations");
                var captions = configurations.DropDownItems.Cast<ToolStripItem>().Select(i => i.Text).ToList();
                // Permissions must come immediately after Preferences in the Configurations
                // submenu.
                Assert.Equal(captions.IndexOf("Preferences") + 1, captions.IndexOf("Permissions"));

                // The menu item's Tag holds the bar item, and clicking that runs the same handler
                // as the menu.
                var permissions = (BarItem)configurations.DropDownItems.Cast<ToolStripItem>().Single(i => i.Text == "Permissions").Tag;
                // Expects only the CRUDPermissions form to open.
                Assert.Equal(new[] { "CRUDPermissions" }, Screens.Closing(() => permissions.PerformClick()));
            }
        }

        [Fact]
        public void PermissionsAreRefusedToAUserWithoutSetupRights()
        {
            // The globals are saved so the finally block can restore them for the other tests in
            // the collection.
            var rights = NorlaVio.BusinessLogicLayer.GlobalVars.gcEffectivePermissions;
            int level = NorlaVio.BusinessLogicLayer.GlobalVars.gintSecurityLevel;
            NorlaVio.BusinessLogicLayer.GlobalVars.gcEffectivePermissions = 0;
            NorlaVio.BusinessLogicLayer.GlobalVars.gintSecurityLevel = 0;
            try
            {
                using (var main = new NorlaVioMain())
                {
                    var permissions = (BarItem)Screens.All(main).OfType<MenuStrip>().SelectMany(m => m.Items.OfType<ToolStripMenuItem>())
                        .Single(i => i.Text == "Control Files").DropDownItems.OfType<ToolStripMenuItem>().Single(i => i.Text == "Configurations")
                        .DropDownItems.Cast<ToolStripItem>().Single(i => i.Text == "Permissions").Tag;
                    // With no rights and level 0, the click shows one refusal message instead of
                    // the form.
                    Assert.Equal(new[] { "Small problem: You do not have permission to use this module" }, Screens.Closing(() => permissions.PerformClick()));
                }
            }
            finally
            {
                NorlaVio.BusinessLogicLayer.GlobalVars.gcEffectivePermissions = rights;
                NorlaVio.BusinessLogicLayer.GlobalVars.gintSecurityLevel = level;
            }
        }
    }
}

/*
 * Starts the application: it sets a global testing flag from the command line, enables DevExpress
 * skinning and Windows visual styles, and then runs the main form's message loop.
 */
using System;
using System.Windows.Forms;
using DevExpress.Skins;
using DevExpress.LookAndFeel;
using NorlaVio.UserInterface;
using NorlaVio.BusinessEntities;
using NorlaVio.BusinessLogicLayer;
using DevExpress.XtraEditors;
using NorlaVio.Import;

namespace NorlaVio
{
    static class Program
    {
        /// <summary>
        /// The main entry point for the application.
        /// </summary>
        [STAThread]
        static void Main(string[] args)
        {
            // Any argument at all, whatever its value, switches testing mode on. Only a launch
            // with no arguments leaves it off.
            if (args.Length == 0)
                GlobalVars.gbTesting = false;
            else
                GlobalVars.gbTesting = true;

            // Skins are registered before any form exists, so the main form and its grids can use
            // the bonus skins when they are created.
            DevExpress.UserSkins.BonusSkins.Register();
            DevExpress.XtraGrid.LookAndFeel.GridViewOptionsPaint.BonusSkinsEnabled = DevExpress.Utils.DefaultBoolean.True;
            SkinManager.EnableFormSkins();

            Application.EnableVisualStyles();
            // SetCompatibleTextRenderingDefault must run before the first window is created, which
            // is why it comes before constructing NorlaVioMain.
            Application.SetCompatibleTextRenderingDefault(false);

            NorlaVioMain wmMain = new NorlaVioMain();
            // Run blocks until the main form closes, and closing it ends the application.
            Application.Run(wmMain);
        }
    }
}

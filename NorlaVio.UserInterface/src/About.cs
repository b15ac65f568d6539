/*
 * Builds a fixed-size dialog of four labels and an OK button in code, then fills the labels when
 * the form loads. The constructor only positions the controls and hooks Load. The texts therefore
 * show the product name and version, and the shared global trading, server and database values, as
 * they stand when the dialog is first shown.
 */
using System;
using System.Drawing;
using System.Reflection;
using System.Windows.Forms;
using DevExpress.XtraEditors;

namespace NorlaVio.UserInterface
{
    /// <summary>
    /// About box: the program's name and version, the registered trading name and the database
    /// in use.
    /// </summary>
    public class About : XtraForm
    {
        private readonly LabelControl lblProduct = new LabelControl();
        private readonly LabelControl lblVersion = new LabelControl();
        private readonly LabelControl lblRegistered = new LabelControl();
        private readonly LabelControl lblDatabase = new LabelControl();
        private readonly SimpleButton btnOK = new SimpleButton();

        public About()
        {
            this.Text = "About NorlaVio";
            this.FormBorderStyle = FormBorderStyle.FixedDialog;
            this.MaximizeBox = false;
            this.MinimizeBox = false;
            this.StartPosition = FormStartPosition.CenterParent;
            this.ClientSize = new Size(360, 170);
            lblProduct.Location = new Point(20, 20);
            lblVersion.Location = new Point(20, 50);
            lblRegistered.Location = new Point(20, 75);
            lblDatabase.Location = new Point(20, 100);
            btnOK.Text = "OK";
            btnOK.Location = new Point(265, 130);
            // Setting DialogResult lets the button end a modal ShowDialog call with OK, and
            // AcceptButton makes the Enter key do the same.
            btnOK.DialogResult = DialogResult.OK;
            this.AcceptButton = btnOK;
            this.Controls.AddRange(new Control[] { lblProduct, lblVersion, lblRegistered, lblDatabase, btnOK });
            this.Load += new EventHandler(this.About_Load);
        }

        private void About_Load(object sender, EventArgs e)
        {
            lblProduct.Text = Application.ProductName;
            lblVersion.Text = "Version " + Application.ProductVersion;
            lblRegistered.Text = "Registered to: " + BusinessLogicLayer.GlobalVars.gstrTradingAs;
            // Server and database are joined with a slash, and an empty or null global value
            // leaves its side of the slash blank.
            lblDatabase.Text = "Database: " + BusinessLogicLayer.GlobalVars.gstrServerName + " / " + BusinessLogicLayer.GlobalVars.gstrDatabaseName;
        }
    }
}

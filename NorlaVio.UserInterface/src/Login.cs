using System;
using System.Drawing;
using System.Windows.Forms;
using DevExpress.XtraEditors;

using BrideRa.BusinessTier.BusinessEntities;
using NorlaVio.BusinessEntities;
using NorlaVio.BusinessLogicLayer;

namespace NorlaVio.UserInterface
{
    /// <summary>
    /// The login dialog the main window shows at start. It connects to the database named in the
    /// program's appSettings, checks the user name and password, fills GlobalVars and counts the
    /// login against the licensed users. OK: logged in. Abort: the licensed user count is full.
    /// Cancel: the user gave up. A wrong user name or password keeps the dialog open.
    /// </summary>
    public class Login : XtraForm
    {
        private readonly LabelControl lblUserName = new LabelControl();
        private readonly LabelControl lblPassword = new LabelControl();
        internal readonly TextEdit txtUserName = new TextEdit();
        internal readonly TextEdit txtPassword = new TextEdit();
        internal readonly SimpleButton btnOK = new SimpleButton();
        private readonly SimpleButton btnCancel = new SimpleButton();

        public Login(Form owner)
        {
            this.Owner = owner;
            this.Text = "NorlaVio Login";
            this.FormBorderStyle = FormBorderStyle.FixedDialog;
            this.MaximizeBox = false;
            this.MinimizeBox = false;
            this.StartPosition = FormStartPosition.CenterScreen;
            this.ClientSize = new Size(300, 130);
            lblUserName.Text = "User name:";
            lblUserName.Location = new Point(15, 20);
            txtUserName.Location = new Point(100, 17);
            txtUserName.Size = new Size(180, 20);
            lblPassword.Text = "Password:";
            lblPassword.Location = new Point(15, 52);
            txtPassword.Location = new Point(100, 49);
            txtPassword.Size = new Size(180, 20);
            txtPassword.Properties.PasswordChar = '*';
            btnOK.Text = "OK";
            btnOK.Location = new Point(100, 90);
            btnOK.Click += new EventHandler(this.btnOK_Click);
            btnCancel.Text = "Cancel";
            btnCancel.Location = new Point(205, 90);
            btnCancel.DialogResult = DialogResult.Cancel;
            this.AcceptButton = btnOK;
            this.CancelButton = btnCancel;
            this.Controls.AddRange(new Control[] { lblUserName, txtUserName, lblPassword, txtPassword, btnOK, btnCancel });

            Connect();
        }

        /// <summary>
        /// Builds the connection string from appSettings (ServerName, DatabaseName, UserName,
        /// Password) for the NorlaVio and Arrow data layers.
        /// </summary>
        private static void Connect()
        {
            GlobalProcs.UpdateGlobals();
            string connection = string.Format("Data Source={0};Initial Catalog={1};User ID={2};Password={3}",
                GlobalProcs.gstrServerName, GlobalProcs.gstrDatabaseName, GlobalProcs.gstrDatabaseUserID, GlobalProcs.gstrDatabasePassword);
            DataConnection.DefaultConnectionString = connection;
            Arrow.BusinessLogicLayer.DataConnection.ConnectionString = connection;
            GlobalVars.gstrServerName = GlobalProcs.gstrServerName;
            GlobalVars.gstrDatabaseName = GlobalProcs.gstrDatabaseName;
        }

        private void btnOK_Click(object sender, EventArgs e)
        {
            if (!Employees.Authenticate(txtUserName.Text.Trim(), txtPassword.Text))
            {
                XtraMessageBox.Show("The user name or password is not correct, or the user is not active.", "Login");
                txtPassword.Text = string.Empty;
                txtPassword.Focus();
                return;
            }

            // The login is counted against the licensed users before anything else is set.
            if (NorlaVio_Sys.UpdateLoginCount(true) == -1)
            {
                this.DialogResult = DialogResult.Abort;
                return;
            }

            NorlaVio.BusinessEntities.Employee employee = Employees.FindByUsernamePassword(txtUserName.Text.Trim(), txtPassword.Text);
            GlobalVars.gintUserID = employee.ID;
            GlobalVars.gstrUser = employee.AKA;
            GlobalVars.gstrUserCode = employee.EmpCode;
            GlobalVars.gintSecurityLevel = employee.SecurityLevel;
            GlobalVars.gcEffectivePermissions = Employees.FindEffectivePermissions(employee);
            GlobalVars.gstrTradingAs = Convert.ToString(NorlaVio_Prefs.GetField(BusinessEntities.Constants.NorlaVio_PrefFields.TradingAs));
            this.DialogResult = DialogResult.OK;
        }
    }
}

using System;
using System.Data.SqlClient;
using System.Windows.Forms;
using DevExpress.XtraEditors;

namespace NorlaVio.UserInterface
{
    /// <summary>
    /// This class Is used to browse Job information
    /// </summary>
    public partial class BrowseJobs2 : DevExpress.XtraEditors.XtraForm
    {
        public string layoutFile;
          /// <summary>
          /// This must run in order for the BrowseJobs Object to display Job information.
          /// </summary>
        public BrowseJobs2()
        {
            // Creates the job panel docked to fill the whole window.
            InitializeComponent();

        }

        
        private void BrowseJobs2_Load(object sender, EventArgs e)
        {

        }
        /// <summary>
        /// With no control box shown, this is how the form shuts itself; it disposes the designer
        /// components and hosted panel first, then runs the base close.
        /// </summary>
        protected void Close()
        {
            this.Dispose(true);
            base.Close();
        }
    }
}

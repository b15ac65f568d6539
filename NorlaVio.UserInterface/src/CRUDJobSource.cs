/*
 * Edits the description of one job source in a BaseCRUD-derived form with a single text box.
 * RefreshData uses the constructor's id to fetch the entity and bind it. BindDataToControls and
 * GetDataFromControls move Description between the entity and the text box, and LockControls sets
 * that box's ReadOnly flag. Add opens another instance modally, and edit unlocks the box and
 * audits. Delete confirms, audits only when JobSources.Delete reports success, and then closes.
 * Save reads the box back before calling JobSources.Save.
 */
using System;
using System.ComponentModel;
using System.Windows.Forms;
using NorlaVio.Presentation.PE;
using NorlaVio.Presentation.PL;
using NorlaVio.BusinessEntities;
using NorlaVio.BusinessLogicLayer;
using DevExpress.XtraEditors;

namespace NorlaVio.UserInterface
{
    public partial class CRUDJobSource : BaseCRUD
    {
        private JobSource _JobSource;

        /// <summary>
        /// The getter creates an empty JobSource whenever the field is null, so Description can be
        /// read or written before a record is loaded.
        /// </summary>
        public JobSource JobSource
        {
            get
            {
                if (_JobSource == null)
                {
                    _JobSource = new JobSource();
                }
                return _JobSource;
            }
            set { _JobSource = value; }
        }

        
        public CRUDJobSource(Int32 id)
            : base()
        {
            InitializeComponent();

            this.u = id;
        }

        #region "Events"

        private void CRUDJobSource_Load(object sender, EventArgs e)
        {
            LoadForm();
        }


        #endregion


        #region Methods

        public override void RefreshData()
        {
            // If null comes back, the property read on the next line substitutes a new empty
            // JobSource.
            JobSource = JobSources.FindByID(u);
            bsJobSource.DataSource = JobSource;
        }

        protected override void btnAdd_ItemClick(object sender, DevExpress.XtraBars.ItemClickEventArgs e)
        {
            AddRecord();

            // The new instance gets id 0 and is disposed by the using block once its modal dialog
            // closes.
            using (CRUDJobSource f = new CRUDJobSource(0))
            {
                f.ShowDialog();
            }
        }

        protected override void btnEdit_ItemClick(object sender, DevExpress.XtraBars.ItemClickEventArgs e)
        {
            EditRecord();
            LockControls(false);
            Utils.UpdateAudit("Edit JobSource: " + JobSource.Description);
        }

        protected override void btnDelete_ItemClick(object sender, DevExpress.XtraBars.ItemClickEventArgs e)
        {
            // Runs before the confirmation, so it is reached even when the answer is No; Button2
            // makes No the default.
            DeleteRecord();
            if (XtraMessageBox.Show
            (
                          "Are you sure you want to delete this Job Source?",
                          "Are you sure",
                          MessageBoxButtons.YesNo,
                          MessageBoxIcon.Question,
                          MessageBoxDefaultButton.Button2) == DialogResult.Yes)
            {

                // A false result skips the audit entry, but the form still closes.
                if (JobSources.Delete(JobSource))
                {
                    Utils.UpdateAudit("Delete Job Source: " + JobSource.Description);
                }
                CloseForm();
            }

        }

        protected override void btnSave_ItemClick(object sender, DevExpress.XtraBars.ItemClickEventArgs e)
        {
            GetDataFromControls();

            // A local is needed because a property cannot be passed by ref.
            JobSource q = JobSource;

            JobSources.Save(ref q);
            Save();
        }

        protected override void LockControls(Boolean boolLock)
        {
            // The designer starts this box read-only, and this override is what changes that flag.
            txtJobSource.Properties.ReadOnly = boolLock;
            base.LockControls(boolLock);
        }

        protected override void BindDataToControls()
        {
            txtJobSource.Text = JobSource.Description;

            base.BindDataToControls();
        }

        protected override void GetDataFromControls()
        {
            JobSource.Description = txtJobSource.Text;

            base.GetDataFromControls();
        }
        #endregion
    }
}

/*
 * Edits one job response record in a BaseCRUD-derived form. The id from the constructor is looked
 * up in RefreshData. The entity's ResponseName, ResponseDuration and ResponseTag are copied to and
 * from a text box, a spin editor and a second text box, and LockControls toggles all three editors
 * together. Add opens another instance modally, edit unlocks the editors and audits, and delete
 * asks for confirmation and closes. Save reads the controls back before handing the entity to
 * JobResponses.Save. None of these handlers checks a permission.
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
    public partial class CRUDJobResponse : BaseCRUD
    {
        private JobResponse _JobResponse;

        /// <summary>
        /// Lazily creates an empty JobResponse, so the getter never returns null, even after null
        /// is assigned.
        /// </summary>
        public JobResponse JobResponse
        {
            get
            {
                if (_JobResponse == null)
                {
                    _JobResponse = new JobResponse();
                }
                return _JobResponse;
            }
            set { _JobResponse = value; }
        }

        
        public CRUDJobResponse(Int32 id)
            : base()
        {
            InitializeComponent();

            // The id is kept in u, which RefreshData passes to FindByID.
            this.u = id;
        }

        #region "Events"

        private void CRUDJobResponse_Load(object sender, EventArgs e)
        {
            LoadForm();
        }


        #endregion


        #region Methods

        public override void RefreshData()
        {
            // A null result from FindByID is replaced by a fresh entity when the next line reads
            // the property.
            JobResponse = JobResponses.FindByID(u);
            bsJobResponse.DataSource = JobResponse;
        }

        protected override void btnAdd_ItemClick(object sender, DevExpress.XtraBars.ItemClickEventArgs e)
        {
            AddRecord();

            // The new instance gets id 0, and the using block disposes it when its modal dialog
            // closes.
            using (CRUDJobResponse f = new CRUDJobResponse(0))
            {
                f.ShowDialog();
            }
        }

        protected override void btnEdit_ItemClick(object sender, DevExpress.XtraBars.ItemClickEventArgs e)
        {
            EditRecord();
            LockControls(false);
            Utils.UpdateAudit("Edit Job Response: " + JobResponse.ResponseName);
        }

        protected override void btnDelete_ItemClick(object sender, DevExpress.XtraBars.ItemClickEventArgs e)
        {


            // Button2 is the default, so Enter answers No and nothing is deleted.
            if (XtraMessageBox.Show
            (
                          "Are you sure you want to delete this Job Response?",
                          "Are you sure",
                          MessageBoxButtons.YesNo,
                          MessageBoxIcon.Question,
                          MessageBoxDefaultButton.Button2
            ) == DialogResult.Yes)
            {

                // The boolean returned by Delete decides only whether the audit entry is written;
                // after a Yes the form closes either way.
                if (JobResponses.Delete(JobResponse))
                {
                    Utils.UpdateAudit("Delete Job Response: " + JobResponse.ResponseName);
                }
                CloseForm();
            }
        }

        protected override void btnSave_ItemClick(object sender, DevExpress.XtraBars.ItemClickEventArgs e)
        {
            GetDataFromControls();

            // Passed through a local because a property cannot be a ref argument.
            JobResponse q = JobResponse;

            JobResponses.Save(ref q);
            Save();
        }

        protected override void LockControls(Boolean boolLock)
        {
            txtResponseName.Properties.ReadOnly = boolLock;
            spinResponseDuration.Properties.ReadOnly = boolLock;
            // txtResponseTag is hidden by the designer, yet it is locked and unlocked with the
            // visible editors and still carries ResponseTag in both directions.
            txtResponseTag.Properties.ReadOnly = boolLock;
            base.LockControls(boolLock);
        }

        protected override void BindDataToControls()
        {
            txtResponseName.Text = JobResponse.ResponseName;
            // The spin editor works in decimal, so the duration is converted on the way in here
            // and again on the way back in GetDataFromControls.
            spinResponseDuration.Value = Convert.ToDecimal(JobResponse.ResponseDuration);
            txtResponseTag.Text = JobResponse.ResponseTag;

            base.BindDataToControls();
        }

        protected override void GetDataFromControls()
        {
            JobResponse.ResponseName = txtResponseName.Text;
            JobResponse.ResponseDuration = Convert.ToDecimal(spinResponseDuration.Value);
            JobResponse.ResponseTag = txtResponseTag.Text;

            base.GetDataFromControls();
        }
        #endregion
    }
}

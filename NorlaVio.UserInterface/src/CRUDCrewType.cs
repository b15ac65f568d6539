/*
 * Shows and edits one crew type record whose id is passed to the constructor and kept in
 * KeyFieldValue. RefreshData loads the record through the business layer and binds it, while
 * BindDataToControls and GetDataFromControls copy Description between the entity and the text box.
 * The toolbar handlers pair the inherited record actions with business-layer calls and write an
 * audit entry after them.
 */
using System;
using System.ComponentModel;
using System.Windows.Forms;

namespace NorlaVio.UserInterface
{
    public partial class CRUDCrewType : BaseCRUD
    {
        private NorlaVio.BusinessEntities.CrewType _CrewType;

        public NorlaVio.BusinessEntities.CrewType CrewType
        {
            get
            {
                if (_CrewType == null)
                {
                    _CrewType = new NorlaVio.BusinessEntities.CrewType();
                }
                return _CrewType;
            }
            set
            {
                _CrewType = value;
            }
        }

        public CRUDCrewType(int id)
        {
            InitializeComponent();
            this.KeyFieldValue = id;
        }

        private void CRUDCrewType_Load(object sender, EventArgs e)
        {
            this.LoadForm();
        }

        public override void RefreshData()
        {
            CrewType = NorlaVio.BusinessLogicLayer.CrewTypes.FindByID(KeyFieldValue);
            this.bsCrewType.DataSource = CrewType;
        }

        protected override void btnAdd_ItemClick(object sender, DevExpress.XtraBars.ItemClickEventArgs e)
        {
            this.AddRecord();
            // Opens a separate modal instance with key value 0, disposed once the dialog closes.
            using (CRUDCrewType frmCrewType = new CRUDCrewType(0)) { frmCrewType.ShowDialog(); }
        }

        protected override void btnEdit_ItemClick(object sender, DevExpress.XtraBars.ItemClickEventArgs e)
        {
            this.EditRecord();
            // The audit is written every time, with no success check.
            NorlaVio.BusinessLogicLayer.Utils.UpdateAudit("Edit CrewType: " + this.CrewType.Description);
        }

        protected override void btnDelete_ItemClick(object sender, DevExpress.XtraBars.ItemClickEventArgs e)
        {
            this.DeleteRecord();
            // Button2 makes No the default answer; the form closes after Yes whether or not the
            // delete succeeded.
            if (DevExpress.XtraEditors.XtraMessageBox.Show("Are you sure you want to delete this CrewType?", "Are you sure", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button2) == DialogResult.Yes)
            {
                if (NorlaVio.BusinessLogicLayer.CrewTypes.Delete(this.CrewType))
                {
                    NorlaVio.BusinessLogicLayer.Utils.UpdateAudit("Delete Crew Type: " + CrewType.Description);
                }
                this.CloseForm();
            }
        }

        protected override void btnSave_ItemClick(object sender, DevExpress.XtraBars.ItemClickEventArgs e)
        {
            this.GetDataFromControls();
            // Save takes a ref, so a local copy is passed; any object Save assigns to it is not
            // stored back into CrewType.
            NorlaVio.BusinessEntities.CrewType crewType = this.CrewType;
            // The audit is written only when Save returns true, but the inherited Save always runs
            // afterwards.
            if (NorlaVio.BusinessLogicLayer.CrewTypes.Save(ref crewType))
            {
                NorlaVio.BusinessLogicLayer.Utils.UpdateAudit("Save Crew Type: " + this.CrewType.Description);
            }
            this.Save();
        }

        protected override void LockControls(bool boolLock)
        {
            this.txtDescription.Properties.ReadOnly = boolLock;
            base.LockControls(boolLock);
        }

        protected override void BindDataToControls()
        {
            this.txtDescription.Text = this.CrewType.Description;
            base.BindDataToControls();
        }

        protected override void GetDataFromControls()
        {
            this.CrewType.Description = this.txtDescription.Text;
            base.GetDataFromControls();
        }
    }
}

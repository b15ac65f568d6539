/*
 * Displays a single safety control hierarchy entry in a BaseCRUD-derived DevExpress form, and
 * handles the toolbar's add, edit, delete and save actions. The constructor stores the id, and
 * RefreshData later loads the matching entity from the business logic layer into the binding
 * source. Values move between the entity's ID, ControlCode and Description fields and the editors
 * through BindDataToControls and GetDataFromControls. The save and delete handlers pair those
 * copies with the business-layer calls and an audit entry.
 */
using System;
using System.ComponentModel;
using System.Windows.Forms;
using DevExpress.XtraEditors;
using DevExpress.XtraWizard;
using NorlaVio.BusinessEntities;
using NorlaVio.BusinessLogicLayer;
using DevExpress.XtraBars;
using DevExpress.XtraGrid.Columns;
using DevExpress.XtraGrid.Views.Grid;
using DevExpress.XtraEditors.Controls;
using DevExpress.XtraEditors.Repository;

namespace NorlaVio.UserInterface
{
    public partial class CRUDSafetyControlHierarchy : BaseCRUD
    {
        /// <summary>
        /// This is the key passed in by the caller, and RefreshData only uses it as the argument to
        /// FindByID.
        /// </summary>
        private int intID;
        private NorlaVio.BusinessEntities.SafetyControlHierarchy _SafetyControlHierarchy;
        /// <summary>
        /// Reading this property always gives an entity: a null field is replaced with a new empty
        /// one, including right after RefreshData assigns a null lookup result.
        /// </summary>
        public NorlaVio.BusinessEntities.SafetyControlHierarchy SafetyControlHierarchy
        {
            get
            {
                if (_SafetyControlHierarchy == null)
                {
                    _SafetyControlHierarchy = new NorlaVio.BusinessEntities.SafetyControlHierarchy();
                }
                return _SafetyControlHierarchy;
            }
            set { _SafetyControlHierarchy = value; }
        }        

        public CRUDSafetyControlHierarchy(int id)
        {
            InitializeComponent();
            intID = id;
        }

        private void CRUDSafetyControlHierarchy_Load(object sender, EventArgs e)
        {
            LoadForm();
        }

        public override void RefreshData()
        {
            SafetyControlHierarchy = NorlaVio.BusinessLogicLayer.SafetyControlHierarchy.FindByID(intID);
            bsSafetyControlHierarchy.DataSource = SafetyControlHierarchy;            
        }

        protected override void btnAdd_ItemClick(object sender, ItemClickEventArgs e)
        {
            AddRecord();
            // The add button opens a separate modal copy of this form with id 0 and disposes it
            // when the dialog returns.
            using (CRUDSafetyControlHierarchy cSafetyControlHierarchy = new CRUDSafetyControlHierarchy(0))
            {
                cSafetyControlHierarchy.ShowDialog();
            }
        }

        protected override void btnEdit_ItemClick(object sender, ItemClickEventArgs e)
        {   
            EditRecord();            
			// All three editors start as read-only, as the designer sets them. Unlocking them here
			// is what lets the user change the record.
			LockControls(false);            		
			Utils.UpdateAudit("Edit SafetyControlHierarchy: " + SafetyControlHierarchy.Description);
        }

        protected override void btnDelete_ItemClick(object sender, ItemClickEventArgs e)
        {
            DeleteRecord();
            // No is the default button, so an accidental Enter does not delete. The delete, the
            // audit entry and CloseForm all depend on Yes.
            if (MessageBox.Show("Are you sure you want to delete this SafetyControlHierarchy?", "Are you sure", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button2) == DialogResult.Yes)
            {
                NorlaVio.BusinessLogicLayer.SafetyControlHierarchy.Delete(SafetyControlHierarchy);                
                Utils.UpdateAudit("Delete SafetyControlHierarchy: " + SafetyControlHierarchy.Description);
                CloseForm();
            }
        }

        protected override void btnSave_ItemClick(object sender, ItemClickEventArgs e)
        {
            // This copies the edited text into the entity before Save, because otherwise the stale
            // bound values would be persisted.
            GetDataFromControls();            
            // A ref argument cannot be a property, so the entity is handed to Save through this
            // local.
            NorlaVio.BusinessEntities.SafetyControlHierarchy cSafetyControlHierarchy = SafetyControlHierarchy;
            NorlaVio.BusinessLogicLayer.SafetyControlHierarchy.Save(ref cSafetyControlHierarchy);
            Utils.UpdateAudit("Save SafetyControlHierarchy: " + SafetyControlHierarchy.Description);
            Save();
        }

        protected override void LockControls(bool boolLock)
        {
            spinID.Properties.ReadOnly = boolLock;
            txtControlCode.Properties.ReadOnly = boolLock;
            txtDescription.Properties.ReadOnly = boolLock;
            base.LockControls(boolLock);
        }

        protected override void BindDataToControls()
        {
            spinID.EditValue = SafetyControlHierarchy.ID;
            txtControlCode.Text = SafetyControlHierarchy.ControlCode;
            txtDescription.Text = SafetyControlHierarchy.Description;
            base.BindDataToControls();
        }

        protected override void GetDataFromControls()
        {
            // The spin holds a decimal. Convert.ToInt32 maps 12m to 12, and a null EditValue to 0.
            SafetyControlHierarchy.ID = Convert.ToInt32(spinID.EditValue);
            SafetyControlHierarchy.ControlCode = txtControlCode.Text;
            SafetyControlHierarchy.Description = txtDescription.Text;
            base.GetDataFromControls();
        }
    }
}

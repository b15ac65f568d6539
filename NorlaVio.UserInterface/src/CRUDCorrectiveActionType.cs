/*
 * Shows one corrective action type record in a DevExpress form derived from BaseCRUD, and lets the
 * toolbar edit, save, delete or add records. The id given to the constructor is kept until
 * RefreshData fetches the entity through the business logic layer and sets it as the binding
 * source's data. BindDataToControls and GetDataFromControls copy ID, ActionCode and Description
 * between that entity and the three editors.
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
    public partial class CRUDCorrectiveActionType : BaseCRUD
    {
        private int intID;
        private NorlaVio.BusinessEntities.CorrectiveActionType _CorrectiveActionType;
        /// <summary>
        /// The getter creates an empty entity when the backing field is null, so reads never return
        /// null. If FindByID yields null, the next read hands back a fresh empty entity instead.
        /// </summary>
        public NorlaVio.BusinessEntities.CorrectiveActionType CorrectiveActionType
        {
            get
            {
                if (_CorrectiveActionType == null)
                {
                    _CorrectiveActionType = new NorlaVio.BusinessEntities.CorrectiveActionType();
                }
                return _CorrectiveActionType;
            }
            set { _CorrectiveActionType = value; }
        }        

        public CRUDCorrectiveActionType(int id)
        {
            InitializeComponent();
            intID = id;
        }

        private void CRUDCorrectiveActionType_Load(object sender, EventArgs e)
        {
            LoadForm();
        }

        public override void RefreshData()
        {
            CorrectiveActionType = NorlaVio.BusinessLogicLayer.CorrectiveActionType.FindByID(intID);
            bsCorrectiveActionType.DataSource = CorrectiveActionType;            
        }

        protected override void btnAdd_ItemClick(object sender, ItemClickEventArgs e)
        {
            AddRecord();
            // Opens another instance of this form with id 0 as a modal dialog. The using block
            // disposes that form once the dialog closes.
            using (CRUDCorrectiveActionType cCorrectiveActionType = new CRUDCorrectiveActionType(0))
            {
                cCorrectiveActionType.ShowDialog();
            }
        }

        protected override void btnEdit_ItemClick(object sender, ItemClickEventArgs e)
        {   
            EditRecord();            
			// The designer makes all editors read-only, so only this unlock lets the user type
			// changes.
			LockControls(false);            		
			Utils.UpdateAudit("Edit CorrectiveActionType: " + CorrectiveActionType.Description);
        }

        protected override void btnDelete_ItemClick(object sender, ItemClickEventArgs e)
        {
            DeleteRecord();
            // Button2 makes No the default, so pressing Enter keeps the record. Delete, audit and
            // CloseForm run only after Yes.
            if (MessageBox.Show("Are you sure you want to delete this CorrectiveActionType?", "Are you sure", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button2) == DialogResult.Yes)
            {
                NorlaVio.BusinessLogicLayer.CorrectiveActionType.Delete(CorrectiveActionType);                
                Utils.UpdateAudit("Delete CorrectiveActionType: " + CorrectiveActionType.Description);
                CloseForm();
            }
        }

        protected override void btnSave_ItemClick(object sender, ItemClickEventArgs e)
        {
            // Editor values must reach the entity first, or Save would write the values that were
            // last bound.
            GetDataFromControls();            
            // C# cannot pass a property by ref, so the entity goes through a local variable.
            NorlaVio.BusinessEntities.CorrectiveActionType cCorrectiveActionType = CorrectiveActionType;
            NorlaVio.BusinessLogicLayer.CorrectiveActionType.Save(ref cCorrectiveActionType);
            Utils.UpdateAudit("Save CorrectiveActionType: " + CorrectiveActionType.Description);
            Save();
        }

        protected override void LockControls(bool boolLock)
        {
            spinID.Properties.ReadOnly = boolLock;
            txtActionCode.Properties.ReadOnly = boolLock;
            txtDescription.Properties.ReadOnly = boolLock;
            base.LockControls(boolLock);
        }

        protected override void BindDataToControls()
        {
            spinID.EditValue = CorrectiveActionType.ID;
            txtActionCode.Text = CorrectiveActionType.ActionCode;
            txtDescription.Text = CorrectiveActionType.Description;
            base.BindDataToControls();
        }

        protected override void GetDataFromControls()
        {
            // Convert.ToInt32 turns the spin's decimal into an int, so 7m becomes 7. A null
            // EditValue becomes 0.
            CorrectiveActionType.ID = Convert.ToInt32(spinID.EditValue);
            CorrectiveActionType.ActionCode = txtActionCode.Text;
            CorrectiveActionType.Description = txtDescription.Text;
            base.GetDataFromControls();
        }
    }
}

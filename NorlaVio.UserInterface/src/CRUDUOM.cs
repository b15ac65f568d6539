/*
 * Shows one unit-of-measure record in a dialog with a code box and a description box, and
 * overrides the BaseCRUD toolbar handlers for add, edit, delete and save. RefreshData loads the
 * record for RecordID through UOMs.FindByID. BindDataToControls and GetDataFromControls copy the
 * two strings between the UOM object and the editors, because the editors have no bindings. Edits,
 * successful deletes and successful saves are each logged through Utils.UpdateAudit with the
 * description.
 */
using System;
using System.Windows.Forms;
using DevExpress.XtraEditors;
using DevExpress.XtraEditors.Repository;
using NorlaVio.BusinessEntities;
using NorlaVio.BusinessLogicLayer;
using DevExpress.XtraBars;

namespace NorlaVio.UserInterface
{
	public partial class CRUDUOM : BaseCRUD
	{
        /// <summary>
        /// Null until the UOM property is first used.
        /// </summary>
        private UOM _UOM;

        #region properties
        public UOM UOM
        {
            get
            {
                // On first read, or after null was assigned, an empty UOM is created, so the
                // property never yields null.
                if (_UOM == null)
                    _UOM = new UOM();
                return _UOM;
            }
            set
            {
                _UOM = value;
            }
        }
        #endregion!properties

        #region constructor
		public CRUDUOM(int id)
		{
			InitializeComponent();
            // RefreshData uses this value as the FindByID key; the add handler passes 0.
            this.RecordID = id;
		}
        #endregion!constructor

		#region methods - base
        public override void RefreshData()
        {
            // If FindByID yields null, the getter read on the next line substitutes an empty UOM
            // before it reaches bsUOM.
            this.UOM = UOMs.FindByID(this.RecordID);
            this.bsUOM.DataSource = this.UOM;
        }
		#endregion!methods - base

        #region events
		private void CRUDUOM_Load(object sender, EventArgs e)
		{
            this.LoadForm();
		}
        #endregion!events

        #region toolbar events
        protected override void btnAdd_ItemClick(object sender, ItemClickEventArgs e)
        {
            this.AddRecord();
            // A new modal instance with id 0, disposed by the using block once ShowDialog returns.
            using (CRUDUOM x = new CRUDUOM(0))
            {
                x.ShowDialog();
            }
        }

        protected override void btnEdit_ItemClick(object sender, ItemClickEventArgs e)
        {
            this.EditRecord();
            this.LockControls(false);
            // Logs the description loaded at refresh, since nothing has been edited yet.
            Utils.UpdateAudit("Edit UOM " + this.UOM.UOMDescrip);
        }

        protected override void btnDelete_ItemClick(object sender, ItemClickEventArgs e)
        {
            this.DeleteRecord();
            // Runs after DeleteRecord. With Button2 as the default, pressing Enter answers No.
            if (XtraMessageBox.Show("Are you sure you want to delete this UOM?", "Are you sure", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button2) == DialogResult.Yes)
            {
                // Only a successful delete is audited, but any Yes answer closes the form.
                if (UOMs.Delete(this.UOM))
                {
                    
                    Utils.UpdateAudit("DELETE UOM: " + this.UOM.UOMDescrip);
                }
                this.CloseForm();
            }
        }

        protected override void btnSave_ItemClick(object sender, ItemClickEventArgs e)
        {
            // Pulls the edited code and description into UOM before UOMs.Save reads it.
            this.GetDataFromControls();
            UOM x = UOM; //storing object so we can access updated ID value after save.
            if (UOMs.Save(ref x))
            {
                // x is the reference as it comes back through ref, not the UOM property.
                Utils.UpdateAudit("Save UOM: " + x.UOMDescrip);
            }
            // Runs even when UOMs.Save returns false.
            this.Save();
        }

        protected override void LockControls(bool boolLock)
        {
            // True makes both boxes read-only and false makes them editable.
            this.txtUOMCode.Properties.ReadOnly = boolLock;
            this.txtUOMDescrip.Properties.ReadOnly = boolLock;
            base.LockControls(boolLock);
        }

        protected override void BindDataToControls()
        {
            // Filled by hand; GetDataFromControls mirrors these two assignments.
            this.txtUOMCode.Text = this.UOM.UOMCode;
            this.txtUOMDescrip.Text = this.UOM.UOMDescrip;
            base.BindDataToControls();
        }

        protected override void GetDataFromControls()
        {
            this.UOM.UOMCode = this.txtUOMCode.Text;
            this.UOM.UOMDescrip = this.txtUOMDescrip.Text;
            base.GetDataFromControls();
        }
        #endregion!toolbar events
	}
}

/*
 * Shows one tip record in a dialog with Active and Shown check boxes, a title box and a details
 * memo, and overrides the BaseCRUD toolbar handlers for add, edit, delete and save. RefreshData
 * loads the record for RecordID through Tips.FindByID. BindDataToControls copies its fields into
 * the editors and GetDataFromControls copies them back by hand, because the editors carry no data
 * bindings. LockControls switches the same four editors between read-only and editable, and each
 * completed action writes a line through Utils.UpdateAudit.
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
	public partial class CRUDTip : BaseCRUD
	{
        /// <summary>
        /// Stays null until the Tip getter or setter first runs.
        /// </summary>
        private Tip _Tip;

        #region properties
        public Tip Tip
        {
            get
            {
                // Lazy creation means Tip never returns null: a null that came from FindByID or
                // from the setter is replaced by an empty Tip on the next read.
                if (_Tip == null)
                    _Tip = new Tip();
                return _Tip;
            }
            set
            {
                _Tip = value;
            }
        }
        #endregion!properties

        #region constructor
		public CRUDTip(int id)
		{
			InitializeComponent();
            // RecordID is the key that RefreshData passes to Tips.FindByID; the add handler builds
            // a new form with 0.
            this.RecordID = id;
		}
        #endregion!constructor

		#region methods - base
        public override void RefreshData()
        {
            // The value is stored through the setter and then read back through the getter, so
            // bsTip gets an empty Tip rather than null when no record is found.
            this.Tip = Tips.FindByID(this.RecordID);
            this.bsTip.DataSource = this.Tip;
        }
		#endregion!methods - base

        #region events
		private void CRUDTip_Load(object sender, EventArgs e)
		{
            this.LoadForm();
		}
        #endregion!events

        #region toolbar events
        protected override void btnAdd_ItemClick(object sender, ItemClickEventArgs e)
        {
            this.AddRecord();
            // Opens a second instance of this form with id 0 as a modal dialog; the using block
            // disposes it after ShowDialog returns.
            using (CRUDTip x = new CRUDTip(0))
            {
                x.ShowDialog();
            }
        }

        protected override void btnEdit_ItemClick(object sender, ItemClickEventArgs e)
        {
            this.EditRecord();
            this.LockControls(false);
            // The audit line uses the title as it stood before any edits.
            Utils.UpdateAudit("Edit Tip: " + this.Tip.Title);
        }

        protected override void btnDelete_ItemClick(object sender, ItemClickEventArgs e)
        {
            this.DeleteRecord();
            // DeleteRecord has already run before this prompt. Button2 makes No the default, so
            // pressing Enter does not delete.
            if (XtraMessageBox.Show("Are you sure you want to delete this Tip?", "Are you sure", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button2) == DialogResult.Yes)
            {
                // The audit line is written only when Tips.Delete reports success, but the form
                // closes on any Yes answer.
                if (Tips.Delete(this.Tip))
                {
                    
                    Utils.UpdateAudit("Delete Tip: " + this.Tip.Details);
                }
                this.CloseForm();
            }
        }

        protected override void btnSave_ItemClick(object sender, ItemClickEventArgs e)
        {
            // Must run first so that the Tip object holds the edited values when Tips.Save reads
            // it.
            this.GetDataFromControls();
            Tip x = Tip; //storing object so we can access updated ID value after save.
            if (Tips.Save(ref x))
            {
                // The audit reads x, the reference as it comes back through ref, and not the Tip
                // property.
                Utils.UpdateAudit("Save Tip: " + x.Details);
            }
            // Runs whether or not Tips.Save succeeded.
            this.Save();
        }

        protected override void LockControls(bool boolLock)
        {
            // True makes all four editors read-only and false makes them editable, then
            // base.LockControls runs.
            this.chkActive.Properties.ReadOnly = boolLock;
            this.chkShown.Properties.ReadOnly = boolLock;
            this.txtTitle.Properties.ReadOnly = boolLock;
            this.txtDetails.Properties.ReadOnly = boolLock;
            base.LockControls(boolLock);
        }

        protected override void BindDataToControls()
        {
            // Copied by hand because the editors have no data bindings to bsTip;
            // GetDataFromControls does the reverse.
            this.chkActive.Checked = this.Tip.Active;
            this.chkShown.Checked = this.Tip.Shown;
            this.txtTitle.Text = this.Tip.Title;
            this.txtDetails.Text = this.Tip.Details;
            base.BindDataToControls();
        }

        protected override void GetDataFromControls()
        {
            this.Tip.Active = Convert.ToBoolean(this.chkActive.Checked);
            this.Tip.Shown = Convert.ToBoolean(this.chkShown.Checked);
            this.Tip.Title = this.txtTitle.Text;
            this.Tip.Details = this.txtDetails.Text;
            base.GetDataFromControls();
        }
        #endregion!toolbar events
	}
}

/*
 * Shows and edits one HazardsNOHSC record. RefreshData fetches the record by the id given to the
 * constructor and binds it. BindDataToControls copies its fields into the editors, and
 * GetDataFromControls copies them back before a save. The three control hooks end by calling their
 * base versions. The toolbar handlers write an audit entry after an edit, after a delete that
 * succeeds, and after a save.
 */
using System;
using System.Drawing;
using System.Windows.Forms;
using DevExpress.XtraEditors;
using DevExpress.XtraGrid.Columns;
using DevExpress.XtraGrid.Views.Grid;
using NorlaVio.BusinessEntities;
using NorlaVio.BusinessLogicLayer;

namespace NorlaVio.UserInterface
{
    public partial class CRUDHazardsNOHSC : BaseCRUD
    {
        #region "Data Members"

        private HazardsNOHSC _HazardsNOHSC;
        public HazardsNOHSC HazardsNOHSC
        {
            get
            {
                // Created lazily, so this getter never returns null. If FindByID returns null, the
                // next read yields a new empty record.
                if (_HazardsNOHSC == null) { _HazardsNOHSC = new HazardsNOHSC(); }
                return _HazardsNOHSC;
            }
            set { _HazardsNOHSC = value; }
        }
        #endregion

        public CRUDHazardsNOHSC(int id)
        {
            InitializeComponent();
            // Kept in u, which RefreshData passes to FindByID; the add button builds a form with
            // 0.
            u = id;
        }

        private void CRUDHazardsNOHSC_Load(object sender, EventArgs e)
        {
            LoadForm();
        }

        public override void RefreshData()
        {
            HazardsNOHSC = BusinessLogicLayer.HazardsNOHSCs.FindByID(u);
            // Reads the property again, so the binding source gets either the found record or a
            // fresh empty one.
            bsHazardsNOHSC.DataSource = HazardsNOHSC;
        }

        #region "ToolBar"

        protected override void btnAdd_ItemClick(object sender, DevExpress.XtraBars.ItemClickEventArgs e)
        {
            AddRecord();

            // Adding opens a separate form instance instead of reusing this one.
            CRUDHazardsNOHSC CRUDHazardsNOHSCForm = new CRUDHazardsNOHSC(0);
            CRUDHazardsNOHSCForm.Show();
        }

        protected override void btnEdit_ItemClick(object sender, DevExpress.XtraBars.ItemClickEventArgs e)
        {
            EditRecord();
            Utils.UpdateAudit("Edit Hazards NOHSC: " + HazardsNOHSC.Description);
        }

        protected override void btnDelete_ItemClick(object sender, DevExpress.XtraBars.ItemClickEventArgs e)
        {
            DeleteRecord();
            // Button2 (No) is the default, so pressing Enter cancels. After Yes the form closes
            // whether or not Delete succeeded.
            if (DevExpress.XtraEditors.XtraMessageBox.Show("Are you sure you want to delete this Hazards NOHSC?", "Are you sure", System.Windows.Forms.MessageBoxButtons.YesNo, System.Windows.Forms.MessageBoxIcon.Question, System.Windows.Forms.MessageBoxDefaultButton.Button2) == DialogResult.Yes)
            {
                if (HazardsNOHSCs.Delete(HazardsNOHSC))
                {
                    Utils.UpdateAudit("Delete Hazards NOHSC: " + HazardsNOHSC.Description);
                }
                CloseForm();
            }
        }

        protected override void btnSave_ItemClick(object sender, DevExpress.XtraBars.ItemClickEventArgs e)
        {
            GetDataFromControls();
            
            // Save takes the record by ref, and a property can't be passed by ref, so it goes
            // through a local.
            HazardsNOHSC hazardsNOHSC = HazardsNOHSC;
            HazardsNOHSCs.Save(ref hazardsNOHSC);
            Utils.UpdateAudit("Save Hazards NOHSC: " + HazardsNOHSC.Description);

            base.Save();
        }

        #endregion

        #region "Methods"

        protected override void LockControls(bool boolLock)
        {
            // Sets the description, colour, font and symbol editors from the one lock flag.
            txtDescription.Properties.ReadOnly = boolLock;
            txtBackColor1.Properties.ReadOnly = boolLock;
            txtBackColor2.Properties.ReadOnly = boolLock;
            txtForeColor.Properties.ReadOnly = boolLock;
            txtFont.Properties.ReadOnly = boolLock;

            picSymbol.Properties.ReadOnly = boolLock;

            base.LockControls(boolLock);
        }

        protected override void BindDataToControls()
        {
            txtDescription.Text = HazardsNOHSC.Description;
            txtBackColor1.Text = HazardsNOHSC.BackColor1;
            txtBackColor2.Text = HazardsNOHSC.BackColor2;
            txtForeColor.Text = HazardsNOHSC.ForeColor;
            txtFont.Text = HazardsNOHSC.Font;
            // Font style is always blanked, both when loading and when saving; its editor and
            // label are hidden in the designer.
            txtFontStyle.Text = string.Empty;

            // The image is assigned both ways with no conversion.
            picSymbol.Image = HazardsNOHSC.Symbol;

            base.BindDataToControls();
        }

        protected override void GetDataFromControls()
        {
            HazardsNOHSC.Description = txtDescription.Text;
            HazardsNOHSC.BackColor1 = txtBackColor1.Text;
            HazardsNOHSC.BackColor2 = txtBackColor2.Text;
            HazardsNOHSC.ForeColor = txtForeColor.Text;
            HazardsNOHSC.Font = txtFont.Text;
            HazardsNOHSC.FontStyle = string.Empty;

            HazardsNOHSC.Symbol = picSymbol.Image;

            base.GetDataFromControls();
        }
        #endregion
    }
}

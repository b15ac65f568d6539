#region

using System;
using System.Windows.Forms;
using NorlaVio.BusinessEntities;
using NorlaVio.BusinessLogicLayer;
using DevExpress.XtraBars;
using DevExpress.XtraEditors;

#endregion

namespace NorlaVio.UserInterface
{
    public partial class CRUDProductType : BaseCRUD
    {
        /// <summary>
        /// The _ product type
        /// </summary>
        private ProductType _ProductType;

        /// <summary>
        /// Gets or sets the product type.
        /// </summary>
        /// <value>The product type.</value>
        public ProductType ProductType
        {
            get
            {
                // Created on first read so callers and the binding code never see null before
                // RefreshData has run.
                if (_ProductType == null) _ProductType = new ProductType();
                return (_ProductType);
            }
            set { _ProductType = value; }
        }

        /// <summary>
        /// Initializes a new instance of the <see cref="CRUDProductType"/> class.
        /// </summary>
        /// <param name="id">The id.</param>
        public CRUDProductType(int id) 
        {
            InitializeComponent();
            u_ID = id;
        }

        /// <summary>
        /// Handles the Load event of the CRUDProductType control.
        /// </summary>
        /// <param name="sender">The source of the event.</param>
        /// <param name="e">The <see cref="System.EventArgs"/> instance containing the event data.</param>
        private void CRUDProductType_Load(object sender, EventArgs e)
        {
            LoadForm();
        }

        /// <summary>
        /// Refreshes the data.
        /// </summary>
        public override void RefreshData()
        {
            // The lookup result replaces the whole instance, so an earlier assignment to
            // ProductType is dropped on each refresh.
            ProductType = ProductTypes.FindByID(u_ID);
            bsProductType.DataSource = ProductType;
        }


        /// <summary>
        /// Handles the btnAdd_ItemClick navigation event
        /// </summary>
        /// <param name="sender"></param>
        /// <param name="e"></param>
        protected override void btnAdd_ItemClick(object sender, ItemClickEventArgs e)
        {
            AddRecord();
            // A new record opens in its own dialog with id 0; this form keeps showing its current
            // record.
            using (var frm = new CRUDProductType(0))
            {
                frm.ShowDialog();
            }
        }

        /// <summary>
        /// Handles the btnEdit_ItemClick navigation event
        /// </summary>
        /// <param name="sender"></param>
        /// <param name="e"></param>
        protected override void btnEdit_ItemClick(object sender, ItemClickEventArgs e)
        {
            EditRecord();
            // The audit entry carries the type code as loaded, because edits are only copied into
            // ProductType on save.
            Utils.UpdateAudit("Edit Product Type: " + ProductType.TypeCode);
        }

        /// <summary>
        /// Handles the btnDelete_ItemClick navigation event
        /// </summary>
        /// <param name="sender"></param>
        /// <param name="e"></param>
        protected override void btnDelete_ItemClick(object sender, ItemClickEventArgs e)
        {
            DeleteRecord();
            // The default button is No, so pressing Enter does not delete.
            if (
                XtraMessageBox.Show("Are you sure you want to delete this Product Type?", "Are you sure",
                    MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button2) ==
                DialogResult.Yes)
            {
                if (ProductTypes.Delete(ProductType))
                {
                    // Only a delete that reports success is audited, but the form closes either
                    // way once the user confirms.
                    Utils.UpdateAudit("Delete Product Type: " + ProductType.TypeCode);
                }
                CloseForm();
            }
        }

        /// <summary>
        /// Handles the btnSave_ItemClick navigation event
        /// </summary>
        /// <param name="sender"></param>
        /// <param name="e"></param>
        protected override void btnSave_ItemClick(object sender, ItemClickEventArgs e)
        {
            // Copy the editor text into ProductType first, or the save would write the values last
            // bound.
            GetDataFromControls();
            var p = ProductType;
            // Save takes the record by reference, so it goes through a local; the audit then reads
            // the type code from ProductType.
            if (ProductTypes.Save(ref p))
            {
                Utils.UpdateAudit("Save Product Type: " + ProductType.TypeCode);
            }
            Save();
        }

        /// <summary>
        /// Locks the controls.
        /// </summary>
        /// <param name="boolLock">if set to <c>true</c> [bool lock].</param>
        protected override void LockControls(bool boolLock)
        {
            txtCoalType.Properties.ReadOnly = boolLock;
            txtTypeCode.Properties.ReadOnly = boolLock;
            
            // Both editors must be set before the base call, which is left to handle the controls
            // it owns.
            base.LockControls(boolLock);
        }


        /// <summary>
        /// Binds the data to controls.
        /// </summary>
        protected override void BindDataToControls()
        {
            txtCoalType.Text = ProductType.CoalType;
            txtTypeCode.Text = ProductType.TypeCode;
          
            base.BindDataToControls();
        }

        /// <summary>
        /// Gets the data from controls.
        /// </summary>
        protected override void GetDataFromControls()
        {
            ProductType.CoalType = txtCoalType.Text;
            ProductType.TypeCode = txtTypeCode.Text;
          
            base.GetDataFromControls();
        }
    }
}

using System;
using System.ComponentModel;
using System.Linq;
using System.Windows.Forms;
using DevExpress.XtraBars;
using DevExpress.XtraEditors;
using NorlaVio.BusinessEntities;  //Accessing Entity namespace
using NorlaVio.BusinessLogicLayer;  //Accessing BLL namespace
using NorlaVio.UserInterface.Properties;

namespace NorlaVio.UserInterface
{
    public partial class CRUDBarcode : BaseCRUD
    {
        //object declaration
        private Barcode _Barcode;

        //accessor
        public Barcode Barcode
        {
            get
            {
                // Lazy creation means this property never returns null, so binding and the audit
                // text always have an object to read. Assigning null only makes the next read
                // create an empty one.
                if (_Barcode == null)
                {
                    _Barcode = new Barcode();
                }

                return _Barcode;

            }
            set
            {
                _Barcode = value;
            }
        }

        // constructor
        public CRUDBarcode(int id)
        {
            InitializeComponent();

            u = id;
        }

        private void CRUDBarcode_Load(object sender, EventArgs e)
        {
            LoadForm(); //call load form to load form
        }

        public override void RefreshData()
        {

            // This replaces the whole entity, so unsaved edits held in the previous object are
            // dropped.
            Barcode = Barcodes.FindByID(u); //set entity object to conect BLL
            bsBarcode.DataSource = Barcode; //identify datasource for form
        }

        /// <summary>
        /// This is an event handler of Add Buttono in the ToolBar
        /// </summary>
        /// <param name="sender"></param>
        /// <param name="e"></param>
        protected override void btnAdd_ItemClick(object sender, ItemClickEventArgs e)
        {

            // A new record is entered in a separate modal dialog built with 0. This form's record
            // is left as it was, and the dialog is disposed when it closes.
            AddRecord(); //call add record

            //Creat another instance of CRUD form to handler adding new record.
            using (CRUDBarcode f = new CRUDBarcode(0))
            {
                f.ShowDialog();
            }
        }

        protected override void btnEdit_ItemClick(object sender, ItemClickEventArgs e)
        {
            EditRecord(); //call edit record
            // The audit entry is written when edit mode starts, before anything is saved.
            Utils.UpdateAudit("Edit Barcode: " + Barcode.BarCode);
        }

        protected override void btnDelete_ItemClick(object sender, ItemClickEventArgs e)
        {
            // This runs before the prompt. The prompt defaults to No, so pressing Enter keeps the
            // record.
            DeleteRecord(); //call delete record

            // prompt deleting
            if (XtraMessageBox.Show("Are you sure you want to delete this Barcode?", "Are you sure",
                MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button2) == DialogResult.Yes)
            {
                //call delete method in BLL by pass entity object
                if (Barcodes.Delete(Barcode))
                {

                    // The audit entry is written only when the delete reports success.
                    Utils.UpdateAudit("Delete Barcode: " + Barcode.BarCode);

                }
                // After a Yes answer the form closes whether or not the delete succeeded.
                CloseForm(); //close the form
            }

        }

        /// <summary>
        /// This is an event handler for save button in the
	/// ToolBar.
        /// </summary>
        /// <param name="sender"></param>
        /// <param name="e"></param>
        protected override void btnSave_ItemClick(object sender, ItemClickEventArgs e)
        {
            // This must come first so the entity holds the edited values before it is passed to
            // the save.
            GetDataFromControls(); //get some data from control before save

            Barcode p = Barcode;

            //call save method in BLL by pass entity object
            if (Barcodes.Save(ref p))
            {
                //update audit
                Utils.UpdateAudit("Save Barcode: " + Barcode.BarCode);
            }
            // This runs whether or not the save reported success.
            Save(); // call custom save method
        }


        /// <summary>
        /// This is a custom lock control method.
        /// </summary>
        /// <param name="boolLock">Send true to prevent changes</param>
        protected override void LockControls(bool boolLock)
        {
            // Both editors start read-only in the designer and stay locked until this is called
            // with false.
            xcbProducts.Properties.ReadOnly = boolLock;
            txtBarCode.Properties.ReadOnly = boolLock;

            base.LockControls(boolLock); //call base method
        }

        /// <summary>
        /// This is a custom method to do data binding
        /// </summary>
        protected override void BindDataToControls()
        {
            xcbProducts.EditValue = Barcode.ProductID;
            txtBarCode.Text = Barcode.BarCode;


            base.BindDataToControls(); //call base method
        }

        /// <summary>
        /// This is a custom method to get data from controls before save.
        /// </summary>
        protected override void GetDataFromControls()
        {

            // A null selection converts to 0, and a decimal value is rounded to the nearest
            // integer.
            Barcode.ProductID = Convert.ToInt32(xcbProducts.EditValue);
            Barcode.BarCode = txtBarCode.Text;


            base.GetDataFromControls(); //call base method
        }

    }
}

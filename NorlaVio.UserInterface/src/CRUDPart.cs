/*
 * Edits one Part record on a form built on BaseCRUD. The constructor stores the key, and Load
 * calls LoadForm, then writes an audit entry when the part already exists. RefreshData fetches the
 * part and every lookup list and points each binding source at them. BindDataToControls copies the
 * Part's fields into the editors, GetDataFromControls copies them back before Parts.Save, and
 * LockControls switches read-only on the same editors. The stock item and stock code lookups share
 * bsStockItems and copy each other's ID, and a change in either one reloads the serial list for
 * that stock item.
 */
using System;
using System.Collections.Generic;
using System.Windows.Forms;
using NorlaVio.BusinessLogicLayer;
using NorlaVio.BusinessEntities;

namespace NorlaVio.UserInterface
{
    /// <summary>
    /// Form for Part records.
    /// </summary>
    public partial class CRUDPart : BaseCRUD
    {
        /// <summary>
        /// Stays null until the getter or RefreshData assigns it.
        /// </summary>
        private Part _Part;
        public Part Part
        {
            get
            {
                // Lazy creation means Part never returns null, so Load, the audit lines and bsPart
                // can read it even before any record is fetched.
                if (_Part == null)
                {
                    _Part = new Part();
                }

                return _Part;
            }
            set
            {
                _Part = value;
            }
        }

        /// <summary>
        /// These lists stay referenced by the binding sources; stockSerials is swapped for a
        /// filtered list whenever the stock item changes.
        /// </summary>
        private List<Part> parts;
        private List<Job> jobs;
        private List<PurchaseOrder> orders;
        private List<Vehicle> vehicles;
        private List<StockItem> stockItems;
        private List<StockSerial> stockSerials;

        #region Form Handling
        /// <summary>
        /// Constructor for CRUD (multiuse) form.
        /// </summary>
        /// <param name="id">Primary Key (int) for database table.  If 0, add a record, otherwise open with data.</param>
        public CRUDPart(int id)
        {
            InitializeComponent();

            // RefreshData reads recordID to fetch the Part.
            recordID = id;
        }

        private void CRUDPart_Load(object sender, EventArgs e)
        {
            LoadForm();

            // Only a saved record has an ID above 0. Hiding the label frees the spot that
            // btnStockItem covers almost exactly, and that button appears once a stock item is
            // picked or the record is saved.
            if (Part.ID > 0)
            {
                lblDescrip.Visible = false;
                Utils.UpdateAudit("Open CRUD Part: " + Part.Descrip);//log open
            }
        }

        /// <summary>
        /// Get fresh lists from database.
        /// </summary>
        public override void RefreshData()
        {
            // Replaces whatever the getter created; if this sets null, the next read of Part
            // builds an empty one again.
            Part = Parts.FindByID(recordID);
            parts = Parts.Find();
            jobs = Jobs.Find();
            orders = PurchaseOrders.Find();
            vehicles = Vehicles.Find();
            stockItems = StockItems.Find();
            stockSerials = StockSerials.Find();

            // Sources are set only after every fetch, so the lookups never bind to a half-loaded
            // state.
            bsPart.DataSource = Part;
            bsParts.DataSource = parts;
            bsJobs.DataSource = jobs;
            bsOrders.DataSource = orders;
            bsVehicles.DataSource = vehicles;
            bsStockItems.DataSource = stockItems;
            bsStockSerials.DataSource = stockSerials;
        }
        #endregion

        #region Bar Buttons
        /// <summary>
        /// Add a record.  Instantiate a new object, then reload the form with a key of 0.
        /// </summary>
        protected override void btnAdd_ItemClick(object sender, DevExpress.XtraBars.ItemClickEventArgs e)
        {
            // This form stays open; the add happens in a second instance whose key is 0.
            AddRecord();

            CRUDPart f = new CRUDPart(0);
            f.Show();
        }

        /// <summary>
        /// Edit record ready for saving.
        /// </summary>
        protected override void btnEdit_ItemClick(object sender, DevExpress.XtraBars.ItemClickEventArgs e)
        {
            EditRecord();
            Utils.UpdateAudit("Edit Part: " + Part.Descrip);
        }

        /// <summary>
        /// Delete record with prompts, log and close the form.
        /// </summary>
        protected override void btnDelete_ItemClick(object sender, DevExpress.XtraBars.ItemClickEventArgs e)
        {
            DeleteRecord();

            // DeleteRecord runs before the prompt. On Yes the form closes whether or not the
            // delete succeeded, but the audit entry is written only on success.
            if (DevExpress.XtraEditors.XtraMessageBox.Show("Are you sure you want to delete this Part?", "Are you sure", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button2) == DialogResult.Yes)
            {
                if (Parts.Delete(Part) == true)
                {
                    Utils.UpdateAudit("Delete Part: " + Part.Descrip);
                }

                CloseForm();
            }
        }

        /// <summary>
        /// Save record and lock controls.
        /// </summary>
        protected override void btnSave_ItemClick(object sender, DevExpress.XtraBars.ItemClickEventArgs e)
        {
            GetDataFromControls();

            // Save takes a ref, so a local copy of the reference is passed and only its ID is
            // carried back to Part. For example, a new part that is stored as ID 42 gets Part.ID =
            // 42, so later edits and audits target that row.
            Part part = Part;

            if (Parts.Save(ref part) == true)
            {
                Part.ID = part.ID;
                Utils.UpdateAudit("Save Part: " + Part.Descrip);
            }

            // Controls lock even when Save returns false.
            LockControls(true);

            btnStockItem.Visible = true;
            lblDescrip.Visible = false;
        }
        #endregion

        #region Controls
        /// <summary>
        /// Lock or unlock controls for editing.
        /// </summary>
        protected override void LockControls(bool boolLock)
        {
            // Any editor added to the form must be listed here, or it will not follow the edit and
            // lock state.
            xcbParents.Properties.ReadOnly = boolLock;
            xcbSerialNum.Properties.ReadOnly = boolLock;
            xcbStockItem.Properties.ReadOnly = boolLock;
            xcbStockCode.Properties.ReadOnly = boolLock;
            xcbJobs.Properties.ReadOnly = boolLock;
            xcbTask.Properties.ReadOnly = boolLock;
            spinGLCostCode.Properties.ReadOnly = boolLock;
            spinBuyPrice.Properties.ReadOnly = boolLock;
            spinGLSaleCode.Properties.ReadOnly = boolLock;
            xcbOrders.Properties.ReadOnly = boolLock;
            dateDateOrdered.Properties.ReadOnly = boolLock;
            xcbCourierIn.Properties.ReadOnly = boolLock;
            txtInConsignmentNote.Properties.ReadOnly = boolLock;
            xcbCourierOut.Properties.ReadOnly = boolLock;
            txtOutConsignmentNote.Properties.ReadOnly = boolLock;
            spinQty.Properties.ReadOnly = boolLock;
            xcbVehicle.Properties.ReadOnly = boolLock;
            dteDateOut.Properties.ReadOnly = boolLock;

            base.LockControls(boolLock);
        }

        /// <summary>
        /// Bind object data to controls.
        /// </summary>
        protected override void BindDataToControls()
        {
            xcbParents.EditValue = Part.PartParent;
            xcbSerialNum.EditValue = Part.StockSerialID;
            // Both stock lookups get the same ID. Setting them raises their EditValueChanged
            // handlers, which reload the serials and show btnStockItem.
            xcbStockItem.EditValue = Part.StockItemID;
            xcbStockCode.EditValue = Part.StockItemID;
            xcbJobs.EditValue = Part.JobID;
            xcbTask.EditValue = Part.TaskID;
            spinGLCostCode.EditValue = Part.GLCostCode;
            // The spin editors hold decimal values, hence the conversions.
            spinBuyPrice.EditValue = Convert.ToDecimal(Part.BuyPrice);
            spinGLSaleCode.EditValue = Part.GLSaleCode;
            // The order number goes through Text, not EditValue, and is read back from Text when
            // saving.
            xcbOrders.Text = Part.OrderNum;
            xcbCourierIn.EditValue = Part.CourierIn;
            txtInConsignmentNote.Text = Part.InConsignmentNote;
            dteDateOut.EditValue = Part.DateOut;
            xcbCourierOut.EditValue = Part.CourierOut;
            txtOutConsignmentNote.Text = Part.OutConsignmentNote;
            spinQty.EditValue = Convert.ToDecimal(Part.Qty);
            xcbVehicle.EditValue = Part.VehicleID;

            base.BindDataToControls();
        }

        /// <summary>
        /// Get data from controls for saving.
        /// </summary>
        protected override void GetDataFromControls()
        {
            // Convert turns a null EditValue into 0 for the int fields.
            Part.PartParent = Convert.ToInt32(xcbParents.EditValue);
            Part.JobID = Convert.ToInt32(xcbJobs.EditValue);
            Part.TaskID = Convert.ToInt32(xcbTask.EditValue);
            Part.GLCostCode = Convert.ToInt32(spinGLCostCode.EditValue);
            Part.BuyPrice = Convert.ToDecimal(spinBuyPrice.EditValue);
            Part.GLSaleCode = Convert.ToInt32(spinGLSaleCode.EditValue);
            Part.OrderNum = xcbOrders.Text.Trim();
            Part.StockItemID = Convert.ToInt32(xcbStockItem.EditValue);
            Part.StockSerialID = Convert.ToInt32(xcbSerialNum.EditValue);
            Part.CourierIn = Convert.ToInt32(xcbCourierIn.EditValue);
            Part.InConsignmentNote = txtInConsignmentNote.Text;
            // A null date becomes DateTime.MinValue through Convert.ToDateTime.
            Part.DateOut = Convert.ToDateTime(dteDateOut.EditValue);
            Part.CourierOut = Convert.ToInt32(xcbCourierOut.EditValue);
            Part.OutConsignmentNote = txtOutConsignmentNote.Text;
            Part.Qty = Convert.ToDecimal(spinQty.EditValue);
            Part.VehicleID = Convert.ToInt32(xcbVehicle.EditValue);
            // Descrip and PartCode are not read from the controls, so their stored values are kept.

            base.GetDataFromControls();
        }

        #endregion

        private void xcbStockItem_EditValueChanged(object sender, EventArgs e)
        {
            // Keeps the stock code lookup on the same row as the stock item lookup;
            // xcbStockCode_EditValueChanged does the reverse.
            xcbStockCode.EditValue = Convert.ToInt32(xcbStockItem.EditValue);
            // Narrows the serial dropdown to serials whose StockItemID equals the chosen ID,
            // replacing the full list that RefreshData loaded.
            stockSerials = StockSerials.FindBy(NorlaVio.BusinessEntities.Constants.StockSerialFields.StockItemID, Convert.ToInt32(xcbStockItem.EditValue));
            bsStockSerials.DataSource = stockSerials;
            btnStockItem.Visible = true;
        }

        private void btnStockItem_Click(object sender, EventArgs e)
        {
            // Opens the stock item currently selected in the lookup. The using
            // block disposes the modal dialog when it closes.
            using (CRUDStockItem f = new CRUDStockItem(Convert.ToInt32(xcbStockItem.EditValue)))
            {
                // The dialog is modal, and nothing on this form is refreshed after it closes.
                f.ShowDialog();
            }
        }

        private void xcbStockCode_EditValueChanged(object sender, EventArgs e)
        {
            // Mirrors the stock code choice into the stock item lookup, and the serial list is
            // then filtered by the ID just set there.
            xcbStockItem.EditValue = Convert.ToInt32(xcbStockCode.EditValue);
            stockSerials = StockSerials.FindBy(NorlaVio.BusinessEntities.Constants.StockSerialFields.StockItemID, Convert.ToInt32(xcbStockItem.EditValue));
            bsStockSerials.DataSource = stockSerials;
            btnStockItem.Visible = true;
        }


    }
}

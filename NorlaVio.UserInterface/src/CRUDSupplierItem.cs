/*
 * Edits one supplier item on a form that loads the record and the full supplier list into binding
 * sources. It copies the record's fields into a supplier lookup, a hidden stock ID spinner and a
 * stock code box, then reads them back before saving. The toolbar overrides pair the base form's
 * record actions with this record's own work. Add opens a new blank form, delete asks first, and
 * save writes the supplier item and then copies its supplier and code onto the stock item with the
 * same ID. A record whose ID is 0 is preset from the constructor's supplier and stock arguments
 * when the form loads.
 */
using System;
using System.Collections.Generic;
using System.ComponentModel;
using System.Windows.Forms;
using DevExpress.XtraEditors;
using NorlaVio.BusinessEntities;
using NorlaVio.BusinessLogicLayer;

namespace NorlaVio.UserInterface
{
    public class CRUDSupplierItem : NorlaVio.UserInterface.BaseCRUD
    {
        /// <summary>
        /// Supplier and stock item IDs passed to the constructor, or 0 when none are given; used
        /// only to preset a record with ID 0.
        /// </summary>
        int supplierID;
        int stockID;

        /// <summary>
        /// Created on first read, so the getter never returns null, even when a lookup has set it
        /// to null.
        /// </summary>
        private SupplierItem _SupplierItem;

        public SupplierItem SupplierItem
        {
            get
            {
                if (_SupplierItem == null)
                {
                    _SupplierItem = new SupplierItem();
                }
                return _SupplierItem;
            }
            set { _SupplierItem = value; }
        }
        
        List<Supplier> suppliers;

        private System.ComponentModel.IContainer components;
        private System.Windows.Forms.BindingSource bsSupplierItem;
        private DevExpress.XtraEditors.SpinEdit spinStockItemID;
        private DevExpress.XtraEditors.TextEdit txtSupplierStockCode;
        private DevExpress.XtraEditors.LabelControl lblSupplierID;
        private DevExpress.XtraEditors.LabelControl lblStockItemID;
        private DevExpress.XtraEditors.LabelControl lblSupplierStockCode;
        private DevExpress.XtraEditors.LookUpEdit xcbSuppliers;
        private System.Windows.Forms.BindingSource bsSuppliers;
        private DevExpress.XtraBars.BarButtonItem btnSerial;

        public CRUDSupplierItem(int id)
        {
            InitializeComponent();
            u = id;

            supplierID = 0;
            stockID = 0;
        }

        /// <summary>
        /// For example, (7, 5, 12) presets supplier 5 and stock item 12, but only if the loaded
        /// record's ID is 0.
        /// </summary>
        public CRUDSupplierItem(int id, int nSupplier, int nStock)
        {
            InitializeComponent();
            u = id;

            supplierID = nSupplier;
            stockID = nStock;
        }

        private void CRUDSupplierItem_Load(object sender, EventArgs e)
        {
            LoadForm();

            // An existing record keeps its own values; only an ID of 0 takes the presets.
            if (SupplierItem.ID == 0)
            {
                xcbSuppliers.EditValue = supplierID;
                spinStockItemID.Value = stockID;
            }

        }

        public override void RefreshData()
        {
            // The lookup finds the displayed supplier name by matching its edit value to ID in
            // this list, so the list is reloaded together with the record.
            SupplierItem = SupplierItems.FindByID(u);

            suppliers = Suppliers.Find();

            bsSupplierItem.DataSource = SupplierItem;
            bsSuppliers.DataSource = suppliers;
        }

        protected override void btnAdd_ItemClick(object sender, DevExpress.XtraBars.ItemClickEventArgs e)
        {
            AddRecord();

            // A separate blank form with id 0 is opened rather than reusing this one.
            var frm = new CRUDSupplierItem(0);
            frm.Show();
        }

        protected override void btnEdit_ItemClick(object sender, DevExpress.XtraBars.ItemClickEventArgs e)
        {
            EditRecord();

            Utils.UpdateAudit("Edit Supplier Item: " + SupplierItem.SupplierStockCode);
        }

        protected override void btnDelete_ItemClick(object sender, DevExpress.XtraBars.ItemClickEventArgs e)
        {
            DeleteRecord();

            // Button2 makes No the default, so pressing Enter does not delete.
            if (XtraMessageBox.Show("Are you sure you want to delete this Supplier Item?", "Are you sure", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button2) == DialogResult.Yes)
            {
                if (SupplierItems.Delete(SupplierItem))
                {
                    Utils.UpdateAudit("Delete Supplier Item: " + SupplierItem.SupplierStockCode);
                }

                // Runs once deletion is confirmed, whether or not the delete returned true.
                CloseForm();
            }

        }

        protected override void btnSave_ItemClick(object sender, DevExpress.XtraBars.ItemClickEventArgs e)
        {
            SaveSupplierItem();

            Save();
        }

        /// <summary>
        /// Saves the same way as the Save button, then opens a blank form for the next record.
        /// </summary>
        protected override void SaveAdd()
        {
            SaveSupplierItem();

            Save();
            
            AddRecord();

            var frm = new CRUDSupplierItem(0);
            frm.Show();
        }

        protected override void LockControls(bool boolLock)
        {
            xcbSuppliers.Properties.ReadOnly = boolLock;
            spinStockItemID.Properties.ReadOnly = boolLock;
            txtSupplierStockCode.Properties.ReadOnly = boolLock;

            base.LockControls(boolLock);
        }

        protected override void BindDataToControls()
        {
            xcbSuppliers.EditValue = SupplierItem.SupplierID;
            spinStockItemID.EditValue = SupplierItem.StockItemID;
            txtSupplierStockCode.Text = SupplierItem.SupplierStockCode;

            base.BindDataToControls();
        }

        protected override void GetDataFromControls()
        {
            // Convert.ToInt32 gives 0 for a null edit value and turns the spinner's decimal into
            // an int.
            SupplierItem.SupplierID = Convert.ToInt32(xcbSuppliers.EditValue);
            SupplierItem.StockItemID = Convert.ToInt32(spinStockItemID.EditValue);
            SupplierItem.SupplierStockCode = txtSupplierStockCode.Text;

            base.GetDataFromControls();
        }

        private void SaveSupplierItem()
        {
            // Fields are read from the controls first, so the save writes what is on screen.
            GetDataFromControls();

            // A property cannot be passed by ref, so a local is used; the stock item lookup below
            // reads the ID from this local after Save.
            SupplierItem supplierItem = SupplierItem;
            if (SupplierItems.Save(ref supplierItem))
            {
                Utils.UpdateAudit("Save Supplier Item: " + SupplierItem.SupplierStockCode);
            }

            //update stock item if one exists
            StockItem stockItem = StockItems.FindByID(supplierItem.StockItemID);
            // No stock item with that ID means nothing more is saved; otherwise its supplier and
            // supplier code are overwritten with this record's values.
            if (stockItem != null)
            {
                stockItem.SupplierID = SupplierItem.SupplierID;
                stockItem.SupplierItemCode = SupplierItem.SupplierStockCode;

                if (StockItems.Save(ref stockItem))
                {
                    Utils.UpdateAudit("Save Stock Item: " + SupplierItem.SupplierStockCode);
                }
            }

        }

        private void btnSerial_ItemClick(object sender, DevExpress.XtraBars.ItemClickEventArgs e)
        {
            BrowseStockSerials frm = new BrowseStockSerials(SupplierItem.StockItemID);
            frm.Show();
        }

        /// <summary>
        /// The container owns both binding sources, so disposing it releases them.
        /// </summary>
        protected override void Dispose(bool disposing)
        {
            if (disposing && (components != null))
            {
                components.Dispose();
            }
            base.Dispose(disposing);
        }

        /// <summary>
        /// The stock ID spinner and its label are hidden, and the lookup shows supplier columns but
        /// stores the chosen supplier's ID.
        /// </summary>
        private void InitializeComponent()
        {
            this.components = new System.ComponentModel.Container();
            this.bsSupplierItem = new System.Windows.Forms.BindingSource(this.components);
            this.spinStockItemID = new DevExpress.XtraEditors.SpinEdit();
            this.txtSupplierStockCode = new DevExpress.XtraEditors.TextEdit();
            this.lblSupplierID = new DevExpress.XtraEditors.LabelControl();
            this.lblStockItemID = new DevExpress.XtraEditors.LabelControl();
            this.lblSupplierStockCode = new DevExpress.XtraEditors.LabelControl();
            this.xcbSuppliers = new DevExpress.XtraEditors.LookUpEdit();
            this.bsSuppliers = new System.Windows.Forms.BindingSource(this.components);
            ((System.ComponentModel.ISupportInitialize)(this.bsSupplierItem)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.spinStockItemID.Properties)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.txtSupplierStockCode.Properties)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.xcbSuppliers.Properties)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.bsSuppliers)).BeginInit();
            this.SuspendLayout();
            // 
            // bsSupplierItem
            // 
            this.bsSupplierItem.DataSource = typeof(NorlaVio.BusinessEntities.SupplierItem);
            // 
            // spinStockItemID
            // 
            this.spinStockItemID.EditValue = new decimal(new int[] {
            1,
            0,
            0,
            0});
            this.spinStockItemID.Location = new System.Drawing.Point(101, 97);
            this.spinStockItemID.MenuManager = this.v;
            this.spinStockItemID.Name = "spinStockItemID";
            this.spinStockItemID.Properties.Buttons.AddRange(new DevExpress.XtraEditors.Controls.EditorButton[] {
            new DevExpress.XtraEditors.Controls.EditorButton()});
            this.spinStockItemID.Properties.IsFloatValue = false;
            this.spinStockItemID.Properties.Mask.EditMask = "N00";
            this.spinStockItemID.Properties.ReadOnly = true;
            this.spinStockItemID.Size = new System.Drawing.Size(100, 20);
            this.spinStockItemID.TabIndex = 2;
            this.spinStockItemID.TabStop = false;
            this.spinStockItemID.Visible = false;
            // 
            // txtSupplierStockCode
            // 
            this.txtSupplierStockCode.EditValue = "";
            this.txtSupplierStockCode.Location = new System.Drawing.Point(101, 71);
            this.txtSupplierStockCode.MenuManager = this.v;
            this.txtSupplierStockCode.Name = "txtSupplierStockCode";
            this.txtSupplierStockCode.Properties.ReadOnly = true;
            this.txtSupplierStockCode.Size = new System.Drawing.Size(199, 20);
            this.txtSupplierStockCode.TabIndex = 1;
            // 
            // lblSupplierID
            // 
            this.lblSupplierID.Location = new System.Drawing.Point(50, 49);
            this.lblSupplierID.Name = "lblSupplierID";
            this.lblSupplierID.Size = new System.Drawing.Size(45, 13);
            this.lblSupplierID.TabIndex = 2;
            this.lblSupplierID.Text = "Supplier: ";
            // 
            // lblStockItemID
            // 
            this.lblStockItemID.Location = new System.Drawing.Point(23, 101);
            this.lblStockItemID.Name = "lblStockItemID";
            this.lblStockItemID.Size = new System.Drawing.Size(72, 13);
            this.lblStockItemID.TabIndex = 3;
            this.lblStockItemID.Text = "Stock Item ID: ";
            this.lblStockItemID.Visible = false;
            // 
            // lblSupplierStockCode
            // 
            this.lblSupplierStockCode.Location = new System.Drawing.Point(34, 75);
            this.lblSupplierStockCode.Name = "lblSupplierStockCode";
            this.lblSupplierStockCode.Size = new System.Drawing.Size(61, 13);
            this.lblSupplierStockCode.TabIndex = 4;
            this.lblSupplierStockCode.Text = "Stock Code: ";
            // 
            // xcbSuppliers
            // 
            this.xcbSuppliers.EditValue = new decimal(new int[] {
            1,
            0,
            0,
            0});
            this.xcbSuppliers.Location = new System.Drawing.Point(101, 45);
            this.xcbSuppliers.MenuManager = this.v;
            this.xcbSuppliers.Name = "xcbSuppliers";
            this.xcbSuppliers.Properties.Buttons.AddRange(new DevExpress.XtraEditors.Controls.EditorButton[] {
            new DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)});
            this.xcbSuppliers.Properties.Columns.AddRange(new DevExpress.XtraEditors.Controls.LookUpColumnInfo[] {
            new DevExpress.XtraEditors.Controls.LookUpColumnInfo("ID", "ID", 34, DevExpress.Utils.FormatType.Numeric, "", false, DevExpress.Utils.HorzAlignment.Far),
            new DevExpress.XtraEditors.Controls.LookUpColumnInfo("SupplierCode", "Supplier Code", 76, DevExpress.Utils.FormatType.None, "", true, DevExpress.Utils.HorzAlignment.Near),
            new DevExpress.XtraEditors.Controls.LookUpColumnInfo("SupplierName", "Supplier Name", 78, DevExpress.Utils.FormatType.None, "", true, DevExpress.Utils.HorzAlignment.Near),
            new DevExpress.XtraEditors.Controls.LookUpColumnInfo("Address1", "Address1", 55, DevExpress.Utils.FormatType.None, "", true, DevExpress.Utils.HorzAlignment.Near),
            new DevExpress.XtraEditors.Controls.LookUpColumnInfo("Suburb", "Suburb", 44, DevExpress.Utils.FormatType.None, "", true, DevExpress.Utils.HorzAlignment.Near),
            new DevExpress.XtraEditors.Controls.LookUpColumnInfo("State", "State", 36, DevExpress.Utils.FormatType.None, "", true, DevExpress.Utils.HorzAlignment.Near)});
            this.xcbSuppliers.Properties.DataSource = this.bsSuppliers;
            this.xcbSuppliers.Properties.DisplayMember = "SupplierName";
            this.xcbSuppliers.Properties.NullText = "";
            this.xcbSuppliers.Properties.ReadOnly = true;
            this.xcbSuppliers.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.Standard;
            this.xcbSuppliers.Properties.ValueMember = "ID";
            this.xcbSuppliers.Size = new System.Drawing.Size(265, 20);
            this.xcbSuppliers.TabIndex = 0;
            // 
            // bsSuppliers
            // 
            this.bsSuppliers.DataSource = typeof(NorlaVio.BusinessEntities.Supplier);
            // 
            // CRUDSupplierItem
            // 
            this.AutoScaleDimensions = new System.Drawing.SizeF(6F, 13F);
            this.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font;
            this.ClientSize = new System.Drawing.Size(460, 103);
            this.Controls.Add(this.lblSupplierID);
            this.Controls.Add(this.spinStockItemID);
            this.Controls.Add(this.lblStockItemID);
            this.Controls.Add(this.txtSupplierStockCode);
            this.Controls.Add(this.lblSupplierStockCode);
            this.Controls.Add(this.xcbSuppliers);
            this.Name = "CRUDSupplierItem";
            this.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen;
            this.Text = "Supplier Item Details";
            this.Load += new System.EventHandler(this.CRUDSupplierItem_Load);
            ((System.ComponentModel.ISupportInitialize)(this.bsSupplierItem)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.spinStockItemID.Properties)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.txtSupplierStockCode.Properties)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.xcbSuppliers.Properties)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.bsSuppliers)).EndInit();
            this.ResumeLayout(false);
            this.PerformLayout();
        }
        
    }
}

/*
 * Edits a single site record, choosing its customer from a lookup of all customers. The id given
 * to the constructor selects the record. RefreshData loads that record and the customer list into
 * the two binding sources, BindDataToControls copies the site's fields into the editors, and
 * GetDataFromControls copies them back before a save. The editors start read-only and are unlocked
 * by the edit button. Editing, a successful save and a successful delete each write an audit
 * entry.
 */
using System;
using System.Collections.Generic;
using System.ComponentModel;
using System.Drawing;
using System.Windows.Forms;
using DevExpress.XtraEditors;
using NorlaVio.BusinessEntities;
using NorlaVio.BusinessLogicLayer;

namespace NorlaVio.UserInterface
{
    /// <summary>
    /// Summary description for CRUDSite.
    /// </summary>
    public class CRUDSite : BaseCRUD
    {
        private Site _Site;

        /// <summary>
        /// Never returns null: if the field is empty, a new empty Site is created and kept, so the
        /// form always has a record to bind.
        /// </summary>
        public Site Site 
        {
            get
            {
                if (_Site == null)
                {
                    _Site = new Site();
                }
                return _Site;
            }
            set { _Site = value; }
        }


        private List<Customer> customers;

        private System.ComponentModel.IContainer components = null;
        private System.Windows.Forms.BindingSource bsSite;
        private DevExpress.XtraEditors.TextEdit txtSiteNum;
        private DevExpress.XtraEditors.TextEdit txtDescription;
        private DevExpress.XtraEditors.LabelControl lblCustomerID;
        private DevExpress.XtraEditors.LabelControl lblSiteNum;
        private DevExpress.XtraEditors.LabelControl lblDescription;
        private DevExpress.XtraEditors.LookUpEdit spinCustomerID;
        private System.Windows.Forms.BindingSource bsCustomers;

        public CRUDSite(int id)
        {
            //
            // Required for Windows Form Designer support
            //
            InitializeComponent();
            // u holds the record id that RefreshData looks up.
            u = id;
            
        }

        private void CRUDSite_Load(object sender, EventArgs e)
        {
            LoadForm();
        }

        public override void RefreshData()
        {
            // If FindByID returns null, the next read of Site yields a new empty Site, and that is
            // what gets bound below.
            Site = Sites.FindByID(u);
            customers = Customers.Find();

            bsSite.DataSource = Site;
            bsCustomers.DataSource = customers;

        }

        protected override void btnAdd_ItemClick(object sender, DevExpress.XtraBars.ItemClickEventArgs e)
        {
            base.AddRecord();
            // Opens a separate form for a new site (id 0) as a modal dialog. The using block
            // disposes it once the dialog closes, and this form keeps its own record.
            using (CRUDSite detailForm = new CRUDSite(0))
            {
                detailForm.ShowDialog();

            }
        }

        protected override void btnEdit_ItemClick(object sender, DevExpress.XtraBars.ItemClickEventArgs e)
        {
            
            base.EditRecord();
            // Passing false unlocks the three editors for the edit.
            LockControls(false);
            Utils.UpdateAudit("Edit Site: " + Site.ID);
        }

        protected override void btnDelete_ItemClick(object sender, DevExpress.XtraBars.ItemClickEventArgs e)
        {

            // base.DeleteRecord runs before the confirmation, so it runs even when the user then
            // answers No.
            base.DeleteRecord();


            if (XtraMessageBox.Show("Are you sure you want to delete this Site?", "Are you sure", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button2) == DialogResult.Yes)
            {
                if (Sites.Delete(Site))
                {
                    Utils.UpdateAudit("Delete Site: " + Site.ID);
                }

                // After Yes the form closes whether or not Sites.Delete succeeded; the audit entry
                // is written only on success.
                CloseForm();
            }
        }

        protected override void btnSave_ItemClick(object sender, DevExpress.XtraBars.ItemClickEventArgs e)
        {
            GetDataFromControls();

            // A property cannot be passed by ref, so the site goes through a local variable.
            Site up = Site;
            if (Sites.Save(ref up)) {
                Utils.UpdateAudit("Save Site: " + Site.ID);
            }
            // base.Save runs whether or not Sites.Save reported success.
            base.Save();
        }

        protected override void LockControls(bool boolLock)
        {
            spinCustomerID.Properties.ReadOnly = boolLock;
            txtSiteNum.Properties.ReadOnly = boolLock;
            txtDescription.Properties.ReadOnly = boolLock;


            base.LockControls(boolLock);
        }

        protected override void BindDataToControls()
        {
            // The lookup's ValueMember is ID, so setting EditValue to the customer ID shows that
            // customer's MainName once the customer list is bound.
            spinCustomerID.EditValue = Site.CustomerID;
            txtSiteNum.Text = Site.SiteNum;
            txtDescription.Text = Site.Description;


            base.BindDataToControls();
        }

        protected override void GetDataFromControls()
        {
            // An empty lookup gives a null EditValue, which Convert.ToInt32 turns into 0.
            Site.CustomerID = Convert.ToInt32( spinCustomerID.EditValue);
            Site.SiteNum = txtSiteNum.Text;
            Site.Description = txtDescription.Text;
           

            base.GetDataFromControls();
            
        }



        #region Windows Form Designer generated code

        protected override void Dispose(bool disposing)
        {
            if (disposing)
            {
                // Only the designer's component container is disposed here; the base class then
                // releases its own resources.
                if(components != null)
                {
                    components.Dispose();
                }
            }
            base.Dispose(disposing);
        }

        #region Component Designer generated code
        /// <summary>
        /// Required method for Designer support - do not modify
        /// the contents of this method with the code editor.
        /// </summary>
        private void InitializeComponent()
        {
            this.components = new System.ComponentModel.Container();
            this.bsSite = new System.Windows.Forms.BindingSource(this.components);
            this.txtSiteNum = new DevExpress.XtraEditors.TextEdit();
            this.txtDescription = new DevExpress.XtraEditors.TextEdit();
            this.lblCustomerID = new DevExpress.XtraEditors.LabelControl();
            this.lblSiteNum = new DevExpress.XtraEditors.LabelControl();
            this.lblDescription = new DevExpress.XtraEditors.LabelControl();
            this.spinCustomerID = new DevExpress.XtraEditors.LookUpEdit();
            this.bsCustomers = new System.Windows.Forms.BindingSource(this.components);
            ((System.ComponentModel.ISupportInitialize)(this.bsSite)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.txtSiteNum.Properties)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.txtDescription.Properties)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.spinCustomerID.Properties)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.bsCustomers)).BeginInit();
            this.SuspendLayout();
            // 
            // bsSite
            // 
            this.bsSite.DataSource = typeof(NorlaVio.BusinessEntities.Site);
            // 
            // txtSiteNum
            // 
            this.txtSiteNum.EditValue = "";
            this.txtSiteNum.Location = new System.Drawing.Point(88, 86);
            this.txtSiteNum.Name = "txtSiteNum";
            this.txtSiteNum.Properties.ReadOnly = true;
            this.txtSiteNum.Size = new System.Drawing.Size(62, 20);
            this.txtSiteNum.TabIndex = 2;
            // 
            // txtDescription
            // 
            this.txtDescription.EditValue = "";
            this.txtDescription.Location = new System.Drawing.Point(88, 111);
            this.txtDescription.Name = "txtDescription";
            this.txtDescription.Properties.ReadOnly = true;
            this.txtDescription.Size = new System.Drawing.Size(345, 20);
            this.txtDescription.TabIndex = 3;
            // 
            // lblCustomerID
            // 
            this.lblCustomerID.Location = new System.Drawing.Point(30, 64);
            this.lblCustomerID.Name = "lblCustomerID";
            this.lblCustomerID.Size = new System.Drawing.Size(53, 13);
            this.lblCustomerID.TabIndex = 2;
            this.lblCustomerID.Text = "Customer: ";
            // 
            // lblSiteNum
            // 
            this.lblSiteNum.Location = new System.Drawing.Point(18, 89);
            this.lblSiteNum.Name = "lblSiteNum";
            this.lblSiteNum.Size = new System.Drawing.Size(65, 13);
            this.lblSiteNum.TabIndex = 3;
            this.lblSiteNum.Text = "Site Number: ";
            // 
            // lblDescription
            // 
            this.lblDescription.Location = new System.Drawing.Point(23, 114);
            this.lblDescription.Name = "lblDescription";
            this.lblDescription.Size = new System.Drawing.Size(60, 13);
            this.lblDescription.TabIndex = 4;
            this.lblDescription.Text = "Description: ";
            // 
            // spinCustomerID
            // 
            this.spinCustomerID.EditValue = new decimal(new int[] {
            1,
            0,
            0,
            0});
            this.spinCustomerID.Location = new System.Drawing.Point(88, 61);
            this.spinCustomerID.Name = "spinCustomerID";
            this.spinCustomerID.Properties.Buttons.AddRange(new DevExpress.XtraEditors.Controls.EditorButton[] {
            new DevExpress.XtraEditors.Controls.EditorButton()});
            this.spinCustomerID.Properties.Columns.AddRange(new DevExpress.XtraEditors.Controls.LookUpColumnInfo[] {
            new DevExpress.XtraEditors.Controls.LookUpColumnInfo("ID", "ID", 34, DevExpress.Utils.FormatType.Numeric, "", false, DevExpress.Utils.HorzAlignment.Far),
            new DevExpress.XtraEditors.Controls.LookUpColumnInfo("CustCode", "Cust Code", 75, DevExpress.Utils.FormatType.None, "", true, DevExpress.Utils.HorzAlignment.Near),
            new DevExpress.XtraEditors.Controls.LookUpColumnInfo("MainName", "Main Name", 200, DevExpress.Utils.FormatType.None, "", true, DevExpress.Utils.HorzAlignment.Near),
            new DevExpress.XtraEditors.Controls.LookUpColumnInfo("Suburb", "Suburb", 100, DevExpress.Utils.FormatType.None, "", true, DevExpress.Utils.HorzAlignment.Near),
            new DevExpress.XtraEditors.Controls.LookUpColumnInfo("State", "State", 50, DevExpress.Utils.FormatType.None, "", true, DevExpress.Utils.HorzAlignment.Near),
            new DevExpress.XtraEditors.Controls.LookUpColumnInfo("Active", "Active", 25, DevExpress.Utils.FormatType.None, "", true, DevExpress.Utils.HorzAlignment.Near)});
            this.spinCustomerID.Properties.DataSource = this.bsCustomers;
            this.spinCustomerID.Properties.DisplayMember = "MainName";
            this.spinCustomerID.Properties.DropDownRows = 20;
            this.spinCustomerID.Properties.NullText = "";
            this.spinCustomerID.Properties.PopupWidth = 450;
            this.spinCustomerID.Properties.ReadOnly = true;
            this.spinCustomerID.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.Standard;
            this.spinCustomerID.Properties.ValueMember = "ID";
            this.spinCustomerID.Size = new System.Drawing.Size(345, 20);
            this.spinCustomerID.TabIndex = 1;
            // 
            // bsCustomers
            // 
            this.bsCustomers.DataSource = typeof(NorlaVio.BusinessEntities.Customer);
            // 
            // CRUDSite
            // 
            this.AutoScaleDimensions = new System.Drawing.SizeF(6F, 13F);
            this.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font;
            this.ClientSize = new System.Drawing.Size(451, 138);
            this.ControlBox = false;
            this.Controls.Add(this.lblCustomerID);
            this.Controls.Add(this.txtSiteNum);
            this.Controls.Add(this.lblSiteNum);
            this.Controls.Add(this.txtDescription);
            this.Controls.Add(this.lblDescription);
            this.Controls.Add(this.spinCustomerID);
            this.Name = "CRUDSite";
            this.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen;
            this.Text = "Site Details";
            this.Load += new System.EventHandler(this.CRUDSite_Load);
            ((System.ComponentModel.ISupportInitialize)(this.bsSite)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.txtSiteNum.Properties)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.txtDescription.Properties)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.spinCustomerID.Properties)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.bsCustomers)).EndInit();
            this.ResumeLayout(false);
            this.PerformLayout();

        }
        #endregion
        #endregion
    }
}

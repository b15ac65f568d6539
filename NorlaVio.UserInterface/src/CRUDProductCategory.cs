/*
 * A DevExpress detail form for a single ProductCategory, built on BaseCRUD and overriding its
 * hooks. RefreshData loads every category into a binding source that feeds the parent lookup.
 * BindDataToControls copies the entity into the editors, and GetDataFromControls copies the edits
 * back before a save. Save and delete go through BusinessLogicLayer.ProductCategorys, and each
 * successful call writes an audit line built from the category's Description.
 */
using System;
using System.ComponentModel;
using System.Drawing;
using System.Windows.Forms;
using DevExpress.Utils;
using DevExpress.XtraEditors;
using DevExpress.XtraEditors.Controls;
using DevExpress.XtraEditors.Repository;
using NorlaVio.BusinessLogicLayer;
using NorlaVio.BusinessEntities;
using System.Collections.Generic;

namespace NorlaVio.UserInterface
{
    public class CRUDProductCategory : BaseCRUD
    {
        /// <summary>
        /// Backing field for ProductCategory; it stays null until the getter first runs.
        /// </summary>
        private ProductCategory _ProductCategory;
        private List<ProductCategory> prodCategories;
        private IContainer components;

        /// <summary>
        /// The getter never returns null: on first read it creates an empty ProductCategory, so
        /// binding and reading back work for a new record.
        /// </summary>
        public ProductCategory ProductCategory
        {
            get
            {
                if ((_ProductCategory == null))
                {
                    _ProductCategory = new ProductCategory();
                }
                return _ProductCategory;
            }
            set { _ProductCategory = value; }
        }

        /// <summary>
        /// The id goes into the inherited field u after the designer setup; the Load handler runs
        /// later, when the form is shown.
        /// </summary>
        public CRUDProductCategory(int id)
        {
            this.InitializeComponent();
            u = id;
        }

        private void CRUDProductCategory_Load(object sender, EventArgs e)
        {
            base.LoadForm();
        }

        public override void RefreshData()
        {
            // The same list is the lookup source for xcbParent, so the parent drop-down offers
            // every category, this one included.
            prodCategories = BusinessLogicLayer.ProductCategorys.Find();
            this.bsProductCategory.DataSource = prodCategories;
        }

        protected override void btnAdd_ItemClick(object sender, DevExpress.XtraBars.ItemClickEventArgs e)
        {
            // After AddRecord, a second form with id 0 opens modally, and the using block disposes
            // it once that dialog closes.
            AddRecord();
            using (CRUDProductCategory frm = new CRUDProductCategory(0))
            {
                frm.ShowDialog();
            }
        }

        protected override void btnEdit_ItemClick(object sender, DevExpress.XtraBars.ItemClickEventArgs e)
        {
            EditRecord();
            Utils.UpdateAudit("Edit Product Category: " + ProductCategory.Description);
        }

        protected override void btnDelete_ItemClick(object sender, DevExpress.XtraBars.ItemClickEventArgs e)
        {
            DeleteRecord();
            // Button2 is the default, so pressing Enter answers No. The audit is written only when
            // Delete returns true, but after a Yes the form closes either way.
            if (XtraMessageBox.Show("Are you sure you want to delete this Product Category?", "Are you sure", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button2) == DialogResult.Yes)
            {
                if (BusinessLogicLayer.ProductCategorys.Delete(ProductCategory))
                {
                    Utils.UpdateAudit("Delete Product Category: " + ProductCategory.Description);
                }
                base.CloseForm();
            }
        }

        protected override void btnSave_ItemClick(object sender, DevExpress.XtraBars.ItemClickEventArgs e)
        {
            // This must run first so the entity holds the edited values. Save takes its argument
            // by ref, and a property cannot be passed by ref, hence the local obj.
            GetDataFromControls();
            ProductCategory obj = ProductCategory;
            if (BusinessLogicLayer.ProductCategorys.Save(ref obj))
            {
                Utils.UpdateAudit("Save Product Category: " + ProductCategory.Description);
            }
            // base.Save runs whether or not the business-layer save returned true.
            base.Save();
        }

        protected override void LockControls(bool boolLock)
        {
            // Each of the seven editors is toggled before the base class handles its own controls.
            xcbParent.Properties.ReadOnly = boolLock;
            xcbWeb.Properties.ReadOnly = boolLock;
            txtDescription.Properties.ReadOnly = boolLock;
            txtName.Properties.ReadOnly = boolLock;
            chkDisplay.Properties.ReadOnly = boolLock;
            chkDisplayWeb.Properties.ReadOnly = boolLock;
            picCategoryPic.Properties.ReadOnly = boolLock;
            base.LockControls(boolLock);
        }

        protected override void BindDataToControls()
        {
            this.xcbParent.EditValue = this.ProductCategory.ParentID;
            this.xcbWeb.EditValue = this.ProductCategory.WebID;
            this.txtDescription.Text = this.ProductCategory.Description;
            this.txtName.Text = this.ProductCategory.Name;
            this.chkDisplay.Checked = this.ProductCategory.Display;
            this.chkDisplayWeb.Checked = this.ProductCategory.DisplayWeb;
            this.picCategoryPic.Image = ProductCategory.CategoryPic;
            base.BindDataToControls();
        }

        protected override void GetDataFromControls()
        {
            // Convert.ToInt32 turns a null EditValue into 0, and the designer default of 1m into
            // 1.
            this.ProductCategory.ParentID = Convert.ToInt32(this.xcbParent.EditValue);
            this.ProductCategory.WebID = Convert.ToInt32(this.xcbWeb.EditValue);
            this.ProductCategory.Description = this.txtDescription.Text;
            this.ProductCategory.Name = this.txtName.Text;
            this.ProductCategory.Display = this.chkDisplay.Checked;
            this.ProductCategory.DisplayWeb = this.chkDisplayWeb.Checked;
            this.ProductCategory.CategoryPic = this.picCategoryPic.Image;
            base.GetDataFromControls();
        }

        protected override void Dispose(bool disposing)
        {
            if (disposing && (this.components != null))
            {
                this.components.Dispose();
            }
            base.Dispose(disposing);
        }

        #region Windows Form Designer generated code

        /// <summary>
        /// Every editor starts ReadOnly. xcbParent keeps the ID column hidden, shows Description
        /// and stores the ID as its value, while xcbWeb gets no data source here.
        /// </summary>
        private void InitializeComponent()
        {
            components = new System.ComponentModel.Container();
            bsProductCategory = new BindingSource(components);
            txtDescription = new TextEdit();
            txtName = new TextEdit();
            chkDisplay = new CheckEdit();
            chkDisplayWeb = new CheckEdit();
            picCategoryPic = new PictureEdit();
            lblParentID = new LabelControl();
            lblWebID = new LabelControl();
            lblDescription = new LabelControl();
            lblName = new LabelControl();
            lblDisplay = new LabelControl();
            lblDisplayWeb = new LabelControl();
            lblCategoryPic = new LabelControl();
            xcbParent = new LookUpEdit();
            xcbWeb = new LookUpEdit();
            ((System.ComponentModel.ISupportInitialize) bsProductCategory).BeginInit();
            ((System.ComponentModel.ISupportInitialize) txtDescription.Properties).BeginInit();
            ((System.ComponentModel.ISupportInitialize) txtName.Properties).BeginInit();
            ((System.ComponentModel.ISupportInitialize) chkDisplay.Properties).BeginInit();
            ((System.ComponentModel.ISupportInitialize) chkDisplayWeb.Properties).BeginInit();
            ((System.ComponentModel.ISupportInitialize) picCategoryPic.Properties).BeginInit();
            ((System.ComponentModel.ISupportInitialize) xcbParent.Properties).BeginInit();
            ((System.ComponentModel.ISupportInitialize) xcbWeb.Properties).BeginInit();
            SuspendLayout();
            bsProductCategory.DataSource = typeof (ProductCategory);
            txtDescription.EditValue = "Description";
            txtDescription.Location = new Point(111, 105);
            txtDescription.MenuManager = v;
            txtDescription.Name = "txtDescription";
            txtDescription.Properties.ReadOnly = true;
            txtDescription.Size = new Size(293, 20);
            txtDescription.TabIndex = 3;
            txtName.EditValue = "Name";
            txtName.Location = new Point(111, 130);
            txtName.MenuManager = v;
            txtName.Name = "txtName";
            txtName.Properties.ReadOnly = true;
            txtName.Size = new Size(161, 20);
            txtName.TabIndex = 4;
            chkDisplay.Location = new Point(111, 156);
            chkDisplay.MenuManager = v;
            chkDisplay.Name = "chkDisplay";
            chkDisplay.Properties.ReadOnly = true;
            chkDisplay.Size = new Size(100, 19);
            chkDisplay.TabIndex = 5;
            chkDisplayWeb.Location = new Point(111, 181);
            chkDisplayWeb.MenuManager = v;
            chkDisplayWeb.Name = "chkDisplayWeb";
            chkDisplayWeb.Properties.ReadOnly = true;
            chkDisplayWeb.Size = new Size(100, 19);
            chkDisplayWeb.TabIndex = 6;
            picCategoryPic.Location = new Point(111, 204);
            picCategoryPic.MenuManager = v;
            picCategoryPic.Name = "picCategoryPic";
            picCategoryPic.Properties.ReadOnly = true;
            picCategoryPic.Size = new Size(100, 20);
            picCategoryPic.TabIndex = 7;
            lblParentID.Location = new Point(24, 60);
            lblParentID.Name = "lblParentID";
            lblParentID.Size = new Size(39, 13);
            lblParentID.TabIndex = 2;
            lblParentID.Text = "Parent: ";
            lblWebID.Location = new Point(24, 84);
            lblWebID.Name = "lblWebID";
            lblWebID.Size = new Size(29, 13);
            lblWebID.TabIndex = 3;
            lblWebID.Text = "Web: ";
            lblDescription.Location = new Point(24, 109);
            lblDescription.Name = "lblDescription";
            lblDescription.Size = new Size(60, 13);
            lblDescription.TabIndex = 4;
            lblDescription.Text = "Description: ";
            lblName.Location = new Point(24, 134);
            lblName.Name = "lblName";
            lblName.Size = new Size(34, 13);
            lblName.TabIndex = 5;
            lblName.Text = "Name: ";
            lblDisplay.Location = new Point(24, 159);
            lblDisplay.Name = "lblDisplay";
            lblDisplay.Size = new Size(39, 13);
            lblDisplay.TabIndex = 6;
            lblDisplay.Text = "Display?";
            lblDisplayWeb.Location = new Point(24, 184);
            lblDisplayWeb.Name = "lblDisplayWeb";
            lblDisplayWeb.Size = new Size(79, 13);
            lblDisplayWeb.TabIndex = 7;
            lblDisplayWeb.Text = "Display on Web?";
            lblCategoryPic.Location = new Point(24, 207);
            lblCategoryPic.Name = "lblCategoryPic";
            lblCategoryPic.Size = new Size(85, 13);
            lblCategoryPic.TabIndex = 8;
            lblCategoryPic.Text = "Category Image: ";
            xcbParent.EditValue = 1m;
            xcbParent.Location = new Point(111, 56);
            xcbParent.MenuManager = v;
            xcbParent.Name = "xcbParent";
            xcbParent.Properties.Buttons.AddRange(new EditorButton[] {
            new EditorButton(ButtonPredefines.Combo)
            });
            xcbParent.Properties.Columns.AddRange(new LookUpColumnInfo[] {
            new LookUpColumnInfo("ID", "ID", 34, FormatType.Numeric, "", false, HorzAlignment.Far),
            new LookUpColumnInfo("Description", "Description", 150, FormatType.None, "", true, HorzAlignment.Near)});
            xcbParent.Properties.DataSource = bsProductCategory;
            xcbParent.Properties.DisplayMember = "Description";
            xcbParent.Properties.DropDownRows = 15;
            xcbParent.Properties.NullText = "";
            xcbParent.Properties.PopupWidth = 200;
            xcbParent.Properties.ReadOnly = true;
            xcbParent.Properties.TextEditStyle = TextEditStyles.Standard;
            xcbParent.Properties.ValueMember = "ID";
            xcbParent.Size = new Size(123, 20);
            xcbParent.TabIndex = 1;
            xcbWeb.EditValue = 1m;
            xcbWeb.Location = new Point(111, 80);
            xcbWeb.MenuManager = v;
            xcbWeb.Name = "xcbWeb";
            xcbWeb.Properties.Buttons.AddRange(new EditorButton[] {
            new EditorButton(ButtonPredefines.Combo)});
            xcbWeb.Properties.NullText = "";
            xcbWeb.Properties.ReadOnly = true;
            xcbWeb.Properties.TextEditStyle = TextEditStyles.Standard;
            xcbWeb.Size = new Size(123, 20);
            xcbWeb.TabIndex = 2;
            AutoScaleDimensions = new SizeF(6f, 13f);
            AutoScaleMode = AutoScaleMode.Font;
            ClientSize = new Size(472, 256);
            ControlBox = false;
            Controls.Add(lblParentID);
            Controls.Add(lblWebID);
            Controls.Add(txtDescription);
            Controls.Add(lblDescription);
            Controls.Add(txtName);
            Controls.Add(lblName);
            Controls.Add(chkDisplay);
            Controls.Add(lblDisplay);
            Controls.Add(chkDisplayWeb);
            Controls.Add(lblDisplayWeb);
            Controls.Add(picCategoryPic);
            Controls.Add(lblCategoryPic);
            Controls.Add(xcbParent);
            Controls.Add(xcbWeb);
            Name = "CRUDProductCategory";
            StartPosition = FormStartPosition.CenterScreen;
            Text = "Product Category Details";
            Load += CRUDProductCategory_Load;
            ((System.ComponentModel.ISupportInitialize) bsProductCategory).EndInit();
            ((System.ComponentModel.ISupportInitialize) txtDescription.Properties).EndInit();
            ((System.ComponentModel.ISupportInitialize) txtName.Properties).EndInit();
            ((System.ComponentModel.ISupportInitialize) chkDisplay.Properties).EndInit();
            ((System.ComponentModel.ISupportInitialize) chkDisplayWeb.Properties).EndInit();
            ((System.ComponentModel.ISupportInitialize) picCategoryPic.Properties).EndInit();
            ((System.ComponentModel.ISupportInitialize) xcbParent.Properties).EndInit();
            ((System.ComponentModel.ISupportInitialize) xcbWeb.Properties).EndInit();
            ResumeLayout(false);
            PerformLayout();
        }

        /// <summary>
        /// The design-time type is ProductCategory; RefreshData later replaces it with the loaded
        /// list.
        /// </summary>
        private System.Windows.Forms.BindingSource bsProductCategory;
        private DevExpress.XtraEditors.TextEdit txtDescription;
        private DevExpress.XtraEditors.TextEdit txtName;
        private DevExpress.XtraEditors.CheckEdit chkDisplay;
        private DevExpress.XtraEditors.CheckEdit chkDisplayWeb;
        private DevExpress.XtraEditors.PictureEdit picCategoryPic;
        private DevExpress.XtraEditors.LabelControl lblParentID;
        private DevExpress.XtraEditors.LabelControl lblWebID;
        private DevExpress.XtraEditors.LabelControl lblDescription;
        private DevExpress.XtraEditors.LabelControl lblName;
        private DevExpress.XtraEditors.LabelControl lblDisplay;
        private DevExpress.XtraEditors.LabelControl lblDisplayWeb;
        private DevExpress.XtraEditors.LabelControl lblCategoryPic;
        private DevExpress.XtraEditors.LookUpEdit xcbParent;
        private DevExpress.XtraEditors.LookUpEdit xcbWeb;
        #endregion
    }
}

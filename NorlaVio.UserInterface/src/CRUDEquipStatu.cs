/*
 * Provides a dialog form for viewing and editing one EquipStatu record, built on BaseCRUD. The
 * constructor keeps the given id in u, and RefreshData loads the record for u through
 * EquipStatus.FindByID and points the binding source at it. BindDataToControls and
 * GetDataFromControls copy seven text fields between the entity and the editors. The toolbar
 * handlers drive the record's life: Edit unlocks the editors, Save reads the editors into the
 * entity before handing it to EquipStatus.Save, and Delete asks for confirmation before removing
 * it and closing the form. Only the code and description editors are visible, and the five style
 * fields travel through hidden editors.
 */
#region Using directives

using System;
using System.ComponentModel;
using System.Drawing;
using System.Windows.Forms;

using DevExpress.XtraEditors;
using DevExpress.XtraBars;
using DevExpress.Utils;

using NorlaVio.BusinessEntities;
using NorlaVio.BusinessLogicLayer;

#endregion

namespace NorlaVio.UserInterface
{
    public class CRUDEquipStatu : BaseCRUD
    {
        #region Declarations

        /// <summary>
        /// Backing field for the EquipStatu property; it stays null until RefreshData or the
        /// property getter fills it.
        /// </summary>
        private EquipStatu _EquipStatu;

        private System.ComponentModel.IContainer components;
        private System.Windows.Forms.BindingSource bsEquipStatu;
        private DevExpress.XtraEditors.TextEdit txtStatusCode;
        private DevExpress.XtraEditors.TextEdit txtStatusDescription;
        private DevExpress.XtraEditors.TextEdit txtBackColor1;
        private DevExpress.XtraEditors.TextEdit txtBackColor2;
        private DevExpress.XtraEditors.TextEdit txtForeColor;
        private DevExpress.XtraEditors.TextEdit txtFont;
        private DevExpress.XtraEditors.TextEdit txtFontStyle;
        private DevExpress.XtraEditors.LabelControl labelControl8;
        private DevExpress.XtraEditors.LabelControl labelControl7;
        private DevExpress.XtraEditors.LabelControl labelControl6;
        private DevExpress.XtraEditors.LabelControl labelControl5;
        private DevExpress.XtraEditors.LabelControl labelControl4;
        private DevExpress.XtraEditors.LabelControl labelControl3;
        private DevExpress.XtraEditors.LabelControl labelControl2;

        #endregion
        #region Constructor

        /// <summary>
        /// Builds the controls first, then keeps id in u, which RefreshData later passes to
        /// FindByID.
        /// </summary>
        public CRUDEquipStatu(int id)
        {
            InitializeComponent();
            u = id;
        }

        #endregion Constructor

        #region Properties

        /// <summary>
        /// Never returns null. If the field is unset or was set to null, for example when FindByID
        /// finds nothing, the getter stores and returns a new empty EquipStatu, so the bind, read
        /// and audit code can dereference it.
        /// </summary>
        public EquipStatu EquipStatu
        {
            get
            {
                if (_EquipStatu == null)
                {
                    _EquipStatu = new EquipStatu();
                }
                return _EquipStatu;
            }
            set { _EquipStatu = value; }
        }

        #endregion Properties

        #region Form Events

        private void CRUDEquipStatu_Load(object sender, EventArgs e)
        {
            base.LoadForm();
        }

        #endregion Form Events

        #region Methods

        public override void RefreshData()
        {
             // Replaces the current entity with the one loaded for u. If that result is null, the
             // getter on the next line substitutes a new entity, so the binding source never
             // receives null.
             EquipStatu = NorlaVio.BusinessLogicLayer.EquipStatus.FindByID(u);
             bsEquipStatu.DataSource = this.EquipStatu;
        }

        #endregion Methods

        #region CRUD Events

        protected override void btnAdd_ItemClick(object sender, ItemClickEventArgs e)
        {
            base.AddRecord();
            // Opens a second instance with id 0 as a modal dialog, and the using block disposes it
            // once the dialog closes. This form keeps its own record unchanged.
            using (CRUDEquipStatu frm = new CRUDEquipStatu(0))
            {
                frm.ShowDialog();
            }
        }

        protected override void btnEdit_ItemClick(object sender, ItemClickEventArgs e)
        {
            base.EditRecord();
            // Passing false clears ReadOnly on every editor so the loaded values can be changed.
            LockControls(false);
            Utils.UpdateAudit("Edit Asset Status: " + EquipStatu.StatusDescription);
        }

        protected override void btnDelete_ItemClick(object sender, ItemClickEventArgs e)
        {
            base.DeleteRecord();
            // Button2 (No) is the default, so pressing Enter does not delete.
            DialogResult result = DevExpress.XtraEditors.XtraMessageBox.Show("Are you sure you want to delete this Asset Status?", "Are you sure", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button2);
            if (result == DialogResult.Yes)
            {
                // The audit entry is written only when Delete reports success, but the form closes
                // after any confirmed attempt.
                if (NorlaVio.BusinessLogicLayer.EquipStatus.Delete(this.EquipStatu))
                {
                    Utils.UpdateAudit("DELETE Asset Status: " + EquipStatu.StatusDescription);
                }
                this.CloseForm();
            }
        }

        protected override void btnSave_ItemClick(object sender, ItemClickEventArgs e)
        {
            // Reads the editors into the entity first; without this step Save would store the
            // values last bound rather than the user's edits.
            GetDataFromControls();
            // The entity is copied into a local because a property cannot be passed by ref. Save
            // may reassign the local, and that new value is not written back to the EquipStatu
            // property.
            EquipStatu equipStatu = this.EquipStatu;
            NorlaVio.BusinessLogicLayer.EquipStatus.Save(ref equipStatu);
             base.Save();
        }

        #endregion CRUD Events

        #region Abstract Methods

        protected override void LockControls(Boolean boolLock)
        {
            // A value of true makes every editor read-only and false makes them editable; the base
            // class is called after the editors are set.
            txtStatusCode.Properties.ReadOnly = boolLock;
            txtStatusDescription.Properties.ReadOnly = boolLock;
            txtBackColor1.Properties.ReadOnly = boolLock;
            txtBackColor2.Properties.ReadOnly = boolLock;
            txtForeColor.Properties.ReadOnly = boolLock;
            txtFont.Properties.ReadOnly = boolLock;
            txtFontStyle.Properties.ReadOnly = boolLock;
            base.LockControls(boolLock);
        }

        protected override void BindDataToControls()
        {
            txtStatusCode.Text = this.EquipStatu.StatusCode;
            txtStatusDescription.Text = this.EquipStatu.StatusDescription;
            // The style fields are bound into hidden editors, so GetDataFromControls writes the
            // same values back on save unless something else changes those editors.
            txtBackColor1.Text = this.EquipStatu.BackColor1;
            txtBackColor2.Text = this.EquipStatu.BackColor2;
            txtForeColor.Text = this.EquipStatu.ForeColor;
            txtFont.Text = this.EquipStatu.Font;
            txtFontStyle.Text = this.EquipStatu.FontStyle;

            base.BindDataToControls();
        }

        protected override void GetDataFromControls()
        {
            this.EquipStatu.StatusCode =  txtStatusCode.Text;
            this.EquipStatu.StatusDescription = txtStatusDescription.Text;
            this.EquipStatu.BackColor1 = txtBackColor1.Text;
            this.EquipStatu.BackColor2 = txtBackColor2.Text;
            this.EquipStatu.ForeColor = txtForeColor.Text;
            this.EquipStatu.Font = txtFont.Text;
            this.EquipStatu.FontStyle = txtFontStyle.Text;

            base.GetDataFromControls();
        }

        #endregion Abstract Methods

        #region Dispose
        
        /// <summary>
        /// Disposes the components container, which owns the binding source, before the base form
        /// is disposed.
        /// </summary>
        protected override void Dispose(bool disposing)
        {
            if (disposing && (components != null))
            {
                components.Dispose();
            }
            base.Dispose(disposing);
        }

        #endregion Dispose

        #region Windows Form Designer generated code

        /// <summary>
        /// Creates the binding source, seven text editors and seven labels. The five style editors
        /// and their labels are made invisible, and the client area is sized to show only the code
        /// and description rows.
        /// </summary>
        private void InitializeComponent()
        {
            this.components = new System.ComponentModel.Container();
            this.bsEquipStatu = new System.Windows.Forms.BindingSource(this.components);
            this.txtStatusCode = new DevExpress.XtraEditors.TextEdit();
            this.txtStatusDescription = new DevExpress.XtraEditors.TextEdit();
            this.txtBackColor1 = new DevExpress.XtraEditors.TextEdit();
            this.txtBackColor2 = new DevExpress.XtraEditors.TextEdit();
            this.txtForeColor = new DevExpress.XtraEditors.TextEdit();
            this.txtFont = new DevExpress.XtraEditors.TextEdit();
            this.txtFontStyle = new DevExpress.XtraEditors.TextEdit();
            this.labelControl2 = new DevExpress.XtraEditors.LabelControl();
            this.labelControl3 = new DevExpress.XtraEditors.LabelControl();
            this.labelControl4 = new DevExpress.XtraEditors.LabelControl();
            this.labelControl5 = new DevExpress.XtraEditors.LabelControl();
            this.labelControl6 = new DevExpress.XtraEditors.LabelControl();
            this.labelControl7 = new DevExpress.XtraEditors.LabelControl();
            this.labelControl8 = new DevExpress.XtraEditors.LabelControl();
            ((System.ComponentModel.ISupportInitialize)(this.bsEquipStatu)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.txtStatusCode.Properties)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.txtStatusDescription.Properties)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.txtBackColor1.Properties)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.txtBackColor2.Properties)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.txtForeColor.Properties)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.txtFont.Properties)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.txtFontStyle.Properties)).BeginInit();
            this.SuspendLayout();
            // 
            // bsEquipStatu
            // 
            this.bsEquipStatu.DataSource = typeof(NorlaVio.BusinessEntities.EquipStatu);
            // 
            // txtStatusCode
            // 
            this.txtStatusCode.EditValue = "";
            this.txtStatusCode.Location = new System.Drawing.Point(90, 54);
            this.txtStatusCode.MenuManager = this.v;
            this.txtStatusCode.Name = "txtStatusCode";
            this.txtStatusCode.Size = new System.Drawing.Size(100, 20);
            this.txtStatusCode.TabIndex = 0;
            // 
            // txtStatusDescription
            // 
            this.txtStatusDescription.EditValue = "";
            this.txtStatusDescription.Location = new System.Drawing.Point(90, 78);
            this.txtStatusDescription.MenuManager = this.v;
            this.txtStatusDescription.Name = "txtStatusDescription";
            this.txtStatusDescription.Size = new System.Drawing.Size(224, 20);
            this.txtStatusDescription.TabIndex = 1;
            // 
            // txtBackColor1
            // 
            this.txtBackColor1.EditValue = "BackColor1";
            this.txtBackColor1.Location = new System.Drawing.Point(126, 135);
            this.txtBackColor1.MenuManager = this.v;
            this.txtBackColor1.Name = "txtBackColor1";
            this.txtBackColor1.Size = new System.Drawing.Size(100, 20);
            this.txtBackColor1.TabIndex = 3;
            this.txtBackColor1.Visible = false;
            // 
            // txtBackColor2
            // 
            this.txtBackColor2.EditValue = "BackColor2";
            this.txtBackColor2.Location = new System.Drawing.Point(126, 159);
            this.txtBackColor2.MenuManager = this.v;
            this.txtBackColor2.Name = "txtBackColor2";
            this.txtBackColor2.Size = new System.Drawing.Size(100, 20);
            this.txtBackColor2.TabIndex = 4;
            this.txtBackColor2.Visible = false;
            // 
            // txtForeColor
            // 
            this.txtForeColor.EditValue = "ForeColor";
            this.txtForeColor.Location = new System.Drawing.Point(126, 183);
            this.txtForeColor.MenuManager = this.v;
            this.txtForeColor.Name = "txtForeColor";
            this.txtForeColor.Size = new System.Drawing.Size(100, 20);
            this.txtForeColor.TabIndex = 5;
            this.txtForeColor.Visible = false;
            // 
            // txtFont
            // 
            this.txtFont.EditValue = "Font";
            this.txtFont.Location = new System.Drawing.Point(126, 207);
            this.txtFont.MenuManager = this.v;
            this.txtFont.Name = "txtFont";
            this.txtFont.Size = new System.Drawing.Size(100, 20);
            this.txtFont.TabIndex = 6;
            this.txtFont.Visible = false;
            // 
            // txtFontStyle
            // 
            this.txtFontStyle.EditValue = "FontStyle";
            this.txtFontStyle.Location = new System.Drawing.Point(126, 231);
            this.txtFontStyle.MenuManager = this.v;
            this.txtFontStyle.Name = "txtFontStyle";
            this.txtFontStyle.Size = new System.Drawing.Size(100, 20);
            this.txtFontStyle.TabIndex = 7;
            this.txtFontStyle.Visible = false;
            // 
            // labelControl2
            // 
            this.labelControl2.Location = new System.Drawing.Point(19, 57);
            this.labelControl2.Name = "labelControl2";
            this.labelControl2.Size = new System.Drawing.Size(66, 13);
            this.labelControl2.TabIndex = 12;
            this.labelControl2.Text = "Status Code: ";
            // 
            // labelControl3
            // 
            this.labelControl3.Location = new System.Drawing.Point(25, 82);
            this.labelControl3.Name = "labelControl3";
            this.labelControl3.Size = new System.Drawing.Size(60, 13);
            this.labelControl3.TabIndex = 12;
            this.labelControl3.Text = "Description: ";
            // 
            // labelControl4
            // 
            this.labelControl4.Location = new System.Drawing.Point(103, 138);
            this.labelControl4.Name = "labelControl4";
            this.labelControl4.Size = new System.Drawing.Size(18, 13);
            this.labelControl4.TabIndex = 12;
            this.labelControl4.Text = "ID: ";
            this.labelControl4.Visible = false;
            // 
            // labelControl5
            // 
            this.labelControl5.Location = new System.Drawing.Point(103, 162);
            this.labelControl5.Name = "labelControl5";
            this.labelControl5.Size = new System.Drawing.Size(18, 13);
            this.labelControl5.TabIndex = 12;
            this.labelControl5.Text = "ID: ";
            this.labelControl5.Visible = false;
            // 
            // labelControl6
            // 
            this.labelControl6.Location = new System.Drawing.Point(103, 186);
            this.labelControl6.Name = "labelControl6";
            this.labelControl6.Size = new System.Drawing.Size(18, 13);
            this.labelControl6.TabIndex = 12;
            this.labelControl6.Text = "ID: ";
            this.labelControl6.Visible = false;
            // 
            // labelControl7
            // 
            this.labelControl7.Location = new System.Drawing.Point(103, 210);
            this.labelControl7.Name = "labelControl7";
            this.labelControl7.Size = new System.Drawing.Size(18, 13);
            this.labelControl7.TabIndex = 12;
            this.labelControl7.Text = "ID: ";
            this.labelControl7.Visible = false;
            // 
            // labelControl8
            // 
            this.labelControl8.Location = new System.Drawing.Point(103, 234);
            this.labelControl8.Name = "labelControl8";
            this.labelControl8.Size = new System.Drawing.Size(18, 13);
            this.labelControl8.TabIndex = 12;
            this.labelControl8.Text = "ID: ";
            this.labelControl8.Visible = false;
            // 
            // CRUDEquipStatu
            // 
            this.AutoScaleDimensions = new System.Drawing.SizeF(6F, 13F);
            this.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font;
            this.ClientSize = new System.Drawing.Size(364, 109);
            this.ControlBox = false;
            this.Controls.Add(this.labelControl8);
            this.Controls.Add(this.labelControl7);
            this.Controls.Add(this.labelControl6);
            this.Controls.Add(this.labelControl5);
            this.Controls.Add(this.labelControl4);
            this.Controls.Add(this.labelControl3);
            this.Controls.Add(this.labelControl2);
            this.Controls.Add(this.txtStatusCode);
            this.Controls.Add(this.txtStatusDescription);
            this.Controls.Add(this.txtBackColor1);
            this.Controls.Add(this.txtBackColor2);
            this.Controls.Add(this.txtForeColor);
            this.Controls.Add(this.txtFont);
            this.Controls.Add(this.txtFontStyle);
            this.Name = "CRUDEquipStatu";
            this.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen;
            this.Text = "Asset Status Details";
            this.Load += new System.EventHandler(this.CRUDEquipStatu_Load);
            ((System.ComponentModel.ISupportInitialize)(this.bsEquipStatu)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.txtStatusCode.Properties)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.txtStatusDescription.Properties)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.txtBackColor1.Properties)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.txtBackColor2.Properties)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.txtForeColor.Properties)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.txtFont.Properties)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.txtFontStyle.Properties)).EndInit();
            this.ResumeLayout(false);
            this.PerformLayout();
        }

        #endregion
    }
}

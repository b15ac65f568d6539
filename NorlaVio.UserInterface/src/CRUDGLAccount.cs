/*
 * Provides a dialog form for viewing and editing one GLAccount record through the BaseCRUD
 * workflow. RefreshData loads the record for the id kept in u through GLAccounts.FindByID.
 * BindDataToControls and GetDataFromControls move the code, description and balance between the
 * entity and the editors, converting the balance to decimal in both directions. Edit unlocks the
 * editors, Save copies the editors into the entity and writes an audit entry when GLAccounts.Save
 * succeeds, and Delete confirms, removes the record, audits on success and closes the form.
 */
#region Using directives

using System;
using System.Collections.Generic;
using System.ComponentModel;
using System.Drawing;
using System.Windows.Forms;

using DevExpress.XtraEditors;

using NorlaVio.BusinessEntities;
using NorlaVio.BusinessLogicLayer; 
using DevExpress.XtraBars;
using DevExpress.Utils;

#endregion

namespace  NorlaVio.UserInterface 
{
    public class CRUDGLAccount : BaseCRUD 
    {
        #region Declarations

        /// <summary>
        /// Backing field for the GLAccount property; it stays null until RefreshData or the getter
        /// assigns it.
        /// </summary>
        private GLAccount _GLAccount;

        private System.ComponentModel.IContainer components;
        private System.Windows.Forms.BindingSource bsGLAccount;
        private DevExpress.XtraEditors.TextEdit txtGLCode;
        private DevExpress.XtraEditors.TextEdit txtGLDescrip;
        private DevExpress.XtraEditors.SpinEdit spinBalance;
        private DevExpress.XtraEditors.LabelControl labelControl4;
        private DevExpress.XtraEditors.LabelControl labelControl3;
        private DevExpress.XtraEditors.LabelControl labelControl2;

        #endregion

        #region Constructor

        public CRUDGLAccount(int id)
        {
            InitializeComponent();
            u = id;
        }

        #endregion Constructor

        #region Properties

        /// <summary>
        /// The getter substitutes a new empty GLAccount whenever the field is null, so a null
        /// result from FindByID still leaves a usable entity for binding and auditing.
        /// </summary>
        public GLAccount GLAccount
        {
            get
            {
                if (_GLAccount == null)
                {
                    _GLAccount = new GLAccount();
                }
                return _GLAccount;
            }
            set { _GLAccount = value; }
        }

        #endregion Properties

        #region Form Events

        private void CRUDGLAccount_Load(object sender, EventArgs e)
        {   
            base.LoadForm();
        }
                
        #endregion Form Events

        #region Methods

        public override void RefreshData()
        {
            // this.u holds the id given to the constructor. The binding source is then pointed at
            // the entity returned by the getter.
            GLAccount = NorlaVio.BusinessLogicLayer.GLAccounts.FindByID(this.u);

            bsGLAccount.DataSource = this.GLAccount;
        }

        #endregion Methods

        #region CRUD Events

        protected override void btnAdd_ItemClick(object sender, ItemClickEventArgs e)
        {
             base.AddRecord();
             // Adds through a separate modal instance created with id 0 and disposed when it
             // closes. This form's own record is left as it was.
             using (CRUDGLAccount frm = new CRUDGLAccount(0))
             {
                 frm.ShowDialog();
             }
        }

        protected override void btnEdit_ItemClick(object sender, ItemClickEventArgs e)
        {
            base.EditRecord();
            LockControls(false);
            Utils.UpdateAudit("Edit GLAccount " + GLAccount.GLDescrip);
        }

        protected override void btnDelete_ItemClick(object sender, ItemClickEventArgs e)
        {
            base.DeleteRecord();
            // No is the default button, so an accidental Enter leaves the account in place.
            DialogResult result = DevExpress.XtraEditors.XtraMessageBox.Show("Are you sure you want to delete this GL Account?", "Are you sure", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button2);
            if (result == DialogResult.Yes)
            {
                // The audit entry is written only on a true result, while the form closes after
                // any confirmed delete.
                if (NorlaVio.BusinessLogicLayer.GLAccounts.Delete(this.GLAccount))
                {
                    Utils.UpdateAudit("Delete G/L Account: " + GLAccount.GLDescrip);
                }
                this.CloseForm();
            }
        }

        protected override void btnSave_ItemClick(object sender, ItemClickEventArgs e)
        {
             // Must run before Save so the entity carries the edited code, description and
             // balance.
             GetDataFromControls();
             GLAccount cGLAccount = this.GLAccount;
             // Save takes the local by ref and may replace it, so the audit text reads cGLAccount
             // rather than the GLAccount property.
             if (NorlaVio.BusinessLogicLayer.GLAccounts.Save(ref cGLAccount))
             {
                 Utils.UpdateAudit("Save GL Account: " + cGLAccount.GLDescrip);
             }
             base.Save();
        }
        #endregion CRUD Events

        #region Abstract Methods

        protected override void LockControls(Boolean boolLock)
        {
            txtGLCode.Properties.ReadOnly = boolLock;
            txtGLDescrip.Properties.ReadOnly = boolLock;
            spinBalance.Properties.ReadOnly = boolLock;
            base.LockControls(boolLock);
        }

        protected override void BindDataToControls()
        {
            txtGLCode.Text = this.GLAccount.GLCode;
            txtGLDescrip.Text = this.GLAccount.GLDescrip;
            // Convert.ToDecimal gives the spin editor the balance as a decimal, and
            // GetDataFromControls converts it back the same way.
            spinBalance.Value = Convert.ToDecimal(this.GLAccount.Balance);

            base.BindDataToControls();
        }

        protected override void GetDataFromControls()
        {
            this.GLAccount.GLCode = txtGLCode.Text;
            this.GLAccount.GLDescrip = txtGLDescrip.Text;
            this.GLAccount.Balance = Convert.ToDecimal(spinBalance.Value);

            base.GetDataFromControls();
        }

        #endregion Abstract Methods

        #region Dispose
        
        /// <summary>
        /// Disposes the components container, which owns the binding source, and then the base
        /// form.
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
        /// Builds the three editors and their labels. spinBalance starts at 1, displays its value
        /// with the currency format {0:c} and edits through the N00 mask.
        /// </summary>
        private void InitializeComponent()
        {
            this.components = new System.ComponentModel.Container();
            this.bsGLAccount = new System.Windows.Forms.BindingSource(this.components);
            this.txtGLCode = new DevExpress.XtraEditors.TextEdit();
            this.txtGLDescrip = new DevExpress.XtraEditors.TextEdit();
            this.spinBalance = new DevExpress.XtraEditors.SpinEdit();
            this.labelControl2 = new DevExpress.XtraEditors.LabelControl();
            this.labelControl3 = new DevExpress.XtraEditors.LabelControl();
            this.labelControl4 = new DevExpress.XtraEditors.LabelControl();
            ((System.ComponentModel.ISupportInitialize)(this.bsGLAccount)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.txtGLCode.Properties)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.txtGLDescrip.Properties)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.spinBalance.Properties)).BeginInit();
            this.SuspendLayout();
            // 
            // bsGLAccount
            // 
            this.bsGLAccount.DataSource = typeof(NorlaVio.BusinessEntities.GLAccount);
            // 
            // txtGLCode
            // 
            this.txtGLCode.EditValue = "";
            this.txtGLCode.Location = new System.Drawing.Point(85, 54);
            this.txtGLCode.Name = "txtGLCode";
            this.txtGLCode.Size = new System.Drawing.Size(100, 20);
            this.txtGLCode.TabIndex = 0;
            // 
            // txtGLDescrip
            // 
            this.txtGLDescrip.EditValue = "";
            this.txtGLDescrip.Location = new System.Drawing.Point(85, 80);
            this.txtGLDescrip.Name = "txtGLDescrip";
            this.txtGLDescrip.Size = new System.Drawing.Size(298, 20);
            this.txtGLDescrip.TabIndex = 1;
            // 
            // spinBalance
            // 
            this.spinBalance.EditValue = new decimal(new int[] {
            1,
            0,
            0,
            0});
            this.spinBalance.Location = new System.Drawing.Point(283, 54);
            this.spinBalance.Name = "spinBalance";
            this.spinBalance.Properties.Buttons.AddRange(new DevExpress.XtraEditors.Controls.EditorButton[] {
            new DevExpress.XtraEditors.Controls.EditorButton()});
            this.spinBalance.Properties.DisplayFormat.FormatString = "{0:c}";
            this.spinBalance.Properties.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Custom;
            this.spinBalance.Properties.Mask.EditMask = "N00";
            this.spinBalance.Size = new System.Drawing.Size(100, 20);
            this.spinBalance.TabIndex = 2;
            // 
            // labelControl2
            // 
            this.labelControl2.Location = new System.Drawing.Point(49, 57);
            this.labelControl2.Name = "labelControl2";
            this.labelControl2.Size = new System.Drawing.Size(32, 13);
            this.labelControl2.TabIndex = 9;
            this.labelControl2.Text = "Code: ";
            // 
            // labelControl3
            // 
            this.labelControl3.Location = new System.Drawing.Point(21, 83);
            this.labelControl3.Name = "labelControl3";
            this.labelControl3.Size = new System.Drawing.Size(60, 13);
            this.labelControl3.TabIndex = 9;
            this.labelControl3.Text = "Description: ";
            // 
            // labelControl4
            // 
            this.labelControl4.Location = new System.Drawing.Point(235, 57);
            this.labelControl4.Name = "labelControl4";
            this.labelControl4.Size = new System.Drawing.Size(44, 13);
            this.labelControl4.TabIndex = 9;
            this.labelControl4.Text = "Balance: ";
            // 
            // CRUDGLAccount
            // 
            this.AutoScaleDimensions = new System.Drawing.SizeF(6F, 13F);
            this.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font;
            this.ClientSize = new System.Drawing.Size(402, 111);
            this.ControlBox = false;
            this.Controls.Add(this.labelControl4);
            this.Controls.Add(this.labelControl3);
            this.Controls.Add(this.labelControl2);
            this.Controls.Add(this.txtGLCode);
            this.Controls.Add(this.txtGLDescrip);
            this.Controls.Add(this.spinBalance);
            this.Name = "CRUDGLAccount";
            this.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen;
            this.Text = "GL Account Details";
            this.Load += new System.EventHandler(this.CRUDGLAccount_Load);
            ((System.ComponentModel.ISupportInitialize)(this.bsGLAccount)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.txtGLCode.Properties)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.txtGLDescrip.Properties)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.spinBalance.Properties)).EndInit();
            this.ResumeLayout(false);
            this.PerformLayout();
        }

        #endregion
    }
}

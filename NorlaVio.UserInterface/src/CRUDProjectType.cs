/*
 * Shows and edits one project type on top of BaseCRUD. The id given to the constructor is stored
 * in u, and RefreshData loads that project type and the full GL account list into two binding
 * sources. BindDataToControls copies the entity's fields into the editors, and GetDataFromControls
 * copies them back, so the save handler must call the latter before passing the entity to
 * ProjectTypes.Save. The editors start read-only in the designer, and LockControls switches them.
 * Edit, a successful delete and a successful save each write an audit line through
 * Utils.UpdateAudit that includes the description.
 */
using DevExpress.XtraBars;
using DevExpress.XtraEditors;
using System;
using System.Collections.Generic;
using System.ComponentModel;
using System.Drawing;
using System.Windows.Forms;
using NorlaVio.BusinessEntities;
using NorlaVio.BusinessLogicLayer;

namespace NorlaVio.UserInterface
{
    public class CRUDProjectType : BaseCRUD
    {
        #region Variable Declaration

        private ProjectType _ProjectType;
        /// <summary>
        /// Every GL account returned by GLAccounts.Find; it is the list behind bsGLAccounts and so
        /// supplies the rows offered by the xcbGLAccount lookup.
        /// </summary>
        List<GLAccount> glAccounts;

        #endregion

        #region Constructors and Destructors

        public CRUDProjectType(int id)
        {
            //
            // Required for Windows Form Designer support
            //
            InitializeComponent();

            // RefreshData later passes this value to ProjectTypes.FindByID; the add handler opens
            // a new form with 0.
            this.u = id;
        }

        #endregion

        #region Properties

        public ProjectType ProjectType
        {
            get
            {
                // Lazy creation means the getter never returns null: after null is assigned, the
                // next read yields a new blank ProjectType, so the handlers that read Description
                // never meet a null entity.
                if (_ProjectType == null)
                {
                    _ProjectType = new ProjectType();
                }
                return _ProjectType;
            }
            set
            {
                _ProjectType = value;
            }
        }

        #endregion

        #region Event Handlers

        private void CRUDProjectType_Load(object sender, EventArgs e)
        {
            LoadForm();
        }

        #endregion

        #region Base CRUD Methods

        public override void RefreshData()
        {
            this.ProjectType = NorlaVio.BusinessLogicLayer.ProjectTypes.FindByID(u);
            glAccounts = NorlaVio.BusinessLogicLayer.GLAccounts.Find();
            
            this.bsProjectType.DataSource = this.ProjectType;
            this.bsGLAccounts.DataSource = glAccounts;
        }

        /// <summary>
        /// sets form mode to Add
        /// </summary>
        /// <param name="sender"></param>
        /// <param name="e"></param>
        protected override void btnAdd_ItemClick(object sender, ItemClickEventArgs e)
        {
            AddRecord();
            // A second, separate instance of this form with id 0 is shown modally, and the using
            // block disposes it once the dialog closes.
            using (CRUDProjectType uiProjectType = new CRUDProjectType(0))
            {
                uiProjectType.ShowDialog();
            }
        }

        /// <summary>
        /// sets from mode to Edit
        /// </summary>
        /// <param name="sender"></param>
        /// <param name="e"></param>
        protected override void btnEdit_ItemClick(object sender, ItemClickEventArgs e)
        {
            EditRecord();
            Utils.UpdateAudit("Edit Project Type: " + ProjectType.Description);
        }

        /// <summary>
        /// sets for mode to Delete
        /// </summary>
        /// <param name="sender"></param>
        /// <param name="e"></param>
        protected override void btnDelete_ItemClick(object sender, ItemClickEventArgs e)
        {
            DeleteRecord();
            // Button2 makes No the default, so pressing Enter does not delete. CloseForm runs on
            // Yes whether or not the delete succeeded, but the audit entry is written only when
            // Delete returns true.
            if (DevExpress.XtraEditors.XtraMessageBox.Show("Are you sure you want to delete this Project Type?", "Are you sure", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button2) == DialogResult.Yes)
            {
                if (ProjectTypes.Delete(ProjectType))
                {
                    Utils.UpdateAudit("Delete Project Type: " + ProjectType.Description);
                }
                CloseForm();
            }
        }

        /// <summary>
        /// Executes save queries
        /// </summary>
        /// <param name="sender"></param>
        /// <param name="e"></param>
        protected override void btnSave_ItemClick(object sender, ItemClickEventArgs e)
        {
            // Controls must be copied into the entity first, otherwise Save would receive the
            // values loaded when the form was bound.
            GetDataFromControls();
            // A property cannot be passed by ref, so the reference is copied into a local first.
            ProjectType pt = this.ProjectType;
            
            if (NorlaVio.BusinessLogicLayer.ProjectTypes.Save(ref pt))
            {
                NorlaVio.BusinessLogicLayer.Utils.UpdateAudit("Save Project Type: " + ProjectType.Description);
            }
            
            // The base Save runs whatever ProjectTypes.Save returned; only the audit line depends
            // on that result.
            Save();
        }

        /// <summary>
        /// Lock/Unlock controls on the form
        /// </summary>
        /// <param name="boolLock"></param>
        protected override void LockControls(bool boolLock)
        {
            this.txtTypeCode.Properties.ReadOnly = boolLock;
            this.txtDescription.Properties.ReadOnly = boolLock;
            this.chkIsActive.Properties.ReadOnly = boolLock;
            this.chkTimed.Properties.ReadOnly = boolLock;
            this.spinRate.Properties.ReadOnly = boolLock;
            this.xcbGLAccount.Properties.ReadOnly = boolLock;
            this.txtAIForm1.Properties.ReadOnly = boolLock;
            this.txtAIForm2.Properties.ReadOnly = boolLock;
            // The eight project-type editors are set here, and the base class then handles the
            // rest.
            base.LockControls(boolLock);
        }

        /// <summary>
        /// Assigns variable values to Controls
        /// </summary>
        protected override void BindDataToControls()
        {
            this.txtTypeCode.Text = this.ProjectType.TypeCode;
            this.txtDescription.Text = this.ProjectType.Description;
            this.chkIsActive.Checked = this.ProjectType.IsActive;
            this.chkTimed.Checked = this.ProjectType.Timed;
            this.spinRate.EditValue = Convert.ToDecimal(this.ProjectType.Rate);
            // The lookup's ValueMember is ID, so this value selects the GL account whose ID equals
            // GLAccount and shows its GLCode.
            this.xcbGLAccount.EditValue = this.ProjectType.GLAccount;
            this.txtAIForm1.Text = this.ProjectType.AIForm1;
            this.txtAIForm2.Text = this.ProjectType.AIForm2;

            base.BindDataToControls();
        }

        /// <summary>
        /// Gets values from Controls
        /// </summary>
        protected override void GetDataFromControls()
        {
            this.ProjectType.TypeCode = this.txtTypeCode.Text;
            this.ProjectType.Description = this.txtDescription.Text;
            // Convert.ToDecimal and Convert.ToInt32 turn a null EditValue into 0, so an empty rate
            // or an unselected GL account is stored as 0 rather than throwing.
            this.ProjectType.Rate = Convert.ToDecimal(this.spinRate.EditValue);
            this.ProjectType.GLAccount = Convert.ToInt32(this.xcbGLAccount.EditValue);
            this.ProjectType.AIForm1 = this.txtAIForm1.Text;
            this.ProjectType.AIForm2 = this.txtAIForm2.Text;
            this.ProjectType.IsActive = this.chkIsActive.Checked;
            this.ProjectType.Timed = this.chkTimed.Checked;

            base.GetDataFromControls();
        }

        #endregion

        #region Windows Form Designer generated code

        private System.ComponentModel.IContainer components;
        private System.Windows.Forms.BindingSource bsProjectType;
        private DevExpress.XtraEditors.TextEdit txtTypeCode;
        private DevExpress.XtraEditors.TextEdit txtDescription;
        private DevExpress.XtraEditors.CheckEdit chkIsActive;
        private DevExpress.XtraEditors.CheckEdit chkTimed;
        private DevExpress.XtraEditors.SpinEdit spinRate;
        private DevExpress.XtraEditors.TextEdit txtAIForm1;
        private DevExpress.XtraEditors.TextEdit txtAIForm2;
        private DevExpress.XtraEditors.LabelControl lblTypeCode;
        private DevExpress.XtraEditors.LabelControl lblDescription;
        private DevExpress.XtraEditors.LabelControl lblRate;
        private DevExpress.XtraEditors.LabelControl lblGLAccount;
        private DevExpress.XtraEditors.LabelControl lblAIForm1;
        private DevExpress.XtraEditors.LabelControl lblAIForm2;
        private DevExpress.XtraEditors.LookUpEdit xcbGLAccount;
        private System.Windows.Forms.BindingSource bsGLAccounts;

        /// <summary>
        /// Clean up any resources being used.
        /// </summary>
        /// <param name="disposing"></param>
        protected override void Dispose(bool disposing)
        {
            // Owned components are released only on an explicit Dispose, not from the finalizer
            // path.
            if (disposing && (components != null))
            {
                components.Dispose();
            }
            base.Dispose(disposing);
        }

        /// <summary>
        /// The BeginInit and EndInit calls around the property assignments hold back each
        /// component's initialization until all its properties are set. Every editor starts
        /// read-only, which leaves unlocking to LockControls. The GL lookup shows the GLCode and
        /// GLDescrip columns and hides ID, which serves as the value.
        /// </summary>
        private void InitializeComponent()
        {
            this.components = new System.ComponentModel.Container();
            this.bsProjectType = new System.Windows.Forms.BindingSource(this.components);
            this.txtTypeCode = new DevExpress.XtraEditors.TextEdit();
            this.txtDescription = new DevExpress.XtraEditors.TextEdit();
            this.chkIsActive = new DevExpress.XtraEditors.CheckEdit();
            this.chkTimed = new DevExpress.XtraEditors.CheckEdit();
            this.spinRate = new DevExpress.XtraEditors.SpinEdit();
            this.txtAIForm1 = new DevExpress.XtraEditors.TextEdit();
            this.txtAIForm2 = new DevExpress.XtraEditors.TextEdit();
            this.lblTypeCode = new DevExpress.XtraEditors.LabelControl();
            this.lblDescription = new DevExpress.XtraEditors.LabelControl();
            this.lblRate = new DevExpress.XtraEditors.LabelControl();
            this.lblGLAccount = new DevExpress.XtraEditors.LabelControl();
            this.lblAIForm1 = new DevExpress.XtraEditors.LabelControl();
            this.lblAIForm2 = new DevExpress.XtraEditors.LabelControl();
            this.xcbGLAccount = new DevExpress.XtraEditors.LookUpEdit();
            this.bsGLAccounts = new System.Windows.Forms.BindingSource(this.components);
            ((System.ComponentModel.ISupportInitialize)(this.bsProjectType)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.txtTypeCode.Properties)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.txtDescription.Properties)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.chkIsActive.Properties)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.chkTimed.Properties)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.spinRate.Properties)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.txtAIForm1.Properties)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.txtAIForm2.Properties)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.xcbGLAccount.Properties)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.bsGLAccounts)).BeginInit();
            this.SuspendLayout();
            // 
            // bsProjectType
            // 
            this.bsProjectType.DataSource = typeof(NorlaVio.BusinessEntities.ProjectType);
            // 
            // txtTypeCode
            // 
            this.txtTypeCode.EditValue = "";
            this.txtTypeCode.Location = new System.Drawing.Point(110, 46);
            this.txtTypeCode.MenuManager = this.v;
            this.txtTypeCode.Name = "txtTypeCode";
            this.txtTypeCode.Properties.ReadOnly = true;
            this.txtTypeCode.Size = new System.Drawing.Size(100, 20);
            this.txtTypeCode.TabIndex = 0;
            // 
            // txtDescription
            // 
            this.txtDescription.EditValue = "";
            this.txtDescription.Location = new System.Drawing.Point(110, 95);
            this.txtDescription.MenuManager = this.v;
            this.txtDescription.Name = "txtDescription";
            this.txtDescription.Properties.ReadOnly = true;
            this.txtDescription.Size = new System.Drawing.Size(434, 20);
            this.txtDescription.TabIndex = 3;
            // 
            // chkIsActive
            // 
            this.chkIsActive.Location = new System.Drawing.Point(108, 70);
            this.chkIsActive.MenuManager = this.v;
            this.chkIsActive.Name = "chkIsActive";
            this.chkIsActive.Properties.Caption = "Active";
            this.chkIsActive.Properties.ReadOnly = true;
            this.chkIsActive.Size = new System.Drawing.Size(102, 19);
            this.chkIsActive.TabIndex = 1;
            // 
            // chkTimed
            // 
            this.chkTimed.Location = new System.Drawing.Point(269, 70);
            this.chkTimed.MenuManager = this.v;
            this.chkTimed.Name = "chkTimed";
            this.chkTimed.Properties.Caption = "Timed";
            this.chkTimed.Properties.ReadOnly = true;
            this.chkTimed.Size = new System.Drawing.Size(70, 19);
            this.chkTimed.TabIndex = 2;
            // 
            // spinRate
            // 
            this.spinRate.EditValue = new decimal(new int[] {
            1,
            0,
            0,
            0});
            this.spinRate.Location = new System.Drawing.Point(110, 121);
            this.spinRate.MenuManager = this.v;
            this.spinRate.Name = "spinRate";
            this.spinRate.Properties.Buttons.AddRange(new DevExpress.XtraEditors.Controls.EditorButton[] {
            new DevExpress.XtraEditors.Controls.EditorButton()});
            this.spinRate.Properties.DisplayFormat.FormatString = "{0:c}";
            this.spinRate.Properties.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Custom;
            this.spinRate.Properties.Mask.EditMask = "N00";
            this.spinRate.Properties.ReadOnly = true;
            this.spinRate.Size = new System.Drawing.Size(100, 20);
            this.spinRate.TabIndex = 4;
            // 
            // txtAIForm1
            // 
            this.txtAIForm1.EditValue = "";
            this.txtAIForm1.Location = new System.Drawing.Point(110, 177);
            this.txtAIForm1.MenuManager = this.v;
            this.txtAIForm1.Name = "txtAIForm1";
            this.txtAIForm1.Properties.ReadOnly = true;
            this.txtAIForm1.Size = new System.Drawing.Size(229, 20);
            this.txtAIForm1.TabIndex = 6;
            // 
            // txtAIForm2
            // 
            this.txtAIForm2.EditValue = "";
            this.txtAIForm2.Location = new System.Drawing.Point(110, 203);
            this.txtAIForm2.MenuManager = this.v;
            this.txtAIForm2.Name = "txtAIForm2";
            this.txtAIForm2.Properties.ReadOnly = true;
            this.txtAIForm2.Size = new System.Drawing.Size(229, 20);
            this.txtAIForm2.TabIndex = 7;
            // 
            // lblTypeCode
            // 
            this.lblTypeCode.Location = new System.Drawing.Point(46, 49);
            this.lblTypeCode.Name = "lblTypeCode";
            this.lblTypeCode.Size = new System.Drawing.Size(59, 13);
            this.lblTypeCode.TabIndex = 2;
            this.lblTypeCode.Text = "Type Code: ";
            // 
            // lblDescription
            // 
            this.lblDescription.Location = new System.Drawing.Point(45, 98);
            this.lblDescription.Name = "lblDescription";
            this.lblDescription.Size = new System.Drawing.Size(60, 13);
            this.lblDescription.TabIndex = 3;
            this.lblDescription.Text = "Description: ";
            // 
            // lblRate
            // 
            this.lblRate.Location = new System.Drawing.Point(75, 124);
            this.lblRate.Name = "lblRate";
            this.lblRate.Size = new System.Drawing.Size(30, 13);
            this.lblRate.TabIndex = 6;
            this.lblRate.Text = "Rate: ";
            // 
            // lblGLAccount
            // 
            this.lblGLAccount.Location = new System.Drawing.Point(44, 148);
            this.lblGLAccount.Name = "lblGLAccount";
            this.lblGLAccount.Size = new System.Drawing.Size(61, 13);
            this.lblGLAccount.TabIndex = 7;
            this.lblGLAccount.Text = "GL Account: ";
            // 
            // lblAIForm1
            // 
            this.lblAIForm1.Location = new System.Drawing.Point(51, 180);
            this.lblAIForm1.Name = "lblAIForm1";
            this.lblAIForm1.Size = new System.Drawing.Size(54, 13);
            this.lblAIForm1.TabIndex = 8;
            this.lblAIForm1.Text = "AI Form 1: ";
            // 
            // lblAIForm2
            // 
            this.lblAIForm2.Location = new System.Drawing.Point(51, 206);
            this.lblAIForm2.Name = "lblAIForm2";
            this.lblAIForm2.Size = new System.Drawing.Size(54, 13);
            this.lblAIForm2.TabIndex = 9;
            this.lblAIForm2.Text = "AI Form 2: ";
            // 
            // xcbGLAccount
            // 
            this.xcbGLAccount.EditValue = new decimal(new int[] {
            1,
            0,
            0,
            0});
            this.xcbGLAccount.Location = new System.Drawing.Point(110, 147);
            this.xcbGLAccount.MenuManager = this.v;
            this.xcbGLAccount.Name = "xcbGLAccount";
            this.xcbGLAccount.Properties.Buttons.AddRange(new DevExpress.XtraEditors.Controls.EditorButton[] {
            new DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)});
            this.xcbGLAccount.Properties.Columns.AddRange(new DevExpress.XtraEditors.Controls.LookUpColumnInfo[] {
            new DevExpress.XtraEditors.Controls.LookUpColumnInfo("ID", "ID", 34, DevExpress.Utils.FormatType.Numeric, "", false, DevExpress.Utils.HorzAlignment.Far),
            new DevExpress.XtraEditors.Controls.LookUpColumnInfo("GLCode", "GL Code", 50, DevExpress.Utils.FormatType.None, "", true, DevExpress.Utils.HorzAlignment.Near),
            new DevExpress.XtraEditors.Controls.LookUpColumnInfo("GLDescrip", "GL Descrip", 100, DevExpress.Utils.FormatType.None, "", true, DevExpress.Utils.HorzAlignment.Near)});
            this.xcbGLAccount.Properties.DataSource = this.bsGLAccounts;
            this.xcbGLAccount.Properties.DisplayMember = "GLCode";
            this.xcbGLAccount.Properties.DropDownRows = 30;
            this.xcbGLAccount.Properties.NullText = "";
            this.xcbGLAccount.Properties.PopupWidth = 200;
            this.xcbGLAccount.Properties.ReadOnly = true;
            this.xcbGLAccount.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.Standard;
            this.xcbGLAccount.Properties.ValueMember = "ID";
            this.xcbGLAccount.Size = new System.Drawing.Size(100, 20);
            this.xcbGLAccount.TabIndex = 5;
            // 
            // bsGLAccounts
            // 
            this.bsGLAccounts.DataSource = typeof(NorlaVio.BusinessEntities.GLAccount);
            // 
            // CRUDProjectType
            // 
            this.AutoScaleDimensions = new System.Drawing.SizeF(6F, 13F);
            this.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font;
            this.ClientSize = new System.Drawing.Size(553, 237);
            this.ControlBox = false;
            this.Controls.Add(this.txtTypeCode);
            this.Controls.Add(this.lblTypeCode);
            this.Controls.Add(this.txtDescription);
            this.Controls.Add(this.lblDescription);
            this.Controls.Add(this.chkIsActive);
            this.Controls.Add(this.chkTimed);
            this.Controls.Add(this.spinRate);
            this.Controls.Add(this.lblRate);
            this.Controls.Add(this.lblGLAccount);
            this.Controls.Add(this.txtAIForm1);
            this.Controls.Add(this.lblAIForm1);
            this.Controls.Add(this.txtAIForm2);
            this.Controls.Add(this.lblAIForm2);
            this.Controls.Add(this.xcbGLAccount);
            this.Name = "CRUDProjectType";
            this.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen;
            this.Text = "Project Type Details";
            this.Load += new System.EventHandler(this.CRUDProjectType_Load);
            ((System.ComponentModel.ISupportInitialize)(this.bsProjectType)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.txtTypeCode.Properties)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.txtDescription.Properties)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.chkIsActive.Properties)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.chkTimed.Properties)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.spinRate.Properties)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.txtAIForm1.Properties)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.txtAIForm2.Properties)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.xcbGLAccount.Properties)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.bsGLAccounts)).EndInit();
            this.ResumeLayout(false);
            this.PerformLayout();
        }

        #endregion
    }
}

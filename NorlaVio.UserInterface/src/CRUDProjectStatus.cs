/*
 * A DevExpress WinForms detail form for viewing, adding, editing and deleting one project status
 * record. It is built with a record id kept in uID, and its Load event hands off to LoadForm from
 * BaseCRUD. RefreshData fetches the entity for that id through the business layer and sets it as
 * the binding source's data. BindDataToControls copies the entity's fields into the editors, and
 * GetDataFromControls copies them back before a save. Each button runs a BaseCRUD step and writes
 * an audit entry when the business call succeeds, and every method shares the ProjectStatus
 * property.
 */
using System;
using System.Collections.Generic;
using System.ComponentModel;
using System.Drawing;
using System.Windows.Forms;
using DevExpress.XtraEditors;
using DevExpress.Utils;
using NorlaVio.BusinessEntities;
using NorlaVio.BusinessLogicLayer;
using DevExpress.XtraBars;

namespace NorlaVio.UserInterface
{
    public class CRUDProjectStatus : BaseCRUD
    {
        #region Properties
        /// <summary>
        /// Property to store an object of ProjectStatus
        /// </summary>
        NorlaVio.BusinessEntities.ProjectStatus _ProjectStatus;
        /// <summary>
        /// The getter creates an empty entity when none is held, so every method reading
        /// ProjectStatus gets an object rather than null.
        /// </summary>
        public NorlaVio.BusinessEntities.ProjectStatus ProjectStatus
        {
            get
            {
                if(_ProjectStatus == null)
                {
                    this._ProjectStatus = new NorlaVio.BusinessEntities.ProjectStatus();
                }
                return _ProjectStatus;
            }
            set
            {
                this._ProjectStatus = value;
            }
        }
        #endregion

        #region Constructors
        /// <summary>
        /// btnAdd_ItemClick passes 0 here to open a blank form for a new record; RefreshData later
        /// looks the record up by this uID.
        /// </summary>
        public CRUDProjectStatus(int id)
        {
            InitializeComponent();
            //Set the id of the record as the class level property ID
            this.uID = id;
        }
        #endregion

        #region Form Events
        /// <summary>
        /// Wired to the form's Load event in InitializeComponent.
        /// </summary>
        void CRUDProjectStatus_Load(object sender, EventArgs e)
        {
            LoadForm();
        }
        #endregion

        #region Methods
        /// <summary>
        /// Method to refresh data after i.e. deletion, Save
        /// </summary>
        public override void RefreshData()
        {
            // Assigns through the setter, so if FindByID gives back null, the next read of
            // ProjectStatus creates a fresh empty entity instead.
            ProjectStatus = NorlaVio.BusinessLogicLayer.ProjectStatus.FindByID(this.uID);
            this.bsProjectStatu.DataSource = ProjectStatus;
        }

        /// <summary>
        /// Opens a second instance of this form modally with id 0; the using block disposes it once
        /// the dialog closes.
        /// </summary>
        protected override void btnAdd_ItemClick(object sender, ItemClickEventArgs e)
        {
            base.AddRecord();
            //Open a new form to add a new record
            using (CRUDProjectStatus addProjectStatusForm = new CRUDProjectStatus(0))
            {
                addProjectStatusForm.ShowDialog();
            }
        }

        protected override void btnEdit_ItemClick(object sender, ItemClickEventArgs e)
        {
            // The audit entry uses the ID of the entity as last loaded, because the editors have
            // not been copied back into it at this point.
            base.EditRecord();
            //Send an update to the AuditLog using the Utils class.
            NorlaVio.BusinessLogicLayer.Utils.UpdateAudit("Edit Project Status: " + ProjectStatus.ID); 
        }

        protected override void btnDelete_ItemClick(object sender, ItemClickEventArgs e)
        {
            //Call Base function to check the record state of the ProjectStatus
            base.DeleteRecord();

            //Check if user wants to delete the ProjectStatus
            if (DevExpress.XtraEditors.XtraMessageBox.Show("Are you sure you want to delete this Project Status?",
                                            "Are you sure",
                                            MessageBoxButtons.YesNo,
                                            MessageBoxIcon.Question,
                                            MessageBoxDefaultButton.Button2) == DialogResult.Yes)
            {
                // The audit entry is written only when Delete returns true, but once the user
                // confirms, the form closes whether or not the delete succeeded. No is the default
                // button.
                if (NorlaVio.BusinessLogicLayer.ProjectStatus.Delete(ProjectStatus))
                {
                    //Update the AuditLog
                    NorlaVio.BusinessLogicLayer.Utils.UpdateAudit("Delete Project Status: " + ProjectStatus.Description); 
                }
                //Close Form
                base.CloseForm();
            }
        }

        protected override void btnSave_ItemClick(object sender, ItemClickEventArgs e)
        {
            //Copy data from the controls into the business object. Validate the 
            //bare minimum of required fields for now :)
            GetDataFromControls();
            // An ID of 0 is refused, and the spin editor starts at 0, so a new record needs an ID
            // typed in. Returning here also skips base.Save, so the form state does not change.
            if (ProjectStatus.ID == 0)
            {
                DevExpress.XtraEditors.XtraMessageBox.Show("Please enter a Project Status ID.", 
                                                            "Error", 
                                                            MessageBoxButtons.OK, 
                                                            MessageBoxIcon.Error);
                return;
            }
            // Save takes its argument by ref, and a property can't be passed that way, so a local
            // holds the same reference. Changes Save makes to the object's members show through
            // ProjectStatus, and base.Save below runs whether the save succeeded or not.
            NorlaVio.BusinessEntities.ProjectStatus projectStatus = ProjectStatus;
            if (NorlaVio.BusinessLogicLayer.ProjectStatus.Save(ref projectStatus))
            {
                //If save successful, Update the AuditLog
                NorlaVio.BusinessLogicLayer.Utils.UpdateAudit("Save Project Status: " + ProjectStatus.Description);
            }

            //Base code to set the form state
            base.Save();
        }

        /// <summary>
        /// Method to set the form to read only and make all controls read only
        /// </summary>
        /// <param name="boolLock"></param>
        protected override void LockControls(bool boolLock)
        {
            // Passing true makes every editor read-only and false unlocks them; the designer
            // starts them all read-only.
            this.spinID.Properties.ReadOnly = boolLock;
            this.txtStatusCode.Properties.ReadOnly = boolLock;
            this.txtDescription.Properties.ReadOnly = boolLock;
            this.chkIsActive.Properties.ReadOnly = boolLock;
            this.chkOpenProjectsList.Properties.ReadOnly = boolLock;
            this.txtBackColor1.Properties.ReadOnly = boolLock;
            this.txtBackColor2.Properties.ReadOnly = boolLock;
            this.txtForeColor.Properties.ReadOnly = boolLock;
            this.txtFont.Properties.ReadOnly = boolLock;
            this.txtFontStyle.Properties.ReadOnly = boolLock;

            base.LockControls(boolLock);
        }

        /// <summary>
        /// This method will take the data in the class level property ProjectStatus and
        /// bind it to the controls on the CRUD form. Call this method after the LoadForm 
        /// which sets up the class level property ProjectStatus from FindByID.
        /// </summary>
        protected override void BindDataToControls()
        {
            //We will bind each control with controls from the DataBinding Menu.
            this.spinID.Value = ProjectStatus.ID;
            this.txtStatusCode.Text = ProjectStatus.StatusCode;
            this.txtDescription.Text = ProjectStatus.Description;
            this.chkIsActive.Checked = ProjectStatus.IsActive;
            this.chkOpenProjectsList.Checked = ProjectStatus.OpenProjectsList;
            // The colour editors get the stored strings through Text, and GetDataFromControls
            // reads Text back, so colours round-trip as text.
            this.txtBackColor1.Text = ProjectStatus.BackColor1;
            this.txtBackColor2.Text = ProjectStatus.BackColor2;
            this.txtForeColor.Text = ProjectStatus.ForeColor;
            this.txtFont.Text = ProjectStatus.Font;
            this.txtFontStyle.Text = ProjectStatus.FontStyle;

            base.BindDataToControls();
        }

        /// <summary>
        /// This method will take the data from the form and insert it into the 
        /// current object ProjectStatus. 
        /// </summary>
        protected override void GetDataFromControls()
        {
            //We will set the ProjectStatus Properties
            this.ProjectStatus.ID = Convert.ToInt32(this.spinID.Value);
            // The ID above comes from the spin editor's decimal through Convert.ToInt32, which
            // rounds half to even, so 2.5 becomes 2 and 3.5 becomes 4.
            this.ProjectStatus.StatusCode = this.txtStatusCode.Text;
            this.ProjectStatus.Description = this.txtDescription.Text;
            this.ProjectStatus.BackColor1 = this.txtBackColor1.Text;
            this.ProjectStatus.BackColor2 = this.txtBackColor2.Text;
            this.ProjectStatus.ForeColor = this.txtForeColor.Text;
            this.ProjectStatus.Font = this.txtFont.Text;
            this.ProjectStatus.FontStyle = this.txtFontStyle.Text;
            // The check boxes map straight onto the two boolean fields.
            this.ProjectStatus.IsActive = this.chkIsActive.Checked;
            this.ProjectStatus.OpenProjectsList = this.chkOpenProjectsList.Checked;

            base.GetDataFromControls();
        }
        #endregion

        /// <summary>
        /// Disposing the components container also releases the binding source registered with it.
        /// </summary>
        protected override void Dispose(bool disposing)
        {
            if (disposing && (components != null))
            {
                components.Dispose();
            }
            base.Dispose(disposing);
        }

        #region Designer generated code
        /// <summary>
        /// Every editor starts read-only until LockControls changes it. The font style editor and
        /// its label start hidden.
        /// </summary>
        private void InitializeComponent()
        {
            this.components = new System.ComponentModel.Container();
            this.bsProjectStatu = new System.Windows.Forms.BindingSource(this.components);
            this.txtStatusCode = new DevExpress.XtraEditors.TextEdit();
            this.txtDescription = new DevExpress.XtraEditors.TextEdit();
            this.chkIsActive = new DevExpress.XtraEditors.CheckEdit();
            this.chkOpenProjectsList = new DevExpress.XtraEditors.CheckEdit();
            this.txtFontStyle = new DevExpress.XtraEditors.TextEdit();
            this.lblStatusCode = new DevExpress.XtraEditors.LabelControl();
            this.lblDescription = new DevExpress.XtraEditors.LabelControl();
            this.lblBackColor1 = new DevExpress.XtraEditors.LabelControl();
            this.lblBackColor2 = new DevExpress.XtraEditors.LabelControl();
            this.lblForeColor = new DevExpress.XtraEditors.LabelControl();
            this.lblFont = new DevExpress.XtraEditors.LabelControl();
            this.lblFontStyle = new DevExpress.XtraEditors.LabelControl();
            this.txtBackColor1 = new DevExpress.XtraEditors.ColorEdit();
            this.txtBackColor2 = new DevExpress.XtraEditors.ColorEdit();
            this.txtForeColor = new DevExpress.XtraEditors.ColorEdit();
            this.txtFont = new DevExpress.XtraEditors.FontEdit();
            this.spinID = new DevExpress.XtraEditors.SpinEdit();
            this.labelControl1 = new DevExpress.XtraEditors.LabelControl();
            ((System.ComponentModel.ISupportInitialize)(this.bsProjectStatu)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.txtStatusCode.Properties)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.txtDescription.Properties)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.chkIsActive.Properties)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.chkOpenProjectsList.Properties)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.txtFontStyle.Properties)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.txtBackColor1.Properties)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.txtBackColor2.Properties)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.txtForeColor.Properties)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.txtFont.Properties)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.spinID.Properties)).BeginInit();
            this.SuspendLayout();
            // 
            // txtStatusCode
            // 
            this.txtStatusCode.EditValue = "";
            this.txtStatusCode.Location = new System.Drawing.Point(110, 70);
            this.txtStatusCode.MenuManager = this.barManager;
            this.txtStatusCode.Name = "txtStatusCode";
            this.txtStatusCode.Properties.ReadOnly = true;
            this.txtStatusCode.Size = new System.Drawing.Size(100, 20);
            this.txtStatusCode.TabIndex = 2;
            // 
            // txtDescription
            // 
            this.txtDescription.EditValue = "";
            this.txtDescription.Location = new System.Drawing.Point(110, 95);
            this.txtDescription.MenuManager = this.barManager;
            this.txtDescription.Name = "txtDescription";
            this.txtDescription.Properties.ReadOnly = true;
            this.txtDescription.Size = new System.Drawing.Size(320, 20);
            this.txtDescription.TabIndex = 4;
            // 
            // chkIsActive
            // 
            this.chkIsActive.Location = new System.Drawing.Point(270, 46);
            this.chkIsActive.MenuManager = this.barManager;
            this.chkIsActive.Name = "chkIsActive";
            this.chkIsActive.Properties.Caption = "Active";
            this.chkIsActive.Properties.ReadOnly = true;
            this.chkIsActive.Size = new System.Drawing.Size(100, 19);
            this.chkIsActive.TabIndex = 1;
            // 
            // chkOpenProjectsList
            // 
            this.chkOpenProjectsList.Location = new System.Drawing.Point(270, 70);
            this.chkOpenProjectsList.MenuManager = this.barManager;
            this.chkOpenProjectsList.Name = "chkOpenProjectsList";
            this.chkOpenProjectsList.Properties.Caption = "Include in open projects list";
            this.chkOpenProjectsList.Properties.ReadOnly = true;
            this.chkOpenProjectsList.Size = new System.Drawing.Size(157, 19);
            this.chkOpenProjectsList.TabIndex = 3;
            // 
            // txtFontStyle
            // 
            this.txtFontStyle.EditValue = "";
            this.txtFontStyle.Location = new System.Drawing.Point(110, 221);
            this.txtFontStyle.MenuManager = this.barManager;
            this.txtFontStyle.Name = "txtFontStyle";
            this.txtFontStyle.Properties.ReadOnly = true;
            this.txtFontStyle.Size = new System.Drawing.Size(100, 20);
            this.txtFontStyle.TabIndex = 9;
            this.txtFontStyle.Visible = false;
            // 
            // lblStatusCode
            // 
            this.lblStatusCode.Location = new System.Drawing.Point(39, 72);
            this.lblStatusCode.Name = "lblStatusCode";
            this.lblStatusCode.Size = new System.Drawing.Size(66, 13);
            this.lblStatusCode.TabIndex = 2;
            this.lblStatusCode.Text = "Status Code: ";
            // 
            // lblDescription
            // 
            this.lblDescription.Location = new System.Drawing.Point(45, 97);
            this.lblDescription.Name = "lblDescription";
            this.lblDescription.Size = new System.Drawing.Size(60, 13);
            this.lblDescription.TabIndex = 3;
            this.lblDescription.Text = "Description: ";
            // 
            // lblBackColor1
            // 
            this.lblBackColor1.Location = new System.Drawing.Point(42, 123);
            this.lblBackColor1.Name = "lblBackColor1";
            this.lblBackColor1.Size = new System.Drawing.Size(63, 13);
            this.lblBackColor1.TabIndex = 6;
            this.lblBackColor1.Text = "Back Color1: ";
            // 
            // lblBackColor2
            // 
            this.lblBackColor2.Location = new System.Drawing.Point(42, 148);
            this.lblBackColor2.Name = "lblBackColor2";
            this.lblBackColor2.Size = new System.Drawing.Size(63, 13);
            this.lblBackColor2.TabIndex = 7;
            this.lblBackColor2.Text = "Back Color2: ";
            // 
            // lblForeColor
            // 
            this.lblForeColor.Location = new System.Drawing.Point(48, 173);
            this.lblForeColor.Name = "lblForeColor";
            this.lblForeColor.Size = new System.Drawing.Size(57, 13);
            this.lblForeColor.TabIndex = 8;
            this.lblForeColor.Text = "Fore Color: ";
            // 
            // lblFont
            // 
            this.lblFont.Location = new System.Drawing.Point(76, 198);
            this.lblFont.Name = "lblFont";
            this.lblFont.Size = new System.Drawing.Size(29, 13);
            this.lblFont.TabIndex = 9;
            this.lblFont.Text = "Font: ";
            // 
            // lblFontStyle
            // 
            this.lblFontStyle.Location = new System.Drawing.Point(49, 223);
            this.lblFontStyle.Name = "lblFontStyle";
            this.lblFontStyle.Size = new System.Drawing.Size(56, 13);
            this.lblFontStyle.TabIndex = 10;
            this.lblFontStyle.Text = "Font Style: ";
            this.lblFontStyle.Visible = false;
            // 
            // txtBackColor1
            // 
            this.txtBackColor1.EditValue = System.Drawing.Color.Empty;
            this.txtBackColor1.Location = new System.Drawing.Point(110, 121);
            this.txtBackColor1.MenuManager = this.barManager;
            this.txtBackColor1.Name = "txtBackColor1";
            this.txtBackColor1.Properties.Buttons.AddRange(new DevExpress.XtraEditors.Controls.EditorButton[] {
            new DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)});
            this.txtBackColor1.Properties.ReadOnly = true;
            this.txtBackColor1.Size = new System.Drawing.Size(100, 20);
            this.txtBackColor1.TabIndex = 5;
            // 
            // txtBackColor2
            // 
            this.txtBackColor2.EditValue = System.Drawing.Color.Empty;
            this.txtBackColor2.Location = new System.Drawing.Point(110, 146);
            this.txtBackColor2.MenuManager = this.barManager;
            this.txtBackColor2.Name = "txtBackColor2";
            this.txtBackColor2.Properties.Buttons.AddRange(new DevExpress.XtraEditors.Controls.EditorButton[] {
            new DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)});
            this.txtBackColor2.Properties.ReadOnly = true;
            this.txtBackColor2.Size = new System.Drawing.Size(100, 20);
            this.txtBackColor2.TabIndex = 6;
            // 
            // txtForeColor
            // 
            this.txtForeColor.EditValue = System.Drawing.Color.Empty;
            this.txtForeColor.Location = new System.Drawing.Point(110, 171);
            this.txtForeColor.MenuManager = this.barManager;
            this.txtForeColor.Name = "txtForeColor";
            this.txtForeColor.Properties.Buttons.AddRange(new DevExpress.XtraEditors.Controls.EditorButton[] {
            new DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)});
            this.txtForeColor.Properties.ReadOnly = true;
            this.txtForeColor.Size = new System.Drawing.Size(100, 20);
            this.txtForeColor.TabIndex = 7;
            // 
            // txtFont
            // 
            this.txtFont.EditValue = "";
            this.txtFont.Location = new System.Drawing.Point(110, 196);
            this.txtFont.MenuManager = this.barManager;
            this.txtFont.Name = "txtFont";
            this.txtFont.Properties.Buttons.AddRange(new DevExpress.XtraEditors.Controls.EditorButton[] {
            new DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)});
            this.txtFont.Properties.ReadOnly = true;
            this.txtFont.Size = new System.Drawing.Size(169, 20);
            this.txtFont.TabIndex = 8;
            // 
            // spinID
            // 
            this.spinID.EditValue = new decimal(new int[] {
            0,
            0,
            0,
            0});
            this.spinID.Location = new System.Drawing.Point(110, 45);
            this.spinID.Name = "spinID";
            this.spinID.Properties.Buttons.AddRange(new DevExpress.XtraEditors.Controls.EditorButton[] {
            new DevExpress.XtraEditors.Controls.EditorButton()});
            this.spinID.Properties.EditValueChangedFiringMode = DevExpress.XtraEditors.Controls.EditValueChangedFiringMode.Default;
            this.spinID.Properties.Mask.MaskType = DevExpress.XtraEditors.Mask.MaskType.None;
            this.spinID.Properties.ReadOnly = true;
            this.spinID.Size = new System.Drawing.Size(73, 20);
            this.spinID.TabIndex = 0;
            // 
            // labelControl1
            // 
            this.labelControl1.Location = new System.Drawing.Point(87, 48);
            this.labelControl1.Name = "labelControl1";
            this.labelControl1.Size = new System.Drawing.Size(18, 13);
            this.labelControl1.TabIndex = 2;
            this.labelControl1.Text = "ID: ";
            // 
            // CRUDProjectStatus
            // 
            this.AutoScaleDimensions = new System.Drawing.SizeF(6F, 13F);
            this.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font;
            this.ClientSize = new System.Drawing.Size(438, 255);
            this.ControlBox = false;
            this.Controls.Add(this.txtStatusCode);
            this.Controls.Add(this.labelControl1);
            this.Controls.Add(this.lblStatusCode);
            this.Controls.Add(this.txtDescription);
            this.Controls.Add(this.lblDescription);
            this.Controls.Add(this.chkIsActive);
            this.Controls.Add(this.chkOpenProjectsList);
            this.Controls.Add(this.lblBackColor1);
            this.Controls.Add(this.lblBackColor2);
            this.Controls.Add(this.lblForeColor);
            this.Controls.Add(this.lblFont);
            this.Controls.Add(this.txtFontStyle);
            this.Controls.Add(this.lblFontStyle);
            this.Controls.Add(this.txtBackColor1);
            this.Controls.Add(this.txtBackColor2);
            this.Controls.Add(this.txtForeColor);
            this.Controls.Add(this.txtFont);
            this.Controls.Add(this.spinID);
            this.Name = "CRUDProjectStatus";
            this.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen;
            this.Text = "Project Status Details";
            this.Load += new System.EventHandler(this.CRUDProjectStatus_Load);
            ((System.ComponentModel.ISupportInitialize)(this.bsProjectStatu)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.txtStatusCode.Properties)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.txtDescription.Properties)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.chkIsActive.Properties)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.chkOpenProjectsList.Properties)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.txtFontStyle.Properties)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.txtBackColor1.Properties)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.txtBackColor2.Properties)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.txtForeColor.Properties)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.txtFont.Properties)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.spinID.Properties)).EndInit();
            this.ResumeLayout(false);
            this.PerformLayout();

        }
        /// <summary>
        /// Owns bsProjectStatu, which is created with this container.
        /// </summary>
        private System.ComponentModel.IContainer components;
        /// <summary>
        /// Set to the current entity in RefreshData.
        /// </summary>
        private System.Windows.Forms.BindingSource bsProjectStatu;

        private TextEdit txtStatusCode;
        private TextEdit txtDescription;
        private CheckEdit chkIsActive;
        private CheckEdit chkOpenProjectsList;
        /// <summary>
        /// Hidden, but still filled in BindDataToControls and read in GetDataFromControls, so the
        /// stored font style is written back unchanged.
        /// </summary>
        private TextEdit txtFontStyle;
        private LabelControl lblStatusCode;
        private LabelControl lblDescription;
        private LabelControl lblBackColor1;
        private LabelControl lblBackColor2;
        private LabelControl lblForeColor;
        private LabelControl lblFont;
        private LabelControl lblFontStyle;
        private LabelControl labelControl1;
        private ColorEdit txtBackColor1;
        private ColorEdit txtBackColor2;
        private ColorEdit txtForeColor;
        private FontEdit txtFont;
        private SpinEdit spinID;
        #endregion
    }
}

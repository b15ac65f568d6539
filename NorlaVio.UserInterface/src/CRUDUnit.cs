/*
 * Shows one Unit record in a DevExpress dialog and lets the user edit, save or delete it, on top
 * of the BaseCRUD form's lock, bind and read-back steps. RefreshData loads the Unit by the stored
 * id into the shared Unit property and binding source. BindDataToControls copies its fields into
 * the editors, and GetDataFromControls copies them back before Save. All editors start read-only
 * and LockControls toggles them. Edit, delete and save each write an audit entry.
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
    public class CRUDUnit : BaseCRUD
    {
        private Unit _Unit;
        private System.ComponentModel.IContainer components;
        private System.Windows.Forms.BindingSource bsUnit;
        private DevExpress.XtraEditors.TextEdit txtUnitDesc;
        private DevExpress.XtraEditors.SpinEdit spinUnitValue;
        private DevExpress.XtraEditors.SpinEdit spinReferUnit;
        private DevExpress.XtraEditors.SpinEdit spinReferValue;
        private DevExpress.XtraEditors.CheckEdit chkIsDefault;
        private DevExpress.XtraEditors.LabelControl lblID;
        private DevExpress.XtraEditors.LabelControl lblUnitDesc;
        private DevExpress.XtraEditors.LabelControl lblUnitValue;
        private DevExpress.XtraEditors.LabelControl lblReferUnit;
        private DevExpress.XtraEditors.LabelControl lblReferValue;

        /// <summary>
        /// Creates a blank Unit lazily so callers never get null, even before RefreshData runs or
        /// after it assigns a null lookup result.
        /// </summary>
        public Unit Unit
        {
            get
            {
                if (_Unit == null)
                {
                    _Unit = new Unit();
                }
                return _Unit;
            }
            set { _Unit = value; }
        }
        public CRUDUnit(int id)
        {
            InitializeComponent();
            // The id field belongs to the base class and is set after the controls are built;
            // RefreshData passes it to Units.FindByID.
            this.id = id;
        }
        private void CRUDUnit_Load(object sender, EventArgs e)
        {
            base.LoadForm();
        }
        public override void RefreshData()
        {
            Unit = BusinessLogicLayer.Units.FindByID(id);
            // Reads through the getter, so the binding source gets a Unit object even if FindByID
            // returned null.
            bsUnit.DataSource = Unit;
        }
        protected override void btnAdd_ItemClick(object sender, DevExpress.XtraBars.ItemClickEventArgs e)
        {

            base.AddRecord();
            // Opens a separate modal dialog with id 0 and disposes it on close; this form's own
            // record is not changed.
            using (CRUDUnit crudSKU = new CRUDUnit(0))
            {
                crudSKU.ShowDialog();
            }
        }
        protected override void btnEdit_ItemClick(object sender, DevExpress.XtraBars.ItemClickEventArgs e)
        {

            base.EditRecord();
            // Unlike Save, this audit call passes no user id.
            Utils.UpdateAudit("Edit Unit: " + Unit.UnitDesc);
        }
        protected override void btnDelete_ItemClick(object sender, DevExpress.XtraBars.ItemClickEventArgs e)
        {

            base.DeleteRecord();
            // Button2 makes No the default button, so pressing Enter does not delete.
            if (XtraMessageBox.Show("Are you sure you want to delete this Unit?", "Are you sure", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button2) == DialogResult.Yes)
            {
                BusinessLogicLayer.Units.Delete(Unit);
                Utils.UpdateAudit("Delete Unit: " + Unit.UnitDesc);
                base.CloseForm();
            }
        }
        protected override void btnSave_ItemClick(object sender, DevExpress.XtraBars.ItemClickEventArgs e)
        {

            // The editors must be copied into Unit before saving; otherwise the stale in-memory
            // values are written.
            GetDataFromControls();
            Unit tmpUnit = this.Unit;
            BusinessLogicLayer.Units.Save(ref tmpUnit);
            Utils.UpdateAudit("Save Unit: " + Unit.ID, BusinessLogicLayer.GlobalVars.gintUserID);
            // Saving returns the form to read-only.
            LockControls(true);
        }
        protected override void LockControls(bool boolLock)
        {
            txtUnitDesc.Properties.ReadOnly = boolLock;
            spinUnitValue.Properties.ReadOnly = boolLock;
            spinReferUnit.Properties.ReadOnly = boolLock;
            spinReferValue.Properties.ReadOnly = boolLock;
            chkIsDefault.Properties.ReadOnly = boolLock;

            base.LockControls(boolLock);
        }
        protected override void BindDataToControls()
        {
            txtUnitDesc.Text = Unit.UnitDesc;
            // The spin editors hold decimal values, so the numeric fields are converted on the way
            // in and out.
            spinUnitValue.EditValue = Convert.ToDecimal(Unit.UnitValue);
            spinReferUnit.EditValue = Unit.ReferUnit;
            spinReferValue.EditValue = Convert.ToDecimal(Unit.ReferValue);            
            chkIsDefault.Checked = Unit.IsDefault;

            base.BindDataToControls();
        }
        protected override void GetDataFromControls()
        {
            Unit.UnitDesc = txtUnitDesc.Text;
            Unit.UnitValue = Convert.ToDecimal(spinUnitValue.EditValue);
            // ReferUnit is an integer; spinReferUnit has IsFloatValue off, so fractional input is
            // not entered there.
            Unit.ReferUnit = Convert.ToInt32(spinReferUnit.EditValue);
            Unit.ReferValue = Convert.ToDecimal(spinReferValue.EditValue);            
            Unit.IsDefault = chkIsDefault.Checked;

            base.GetDataFromControls();
        }

        protected override void Dispose(bool disposing)
        {
            // The components container owns bsUnit, so disposing it releases the binding source.
            if (disposing && (components != null))
            {
                components.Dispose();
            }
            base.Dispose(disposing);
        }

        private void InitializeComponent()
        {
            this.components = new System.ComponentModel.Container();
            this.bsUnit = new System.Windows.Forms.BindingSource(this.components);
            this.txtUnitDesc = new DevExpress.XtraEditors.TextEdit();
            this.spinUnitValue = new DevExpress.XtraEditors.SpinEdit();
            this.spinReferUnit = new DevExpress.XtraEditors.SpinEdit();
            this.spinReferValue = new DevExpress.XtraEditors.SpinEdit();
            this.chkIsDefault = new DevExpress.XtraEditors.CheckEdit();
            this.lblID = new DevExpress.XtraEditors.LabelControl();
            this.lblUnitDesc = new DevExpress.XtraEditors.LabelControl();
            this.lblUnitValue = new DevExpress.XtraEditors.LabelControl();
            this.lblReferUnit = new DevExpress.XtraEditors.LabelControl();
            this.lblReferValue = new DevExpress.XtraEditors.LabelControl();
            ((System.ComponentModel.ISupportInitialize)(this.bsUnit)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.txtUnitDesc.Properties)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.spinUnitValue.Properties)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.spinReferUnit.Properties)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.spinReferValue.Properties)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.chkIsDefault.Properties)).BeginInit();
            this.SuspendLayout();
            // 
            // bsUnit
            // 
            this.bsUnit.DataSource = typeof(NorlaVio.BusinessEntities.Unit);
            // 
            // txtUnitDesc
            // 
            this.txtUnitDesc.EditValue = "";
            this.txtUnitDesc.Location = new System.Drawing.Point(110, 70);
            this.txtUnitDesc.MenuManager = this.barManager1;
            this.txtUnitDesc.Name = "txtUnitDesc";
            this.txtUnitDesc.Properties.ReadOnly = true;
            this.txtUnitDesc.Size = new System.Drawing.Size(325, 20);
            this.txtUnitDesc.TabIndex = 1;
            // 
            // spinUnitValue
            // 
            this.spinUnitValue.EditValue = new decimal(new int[] {
            1,
            0,
            0,
            0});
            this.spinUnitValue.Location = new System.Drawing.Point(110, 95);
            this.spinUnitValue.MenuManager = this.barManager1;
            this.spinUnitValue.Name = "spinUnitValue";
            this.spinUnitValue.Properties.Buttons.AddRange(new DevExpress.XtraEditors.Controls.EditorButton[] {
            new DevExpress.XtraEditors.Controls.EditorButton()});
            this.spinUnitValue.Properties.Mask.EditMask = "N00";
            this.spinUnitValue.Properties.ReadOnly = true;
            this.spinUnitValue.Size = new System.Drawing.Size(100, 20);
            this.spinUnitValue.TabIndex = 2;
            // 
            // spinReferUnit
            // 
            this.spinReferUnit.EditValue = new decimal(new int[] {
            1,
            0,
            0,
            0});
            this.spinReferUnit.Location = new System.Drawing.Point(110, 120);
            this.spinReferUnit.MenuManager = this.barManager1;
            this.spinReferUnit.Name = "spinReferUnit";
            this.spinReferUnit.Properties.Buttons.AddRange(new DevExpress.XtraEditors.Controls.EditorButton[] {
            new DevExpress.XtraEditors.Controls.EditorButton()});
            this.spinReferUnit.Properties.IsFloatValue = false;
            this.spinReferUnit.Properties.Mask.EditMask = "N00";
            this.spinReferUnit.Properties.ReadOnly = true;
            this.spinReferUnit.Size = new System.Drawing.Size(100, 20);
            this.spinReferUnit.TabIndex = 3;
            // 
            // spinReferValue
            // 
            this.spinReferValue.EditValue = new decimal(new int[] {
            1,
            0,
            0,
            0});
            this.spinReferValue.Location = new System.Drawing.Point(110, 145);
            this.spinReferValue.MenuManager = this.barManager1;
            this.spinReferValue.Name = "spinReferValue";
            this.spinReferValue.Properties.Buttons.AddRange(new DevExpress.XtraEditors.Controls.EditorButton[] {
            new DevExpress.XtraEditors.Controls.EditorButton()});
            this.spinReferValue.Properties.Mask.EditMask = "N00";
            this.spinReferValue.Properties.ReadOnly = true;
            this.spinReferValue.Size = new System.Drawing.Size(100, 20);
            this.spinReferValue.TabIndex = 4;
            // 
            // chkIsDefault
            // 
            this.chkIsDefault.Location = new System.Drawing.Point(335, 46);
            this.chkIsDefault.MenuManager = this.barManager1;
            this.chkIsDefault.Name = "chkIsDefault";
            this.chkIsDefault.Properties.Caption = "Default UoM";
            this.chkIsDefault.Properties.ReadOnly = true;
            this.chkIsDefault.Size = new System.Drawing.Size(100, 19);
            this.chkIsDefault.TabIndex = 5;
            // 
            // lblID
            // 
            this.lblID.Location = new System.Drawing.Point(23, 45);
            this.lblID.Name = "lblID";
            this.lblID.Size = new System.Drawing.Size(18, 13);
            this.lblID.TabIndex = 1;
            this.lblID.Text = "ID: ";
            // 
            // lblUnitDesc
            // 
            this.lblUnitDesc.Location = new System.Drawing.Point(23, 70);
            this.lblUnitDesc.Name = "lblUnitDesc";
            this.lblUnitDesc.Size = new System.Drawing.Size(60, 13);
            this.lblUnitDesc.TabIndex = 2;
            this.lblUnitDesc.Text = "Description: ";
            // 
            // lblUnitValue
            // 
            this.lblUnitValue.Location = new System.Drawing.Point(23, 95);
            this.lblUnitValue.Name = "lblUnitValue";
            this.lblUnitValue.Size = new System.Drawing.Size(33, 13);
            this.lblUnitValue.TabIndex = 3;
            this.lblUnitValue.Text = "Value: ";
            // 
            // lblReferUnit
            // 
            this.lblReferUnit.Location = new System.Drawing.Point(23, 120);
            this.lblReferUnit.Name = "lblReferUnit";
            this.lblReferUnit.Size = new System.Drawing.Size(56, 13);
            this.lblReferUnit.TabIndex = 4;
            this.lblReferUnit.Text = "Refer Unit: ";
            // 
            // lblReferValue
            // 
            this.lblReferValue.Location = new System.Drawing.Point(23, 145);
            this.lblReferValue.Name = "lblReferValue";
            this.lblReferValue.Size = new System.Drawing.Size(63, 13);
            this.lblReferValue.TabIndex = 5;
            this.lblReferValue.Text = "Refer Value: ";
            // 
            // CRUDUnit
            // 
            this.AutoScaleDimensions = new System.Drawing.SizeF(6F, 13F);
            this.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font;
            this.ClientSize = new System.Drawing.Size(530, 178);
            this.ControlBox = false;
            this.Controls.Add(this.txtUnitDesc);
            this.Controls.Add(this.lblUnitDesc);
            this.Controls.Add(this.spinUnitValue);
            this.Controls.Add(this.lblUnitValue);
            this.Controls.Add(this.spinReferUnit);
            this.Controls.Add(this.lblReferUnit);
            this.Controls.Add(this.spinReferValue);
            this.Controls.Add(this.lblReferValue);
            this.Controls.Add(this.chkIsDefault);
            this.Name = "CRUDUnit";
            this.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen;
            this.Text = "Unit Details";
            this.Load += new System.EventHandler(this.CRUDUnit_Load);
            ((System.ComponentModel.ISupportInitialize)(this.bsUnit)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.txtUnitDesc.Properties)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.spinUnitValue.Properties)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.spinReferUnit.Properties)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.spinReferValue.Properties)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.chkIsDefault.Properties)).EndInit();
            this.ResumeLayout(false);
            this.PerformLayout();
        }
    }
}

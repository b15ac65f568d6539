/*
 * A DevExpress WinForms dialog that shows one equipment downtime record, chosen by id, and lets
 * the user edit, save or delete it, or open a blank copy for a new one. The constructor stores the
 * id in RecordID, and the Load event hands control to the base class's LoadForm. RefreshData
 * fetches the entity through the business logic layer. BindDataToControls and GetDataFromControls
 * copy five fields between the cached entity and the editors, converting types on the way back.
 * Editors start read-only until Edit unlocks them, and save and delete write an audit line only
 * when the business call returns true.
 */
using System;
using System.Collections.Generic;
using System.ComponentModel;
using System.Drawing;
using System.Windows.Forms;

namespace NorlaVio.UserInterface
{
    /// <summary>
    /// Class : CRUDEquipmentDowntime
    /// Decription : Class representing the user interface to create a new Equipment Downtime
    /// </summary>
    public class CRUDEquipmentDowntime 
        : BaseCRUD
    {
        #region Class Properties

        /// <summary>
        /// Cached entity shared by every handler below; it is replaced by RefreshData and may be
        /// set to null through the setter.
        /// </summary>
        private NorlaVio.BusinessEntities.EquipmentDowntime _EquipmentDowntime;
        public NorlaVio.BusinessEntities.EquipmentDowntime EquipmentDowntime
        {
            get
            {
                // Lazy creation means readers such as GetDataFromControls and the audit strings
                // get an empty entity instead of null, even if FindByID returned null.
                if (_EquipmentDowntime == null)
                {
                    _EquipmentDowntime = new NorlaVio.BusinessEntities.EquipmentDowntime();
                }
                return _EquipmentDowntime;
            }
            set
            {
                _EquipmentDowntime = value;
            }
        }

        #endregion

        #region Constructors

        /// <summary>
        /// Purpose: Constructor
        /// </summary>
        /// <param name="id">
        /// The id of the record to display
        /// </param>
        public CRUDEquipmentDowntime(int id)
        {
            // Must run before anything else so the editors exist and the Load handler is attached.
            this.InitializeComponent();
            // RecordID is inherited from BaseCRUD; btnAdd_ItemClick passes 0 here.
            this.RecordID = id;
        }

        #endregion

        #region Events

        /// <summary>
        /// Purpose: Method used to handle the loading of the form when opened
        /// </summary>
        /// <param name="sender">
        /// object : Form sending the call
        /// </param>
        /// <param name="e">
        /// EventArgs : ARguments of the method call
        /// </param>
        private void CRUDEquipmentDowntime_Load(object sender, EventArgs e)
        {
            // LoadForm is inherited from BaseCRUD, which drives the rest of the loading sequence.
            this.LoadForm();
        }

        #endregion

        #region Methods

        /// <summary>
        /// Purpose: Method used to refresh the data displayed
        /// </summary>
        public override void RefreshData()
        {
            // Replaces the cached entity with whatever FindByID returns for RecordID.
            EquipmentDowntime = NorlaVio.BusinessLogicLayer.EquipmentDowntimes.FindByID(RecordID);
            // The binding source was typed to the entity class in InitializeComponent and now
            // receives the loaded instance.
            bsEquipmentDowntime.DataSource = EquipmentDowntime;
        }

        #endregion

        #region Overrides

        /// <summary>
        /// Purpose: Method used to handle opening the form to create a new Equipment Downtime
        /// </summary>
        /// <param name="sender">
        /// object : The form sending the call
        /// </param>
        /// <param name="e">
        /// ItemClickEventArgs : Arguments of the method call
        /// </param>
        protected override void btnAdd_ItemClick(object sender, DevExpress.XtraBars.ItemClickEventArgs e)
        {
            base.AddRecord();
            // Opens a second instance of this form with id 0; ShowDialog blocks until it closes,
            // and the using block then disposes it.
            using (CRUDEquipmentDowntime CRUD = new CRUDEquipmentDowntime(0))
            {
                CRUD.ShowDialog();
            }
        }
        /// <summary>
        /// Purpose: Method used to handle enabling the controls for editing
        /// </summary>
        /// <param name="sender">
        /// object : The form sending the call
        /// </param>
        /// <param name="e">
        /// ItemClickEventArgs : Arguments of the method call
        /// </param>
        protected override void btnEdit_ItemClick(object sender, DevExpress.XtraBars.ItemClickEventArgs e)
        {
            base.EditRecord();
            // Unlocks the five editors, which InitializeComponent created read-only.
            this.LockControls(false);
            // The audit text uses the ID of the cached entity, so it reflects the record loaded by
            // RefreshData.
            NorlaVio.BusinessLogicLayer.Utils.UpdateAudit("Edit Asset Downtime: " + EquipmentDowntime.ID.ToString());
        }
        /// <summary>
        /// Purpose: Method used to handle deleting the current equipment downtime
        /// </summary>
        /// <param name="sender">
        /// object : The form sending the call
        /// </param>
        /// <param name="e">
        /// ItemClickEventArgs : Arguments of the method call
        /// </param>
        protected override void btnDelete_ItemClick(object sender, DevExpress.XtraBars.ItemClickEventArgs e)
        {
            base.DeleteRecord();
            // The audit entry is written only when Delete reports success, but the form closes
            // either way.
            if (NorlaVio.BusinessLogicLayer.EquipmentDowntimes.Delete(EquipmentDowntime))
            {
                NorlaVio.BusinessLogicLayer.Utils.UpdateAudit("Delete Asset Downtime: " + EquipmentDowntime.DowntimeReason);
            }
            this.CloseForm();
        }
        /// <summary>
        /// Purpose: Method used to handle saving the information
        /// </summary>
        /// <param name="sender">
        /// objec : The form sending the call
        /// </param>
        /// <param name="e">
        /// ItemClickEventArgs : Arguments of the method call
        /// </param>
        protected override void btnSave_ItemClick(object sender, DevExpress.XtraBars.ItemClickEventArgs e)
        {
            // Editor values must be copied into the entity first, or Save would persist the values
            // last bound.
            GetDataFromControls();
            // A property cannot be passed by ref, so the entity reference goes through a local
            // variable.
            NorlaVio.BusinessEntities.EquipmentDowntime tmpMC = EquipmentDowntime;
            if (NorlaVio.BusinessLogicLayer.EquipmentDowntimes.Save(ref tmpMC))
            {
                NorlaVio.BusinessLogicLayer.Utils.UpdateAudit("Save Asset Downtime: " + EquipmentDowntime.DowntimeReason);
            }
            // The base Save step runs whether or not the business save succeeded.
            this.Save();
        }
        /// <summary>
        /// Purpose: Method used to lock or unlock user controls
        /// </summary>
        /// <param name="boolLock">
        /// bool : Lock or Unlock the user controls
        /// </param>
        protected override void LockControls(bool boolLock)
        {
            // Each editor shown on this form is toggled here before the base class applies its own
            // locking.
            this.spinEquipmentID.Properties.ReadOnly = boolLock;
            this.spinEquipmentType.Properties.ReadOnly = boolLock;
            this.spinDowntimeReason.Properties.ReadOnly = boolLock;
            this.dateDowntimeDate.Properties.ReadOnly = boolLock;
            this.txtShift.Properties.ReadOnly = boolLock;
            base.LockControls(boolLock);
        }
        /// <summary>
        /// Purpose: Method used to bind the equipment downtime to the controls
        /// </summary>
        protected override void BindDataToControls()
        {
            // The integer fields widen implicitly to the decimal Value of each spin edit.
            this.spinEquipmentID.Value = EquipmentDowntime.EquipmentID;
            this.spinEquipmentType.Value = EquipmentDowntime.EquipmentType;
            this.spinDowntimeReason.Value = EquipmentDowntime.DowntimeReason;
            this.dateDowntimeDate.EditValue = EquipmentDowntime.DowntimeDate;
            this.txtShift.Text = EquipmentDowntime.Shift;
            base.BindDataToControls();
        }
        /// <summary>
        /// Purpose: Method used to get the data from the user controls
        /// </summary>
        protected override void GetDataFromControls()
        {
            // Convert.ToInt32 on a decimal rounds to the nearest even integer, so 2.5 becomes 2
            // and 3.5 becomes 4. IsFloatValue is false on these editors, so whole numbers are the
            // normal case.
            EquipmentDowntime.EquipmentID = Convert.ToInt32(this.spinEquipmentID.Value);
            EquipmentDowntime.EquipmentType = Convert.ToInt32(this.spinEquipmentType.Value);
            EquipmentDowntime.DowntimeReason = Convert.ToInt32(this.spinDowntimeReason.Value);
            // EditValue starts as null in InitializeComponent, and Convert.ToDateTime(null) yields
            // DateTime.MinValue rather than throwing.
            EquipmentDowntime.DowntimeDate = Convert.ToDateTime(this.dateDowntimeDate.EditValue);
            // Text is copied as is; an empty editor stores an empty string.
            EquipmentDowntime.Shift = this.txtShift.Text;
            base.GetDataFromControls();
        }
        /// <summary>
        /// Purpose: Standard Windows Code
        /// </summary>
        protected override void Dispose(bool disposing)
        {
            // The container owns the binding source, so disposing it releases that component too.
            if (disposing && (components != null))
            {
                components.Dispose();
            }
            base.Dispose(disposing);
        }
        /// <summary>
        /// Purpose: Method to initialize the user components
        /// </summary>
        private void InitializeComponent()
        {
            this.components = new System.ComponentModel.Container();
            this.bsEquipmentDowntime = new System.Windows.Forms.BindingSource(this.components);
            this.spinEquipmentID = new DevExpress.XtraEditors.SpinEdit();
            this.spinEquipmentType = new DevExpress.XtraEditors.SpinEdit();
            this.spinDowntimeReason = new DevExpress.XtraEditors.SpinEdit();
            this.dateDowntimeDate = new DevExpress.XtraEditors.DateEdit();
            this.txtShift = new DevExpress.XtraEditors.TextEdit();
            this.lblEquipmentID = new DevExpress.XtraEditors.LabelControl();
            this.lblEquipmentType = new DevExpress.XtraEditors.LabelControl();
            this.lblDowntimeReason = new DevExpress.XtraEditors.LabelControl();
            this.lblDowntimeDate = new DevExpress.XtraEditors.LabelControl();
            this.lblShift = new DevExpress.XtraEditors.LabelControl();
            ((System.ComponentModel.ISupportInitialize)(this.bsEquipmentDowntime)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.spinEquipmentID.Properties)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.spinEquipmentType.Properties)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.spinDowntimeReason.Properties)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.dateDowntimeDate.Properties.VistaTimeProperties)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.dateDowntimeDate.Properties)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.txtShift.Properties)).BeginInit();
            this.SuspendLayout();
            //// 
            //// bsEquipmentDowntime
            //// 
            this.bsEquipmentDowntime.DataSource = typeof(NorlaVio.BusinessEntities.EquipmentDowntime);
            //// 
            //// spinEquipmentID
            //// 
            this.spinEquipmentID.EditValue = new decimal(new int[] {
            1,
            0,
            0,
            0});
            this.spinEquipmentID.Location = new System.Drawing.Point(112, 57);
            this.spinEquipmentID.MenuManager = this.DocumentMenu;
            this.spinEquipmentID.Name = "spinEquipmentID";
            this.spinEquipmentID.Properties.Buttons.AddRange(new DevExpress.XtraEditors.Controls.EditorButton[] {
            new DevExpress.XtraEditors.Controls.EditorButton()});
            this.spinEquipmentID.Properties.IsFloatValue = false;
            this.spinEquipmentID.Properties.Mask.EditMask = "N00";
            this.spinEquipmentID.Properties.ReadOnly = true;
            this.spinEquipmentID.Size = new System.Drawing.Size(100, 20);
            this.spinEquipmentID.TabIndex = 1;
            //// 
            //// spinEquipmentType
            //// 
            this.spinEquipmentType.EditValue = new decimal(new int[] {
            1,
            0,
            0,
            0});
            this.spinEquipmentType.Location = new System.Drawing.Point(112, 82);
            this.spinEquipmentType.MenuManager = this.DocumentMenu;
            this.spinEquipmentType.Name = "spinEquipmentType";
            this.spinEquipmentType.Properties.Buttons.AddRange(new DevExpress.XtraEditors.Controls.EditorButton[] {
            new DevExpress.XtraEditors.Controls.EditorButton()});
            this.spinEquipmentType.Properties.IsFloatValue = false;
            this.spinEquipmentType.Properties.Mask.EditMask = "N00";
            this.spinEquipmentType.Properties.ReadOnly = true;
            this.spinEquipmentType.Size = new System.Drawing.Size(100, 20);
            this.spinEquipmentType.TabIndex = 2;
            //// 
            //// spinDowntimeReason
            //// 
            this.spinDowntimeReason.EditValue = new decimal(new int[] {
            1,
            0,
            0,
            0});
            this.spinDowntimeReason.Location = new System.Drawing.Point(112, 107);
            this.spinDowntimeReason.MenuManager = this.DocumentMenu;
            this.spinDowntimeReason.Name = "spinDowntimeReason";
            this.spinDowntimeReason.Properties.Buttons.AddRange(new DevExpress.XtraEditors.Controls.EditorButton[] {
            new DevExpress.XtraEditors.Controls.EditorButton()});
            this.spinDowntimeReason.Properties.IsFloatValue = false;
            this.spinDowntimeReason.Properties.Mask.EditMask = "N00";
            this.spinDowntimeReason.Properties.ReadOnly = true;
            this.spinDowntimeReason.Size = new System.Drawing.Size(100, 20);
            this.spinDowntimeReason.TabIndex = 3;
            //// 
            //// dateDowntimeDate
            //// 
            this.dateDowntimeDate.EditValue = null;
            this.dateDowntimeDate.Location = new System.Drawing.Point(112, 132);
            this.dateDowntimeDate.MenuManager = this.DocumentMenu;
            this.dateDowntimeDate.Name = "dateDowntimeDate";
            this.dateDowntimeDate.Properties.Buttons.AddRange(new DevExpress.XtraEditors.Controls.EditorButton[] {
            new DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)});
            this.dateDowntimeDate.Properties.ReadOnly = true;
            this.dateDowntimeDate.Properties.VistaTimeProperties.Buttons.AddRange(new DevExpress.XtraEditors.Controls.EditorButton[] {
            new DevExpress.XtraEditors.Controls.EditorButton(),
            new DevExpress.XtraEditors.Controls.EditorButton()});
            this.dateDowntimeDate.Size = new System.Drawing.Size(100, 20);
            this.dateDowntimeDate.TabIndex = 4;
            //// 
            //// txtShift
            //// 
            this.txtShift.EditValue = "Shift";
            this.txtShift.Location = new System.Drawing.Point(112, 157);
            this.txtShift.MenuManager = this.DocumentMenu;
            this.txtShift.Name = "txtShift";
            this.txtShift.Properties.ReadOnly = true;
            this.txtShift.Size = new System.Drawing.Size(100, 20);
            this.txtShift.TabIndex = 5;
            //// 
            //// lblEquipmentID
            //// 
            this.lblEquipmentID.Location = new System.Drawing.Point(25, 57);
            this.lblEquipmentID.Name = "lblEquipmentID";
            this.lblEquipmentID.Size = new System.Drawing.Size(48, 13);
            this.lblEquipmentID.TabIndex = 2;
            this.lblEquipmentID.Text = "Asset ID: ";
            //// 
            //// lblEquipmentType
            //// 
            this.lblEquipmentType.Location = new System.Drawing.Point(25, 82);
            this.lblEquipmentType.Name = "lblEquipmentType";
            this.lblEquipmentType.Size = new System.Drawing.Size(61, 13);
            this.lblEquipmentType.TabIndex = 3;
            this.lblEquipmentType.Text = "Asset Type: ";
            //// 
            //// lblDowntimeReason
            //// 
            this.lblDowntimeReason.Location = new System.Drawing.Point(25, 107);
            this.lblDowntimeReason.Name = "lblDowntimeReason";
            this.lblDowntimeReason.Size = new System.Drawing.Size(73, 13);
            this.lblDowntimeReason.TabIndex = 4;
            this.lblDowntimeReason.Text = "Asset Reason: ";
            //// 
            //// lblDowntimeDate
            //// 
            this.lblDowntimeDate.Location = new System.Drawing.Point(25, 132);
            this.lblDowntimeDate.Name = "lblDowntimeDate";
            this.lblDowntimeDate.Size = new System.Drawing.Size(80, 13);
            this.lblDowntimeDate.TabIndex = 5;
            this.lblDowntimeDate.Text = "Downtime Date: ";
            //// 
            //// lblShift
            //// 
            this.lblShift.Location = new System.Drawing.Point(25, 157);
            this.lblShift.Name = "lblShift";
            this.lblShift.Size = new System.Drawing.Size(29, 13);
            this.lblShift.TabIndex = 6;
            this.lblShift.Text = "Shift: ";
            //// 
            //// CRUDEquipmentDowntime
            //// 
            this.AutoScaleDimensions = new System.Drawing.SizeF(6F, 13F);
            this.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font;
            this.ClientSize = new System.Drawing.Size(331, 196);
            this.ControlBox = false;
            this.Controls.Add(this.spinEquipmentID);
            this.Controls.Add(this.lblEquipmentID);
            this.Controls.Add(this.spinEquipmentType);
            this.Controls.Add(this.lblEquipmentType);
            this.Controls.Add(this.spinDowntimeReason);
            this.Controls.Add(this.lblDowntimeReason);
            this.Controls.Add(this.dateDowntimeDate);
            this.Controls.Add(this.lblDowntimeDate);
            this.Controls.Add(this.txtShift);
            this.Controls.Add(this.lblShift);
            this.Name = "CRUDEquipmentDowntime";
            this.Text = "Asset Downtime Details";
            this.Load += new System.EventHandler(this.CRUDEquipmentDowntime_Load);
            ((System.ComponentModel.ISupportInitialize)(this.bsEquipmentDowntime)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.spinEquipmentID.Properties)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.spinEquipmentType.Properties)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.spinDowntimeReason.Properties)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.dateDowntimeDate.Properties.VistaTimeProperties)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.dateDowntimeDate.Properties)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.txtShift.Properties)).EndInit();
            this.ResumeLayout(false);
            this.PerformLayout();
        }

        #endregion

        #region Member UI Controls

        /// <summary>
        /// Created first in InitializeComponent and released in Dispose.
        /// </summary>
        private System.ComponentModel.IContainer components;
        /// <summary>
        /// Bound to the entity type at design time and given the loaded instance in RefreshData.
        /// </summary>
        private System.Windows.Forms.BindingSource bsEquipmentDowntime;
        private DevExpress.XtraEditors.SpinEdit spinEquipmentID;
        private DevExpress.XtraEditors.SpinEdit spinEquipmentType;
        private DevExpress.XtraEditors.SpinEdit spinDowntimeReason;
        private DevExpress.XtraEditors.DateEdit dateDowntimeDate;
        private DevExpress.XtraEditors.TextEdit txtShift;
        private DevExpress.XtraEditors.LabelControl lblEquipmentID;
        private DevExpress.XtraEditors.LabelControl lblEquipmentType;
        private DevExpress.XtraEditors.LabelControl lblDowntimeReason;
        private DevExpress.XtraEditors.LabelControl lblDowntimeDate;
        private DevExpress.XtraEditors.LabelControl lblShift;

        #endregion
    }
}

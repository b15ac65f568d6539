using System;
using System.Collections.Generic;
using System.ComponentModel;
using System.Drawing;
using System.Windows.Forms;

using NorlaVio.BusinessLogicLayer;

namespace NorlaVio.UserInterface
{
    public class CRUDTaskType : NorlaVio.UserInterface.BaseCRUD
    {
        #region =====================================================PROPERTIES ⁄ COLLECTIONS﻿
        #region Variables
        private NorlaVio.BusinessEntities.TaskType _TaskType;
        #endregion

        #region Properties
        public NorlaVio.BusinessEntities.TaskType TaskType
        {
            get
            {
                if (this._TaskType == null) { this._TaskType = new NorlaVio.BusinessEntities.TaskType(); }
                return this._TaskType;
            }
            set { this._TaskType = value; }
        }
        #endregion
        #endregion

        #region =====================================================CONSTRUCTOR / DESTRUCTOR﻿
        public CRUDTaskType(int id)
        {
            InitializeComponent();
            this.RecordID = id;
        }
        #endregion 

        #region =====================================================EVENTS﻿
        private void CRUDTaskType_Load(object sender, EventArgs e)
        {
            base.LoadForm();
        }
        #endregion 

        #region =====================================================M E T H O D S ﻿
        #region Services
        public override void RefreshData()
        {
            TaskType = NorlaVio.BusinessLogicLayer.TaskTypes.FindByID(this.RecordID);
            bsTaskType.DataSource = TaskType;
        }
        #endregion
        #endregion

        #region =====================================================R I B B O N  C O N T R O L  E V E N T S ﻿
        protected override void btnAdd_ItemClick(object sender, DevExpress.XtraBars.ItemClickEventArgs e)
        {
            base.AddRecord();
            using (CRUDTaskType F = new CRUDTaskType(0))
            {
                F.ShowDialog();
            }
        }

        protected override void btnEdit_ItemClick(object sender, DevExpress.XtraBars.ItemClickEventArgs e)
        {
            base.EditRecord();
            NorlaVio.BusinessLogicLayer.Utils.UpdateAudit("Edit Task Type: " + TaskType.Description);
        }

        protected override void btnDelete_ItemClick(object sender, DevExpress.XtraBars.ItemClickEventArgs e)
        {
            base.DeleteRecord();
            if (DevExpress.XtraEditors.XtraMessageBox.Show("Are you sure you want to delete this Task Type?", "Are you sure", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button2) == DialogResult.Yes)
            {
                if (NorlaVio.BusinessLogicLayer.TaskTypes.Delete(TaskType))
                {
                    NorlaVio.BusinessLogicLayer.Utils.UpdateAudit("DELETE Task Type: " + TaskType.Description);
                }             
                base.CloseForm();
            }
        }

        protected override void btnSave_ItemClick(object sender, DevExpress.XtraBars.ItemClickEventArgs e)
        {
            GetDataFromControls();
            NorlaVio.BusinessEntities.TaskType p = TaskType;
            if (NorlaVio.BusinessLogicLayer.TaskTypes.Save(ref p))
            {
                NorlaVio.BusinessLogicLayer.Utils.UpdateAudit("Save Task Type: " + p.Description);
            }
        }
        #endregion

        #region =====================================================O T H E R  F U N C T I O N S  ﻿
        protected override void LockControls(bool boolLock)
        {
            this.txtDescription.Properties.ReadOnly = boolLock;
            this.chkIsActive.Properties.ReadOnly = boolLock;
            this.chkTimed.Properties.ReadOnly = boolLock;
            this.spinRate.Properties.ReadOnly = boolLock;
            this.txtGLAccount.Properties.ReadOnly = boolLock;
            base.LockControls(boolLock);
        }

        protected override void BindDataToControls()
        {
            this.txtDescription.Text = this.TaskType.Description;
            this.chkIsActive.Checked = this.TaskType.IsActive;
            this.chkTimed.Checked = this.TaskType.Timed;
            this.spinRate.Value = Convert.ToDecimal(this.TaskType.Rate);
            this.txtGLAccount.Text = this.TaskType.GLAccount;
            base.BindDataToControls();
        }

        protected override void GetDataFromControls()
        {
            this.TaskType.Description = this.txtDescription.Text;
            this.TaskType.IsActive = Convert.ToBoolean(this.chkIsActive.Checked);
            this.TaskType.Timed = Convert.ToBoolean(this.chkTimed.Checked);
            this.TaskType.Rate = Convert.ToDecimal(this.spinRate.Value);
            this.TaskType.GLAccount = this.txtGLAccount.Text;
            base.GetDataFromControls();
        }

        protected override void Dispose(bool disposing)
        {
            if (disposing && (components != null))
            {
                components.Dispose();
            }
            base.Dispose(disposing);
        }

        private void InitializeComponent()
        {
            this.components = new System.ComponentModel.Container();
            this.bsTaskType = new System.Windows.Forms.BindingSource(this.components);
            this.txtDescription = new DevExpress.XtraEditors.TextEdit();
            this.chkIsActive = new DevExpress.XtraEditors.CheckEdit();
            this.chkTimed = new DevExpress.XtraEditors.CheckEdit();
            this.spinRate = new DevExpress.XtraEditors.SpinEdit();
            this.txtGLAccount = new DevExpress.XtraEditors.TextEdit();
            this.labelControl1 = new DevExpress.XtraEditors.LabelControl();
            this.labelControl2 = new DevExpress.XtraEditors.LabelControl();
            this.labelControl3 = new DevExpress.XtraEditors.LabelControl();
            ((System.ComponentModel.ISupportInitialize)(this.bsTaskType)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.txtDescription.Properties)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.chkIsActive.Properties)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.chkTimed.Properties)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.spinRate.Properties)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.txtGLAccount.Properties)).BeginInit();
            this.SuspendLayout();
            // 
            // bsTaskType
            // 
            this.bsTaskType.DataSource = typeof(NorlaVio.BusinessEntities.TaskType);
            // 
            // txtDescription
            // 
            this.txtDescription.EditValue = "Description";
            this.txtDescription.Location = new System.Drawing.Point(88, 78);
            this.txtDescription.MenuManager = this.ribbonControl1;
            this.txtDescription.Name = "txtDescription";
            this.txtDescription.Size = new System.Drawing.Size(234, 20);
            this.txtDescription.TabIndex = 1;
            // 
            // chkIsActive
            // 
            this.chkIsActive.Location = new System.Drawing.Point(88, 54);
            this.chkIsActive.MenuManager = this.ribbonControl1;
            this.chkIsActive.Name = "chkIsActive";
            this.chkIsActive.Properties.Caption = "Active?";
            this.chkIsActive.Size = new System.Drawing.Size(100, 19);
            this.chkIsActive.TabIndex = 2;
            // 
            // chkTimed
            // 
            this.chkTimed.Location = new System.Drawing.Point(247, 54);
            this.chkTimed.MenuManager = this.ribbonControl1;
            this.chkTimed.Name = "chkTimed";
            this.chkTimed.Properties.Caption = "Timed";
            this.chkTimed.Size = new System.Drawing.Size(75, 19);
            this.chkTimed.TabIndex = 3;
            // 
            // spinRate
            // 
            this.spinRate.EditValue = new decimal(new int[] {
            1,
            0,
            0,
            0});
            this.spinRate.Location = new System.Drawing.Point(88, 104);
            this.spinRate.MenuManager = this.ribbonControl1;
            this.spinRate.Name = "spinRate";
            this.spinRate.Properties.Buttons.AddRange(new DevExpress.XtraEditors.Controls.EditorButton[] {
            new DevExpress.XtraEditors.Controls.EditorButton()});
            this.spinRate.Properties.DisplayFormat.FormatString = "{0:c}";
            this.spinRate.Properties.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Custom;
            this.spinRate.Properties.Mask.EditMask = "N00";
            this.spinRate.Size = new System.Drawing.Size(100, 20);
            this.spinRate.TabIndex = 4;
            // 
            // txtGLAccount
            // 
            this.txtGLAccount.EditValue = "GLAccount";
            this.txtGLAccount.Location = new System.Drawing.Point(88, 130);
            this.txtGLAccount.MenuManager = this.ribbonControl1;
            this.txtGLAccount.Name = "txtGLAccount";
            this.txtGLAccount.Size = new System.Drawing.Size(100, 20);
            this.txtGLAccount.TabIndex = 5;
            // 
            // labelControl1
            // 
            this.labelControl1.Location = new System.Drawing.Point(24, 82);
            this.labelControl1.Name = "labelControl1";
            this.labelControl1.Size = new System.Drawing.Size(60, 13);
            this.labelControl1.TabIndex = 10;
            this.labelControl1.Text = "Description: ";
            // 
            // labelControl2
            // 
            this.labelControl2.Location = new System.Drawing.Point(54, 108);
            this.labelControl2.Name = "labelControl2";
            this.labelControl2.Size = new System.Drawing.Size(30, 13);
            this.labelControl2.TabIndex = 10;
            this.labelControl2.Text = "Rate: ";
            // 
            // labelControl3
            // 
            this.labelControl3.Location = new System.Drawing.Point(33, 134);
            this.labelControl3.Name = "labelControl3";
            this.labelControl3.Size = new System.Drawing.Size(51, 13);
            this.labelControl3.TabIndex = 10;
            this.labelControl3.Text = "G/L Code: ";
            // 
            // CRUDTaskType
            // 
            this.AutoScaleDimensions = new System.Drawing.SizeF(6F, 13F);
            this.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font;
            this.ClientSize = new System.Drawing.Size(344, 165);
            this.ControlBox = false;
            this.Controls.Add(this.labelControl3);
            this.Controls.Add(this.labelControl2);
            this.Controls.Add(this.labelControl1);
            this.Controls.Add(this.txtDescription);
            this.Controls.Add(this.chkIsActive);
            this.Controls.Add(this.chkTimed);
            this.Controls.Add(this.spinRate);
            this.Controls.Add(this.txtGLAccount);
            this.Name = "CRUDTaskType";
            this.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen;
            this.Text = "Task Type Details";
            this.Load += new System.EventHandler(this.CRUDTaskType_Load);
            ((System.ComponentModel.ISupportInitialize)(this.bsTaskType)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.txtDescription.Properties)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.chkIsActive.Properties)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.chkTimed.Properties)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.spinRate.Properties)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.txtGLAccount.Properties)).EndInit();
            this.ResumeLayout(false);
            this.PerformLayout();

        }

        #endregion

        #region =====================================================COMPONENTS & CONTROLS﻿
        private IContainer components;
        private BindingSource bsTaskType;
        private DevExpress.XtraEditors.TextEdit txtDescription;
        private DevExpress.XtraEditors.CheckEdit chkIsActive;
        private DevExpress.XtraEditors.CheckEdit chkTimed;
        private DevExpress.XtraEditors.SpinEdit spinRate;
        private DevExpress.XtraEditors.TextEdit txtGLAccount;
        private DevExpress.XtraEditors.LabelControl labelControl3;
        private DevExpress.XtraEditors.LabelControl labelControl2;
        private DevExpress.XtraEditors.LabelControl labelControl1;
        #endregion
    }
}

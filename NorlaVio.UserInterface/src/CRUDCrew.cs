/*
 * Shows and edits one crew record in a Windows Forms dialog. The record is chosen by the id given
 * to the constructor. On load, RefreshData fetches the crew along with the employee and crew type
 * lists. Those lists feed two lookup editors, which display a name or description but hold the
 * numeric ID. BindDataToControls copies the crew's fields into the editors and GetDataFromControls
 * copies them back. The toolbar handlers override the base form's button handlers, and edit, save
 * and successful delete each write an audit entry through Utils.UpdateAudit.
 */
using System;
using System.Collections.Generic;
using System.ComponentModel;
using System.Drawing;
using System.Windows.Forms;
using NorlaVio.BusinessEntities;
using NorlaVio.BusinessLogicLayer;
using BrideRa.BusinessTier.BusinessLogicLayer;

namespace NorlaVio.UserInterface
{
    public class CRUDCrew : BaseCRUD
    {
        /// <summary>
        /// Source for xcbSupervisors; the editor shows each employee's AKA and stores the
        /// employee's ID in Crew.Supervisor.
        /// </summary>
        private List<Employee> supervisors;

        /// <summary>
        /// Source for xcbCrewType; the editor shows Description and stores the ID in Crew.CrewType.
        /// </summary>
        private List<CrewType> crewTypes;

        /// <summary>
        /// Null until RefreshData assigns it or the Crew getter creates a blank one.
        /// </summary>
        private Crew _Crew;
        /// <summary>
        /// Never returns null; a blank Crew is created on first read, so the form can bind before
        /// any record is loaded.
        /// </summary>
        public Crew Crew
        {
            get
            {
                if (_Crew == null)
                {
                    _Crew = new Crew();
                }
                return _Crew;
            }
            set
            {
                _Crew = value;
            }
        }

        /// <summary>
        /// The id is kept in recordId, which RefreshData passes to Crews.FindByID; the add handler
        /// opens a new form with 0.
        /// </summary>
        public CRUDCrew(int id)
        {
            InitializeComponent();
            recordId = id;
        }

        private void CRUDCrew_Load(object sender, EventArgs e)
        {
            LoadForm();
        }

        public override void RefreshData()
        {
            // Reloads the crew and both lookup lists, so the lookups can resolve the stored
            // supervisor and crew type IDs to their display text.
            Crew = Crews.FindByID(recordId);
            bsCrew.DataSource = Crew;

            supervisors = Employees.Find();
            bsSupervisors.DataSource = supervisors;

            crewTypes = CrewTypes.Find();
            bsCrewTypes.DataSource = crewTypes;
        }

        protected override void btnAdd_ItemClick(object sender, DevExpress.XtraBars.ItemClickEventArgs e)
        {
            // AddRecord runs on this form first, then the new crew is edited in a separate modal
            // dialog with id 0, which is disposed when it closes.
            AddRecord();
            using (CRUDCrew newCrew = new CRUDCrew(0))
            {
                newCrew.ShowDialog();
            }
        }

        protected override void btnEdit_ItemClick(object sender, DevExpress.XtraBars.ItemClickEventArgs e)
        {
            EditRecord();
            // The audit entry uses the name already held in Crew, because the controls have not
            // been read back at this point.
            BusinessLogicLayer.Utils.UpdateAudit("Edit Crew: " + Crew.Name);
        }

        protected override void btnDelete_ItemClick(object sender, DevExpress.XtraBars.ItemClickEventArgs e)
        {
            DeleteRecord();
            // DeleteRecord runs before the confirmation prompt, so its effect still applies when
            // the user answers No. The prompt defaults to No (Button2), so pressing Enter does not
            // delete.
            if (DevExpress.XtraEditors.XtraMessageBox.Show("Are you sure you want to delete this Crew?", "Are you sure", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button2) == DialogResult.Yes)
            {
                if (Crews.Delete(Crew))
                {
                    // The audit entry is written only when Crews.Delete reports success; the form
                    // closes after a Yes either way.
                    BusinessLogicLayer.Utils.UpdateAudit("Delete Crew: " + Crew.Name);
                }
                CloseForm();
            }
        }

        protected override void btnSave_ItemClick(object sender, DevExpress.XtraBars.ItemClickEventArgs e)
        {
            // Reading the controls first makes Crews.Save receive the edited name, supervisor and
            // crew type rather than the loaded values.
            GetDataFromControls();
            // Save takes a ref argument, so a local copy is passed; the property cannot be passed
            // by ref.
            Crew crew = Crew;
            Crews.Save(ref crew);
            BusinessLogicLayer.Utils.UpdateAudit("Save Crew: " + Crew.Name);
            Save();
        }

        protected override void LockControls(bool boolLock)
        {
            txtCrew.Properties.ReadOnly = boolLock;
            xcbSupervisors.Properties.ReadOnly = boolLock;
            xcbCrewType.Properties.ReadOnly = boolLock;

            // The derived controls are locked first, then the base class applies its own locking.
            base.LockControls(boolLock);
        }

        protected override void BindDataToControls()
        {
            this.txtCrew.Text = Crew.Name;
            // The lookup matches this ID against its ValueMember "ID" in bsSupervisors to show the
            // AKA; an ID missing from the list shows the empty NullText.
            this.xcbSupervisors.EditValue = Crew.Supervisor;
            this.xcbCrewType.EditValue = Crew.CrewType;

            base.BindDataToControls();
        }

        protected override void GetDataFromControls()
        {
            Crew.Name = this.txtCrew.Text;
            // Convert.ToInt32 turns a null EditValue into 0, so an unselected supervisor or crew
            // type is stored as 0.
            Crew.Supervisor = Convert.ToInt32(this.xcbSupervisors.EditValue);
            Crew.CrewType = Convert.ToInt32(this.xcbCrewType.EditValue);

            base.GetDataFromControls();
        }

        /// <summary>
        /// The components container owns the three BindingSources created with it, so disposing it
        /// releases them.
        /// </summary>
        protected override void Dispose(bool disposing)
        {
            if (disposing && (components != null))
            {
                components.Dispose();
            }
            base.Dispose(disposing);
        }

        #region Component Designer generated code
        /// <summary>
        /// All three editors start read-only until LockControls unlocks them. The BindingSources
        /// are typed by entity so columns are known at design time, and RefreshData later supplies
        /// the real data. In both lookups the ID column is hidden (visible false) while still
        /// serving as ValueMember.
        /// </summary>
        private void InitializeComponent()
        {
            this.components = new System.ComponentModel.Container();
            this.bsCrew = new System.Windows.Forms.BindingSource(this.components);
            this.txtCrew = new DevExpress.XtraEditors.TextEdit();
            this.lblCrewName = new DevExpress.XtraEditors.LabelControl();
            this.labelControl3 = new DevExpress.XtraEditors.LabelControl();
            this.xcbSupervisors = new DevExpress.XtraEditors.LookUpEdit();
            this.bsSupervisors = new System.Windows.Forms.BindingSource(this.components);
            this.xcbCrewType = new DevExpress.XtraEditors.LookUpEdit();
            this.labelControl1 = new DevExpress.XtraEditors.LabelControl();
            this.bsCrewTypes = new System.Windows.Forms.BindingSource(this.components);
            ((System.ComponentModel.ISupportInitialize)(this.bsCrew)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.barManager)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.txtCrew.Properties)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.xcbSupervisors.Properties)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.bsSupervisors)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.xcbCrewType.Properties)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.bsCrewTypes)).BeginInit();
            this.SuspendLayout();
            // 
            // bsCrew
            // 
            this.bsCrew.DataSource = typeof(NorlaVio.BusinessEntities.Crew);
            // 
            // txtCrew
            // 
            this.txtCrew.EditValue = "Crew";
            this.txtCrew.Location = new System.Drawing.Point(116, 57);
            this.txtCrew.MenuManager = this.barManager;
            this.txtCrew.Name = "txtCrew";
            this.txtCrew.Properties.ReadOnly = true;
            this.txtCrew.Size = new System.Drawing.Size(178, 20);
            this.txtCrew.TabIndex = 1;
            // 
            // lblCrewName
            // 
            this.lblCrewName.Location = new System.Drawing.Point(23, 61);
            this.lblCrewName.Name = "lblCrewName";
            this.lblCrewName.Size = new System.Drawing.Size(62, 13);
            this.lblCrewName.TabIndex = 7;
            this.lblCrewName.Text = "Crew Name: ";
            // 
            // labelControl3
            // 
            this.labelControl3.Location = new System.Drawing.Point(23, 87);
            this.labelControl3.Name = "labelControl3";
            this.labelControl3.Size = new System.Drawing.Size(86, 13);
            this.labelControl3.TabIndex = 7;
            this.labelControl3.Text = "Crew Supervisor: ";
            // 
            // xcbSupervisors
            // 
            this.xcbSupervisors.Location = new System.Drawing.Point(116, 83);
            this.xcbSupervisors.MenuManager = this.barManager;
            this.xcbSupervisors.Name = "xcbSupervisors";
            this.xcbSupervisors.Properties.Buttons.AddRange(new DevExpress.XtraEditors.Controls.EditorButton[] {
            new DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)});
            this.xcbSupervisors.Properties.Columns.AddRange(new DevExpress.XtraEditors.Controls.LookUpColumnInfo[] {
            new DevExpress.XtraEditors.Controls.LookUpColumnInfo("ID", "ID", 34, DevExpress.Utils.FormatType.Numeric, "", false, DevExpress.Utils.HorzAlignment.Far),
            new DevExpress.XtraEditors.Controls.LookUpColumnInfo("AKA", "AKA", 150, DevExpress.Utils.FormatType.None, "", true, DevExpress.Utils.HorzAlignment.Near),
            new DevExpress.XtraEditors.Controls.LookUpColumnInfo("EmpCode", "Emp Code", 50, DevExpress.Utils.FormatType.None, "", true, DevExpress.Utils.HorzAlignment.Near),
            new DevExpress.XtraEditors.Controls.LookUpColumnInfo("Surname", "Surname", 100, DevExpress.Utils.FormatType.None, "", true, DevExpress.Utils.HorzAlignment.Near),
            new DevExpress.XtraEditors.Controls.LookUpColumnInfo("FirstNames", "First Names", 100, DevExpress.Utils.FormatType.None, "", true, DevExpress.Utils.HorzAlignment.Near)});
            this.xcbSupervisors.Properties.DataSource = this.bsSupervisors;
            this.xcbSupervisors.Properties.DisplayMember = "AKA";
            this.xcbSupervisors.Properties.NullText = "";
            this.xcbSupervisors.Properties.PopupWidth = 250;
            this.xcbSupervisors.Properties.ReadOnly = true;
            this.xcbSupervisors.Properties.ValueMember = "ID";
            this.xcbSupervisors.Size = new System.Drawing.Size(178, 20);
            this.xcbSupervisors.TabIndex = 8;
            // 
            // bsSupervisors
            // 
            this.bsSupervisors.DataSource = typeof(NorlaVio.BusinessEntities.Employee);
            // 
            // xcbCrewType
            // 
            this.xcbCrewType.Location = new System.Drawing.Point(116, 109);
            this.xcbCrewType.MenuManager = this.barManager;
            this.xcbCrewType.Name = "xcbCrewType";
            this.xcbCrewType.Properties.Buttons.AddRange(new DevExpress.XtraEditors.Controls.EditorButton[] {
            new DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)});
            this.xcbCrewType.Properties.Columns.AddRange(new DevExpress.XtraEditors.Controls.LookUpColumnInfo[] {
            new DevExpress.XtraEditors.Controls.LookUpColumnInfo("ID", "ID", 34, DevExpress.Utils.FormatType.Numeric, "", false, DevExpress.Utils.HorzAlignment.Far),
            new DevExpress.XtraEditors.Controls.LookUpColumnInfo("Description", "Description", 100, DevExpress.Utils.FormatType.None, "", true, DevExpress.Utils.HorzAlignment.Near)});
            this.xcbCrewType.Properties.DataSource = this.bsCrewTypes;
            this.xcbCrewType.Properties.DisplayMember = "Description";
            this.xcbCrewType.Properties.DropDownRows = 20;
            this.xcbCrewType.Properties.NullText = "";
            this.xcbCrewType.Properties.PopupWidth = 150;
            this.xcbCrewType.Properties.ReadOnly = true;
            this.xcbCrewType.Properties.ValueMember = "ID";
            this.xcbCrewType.Size = new System.Drawing.Size(178, 20);
            this.xcbCrewType.TabIndex = 14;
            // 
            // labelControl1
            // 
            this.labelControl1.Location = new System.Drawing.Point(23, 113);
            this.labelControl1.Name = "labelControl1";
            this.labelControl1.Size = new System.Drawing.Size(59, 13);
            this.labelControl1.TabIndex = 13;
            this.labelControl1.Text = "Crew Type: ";
            // 
            // bsCrewTypes
            // 
            this.bsCrewTypes.DataSource = typeof(NorlaVio.BusinessEntities.CrewType);
            // 
            // CRUDCrew
            // 
            this.AutoScaleDimensions = new System.Drawing.SizeF(6F, 13F);
            this.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font;
            this.ClientSize = new System.Drawing.Size(332, 151);
            this.ControlBox = false;
            this.Controls.Add(this.xcbCrewType);
            this.Controls.Add(this.labelControl1);
            this.Controls.Add(this.xcbSupervisors);
            this.Controls.Add(this.labelControl3);
            this.Controls.Add(this.lblCrewName);
            this.Controls.Add(this.txtCrew);
            this.Name = "CRUDCrew";
            this.Text = "Crew Details";
            this.Load += new System.EventHandler(this.CRUDCrew_Load);
            ((System.ComponentModel.ISupportInitialize)(this.bsCrew)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.barManager)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.txtCrew.Properties)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.xcbSupervisors.Properties)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.bsSupervisors)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.xcbCrewType.Properties)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.bsCrewTypes)).EndInit();
            this.ResumeLayout(false);
            this.PerformLayout();

        }
        #endregion

        private System.ComponentModel.IContainer components = null;
        private System.Windows.Forms.BindingSource bsCrew;
        private DevExpress.XtraEditors.TextEdit txtCrew;
        private DevExpress.XtraEditors.LookUpEdit xcbSupervisors;
        private System.Windows.Forms.BindingSource bsSupervisors;
        private DevExpress.XtraEditors.LabelControl labelControl3;
        private DevExpress.XtraEditors.LabelControl lblCrewName;
        private DevExpress.XtraEditors.LookUpEdit xcbCrewType;
        private DevExpress.XtraEditors.LabelControl labelControl1;
        private System.Windows.Forms.BindingSource bsCrewTypes;
    }
}

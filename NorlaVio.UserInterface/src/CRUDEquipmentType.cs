/*
 * Shows one equipment type record in a dialog where it can be edited, saved or deleted, along with
 * a grid of the certifications linked to that type. The constructor stores the record ID.
 * RefreshData loads the record, its certification links and the full certification list, then
 * hands them to three binding sources. The text and spin editors are not filled by data binding:
 * BindDataToControls copies entity fields into them, and GetDataFromControls copies them back
 * before a save. The editors start read-only and are unlocked only through LockControls.
 */
using System;
using System.Collections.Generic;
using System.ComponentModel;
using System.Windows.Forms;

using DevExpress.XtraEditors;
using DevExpress.XtraGrid.Views.Grid;
using DevExpress.XtraEditors.Controls;
using DevExpress.XtraEditors.Repository;

using NorlaVio.BusinessEntities;
using NorlaVio.BusinessLogicLayer;

namespace NorlaVio.UserInterface
{
    /// <summary>
    /// Maintenance dialog for one asset type; u holds the record ID, and 0 is what the Add button
    /// passes for a new record.
    /// </summary>
    public class CRUDEquipmentType : BaseCRUD
    {
        /// <summary>
        /// Backing field for the EquipmentType property. It stays null until the getter first runs
        /// or a value is assigned.
        /// </summary>
        private EquipmentType _EquipmentType;
        /// <summary>
        /// The getter never returns null: the first read creates an empty EquipmentType, so binding
        /// and saving work before any data is loaded.
        /// </summary>
        public EquipmentType EquipmentType
        {
            get
            {
                if (_EquipmentType == null)
                    _EquipmentType = new EquipmentType();
                return _EquipmentType;
            }
            set { _EquipmentType = value; }
        }
        /// <summary>
        /// Holds every certification fetched by RefreshData; it is replaced, not merged, on each
        /// refresh.
        /// </summary>
        private List<Certification> certifications;

        /// <summary>
        /// The link rows whose equipment type field equals u, shown in the grid through
        /// bsTypeCertifs.
        /// </summary>
        private List<EquipTypeCertification> eTypeCerts;

        private IContainer components;

        private BindingSource bsEquipmentType;
        private TextEdit txtDescription;
        private LabelControl labelControl2;
        private DevExpress.XtraGrid.GridControl xdg;
        private GridView gvw;
        private BindingSource bsTypeCertifs;
        private DevExpress.XtraGrid.Columns.GridColumn colID;
        private DevExpress.XtraGrid.Columns.GridColumn colCertificationID;
        private RepositoryItemLookUpEdit lupCertifs;
        private BindingSource bsCertifs;
        private LabelControl labelControl4;
        private LabelControl labelControl3;
        private LabelControl labelControl1;
        private SpinEdit spinHours;
        private SpinEdit spinKlms;
        private SpinEdit spinDays;
        private LabelControl labelControl5;
        private SpinEdit spinServiceCycleDays;

        /// <summary>
        /// The controls are built first and the ID is stored after them. Nothing is fetched here;
        /// data loading waits for the form's Load event.
        /// </summary>
        public CRUDEquipmentType(int id)
        {
            InitializeComponent();
            u = id;
        }

        protected void CRUDEquipmentType_Load(object sender, EventArgs e)
        {
            LoadForm();
        }

        public override void RefreshData()
        {
            // Ordering matters: the record and its lists are fetched first, then handed to the
            // binding sources so the grid and lookup refresh with the new data.
            EquipmentType = NorlaVio.BusinessLogicLayer.EquipmentTypes.FindByID(u);
            // The links are filtered on the equipment type field, so only this type's
            // certifications appear in the grid.
            eTypeCerts = NorlaVio.BusinessLogicLayer.EquipTypeCertifications.FindBy(Constants.EquipTypeCertificationFields.EquipTypeID, u);
            // Find is called with no filter, so the lookup gets the whole certification list and
            // can resolve any linked ID to a name.
            certifications = NorlaVio.BusinessLogicLayer.Certifications.Find();
            bsEquipmentType.DataSource = EquipmentType;
            // Certifications must be bound as well, because lupCertifs maps each row's
            // CertificationID to its CertifName; an ID missing from this list shows as blank
            // (NullText is empty).
            bsCertifs.DataSource = certifications;
            bsTypeCertifs.DataSource = eTypeCerts;
        }

        /// <summary>
        /// The current dialog calls AddRecord, then opens a second modal instance with ID 0 for the
        /// new type; that instance is disposed when it closes.
        /// </summary>
        protected override void btnAdd_ItemClick(object sender, DevExpress.XtraBars.ItemClickEventArgs e)
        {
            AddRecord();
            // ShowDialog blocks until the new dialog closes, and the using block then disposes it.
            // This dialog does not refresh itself afterwards.
            using (CRUDEquipmentType equipmentTypeCRUD = new CRUDEquipmentType(0))
            {
                equipmentTypeCRUD.ShowDialog();
            }
        }

        protected override void btnEdit_ItemClick(object sender, DevExpress.XtraBars.ItemClickEventArgs e)
        {
            EditRecord();
            // Passing false clears ReadOnly on the editors; see LockControls.
            LockControls(false);

            // The audit text takes the description as it stands now, before any edit is saved.
            NorlaVio.BusinessLogicLayer.Utils.UpdateAudit("EDIT Asset Type: " + EquipmentType.Description);
        }


        protected override void btnDelete_ItemClick(object sender, DevExpress.XtraBars.ItemClickEventArgs e)
        {
            DeleteRecord();
            // The default button is No, so pressing Enter cancels the delete.
            if (DevExpress.XtraEditors.XtraMessageBox.Show("Are you sure you want to delete this Asset Type?", "Are you sure", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button2) == DialogResult.Yes)
            {
                // The delete is audited only when Delete reports success, but the form closes
                // after any confirmed attempt.
                if (NorlaVio.BusinessLogicLayer.EquipmentTypes.Delete(EquipmentType))
                    NorlaVio.BusinessLogicLayer.Utils.UpdateAudit("DELETE Asset Type: " + EquipmentType.Description);
                // CloseForm runs whether Delete returned true or false.
                CloseForm();
            }
        }


        /// <summary>
        /// Control values are copied into the entity before saving; skipping this step would save
        /// stale values.
        /// </summary>
        protected override void btnSave_ItemClick(object sender, DevExpress.XtraBars.ItemClickEventArgs e)
        {
            GetDataFromControls();
            // Save takes the entity by ref, so the property is copied into a local first; a
            // property cannot be passed by ref.
            var _equipmentTypeTmp = EquipmentType;
            // If Save assigns a new object to the local, that object is not copied back into the
            // property; the next line reads the ID through the property.
            NorlaVio.BusinessLogicLayer.EquipmentTypes.Save(ref _equipmentTypeTmp);

            // The audit records the ID, not the description.
            NorlaVio.BusinessLogicLayer.Utils.UpdateAudit("SAVE Asset Type: " + EquipmentType.ID);
            Save();
        }
        protected override void Dispose(bool disposing)
        {
            if (disposing && (components != null))
            {
                components.Dispose();
            }
            base.Dispose(disposing);
        }

        /// <summary>
        /// The four spin editors and the description start read-only, and Edit calls this with
        /// false to unlock them.
        /// </summary>
        protected override void LockControls(bool boolLock)
        {
            txtDescription.Properties.ReadOnly = boolLock;
            spinDays.Properties.ReadOnly = boolLock;
            spinHours.Properties.ReadOnly = boolLock;
            spinKlms.Properties.ReadOnly = boolLock;
            spinServiceCycleDays.Properties.ReadOnly = boolLock;
            
            // The base call handles locking for any controls this class does not declare.
            base.LockControls(boolLock);
        }

        protected override void BindDataToControls()
        {
            txtDescription.Text = EquipmentType.Description;
            // Each int flag widens to decimal without loss when it is assigned to Value.
            spinHours.Value = EquipmentType.HourNotifFlag;
            spinKlms.Value = EquipmentType.KilometreNotifFlag;
            // spinDays shows MonthNotifFlag under the Days Prior Notification label;
            // GetDataFromControls writes it back to the same field.
            spinDays.Value = EquipmentType.MonthNotifFlag;
            // This overwrites the designer's starting value of 90 with the stored
            // ServiceCycleDays.
            spinServiceCycleDays.Value = EquipmentType.ServiceCycleDays;
            base.BindDataToControls();
        }

        /// <summary>
        /// Convert.ToInt32 rounds any fractional spin value to the nearest integer, with ties going
        /// to even (2.5 becomes 2).
        /// </summary>
        protected override void GetDataFromControls()
        {
            EquipmentType.Description = txtDescription.Text;
            EquipmentType.HourNotifFlag = Convert.ToInt32(spinHours.Value);
            EquipmentType.KilometreNotifFlag = Convert.ToInt32(spinKlms.Value);
            EquipmentType.MonthNotifFlag = Convert.ToInt32(spinDays.Value);
            EquipmentType.ServiceCycleDays = Convert.ToInt32(spinServiceCycleDays.Value);
            base.GetDataFromControls();
        }

        /// <summary>
        /// Creates and lays out the controls. The binding sources are typed to the entity classes
        /// so the grid columns and lookup can be set up before any data exists. The
        /// BeginInit/EndInit pairs keep the editors and grid from reacting until every property is
        /// set. The grid view is not editable, so links are display-only here. colCertificationID
        /// uses lupCertifs to show CertifName in place of the raw ID.
        /// </summary>
        private void InitializeComponent()
        {
            this.components = new System.ComponentModel.Container();
            DevExpress.Utils.SuperToolTip superToolTip1 = new DevExpress.Utils.SuperToolTip();
            DevExpress.Utils.ToolTipTitleItem toolTipTitleItem1 = new DevExpress.Utils.ToolTipTitleItem();
            DevExpress.Utils.ToolTipItem toolTipItem1 = new DevExpress.Utils.ToolTipItem();
            DevExpress.Utils.SuperToolTip superToolTip2 = new DevExpress.Utils.SuperToolTip();
            DevExpress.Utils.ToolTipTitleItem toolTipTitleItem2 = new DevExpress.Utils.ToolTipTitleItem();
            DevExpress.Utils.ToolTipItem toolTipItem2 = new DevExpress.Utils.ToolTipItem();
            DevExpress.Utils.SuperToolTip superToolTip3 = new DevExpress.Utils.SuperToolTip();
            DevExpress.Utils.ToolTipTitleItem toolTipTitleItem3 = new DevExpress.Utils.ToolTipTitleItem();
            DevExpress.Utils.ToolTipItem toolTipItem3 = new DevExpress.Utils.ToolTipItem();
            DevExpress.Utils.SuperToolTip superToolTip4 = new DevExpress.Utils.SuperToolTip();
            DevExpress.Utils.ToolTipTitleItem toolTipTitleItem4 = new DevExpress.Utils.ToolTipTitleItem();
            DevExpress.Utils.ToolTipItem toolTipItem4 = new DevExpress.Utils.ToolTipItem();
            DevExpress.Utils.ToolTipSeparatorItem toolTipSeparatorItem1 = new DevExpress.Utils.ToolTipSeparatorItem();
            DevExpress.Utils.ToolTipTitleItem toolTipTitleItem5 = new DevExpress.Utils.ToolTipTitleItem();
            this.bsEquipmentType = new System.Windows.Forms.BindingSource(this.components);
            this.txtDescription = new DevExpress.XtraEditors.TextEdit();
            this.labelControl2 = new DevExpress.XtraEditors.LabelControl();
            this.xdg = new DevExpress.XtraGrid.GridControl();
            this.bsTypeCertifs = new System.Windows.Forms.BindingSource(this.components);
            this.gvw = new DevExpress.XtraGrid.Views.Grid.GridView();
            this.colID = new DevExpress.XtraGrid.Columns.GridColumn();
            this.colCertificationID = new DevExpress.XtraGrid.Columns.GridColumn();
            this.lupCertifs = new DevExpress.XtraEditors.Repository.RepositoryItemLookUpEdit();
            this.bsCertifs = new System.Windows.Forms.BindingSource(this.components);
            this.labelControl1 = new DevExpress.XtraEditors.LabelControl();
            this.labelControl3 = new DevExpress.XtraEditors.LabelControl();
            this.labelControl4 = new DevExpress.XtraEditors.LabelControl();
            this.spinHours = new DevExpress.XtraEditors.SpinEdit();
            this.spinKlms = new DevExpress.XtraEditors.SpinEdit();
            this.spinDays = new DevExpress.XtraEditors.SpinEdit();
            this.labelControl5 = new DevExpress.XtraEditors.LabelControl();
            this.spinServiceCycleDays = new DevExpress.XtraEditors.SpinEdit();
            ((System.ComponentModel.ISupportInitialize)(this.bsEquipmentType)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.txtDescription.Properties)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.xdg)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.bsTypeCertifs)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.gvw)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.lupCertifs)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.bsCertifs)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.spinHours.Properties)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.spinKlms.Properties)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.spinDays.Properties)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.spinServiceCycleDays.Properties)).BeginInit();
            this.SuspendLayout();
            // 
            // bsEquipmentType
            // 
            this.bsEquipmentType.DataSource = typeof(NorlaVio.BusinessEntities.EquipmentType);
            // 
            // txtDescription
            // 
            this.txtDescription.EditValue = "";
            this.txtDescription.Location = new System.Drawing.Point(150, 44);
            this.txtDescription.MenuManager = this.v;
            this.txtDescription.Name = "txtDescription";
            this.txtDescription.Properties.ReadOnly = true;
            this.txtDescription.Size = new System.Drawing.Size(239, 20);
            this.txtDescription.TabIndex = 0;
            // 
            // labelControl2
            // 
            this.labelControl2.Location = new System.Drawing.Point(84, 47);
            this.labelControl2.Name = "labelControl2";
            this.labelControl2.Size = new System.Drawing.Size(61, 13);
            this.labelControl2.TabIndex = 9;
            this.labelControl2.Text = "Asset Type: ";
            // 
            // xdg
            // 
            this.xdg.DataSource = this.bsTypeCertifs;
            this.xdg.Dock = System.Windows.Forms.DockStyle.Bottom;
            this.xdg.Location = new System.Drawing.Point(0, 152);
            this.xdg.MainView = this.gvw;
            this.xdg.MenuManager = this.v;
            this.xdg.Name = "xdg";
            this.xdg.RepositoryItems.AddRange(new DevExpress.XtraEditors.Repository.RepositoryItem[] {
            this.lupCertifs});
            this.xdg.Size = new System.Drawing.Size(399, 206);
            this.xdg.TabIndex = 5;
            this.xdg.ViewCollection.AddRange(new DevExpress.XtraGrid.Views.Base.BaseView[] {
            this.gvw});
            // 
            // bsTypeCertifs
            // 
            this.bsTypeCertifs.DataSource = typeof(NorlaVio.BusinessEntities.EquipTypeCertification);
            // 
            // gvw
            // 
            this.gvw.Columns.AddRange(new DevExpress.XtraGrid.Columns.GridColumn[] {
            this.colID,
            this.colCertificationID});
            this.gvw.FocusRectStyle = DevExpress.XtraGrid.Views.Grid.DrawFocusRectStyle.RowFocus;
            this.gvw.GridControl = this.xdg;
            this.gvw.GroupFormat = "[#image]{1} {2}";
            this.gvw.Name = "gvw";
            this.gvw.OptionsBehavior.AllowIncrementalSearch = true;
            this.gvw.OptionsBehavior.Editable = false;
            this.gvw.OptionsView.ShowFooter = true;
            this.gvw.OptionsView.ShowGroupPanel = false;
            // 
            // colID
            // 
            this.colID.FieldName = "ID";
            this.colID.Name = "colID";
            this.colID.Width = 384;
            // 
            // colCertificationID
            // 
            this.colCertificationID.Caption = "Certification";
            this.colCertificationID.ColumnEdit = this.lupCertifs;
            this.colCertificationID.FieldName = "CertificationID";
            this.colCertificationID.Name = "colCertificationID";
            this.colCertificationID.Visible = true;
            this.colCertificationID.VisibleIndex = 0;
            this.colCertificationID.Width = 800;
            // 
            // lupCertifs
            // 
            this.lupCertifs.AutoHeight = false;
            this.lupCertifs.Buttons.AddRange(new DevExpress.XtraEditors.Controls.EditorButton[] {
            new DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)});
            this.lupCertifs.DataSource = this.bsCertifs;
            this.lupCertifs.DisplayMember = "CertifName";
            this.lupCertifs.Name = "lupCertifs";
            this.lupCertifs.NullText = "";
            this.lupCertifs.ValueMember = "ID";
            // 
            // bsCertifs
            // 
            this.bsCertifs.DataSource = typeof(NorlaVio.BusinessEntities.Certification);
            // 
            // labelControl1
            // 
            this.labelControl1.Location = new System.Drawing.Point(28, 73);
            this.labelControl1.Name = "labelControl1";
            this.labelControl1.Size = new System.Drawing.Size(117, 13);
            this.labelControl1.TabIndex = 9;
            this.labelControl1.Text = "Hours Prior Notification: ";
            // 
            // labelControl3
            // 
            this.labelControl3.Location = new System.Drawing.Point(7, 99);
            this.labelControl3.Name = "labelControl3";
            this.labelControl3.Size = new System.Drawing.Size(138, 13);
            this.labelControl3.TabIndex = 9;
            this.labelControl3.Text = "Kilometres Prior Notification: ";
            // 
            // labelControl4
            // 
            this.labelControl4.Location = new System.Drawing.Point(32, 125);
            this.labelControl4.Name = "labelControl4";
            this.labelControl4.Size = new System.Drawing.Size(113, 13);
            this.labelControl4.TabIndex = 9;
            this.labelControl4.Text = "Days Prior Notification: ";
            // 
            // spinHours
            // 
            this.spinHours.EditValue = new decimal(new int[] {
            0,
            0,
            0,
            0});
            this.spinHours.Location = new System.Drawing.Point(150, 70);
            this.spinHours.Name = "spinHours";
            this.spinHours.Properties.Buttons.AddRange(new DevExpress.XtraEditors.Controls.EditorButton[] {
            new DevExpress.XtraEditors.Controls.EditorButton()});
            this.spinHours.Properties.EditValueChangedFiringMode = DevExpress.XtraEditors.Controls.EditValueChangedFiringMode.Default;
            this.spinHours.Properties.IsFloatValue = false;
            this.spinHours.Properties.Mask.EditMask = "N00";
            this.spinHours.Properties.Mask.MaskType = DevExpress.XtraEditors.Mask.MaskType.None;
            this.spinHours.Properties.NullText = "0";
            this.spinHours.Properties.ReadOnly = true;
            this.spinHours.Size = new System.Drawing.Size(85, 20);
            toolTipTitleItem1.Text = "Hours Prior Notification";
            toolTipItem1.LeftIndent = 6;
            toolTipItem1.Text = "The number of hours prior to a service event based on hours that notification will be issued advising of the upcoming event.";
            superToolTip1.Items.Add(toolTipTitleItem1);
            superToolTip1.Items.Add(toolTipItem1);
            this.spinHours.SuperTip = superToolTip1;
            this.spinHours.TabIndex = 1;
            // 
            // spinKlms
            // 
            this.spinKlms.EditValue = new decimal(new int[] {
            0,
            0,
            0,
            0});
            this.spinKlms.Location = new System.Drawing.Point(150, 96);
            this.spinKlms.Name = "spinKlms";
            this.spinKlms.Properties.Buttons.AddRange(new DevExpress.XtraEditors.Controls.EditorButton[] {
            new DevExpress.XtraEditors.Controls.EditorButton()});
            this.spinKlms.Properties.EditValueChangedFiringMode = DevExpress.XtraEditors.Controls.EditValueChangedFiringMode.Default;
            this.spinKlms.Properties.IsFloatValue = false;
            this.spinKlms.Properties.Mask.EditMask = "N00";
            this.spinKlms.Properties.Mask.MaskType = DevExpress.XtraEditors.Mask.MaskType.None;
            this.spinKlms.Properties.NullText = "0";
            this.spinKlms.Properties.ReadOnly = true;
            this.spinKlms.Size = new System.Drawing.Size(85, 20);
            toolTipTitleItem2.Text = "Prior Kilometres Notification";
            toolTipItem2.LeftIndent = 6;
            toolTipItem2.Text = "The number of kilometres prior to a service event based on distance that notification will be issued advising of the upcoming event.";
            superToolTip2.Items.Add(toolTipTitleItem2);
            superToolTip2.Items.Add(toolTipItem2);
            this.spinKlms.SuperTip = superToolTip2;
            this.spinKlms.TabIndex = 2;
            // 
            // spinDays
            // 
            this.spinDays.EditValue = new decimal(new int[] {
            0,
            0,
            0,
            0});
            this.spinDays.Location = new System.Drawing.Point(150, 122);
            this.spinDays.Name = "spinDays";
            this.spinDays.Properties.Buttons.AddRange(new DevExpress.XtraEditors.Controls.EditorButton[] {
            new DevExpress.XtraEditors.Controls.EditorButton()});
            this.spinDays.Properties.EditValueChangedFiringMode = DevExpress.XtraEditors.Controls.EditValueChangedFiringMode.Default;
            this.spinDays.Properties.IsFloatValue = false;
            this.spinDays.Properties.Mask.EditMask = "N00";
            this.spinDays.Properties.Mask.MaskType = DevExpress.XtraEditors.Mask.MaskType.None;
            this.spinDays.Properties.NullText = "0";
            this.spinDays.Properties.ReadOnly = true;
            this.spinDays.Size = new System.Drawing.Size(85, 20);
            toolTipTitleItem3.Text = "Days Prior Notification";
            toolTipItem3.LeftIndent = 6;
            toolTipItem3.Text = "The number of days prior to a service event based on months that notification will be issued advising of the upcoming event.";
            superToolTip3.Items.Add(toolTipTitleItem3);
            superToolTip3.Items.Add(toolTipItem3);
            this.spinDays.SuperTip = superToolTip3;
            this.spinDays.TabIndex = 3;
            // 
            // labelControl5
            // 
            this.labelControl5.Location = new System.Drawing.Point(270, 77);
            this.labelControl5.Name = "labelControl5";
            this.labelControl5.Size = new System.Drawing.Size(91, 13);
            this.labelControl5.TabIndex = 9;
            this.labelControl5.Text = "Service Cycle Days";
            // 
            // spinServiceCycleDays
            // 
            this.spinServiceCycleDays.EditValue = new decimal(new int[] {
            90,
            0,
            0,
            0});
            this.spinServiceCycleDays.Location = new System.Drawing.Point(270, 96);
            this.spinServiceCycleDays.Name = "spinServiceCycleDays";
            this.spinServiceCycleDays.Properties.Buttons.AddRange(new DevExpress.XtraEditors.Controls.EditorButton[] {
            new DevExpress.XtraEditors.Controls.EditorButton()});
            this.spinServiceCycleDays.Properties.EditValueChangedFiringMode = DevExpress.XtraEditors.Controls.EditValueChangedFiringMode.Default;
            this.spinServiceCycleDays.Properties.IsFloatValue = false;
            this.spinServiceCycleDays.Properties.Mask.EditMask = "N00";
            this.spinServiceCycleDays.Properties.Mask.MaskType = DevExpress.XtraEditors.Mask.MaskType.None;
            this.spinServiceCycleDays.Properties.NullText = "0";
            this.spinServiceCycleDays.Properties.ReadOnly = true;
            this.spinServiceCycleDays.Size = new System.Drawing.Size(91, 20);
            toolTipTitleItem4.Text = "Service Cycle Days";
            toolTipItem4.LeftIndent = 6;
            toolTipItem4.Text = "The number of days until the Next Contact date.";
            toolTipTitleItem5.LeftIndent = 6;
            toolTipTitleItem5.Text = "This value affects Next Contact date, NOT Next Service Date.";
            superToolTip4.Items.Add(toolTipTitleItem4);
            superToolTip4.Items.Add(toolTipItem4);
            superToolTip4.Items.Add(toolTipSeparatorItem1);
            superToolTip4.Items.Add(toolTipTitleItem5);
            this.spinServiceCycleDays.SuperTip = superToolTip4;
            this.spinServiceCycleDays.TabIndex = 4;
            // 
            // CRUDEquipmentType
            // 
            this.AutoScaleDimensions = new System.Drawing.SizeF(6F, 13F);
            this.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font;
            this.ClientSize = new System.Drawing.Size(399, 358);
            this.ControlBox = false;
            this.Controls.Add(this.xdg);
            this.Controls.Add(this.labelControl4);
            this.Controls.Add(this.labelControl3);
            this.Controls.Add(this.labelControl1);
            this.Controls.Add(this.labelControl5);
            this.Controls.Add(this.labelControl2);
            this.Controls.Add(this.txtDescription);
            this.Controls.Add(this.spinHours);
            this.Controls.Add(this.spinServiceCycleDays);
            this.Controls.Add(this.spinKlms);
            this.Controls.Add(this.spinDays);
            this.MinimizeBox = false;
            this.Name = "CRUDEquipmentType";
            this.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen;
            this.Text = "Asset Type";
            this.Load += new System.EventHandler(this.CRUDEquipmentType_Load);
            ((System.ComponentModel.ISupportInitialize)(this.bsEquipmentType)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.txtDescription.Properties)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.xdg)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.bsTypeCertifs)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.gvw)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.lupCertifs)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.bsCertifs)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.spinHours.Properties)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.spinKlms.Properties)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.spinDays.Properties)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.spinServiceCycleDays.Properties)).EndInit();
            this.ResumeLayout(false);
            this.PerformLayout();
        }
    }
}

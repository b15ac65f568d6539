namespace NorlaVio.UserInterface
{
    partial class FormulaEditor
    {
        /// <summary>
        /// Required designer variable.
        /// </summary>
        private System.ComponentModel.IContainer components = null;

        /// <summary> 
        /// Clean up any resources being used.
        /// </summary>
        /// <param name="disposing">true if managed resources should be disposed; otherwise, false.</param>
        protected override void Dispose(bool disposing)
        {
            if (disposing && (components != null))
            {
                components.Dispose();
            }
            base.Dispose(disposing);
        }

        #region Windows Form Designer generated code

        /// <summary>
        /// Required method for Designer support - do not modify 
        /// the contents of this method with the code editor.
        /// </summary>
        private void InitializeComponent()
        {
            this.components = new System.ComponentModel.Container();
            this.btnAdd = new DevExpress.XtraEditors.SimpleButton();
            this.pnlFormulaes = new DevExpress.XtraEditors.PanelControl();
            this.cbConnector = new DevExpress.XtraEditors.ComboBoxEdit();
            this.cbOperands = new DevExpress.XtraEditors.ComboBoxEdit();
            this.pueParameter = new DevExpress.XtraEditors.PopupContainerEdit();
            this.popupParameters = new DevExpress.XtraEditors.PopupContainerControl();
            this.tlParameters = new DevExpress.XtraTreeList.TreeList();
            this.txtParameter = new DevExpress.XtraEditors.TextEdit();
            this.barManager = new DevExpress.XtraBars.BarManager(this.components);
            this.bar2 = new DevExpress.XtraBars.Bar();
            this.btnNew = new DevExpress.XtraBars.BarButtonItem();
            this.btnEdit = new DevExpress.XtraBars.BarButtonItem();
            this.btnDelete = new DevExpress.XtraBars.BarButtonItem();
            this.btnSave = new DevExpress.XtraBars.BarButtonItem();
            this.btnCopy = new DevExpress.XtraBars.BarButtonItem();
            this.btnPrint = new DevExpress.XtraBars.BarButtonItem();
            this.btnClose = new DevExpress.XtraBars.BarButtonItem();
            this.barDockControlTop = new DevExpress.XtraBars.BarDockControl();
            this.barDockControlBottom = new DevExpress.XtraBars.BarDockControl();
            this.barDockControlLeft = new DevExpress.XtraBars.BarDockControl();
            this.barDockControlRight = new DevExpress.XtraBars.BarDockControl();
            this.pueField1 = new DevExpress.XtraEditors.PopupContainerEdit();
            this.popupFields = new DevExpress.XtraEditors.PopupContainerControl();
            this.txtField = new DevExpress.XtraEditors.TextEdit();
            this.tlFields = new DevExpress.XtraTreeList.TreeList();
            this.labelControl1 = new DevExpress.XtraEditors.LabelControl();
            this.pnlFormula = new DevExpress.XtraEditors.PanelControl();
            this.txtFormula = new DevExpress.XtraEditors.MemoEdit();
            this.xcbProject = new DevExpress.XtraEditors.LookUpEdit();
            this.bsProjects = new System.Windows.Forms.BindingSource(this.components);
            this.labelControl2 = new DevExpress.XtraEditors.LabelControl();
            this.labelControl3 = new DevExpress.XtraEditors.LabelControl();
            this.xcbChargeRates = new DevExpress.XtraEditors.LookUpEdit();
            this.bsProjChargeRates = new System.Windows.Forms.BindingSource(this.components);
            this.bar1 = new DevExpress.XtraBars.Bar();
            ((System.ComponentModel.ISupportInitialize)(this.pnlFormulaes)).BeginInit();
            this.pnlFormulaes.SuspendLayout();
            ((System.ComponentModel.ISupportInitialize)(this.cbConnector.Properties)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.cbOperands.Properties)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.pueParameter.Properties)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.popupParameters)).BeginInit();
            this.popupParameters.SuspendLayout();
            ((System.ComponentModel.ISupportInitialize)(this.tlParameters)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.txtParameter.Properties)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.barManager)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.pueField1.Properties)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.popupFields)).BeginInit();
            this.popupFields.SuspendLayout();
            ((System.ComponentModel.ISupportInitialize)(this.txtField.Properties)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.tlFields)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.pnlFormula)).BeginInit();
            this.pnlFormula.SuspendLayout();
            ((System.ComponentModel.ISupportInitialize)(this.txtFormula.Properties)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.xcbProject.Properties)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.bsProjects)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.xcbChargeRates.Properties)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.bsProjChargeRates)).BeginInit();
            this.SuspendLayout();
            // 
            // btnAdd
            // 
            this.btnAdd.Location = new System.Drawing.Point(629, 154);
            this.btnAdd.Name = "btnAdd";
            this.btnAdd.Size = new System.Drawing.Size(24, 24);
            this.btnAdd.TabIndex = 6;
            this.btnAdd.Text = "+";
            this.btnAdd.Click += new System.EventHandler(this.btnAdd_Click);
            // 
            // pnlFormulaes
            // 
            this.pnlFormulaes.Controls.Add(this.cbConnector);
            this.pnlFormulaes.Controls.Add(this.cbOperands);
            this.pnlFormulaes.Controls.Add(this.pueParameter);
            this.pnlFormulaes.Controls.Add(this.pueField1);
            this.pnlFormulaes.Location = new System.Drawing.Point(1, 89);
            this.pnlFormulaes.Name = "pnlFormulaes";
            this.pnlFormulaes.Size = new System.Drawing.Size(666, 59);
            this.pnlFormulaes.TabIndex = 5;
            // 
            // cbConnector
            // 
            this.cbConnector.EditValue = "";
            this.cbConnector.Location = new System.Drawing.Point(28, 20);
            this.cbConnector.Name = "cbConnector";
            this.cbConnector.Properties.Buttons.AddRange(new DevExpress.XtraEditors.Controls.EditorButton[] {
            new DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)});
            this.cbConnector.Properties.Items.AddRange(new object[] {
            "IF",
            "AND",
            "OR",
            "THEN",
            "ELSE",
            "WHERE",
            "=",
            "<",
            ">"});
            this.cbConnector.Size = new System.Drawing.Size(80, 20);
            this.cbConnector.TabIndex = 4;
            // 
            // cbOperands
            // 
            this.cbOperands.Location = new System.Drawing.Point(325, 20);
            this.cbOperands.Name = "cbOperands";
            this.cbOperands.Properties.Buttons.AddRange(new DevExpress.XtraEditors.Controls.EditorButton[] {
            new DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)});
            this.cbOperands.Properties.Items.AddRange(new object[] {
            "*",
            "+",
            "-",
            "/",
            "=",
            "≠",
            ">",
            ">=",
            "<",
            "<="});
            this.cbOperands.Size = new System.Drawing.Size(100, 20);
            this.cbOperands.TabIndex = 3;
            // 
            // pueParameter
            // 
            this.pueParameter.Location = new System.Drawing.Point(436, 20);
            this.pueParameter.Name = "pueParameter";
            this.pueParameter.Properties.Buttons.AddRange(new DevExpress.XtraEditors.Controls.EditorButton[] {
            new DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)});
            this.pueParameter.Properties.PopupControl = this.popupParameters;
            this.pueParameter.Size = new System.Drawing.Size(197, 20);
            this.pueParameter.TabIndex = 2;
            // 
            // popupParameters
            // 
            this.popupParameters.Controls.Add(this.tlParameters);
            this.popupParameters.Controls.Add(this.txtParameter);
            this.popupParameters.Location = new System.Drawing.Point(1005, 45);
            this.popupParameters.Name = "popupParameters";
            this.popupParameters.Size = new System.Drawing.Size(320, 245);
            this.popupParameters.TabIndex = 9;
            // 
            // tlParameters
            // 
            this.tlParameters.Location = new System.Drawing.Point(3, 26);
            this.tlParameters.Name = "tlParameters";
            this.tlParameters.OptionsView.ShowCheckBoxes = true;
            this.tlParameters.Size = new System.Drawing.Size(314, 216);
            this.tlParameters.TabIndex = 0;
            this.tlParameters.MouseClick += new System.Windows.Forms.MouseEventHandler(this.tlParameters_MouseClick);
            // 
            // txtParameter
            // 
            this.txtParameter.Location = new System.Drawing.Point(3, 4);
            this.txtParameter.MenuManager = this.barManager;
            this.txtParameter.Name = "txtParameter";
            this.txtParameter.Size = new System.Drawing.Size(313, 20);
            this.txtParameter.TabIndex = 1;
            // 
            // barManager
            // 
            this.barManager.Bars.AddRange(new DevExpress.XtraBars.Bar[] {
            this.bar2});
            this.barManager.DockControls.Add(this.barDockControlTop);
            this.barManager.DockControls.Add(this.barDockControlBottom);
            this.barManager.DockControls.Add(this.barDockControlLeft);
            this.barManager.DockControls.Add(this.barDockControlRight);
            this.barManager.Form = this;
            this.barManager.Items.AddRange(new DevExpress.XtraBars.BarItem[] {
            this.btnNew,
            this.btnEdit,
            this.btnDelete,
            this.btnSave,
            this.btnPrint,
            this.btnClose,
            this.btnCopy});
            this.barManager.MaxItemId = 8;
            // 
            // bar2
            // 
            this.bar2.BarName = "Tools";
            this.bar2.DockCol = 0;
            this.bar2.DockRow = 0;
            this.bar2.DockStyle = DevExpress.XtraBars.BarDockStyle.Top;
            this.bar2.LinksPersistInfo.AddRange(new DevExpress.XtraBars.LinkPersistInfo[] {
            new DevExpress.XtraBars.LinkPersistInfo(this.btnNew),
            new DevExpress.XtraBars.LinkPersistInfo(this.btnEdit),
            new DevExpress.XtraBars.LinkPersistInfo(this.btnDelete),
            new DevExpress.XtraBars.LinkPersistInfo(this.btnSave),
            new DevExpress.XtraBars.LinkPersistInfo(this.btnCopy),
            new DevExpress.XtraBars.LinkPersistInfo(this.btnPrint),
            new DevExpress.XtraBars.LinkPersistInfo(this.btnClose)});
            this.bar2.OptionsBar.UseWholeRow = true;
            this.bar2.Text = "Tools";
            // 
            // btnNew
            // 
            this.btnNew.Caption = "New";
            this.btnNew.Glyph = global::NorlaVio.UserInterface.Properties.Resources.Add;
            this.btnNew.Id = 0;
            this.btnNew.Name = "btnNew";
            // 
            // btnEdit
            // 
            this.btnEdit.Caption = "Edit";
            this.btnEdit.Glyph = global::NorlaVio.UserInterface.Properties.Resources.Edit;
            this.btnEdit.Id = 1;
            this.btnEdit.Name = "btnEdit";
            this.btnEdit.Visibility = DevExpress.XtraBars.BarItemVisibility.Never;
            // 
            // btnDelete
            // 
            this.btnDelete.Caption = "Delete";
            this.btnDelete.Glyph = global::NorlaVio.UserInterface.Properties.Resources.Delete;
            this.btnDelete.Id = 2;
            this.btnDelete.Name = "btnDelete";
            this.btnDelete.Visibility = DevExpress.XtraBars.BarItemVisibility.Never;
            // 
            // btnSave
            // 
            this.btnSave.Caption = "Save";
            this.btnSave.Glyph = global::NorlaVio.UserInterface.Properties.Resources.Save;
            this.btnSave.Id = 3;
            this.btnSave.Name = "btnSave";
            this.btnSave.ItemClick += new DevExpress.XtraBars.ItemClickEventHandler(this.btnSave_ItemClick);
            // 
            // btnCopy
            // 
            this.btnCopy.Caption = "Copy";
            this.btnCopy.Glyph = global::NorlaVio.UserInterface.Properties.Resources.Copy16;
            this.btnCopy.Id = 7;
            this.btnCopy.Name = "btnCopy";
            this.btnCopy.Visibility = DevExpress.XtraBars.BarItemVisibility.Never;
            this.btnCopy.ItemClick += new DevExpress.XtraBars.ItemClickEventHandler(this.btnCopy_ItemClick);
            // 
            // btnPrint
            // 
            this.btnPrint.Id = 6;
            this.btnPrint.Name = "btnPrint";
            // 
            // btnClose
            // 
            this.btnClose.Alignment = DevExpress.XtraBars.BarItemLinkAlignment.Right;
            this.btnClose.Caption = "Close";
            this.btnClose.Glyph = global::NorlaVio.UserInterface.Properties.Resources.Exit;
            this.btnClose.Id = 10;
            this.btnClose.Name = "btnClose";
            this.btnClose.ItemClick += new DevExpress.XtraBars.ItemClickEventHandler(this.btnClose_ItemClick);
            // 
            // barDockControlTop
            // 
            this.barDockControlTop.CausesValidation = false;
            this.barDockControlTop.Dock = System.Windows.Forms.DockStyle.Top;
            this.barDockControlTop.Location = new System.Drawing.Point(0, 0);
            this.barDockControlTop.Size = new System.Drawing.Size(668, 39);
            // 
            // barDockControlBottom
            // 
            this.barDockControlBottom.CausesValidation = false;
            this.barDockControlBottom.Dock = System.Windows.Forms.DockStyle.Bottom;
            this.barDockControlBottom.Location = new System.Drawing.Point(0, 375);
            this.barDockControlBottom.Size = new System.Drawing.Size(668, 0);
            // 
            // barDockControlLeft
            // 
            this.barDockControlLeft.CausesValidation = false;
            this.barDockControlLeft.Dock = System.Windows.Forms.DockStyle.Left;
            this.barDockControlLeft.Location = new System.Drawing.Point(0, 39);
            this.barDockControlLeft.Size = new System.Drawing.Size(0, 336);
            // 
            // barDockControlRight
            // 
            this.barDockControlRight.CausesValidation = false;
            this.barDockControlRight.Dock = System.Windows.Forms.DockStyle.Right;
            this.barDockControlRight.Location = new System.Drawing.Point(668, 39);
            this.barDockControlRight.Size = new System.Drawing.Size(0, 336);
            // 
            // pueField1
            // 
            this.pueField1.Location = new System.Drawing.Point(118, 20);
            this.pueField1.Name = "pueField1";
            this.pueField1.Properties.Buttons.AddRange(new DevExpress.XtraEditors.Controls.EditorButton[] {
            new DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)});
            this.pueField1.Properties.PopupControl = this.popupFields;
            this.pueField1.Size = new System.Drawing.Size(197, 20);
            this.pueField1.TabIndex = 1;
            // 
            // popupFields
            // 
            this.popupFields.Controls.Add(this.txtField);
            this.popupFields.Controls.Add(this.tlFields);
            this.popupFields.Location = new System.Drawing.Point(682, 45);
            this.popupFields.Name = "popupFields";
            this.popupFields.Size = new System.Drawing.Size(320, 245);
            this.popupFields.TabIndex = 8;
            // 
            // txtField
            // 
            this.txtField.Location = new System.Drawing.Point(3, 3);
            this.txtField.MenuManager = this.barManager;
            this.txtField.Name = "txtField";
            this.txtField.Size = new System.Drawing.Size(313, 20);
            this.txtField.TabIndex = 10;
            // 
            // tlFields
            // 
            this.tlFields.Location = new System.Drawing.Point(3, 25);
            this.tlFields.Name = "tlFields";
            this.tlFields.OptionsView.ShowCheckBoxes = true;
            this.tlFields.Size = new System.Drawing.Size(314, 304);
            this.tlFields.TabIndex = 0;
            this.tlFields.MouseClick += new System.Windows.Forms.MouseEventHandler(this.tlFields_MouseClick);
            // 
            // labelControl1
            // 
            this.labelControl1.Appearance.Font = new System.Drawing.Font("Tahoma", 8.25F, System.Drawing.FontStyle.Bold);
            this.labelControl1.Location = new System.Drawing.Point(12, 166);
            this.labelControl1.Name = "labelControl1";
            this.labelControl1.Size = new System.Drawing.Size(108, 13);
            this.labelControl1.TabIndex = 4;
            this.labelControl1.Text = "Customize Formula";
            // 
            // pnlFormula
            // 
            this.pnlFormula.Appearance.BackColor = System.Drawing.Color.White;
            this.pnlFormula.Appearance.Options.UseBackColor = true;
            this.pnlFormula.Controls.Add(this.txtFormula);
            this.pnlFormula.Location = new System.Drawing.Point(1, 185);
            this.pnlFormula.Name = "pnlFormula";
            this.pnlFormula.Size = new System.Drawing.Size(666, 189);
            this.pnlFormula.TabIndex = 7;
            // 
            // txtFormula
            // 
            this.txtFormula.Location = new System.Drawing.Point(0, 0);
            this.txtFormula.Name = "txtFormula";
            this.txtFormula.Properties.ReadOnly = true;
            this.txtFormula.Properties.ScrollBars = System.Windows.Forms.ScrollBars.None;
            this.txtFormula.Size = new System.Drawing.Size(666, 189);
            this.txtFormula.TabIndex = 0;
            // 
            // xcbProject
            // 
            this.xcbProject.Location = new System.Drawing.Point(76, 54);
            this.xcbProject.Name = "xcbProject";
            this.xcbProject.Properties.Buttons.AddRange(new DevExpress.XtraEditors.Controls.EditorButton[] {
            new DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)});
            this.xcbProject.Properties.Columns.AddRange(new DevExpress.XtraEditors.Controls.LookUpColumnInfo[] {
            new DevExpress.XtraEditors.Controls.LookUpColumnInfo("ID", "ID", 34, DevExpress.Utils.FormatType.Numeric, "", false, DevExpress.Utils.HorzAlignment.Far),
            new DevExpress.XtraEditors.Controls.LookUpColumnInfo("ProjectNum", "Project Num", 50, DevExpress.Utils.FormatType.None, "", true, DevExpress.Utils.HorzAlignment.Near),
            new DevExpress.XtraEditors.Controls.LookUpColumnInfo("DateRaised", "Date Raised", 50, DevExpress.Utils.FormatType.DateTime, "d/MM/yyyy", true, DevExpress.Utils.HorzAlignment.Near),
            new DevExpress.XtraEditors.Controls.LookUpColumnInfo("Description", "Description", 200, DevExpress.Utils.FormatType.None, "", true, DevExpress.Utils.HorzAlignment.Near)});
            this.xcbProject.Properties.DataSource = this.bsProjects;
            this.xcbProject.Properties.DisplayMember = "ProjectNum";
            this.xcbProject.Properties.DropDownRows = 20;
            this.xcbProject.Properties.NullText = "";
            this.xcbProject.Properties.PopupWidth = 400;
            this.xcbProject.Properties.ValueMember = "ID";
            this.xcbProject.Size = new System.Drawing.Size(240, 20);
            this.xcbProject.TabIndex = 10;
            this.xcbProject.EditValueChanged += new System.EventHandler(this.xcbProject_EditValueChanged);
            // 
            // bsProjects
            // 
            this.bsProjects.DataSource = typeof(NorlaVio.BusinessEntities.Project);
            // 
            // labelControl2
            // 
            this.labelControl2.Location = new System.Drawing.Point(29, 57);
            this.labelControl2.Name = "labelControl2";
            this.labelControl2.Size = new System.Drawing.Size(41, 13);
            this.labelControl2.TabIndex = 11;
            this.labelControl2.Text = "Project: ";
            // 
            // labelControl3
            // 
            this.labelControl3.Location = new System.Drawing.Point(358, 57);
            this.labelControl3.Name = "labelControl3";
            this.labelControl3.Size = new System.Drawing.Size(68, 13);
            this.labelControl3.TabIndex = 13;
            this.labelControl3.Text = "Charge Rate: ";
            // 
            // xcbChargeRates
            // 
            this.xcbChargeRates.Location = new System.Drawing.Point(437, 54);
            this.xcbChargeRates.Name = "xcbChargeRates";
            this.xcbChargeRates.Properties.Buttons.AddRange(new DevExpress.XtraEditors.Controls.EditorButton[] {
            new DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)});
            this.xcbChargeRates.Properties.Columns.AddRange(new DevExpress.XtraEditors.Controls.LookUpColumnInfo[] {
            new DevExpress.XtraEditors.Controls.LookUpColumnInfo("ID", "ID", 34, DevExpress.Utils.FormatType.Numeric, "", false, DevExpress.Utils.HorzAlignment.Far),
            new DevExpress.XtraEditors.Controls.LookUpColumnInfo("RateName", "Rate Name", 150, DevExpress.Utils.FormatType.None, "", true, DevExpress.Utils.HorzAlignment.Near),
            new DevExpress.XtraEditors.Controls.LookUpColumnInfo("ChargeRate", "Charge Rate", 50, DevExpress.Utils.FormatType.Numeric, "c", true, DevExpress.Utils.HorzAlignment.Far)});
            this.xcbChargeRates.Properties.DataSource = this.bsProjChargeRates;
            this.xcbChargeRates.Properties.DisplayMember = "RateName";
            this.xcbChargeRates.Properties.DropDownRows = 20;
            this.xcbChargeRates.Properties.NullText = "";
            this.xcbChargeRates.Properties.PopupWidth = 250;
            this.xcbChargeRates.Properties.ValueMember = "ID";
            this.xcbChargeRates.Size = new System.Drawing.Size(197, 20);
            this.xcbChargeRates.TabIndex = 12;
            this.xcbChargeRates.EditValueChanged += new System.EventHandler(this.xcbChargeRates_EditValueChanged);
            // 
            // bsProjChargeRates
            // 
            this.bsProjChargeRates.DataSource = typeof(NorlaVio.BusinessEntities.ProjectChargeRate);
            // 
            // bar1
            // 
            this.bar1.BarName = "Tools";
            this.bar1.DockCol = 0;
            this.bar1.DockRow = 0;
            this.bar1.DockStyle = DevExpress.XtraBars.BarDockStyle.Top;
            this.bar1.OptionsBar.UseWholeRow = true;
            this.bar1.Text = "Tools";
            // 
            // FormulaEditor
            // 
            this.AutoScaleDimensions = new System.Drawing.SizeF(6F, 13F);
            this.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font;
            this.ClientSize = new System.Drawing.Size(668, 375);
            this.Controls.Add(this.popupParameters);
            this.Controls.Add(this.popupFields);
            this.Controls.Add(this.labelControl3);
            this.Controls.Add(this.xcbChargeRates);
            this.Controls.Add(this.labelControl2);
            this.Controls.Add(this.xcbProject);
            this.Controls.Add(this.pnlFormula);
            this.Controls.Add(this.btnAdd);
            this.Controls.Add(this.pnlFormulaes);
            this.Controls.Add(this.labelControl1);
            this.Controls.Add(this.barDockControlLeft);
            this.Controls.Add(this.barDockControlRight);
            this.Controls.Add(this.barDockControlBottom);
            this.Controls.Add(this.barDockControlTop);
            this.Name = "FormulaEditor";
            this.Text = "Formula Editor";
            this.Load += new System.EventHandler(this.filterIntellisense_Load);
            ((System.ComponentModel.ISupportInitialize)(this.pnlFormulaes)).EndInit();
            this.pnlFormulaes.ResumeLayout(false);
            ((System.ComponentModel.ISupportInitialize)(this.cbConnector.Properties)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.cbOperands.Properties)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.pueParameter.Properties)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.popupParameters)).EndInit();
            this.popupParameters.ResumeLayout(false);
            ((System.ComponentModel.ISupportInitialize)(this.tlParameters)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.txtParameter.Properties)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.barManager)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.pueField1.Properties)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.popupFields)).EndInit();
            this.popupFields.ResumeLayout(false);
            ((System.ComponentModel.ISupportInitialize)(this.txtField.Properties)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.tlFields)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.pnlFormula)).EndInit();
            this.pnlFormula.ResumeLayout(false);
            ((System.ComponentModel.ISupportInitialize)(this.txtFormula.Properties)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.xcbProject.Properties)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.bsProjects)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.xcbChargeRates.Properties)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.bsProjChargeRates)).EndInit();
            this.ResumeLayout(false);
            this.PerformLayout();

        }

        #endregion

        private DevExpress.XtraEditors.SimpleButton btnAdd;
        private DevExpress.XtraEditors.PanelControl pnlFormulaes;
        private DevExpress.XtraEditors.LabelControl labelControl1;
        private DevExpress.XtraTreeList.TreeList tlFields;
        private DevExpress.XtraEditors.PanelControl pnlFormula;
        private DevExpress.XtraEditors.PopupContainerEdit pueField1;
        private DevExpress.XtraEditors.PopupContainerControl popupFields;
        private DevExpress.XtraEditors.PopupContainerEdit pueParameter;
        private DevExpress.XtraEditors.ComboBoxEdit cbOperands;
        private DevExpress.XtraEditors.PopupContainerControl popupParameters;
        private DevExpress.XtraTreeList.TreeList tlParameters;
        private DevExpress.XtraEditors.MemoEdit txtFormula;
        private DevExpress.XtraEditors.ComboBoxEdit cbConnector;
        private DevExpress.XtraEditors.LookUpEdit xcbProject;
        private DevExpress.XtraEditors.LabelControl labelControl2;
        private System.Windows.Forms.BindingSource bsProjects;
        private DevExpress.XtraEditors.LabelControl labelControl3;
        private DevExpress.XtraEditors.LookUpEdit xcbChargeRates;
        private System.Windows.Forms.BindingSource bsProjChargeRates;
        private DevExpress.XtraBars.Bar bar1;
        private DevExpress.XtraBars.BarManager barManager;
        private DevExpress.XtraBars.Bar bar2;
        private DevExpress.XtraBars.BarButtonItem btnNew;
        private DevExpress.XtraBars.BarButtonItem btnEdit;
        private DevExpress.XtraBars.BarButtonItem btnDelete;
        private DevExpress.XtraBars.BarButtonItem btnSave;
        private DevExpress.XtraBars.BarButtonItem btnPrint;
        private DevExpress.XtraBars.BarButtonItem btnClose;
        private DevExpress.XtraBars.BarDockControl barDockControlTop;
        private DevExpress.XtraBars.BarDockControl barDockControlBottom;
        private DevExpress.XtraBars.BarDockControl barDockControlLeft;
        private DevExpress.XtraBars.BarDockControl barDockControlRight;
        private DevExpress.XtraBars.BarButtonItem btnCopy;
        private DevExpress.XtraEditors.TextEdit txtParameter;
        private DevExpress.XtraEditors.TextEdit txtField;
    }
}

namespace NorlaVio.UserInterface
{
    partial class CRUDSafetyControlHierarchy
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
            this.bsSafetyControlHierarchy = new System.Windows.Forms.BindingSource(this.components);
            this.spinID = new DevExpress.XtraEditors.SpinEdit();
            this.txtControlCode = new DevExpress.XtraEditors.TextEdit();
            this.txtDescription = new DevExpress.XtraEditors.TextEdit();
            this.lblID = new DevExpress.XtraEditors.LabelControl();
            this.lblControlCode = new DevExpress.XtraEditors.LabelControl();
            this.lblDescription = new DevExpress.XtraEditors.LabelControl();
            ((System.ComponentModel.ISupportInitialize)(this.bsSafetyControlHierarchy)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.spinID.Properties)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.txtControlCode.Properties)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.txtDescription.Properties)).BeginInit();
            this.SuspendLayout();
            // 
            // bsSafetyControlHierarchy
            // 
            this.bsSafetyControlHierarchy.DataSource = typeof(NorlaVio.BusinessEntities.SafetyControlHierarchy);
            // 
            // spinID
            // 
            this.spinID.EditValue = new decimal(new int[] {
            1,
            0,
            0,
            0});
            this.spinID.Location = new System.Drawing.Point(110, 45);
            this.spinID.Name = "spinID";
            this.spinID.Properties.Buttons.AddRange(new DevExpress.XtraEditors.Controls.EditorButton[] {
            new DevExpress.XtraEditors.Controls.EditorButton()});
            this.spinID.Properties.IsFloatValue = false;
            this.spinID.Properties.Mask.EditMask = "N00";
            this.spinID.Properties.ReadOnly = true;
            this.spinID.Size = new System.Drawing.Size(100, 20);
            this.spinID.TabIndex = 0;
            // 
            // txtControlCode
            // 
            this.txtControlCode.EditValue = "ControlCode";
            this.txtControlCode.Location = new System.Drawing.Point(110, 70);
            this.txtControlCode.Name = "txtControlCode";
            this.txtControlCode.Properties.ReadOnly = true;
            this.txtControlCode.Size = new System.Drawing.Size(100, 20);
            this.txtControlCode.TabIndex = 1;
            // 
            // txtDescription
            // 
            this.txtDescription.EditValue = "Description";
            this.txtDescription.Location = new System.Drawing.Point(110, 95);
            this.txtDescription.Name = "txtDescription";
            this.txtDescription.Properties.ReadOnly = true;
            this.txtDescription.Size = new System.Drawing.Size(331, 20);
            this.txtDescription.TabIndex = 2;
            // 
            // lblID
            // 
            this.lblID.Location = new System.Drawing.Point(87, 48);
            this.lblID.Name = "lblID";
            this.lblID.Size = new System.Drawing.Size(18, 13);
            this.lblID.TabIndex = 1;
            this.lblID.Text = "ID: ";
            // 
            // lblControlCode
            // 
            this.lblControlCode.Location = new System.Drawing.Point(35, 73);
            this.lblControlCode.Name = "lblControlCode";
            this.lblControlCode.Size = new System.Drawing.Size(70, 13);
            this.lblControlCode.TabIndex = 2;
            this.lblControlCode.Text = "Control Code: ";
            // 
            // lblDescription
            // 
            this.lblDescription.Location = new System.Drawing.Point(45, 98);
            this.lblDescription.Name = "lblDescription";
            this.lblDescription.Size = new System.Drawing.Size(60, 13);
            this.lblDescription.TabIndex = 3;
            this.lblDescription.Text = "Description: ";
            // 
            // CRUDSafetyControlHierarchy
            // 
            this.AutoScaleDimensions = new System.Drawing.SizeF(6F, 13F);
            this.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font;
            this.ClientSize = new System.Drawing.Size(449, 122);
            this.ControlBox = false;
            this.Controls.Add(this.spinID);
            this.Controls.Add(this.lblID);
            this.Controls.Add(this.txtControlCode);
            this.Controls.Add(this.lblControlCode);
            this.Controls.Add(this.txtDescription);
            this.Controls.Add(this.lblDescription);
            this.Name = "CRUDSafetyControlHierarchy";
            this.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen;
            this.Text = "Safety Control Hierarchy Details";
            this.Load += new System.EventHandler(this.CRUDSafetyControlHierarchy_Load);
            ((System.ComponentModel.ISupportInitialize)(this.bsSafetyControlHierarchy)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.spinID.Properties)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.txtControlCode.Properties)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.txtDescription.Properties)).EndInit();
            this.ResumeLayout(false);
            this.PerformLayout();

        }

        #endregion

        private System.Windows.Forms.BindingSource bsSafetyControlHierarchy;
        private DevExpress.XtraEditors.SpinEdit spinID;
        private DevExpress.XtraEditors.TextEdit txtControlCode;
        private DevExpress.XtraEditors.TextEdit txtDescription;
        private DevExpress.XtraEditors.LabelControl lblID;
        private DevExpress.XtraEditors.LabelControl lblControlCode;
        private DevExpress.XtraEditors.LabelControl lblDescription;
    }
}

namespace NorlaVio.UserInterface
{
    partial class CRUDCorrectiveActionType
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
            this.bsCorrectiveActionType = new System.Windows.Forms.BindingSource(this.components);
            this.spinID = new DevExpress.XtraEditors.SpinEdit();
            this.txtActionCode = new DevExpress.XtraEditors.TextEdit();
            this.txtDescription = new DevExpress.XtraEditors.TextEdit();
            this.lblID = new DevExpress.XtraEditors.LabelControl();
            this.lblActionCode = new DevExpress.XtraEditors.LabelControl();
            this.lblDescription = new DevExpress.XtraEditors.LabelControl();
            ((System.ComponentModel.ISupportInitialize)(this.bsCorrectiveActionType)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.spinID.Properties)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.txtActionCode.Properties)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.txtDescription.Properties)).BeginInit();
            this.SuspendLayout();
            // 
            // bsCorrectiveActionType
            // 
            this.bsCorrectiveActionType.DataSource = typeof(NorlaVio.BusinessEntities.CorrectiveActionType);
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
            // txtActionCode
            // 
            this.txtActionCode.EditValue = "";
            this.txtActionCode.Location = new System.Drawing.Point(110, 70);
            this.txtActionCode.Name = "txtActionCode";
            this.txtActionCode.Properties.ReadOnly = true;
            this.txtActionCode.Size = new System.Drawing.Size(100, 20);
            this.txtActionCode.TabIndex = 1;
            // 
            // txtDescription
            // 
            this.txtDescription.EditValue = "";
            this.txtDescription.Location = new System.Drawing.Point(110, 95);
            this.txtDescription.Name = "txtDescription";
            this.txtDescription.Properties.ReadOnly = true;
            this.txtDescription.Size = new System.Drawing.Size(322, 20);
            this.txtDescription.TabIndex = 2;
            // 
            // lblID
            // 
            this.lblID.Location = new System.Drawing.Point(86, 48);
            this.lblID.Name = "lblID";
            this.lblID.Size = new System.Drawing.Size(18, 13);
            this.lblID.TabIndex = 1;
            this.lblID.Text = "ID: ";
            // 
            // lblActionCode
            // 
            this.lblActionCode.Location = new System.Drawing.Point(39, 73);
            this.lblActionCode.Name = "lblActionCode";
            this.lblActionCode.Size = new System.Drawing.Size(65, 13);
            this.lblActionCode.TabIndex = 2;
            this.lblActionCode.Text = "Action Code: ";
            // 
            // lblDescription
            // 
            this.lblDescription.Location = new System.Drawing.Point(44, 98);
            this.lblDescription.Name = "lblDescription";
            this.lblDescription.Size = new System.Drawing.Size(60, 13);
            this.lblDescription.TabIndex = 3;
            this.lblDescription.Text = "Description: ";
            // 
            // CRUDCorrectiveActionType
            // 
            this.AutoScaleDimensions = new System.Drawing.SizeF(6F, 13F);
            this.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font;
            this.ClientSize = new System.Drawing.Size(439, 117);
            this.ControlBox = false;
            this.Controls.Add(this.spinID);
            this.Controls.Add(this.lblID);
            this.Controls.Add(this.txtActionCode);
            this.Controls.Add(this.lblActionCode);
            this.Controls.Add(this.txtDescription);
            this.Controls.Add(this.lblDescription);
            this.Name = "CRUDCorrectiveActionType";
            this.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen;
            this.Text = "CorrectiveActionType Details";
            this.Load += new System.EventHandler(this.CRUDCorrectiveActionType_Load);
            ((System.ComponentModel.ISupportInitialize)(this.bsCorrectiveActionType)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.spinID.Properties)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.txtActionCode.Properties)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.txtDescription.Properties)).EndInit();
            this.ResumeLayout(false);
            this.PerformLayout();

        }

        #endregion

        private System.Windows.Forms.BindingSource bsCorrectiveActionType;
        private DevExpress.XtraEditors.SpinEdit spinID;
        private DevExpress.XtraEditors.TextEdit txtActionCode;
        private DevExpress.XtraEditors.TextEdit txtDescription;
        private DevExpress.XtraEditors.LabelControl lblID;
        private DevExpress.XtraEditors.LabelControl lblActionCode;
        private DevExpress.XtraEditors.LabelControl lblDescription;
    }
}

namespace NorlaVio.UserInterface
{
    partial class CRUDJobCause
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
            this.bsJobCause = new System.Windows.Forms.BindingSource(this.components);
            this.txtCauseCode = new DevExpress.XtraEditors.TextEdit();
            this.txtJobCause = new DevExpress.XtraEditors.TextEdit();
            this.labelControl3 = new DevExpress.XtraEditors.LabelControl();
            this.labelControl2 = new DevExpress.XtraEditors.LabelControl();
            this.labelControl1 = new DevExpress.XtraEditors.LabelControl();
            ((System.ComponentModel.ISupportInitialize)(this.bsJobCause)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.txtCauseCode.Properties)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.txtJobCause.Properties)).BeginInit();
            this.SuspendLayout();
            // 
            // bsJobCause
            // 
            this.bsJobCause.DataSource = typeof(NorlaVio.BusinessEntities.JobCauses);
            // 
            // txtCauseCode
            // 
            this.txtCauseCode.EditValue = "";
            this.txtCauseCode.Location = new System.Drawing.Point(75, 74);
            this.txtCauseCode.MenuManager = this.barManager;
            this.txtCauseCode.Name = "txtCauseCode";
            this.txtCauseCode.Size = new System.Drawing.Size(100, 20);
            this.txtCauseCode.TabIndex = 0;
            // 
            // txtJobCause
            // 
            this.txtJobCause.EditValue = "";
            this.txtJobCause.Location = new System.Drawing.Point(75, 100);
            this.txtJobCause.MenuManager = this.barManager;
            this.txtJobCause.Name = "txtJobCause";
            this.txtJobCause.Size = new System.Drawing.Size(257, 20);
            this.txtJobCause.TabIndex = 1;
            // 
            // labelControl3
            // 
            this.labelControl3.Location = new System.Drawing.Point(14, 103);
            this.labelControl3.Name = "labelControl3";
            this.labelControl3.Size = new System.Drawing.Size(55, 13);
            this.labelControl3.TabIndex = 11;
            this.labelControl3.Text = "Decription: ";
            // 
            // labelControl2
            // 
            this.labelControl2.Location = new System.Drawing.Point(37, 77);
            this.labelControl2.Name = "labelControl2";
            this.labelControl2.Size = new System.Drawing.Size(32, 13);
            this.labelControl2.TabIndex = 12;
            this.labelControl2.Text = "Code: ";
            // 
            // labelControl1
            // 
            this.labelControl1.Location = new System.Drawing.Point(51, 51);
            this.labelControl1.Name = "labelControl1";
            this.labelControl1.Size = new System.Drawing.Size(18, 13);
            this.labelControl1.TabIndex = 10;
            this.labelControl1.Text = "ID: ";
            // 
            // CRUDJobCause
            // 
            this.AutoScaleDimensions = new System.Drawing.SizeF(6F, 13F);
            this.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font;
            this.ClientSize = new System.Drawing.Size(356, 141);
            this.ControlBox = false;
            this.Controls.Add(this.labelControl3);
            this.Controls.Add(this.labelControl2);
            this.Controls.Add(this.labelControl1);
            this.Controls.Add(this.txtCauseCode);
            this.Controls.Add(this.txtJobCause);
            this.Name = "CRUDJobCause";
            this.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen;
            this.Text = "Job Cause Details";
            this.Load += new System.EventHandler(this.CRUDJobCause_Load);
            ((System.ComponentModel.ISupportInitialize)(this.bsJobCause)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.txtCauseCode.Properties)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.txtJobCause.Properties)).EndInit();
            this.ResumeLayout(false);
            this.PerformLayout();

        }

        #endregion

        private System.Windows.Forms.BindingSource bsJobCause;
        private DevExpress.XtraEditors.TextEdit txtCauseCode;
        private DevExpress.XtraEditors.TextEdit txtJobCause;
        private DevExpress.XtraEditors.LabelControl labelControl3;
        private DevExpress.XtraEditors.LabelControl labelControl2;
        private DevExpress.XtraEditors.LabelControl labelControl1;




    }
}

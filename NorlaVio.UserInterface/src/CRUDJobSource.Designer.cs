namespace NorlaVio.UserInterface
{
    partial class CRUDJobSource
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
            this.bsJobSource = new System.Windows.Forms.BindingSource(this.components);
            this.txtJobSource = new DevExpress.XtraEditors.TextEdit();
            this.labelControl1 = new DevExpress.XtraEditors.LabelControl();
            this.labelControl2 = new DevExpress.XtraEditors.LabelControl();
            ((System.ComponentModel.ISupportInitialize)(this.bsJobSource)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.txtJobSource.Properties)).BeginInit();
            this.SuspendLayout();
            // 
            // bsJobSource
            // 
            this.bsJobSource.DataSource = typeof(NorlaVio.BusinessEntities.JobSource);
            // 
            // txtJobSource
            // 
            this.txtJobSource.EditValue = "";
            this.txtJobSource.Location = new System.Drawing.Point(93, 80);
            this.txtJobSource.Name = "txtJobSource";
            this.txtJobSource.Properties.ReadOnly = true;
            this.txtJobSource.Size = new System.Drawing.Size(196, 20);
            this.txtJobSource.TabIndex = 1;
            // 
            // labelControl1
            // 
            this.labelControl1.Location = new System.Drawing.Point(69, 57);
            this.labelControl1.Name = "labelControl1";
            this.labelControl1.Size = new System.Drawing.Size(18, 13);
            this.labelControl1.TabIndex = 6;
            this.labelControl1.Text = "ID: ";
            // 
            // labelControl2
            // 
            this.labelControl2.Location = new System.Drawing.Point(27, 83);
            this.labelControl2.Name = "labelControl2";
            this.labelControl2.Size = new System.Drawing.Size(60, 13);
            this.labelControl2.TabIndex = 6;
            this.labelControl2.Text = "Description: ";
            // 
            // CRUDJobSource
            // 
            this.AutoScaleDimensions = new System.Drawing.SizeF(6F, 13F);
            this.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font;
            this.ClientSize = new System.Drawing.Size(301, 110);
            this.Controls.Add(this.labelControl2);
            this.Controls.Add(this.labelControl1);
            this.Controls.Add(this.txtJobSource);
            this.Name = "CRUDJobSource";
            this.Text = "Job Source Details";
            this.Load += new System.EventHandler(this.CRUDJobSource_Load);
            this.Controls.SetChildIndex(this.txtJobSource, 0);
            this.Controls.SetChildIndex(this.labelControl1, 0);
            this.Controls.SetChildIndex(this.labelControl2, 0);
            ((System.ComponentModel.ISupportInitialize)(this.bsJobSource)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.txtJobSource.Properties)).EndInit();
            this.ResumeLayout(false);
            this.PerformLayout();

        }

        #endregion

        private System.Windows.Forms.BindingSource bsJobSource;
        private DevExpress.XtraEditors.TextEdit txtJobSource;
        private DevExpress.XtraEditors.LabelControl labelControl2;
        private DevExpress.XtraEditors.LabelControl labelControl1;




    }
}

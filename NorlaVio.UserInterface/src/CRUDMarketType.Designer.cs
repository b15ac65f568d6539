namespace NorlaVio.UserInterface
{
    partial class CRUDMarketType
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
            this.bsMarketType = new System.Windows.Forms.BindingSource(this.components);
            this.txtMarketType = new DevExpress.XtraEditors.TextEdit();
            this.labelControl1 = new DevExpress.XtraEditors.LabelControl();
            this.labelControl2 = new DevExpress.XtraEditors.LabelControl();
            ((System.ComponentModel.ISupportInitialize)(this.bsMarketType)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.txtMarketType.Properties)).BeginInit();
            this.SuspendLayout();
            // 
            // txtMarketType
            // 
            this.txtMarketType.EditValue = "";
            this.txtMarketType.Location = new System.Drawing.Point(72, 77);
            this.txtMarketType.MenuManager = this.menuManager1;
            this.txtMarketType.Name = "txtMarketType";
            this.txtMarketType.Size = new System.Drawing.Size(160, 20);
            this.txtMarketType.TabIndex = 1;
            // 
            // labelControl1
            // 
            this.labelControl1.Location = new System.Drawing.Point(50, 56);
            this.labelControl1.Name = "labelControl1";
            this.labelControl1.Size = new System.Drawing.Size(18, 13);
            this.labelControl1.TabIndex = 6;
            this.labelControl1.Text = "ID: ";
            // 
            // labelControl2
            // 
            this.labelControl2.Location = new System.Drawing.Point(8, 80);
            this.labelControl2.Name = "labelControl2";
            this.labelControl2.Size = new System.Drawing.Size(60, 13);
            this.labelControl2.TabIndex = 6;
            this.labelControl2.Text = "Description: ";
            // 
            // CRUDMarketType
            // 
            this.AutoScaleDimensions = new System.Drawing.SizeF(6F, 13F);
            this.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font;
            this.ClientSize = new System.Drawing.Size(242, 107);
            this.ControlBox = false;
            this.Controls.Add(this.labelControl2);
            this.Controls.Add(this.labelControl1);
            this.Controls.Add(this.txtMarketType);
            this.Name = "CRUDMarketType";
            this.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen;
            this.Text = "Market Type Details";
            this.Load += new System.EventHandler(this.CRUDMarketType_Load);
            ((System.ComponentModel.ISupportInitialize)(this.bsMarketType)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.txtMarketType.Properties)).EndInit();
            this.ResumeLayout(false);
            this.PerformLayout();

        }

        #endregion

        private System.Windows.Forms.BindingSource bsMarketType;
        private DevExpress.XtraEditors.TextEdit txtMarketType;
        private DevExpress.XtraEditors.LabelControl labelControl2;
        private DevExpress.XtraEditors.LabelControl labelControl1;
    }
}

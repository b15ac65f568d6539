namespace NorlaVio.UserInterface
{
	partial class CRUDUOM
	{
		/// <summary>
		/// Required designer variable.
		/// </summary>
		private System.ComponentModel.IContainer components = null;
		private System.Windows.Forms.BindingSource bsUOM;
        private DevExpress.XtraEditors.TextEdit txtUOMCode;
        private DevExpress.XtraEditors.TextEdit txtUOMDescrip;
		private DevExpress.XtraEditors.LabelControl labelControl2;
		private DevExpress.XtraEditors.LabelControl labelControl1;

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
            this.bsUOM = new System.Windows.Forms.BindingSource(this.components);
            this.txtUOMCode = new DevExpress.XtraEditors.TextEdit();
            this.txtUOMDescrip = new DevExpress.XtraEditors.TextEdit();
            this.labelControl1 = new DevExpress.XtraEditors.LabelControl();
            this.labelControl2 = new DevExpress.XtraEditors.LabelControl();
            ((System.ComponentModel.ISupportInitialize)(this.bsUOM)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.barManager1)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.txtUOMCode.Properties)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.txtUOMDescrip.Properties)).BeginInit();
            this.SuspendLayout();
            // 
            // bsUOM
            // 
            this.bsUOM.DataSource = typeof(NorlaVio.BusinessEntities.UOM);
            // 
            // txtUOMCode
            // 
            this.txtUOMCode.EditValue = "";
            this.txtUOMCode.Location = new System.Drawing.Point(113, 45);
            this.txtUOMCode.MenuManager = this.barManager1;
            this.txtUOMCode.Name = "txtUOMCode";
            this.txtUOMCode.Size = new System.Drawing.Size(100, 20);
            this.txtUOMCode.TabIndex = 0;
            // 
            // txtUOMDescrip
            // 
            this.txtUOMDescrip.EditValue = "";
            this.txtUOMDescrip.Location = new System.Drawing.Point(113, 69);
            this.txtUOMDescrip.MenuManager = this.barManager1;
            this.txtUOMDescrip.Name = "txtUOMDescrip";
            this.txtUOMDescrip.Size = new System.Drawing.Size(204, 20);
            this.txtUOMDescrip.TabIndex = 1;
            // 
            // labelControl1
            // 
            this.labelControl1.Location = new System.Drawing.Point(48, 48);
            this.labelControl1.Name = "labelControl1";
            this.labelControl1.Size = new System.Drawing.Size(58, 13);
            this.labelControl1.TabIndex = 7;
            this.labelControl1.Text = "UOM Code: ";
            // 
            // labelControl2
            // 
            this.labelControl2.Location = new System.Drawing.Point(20, 72);
            this.labelControl2.Name = "labelControl2";
            this.labelControl2.Size = new System.Drawing.Size(86, 13);
            this.labelControl2.TabIndex = 7;
            this.labelControl2.Text = "UOM Description: ";
            // 
            // CRUDUOM
            // 
            this.AutoScaleDimensions = new System.Drawing.SizeF(6F, 13F);
            this.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font;
            this.ClientSize = new System.Drawing.Size(337, 100);
            this.ControlBox = false;
            this.Controls.Add(this.labelControl2);
            this.Controls.Add(this.labelControl1);
            this.Controls.Add(this.txtUOMCode);
            this.Controls.Add(this.txtUOMDescrip);
            this.Name = "CRUDUOM";
            this.Text = "UOM Details";
            this.Load += new System.EventHandler(this.CRUDUOM_Load);
            ((System.ComponentModel.ISupportInitialize)(this.bsUOM)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.barManager1)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.txtUOMCode.Properties)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.txtUOMDescrip.Properties)).EndInit();
            this.ResumeLayout(false);
            this.PerformLayout();

		}

		#endregion
	}
}

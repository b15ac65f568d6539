namespace NorlaVio.UserInterface
{
	partial class CRUDTransactionType
	{
		/// <summary>
		/// Required designer variable.
		/// </summary>
		private System.ComponentModel.IContainer components = null;
		private System.Windows.Forms.BindingSource bsTransactionType;
        private DevExpress.XtraEditors.TextEdit txtTransactionTypeGroup;
        private DevExpress.XtraEditors.TextEdit txtTransactionTypeDescrip;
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
            this.bsTransactionType = new System.Windows.Forms.BindingSource(this.components);
            this.txtTransactionTypeGroup = new DevExpress.XtraEditors.TextEdit();
            this.txtTransactionTypeDescrip = new DevExpress.XtraEditors.TextEdit();
            this.labelControl1 = new DevExpress.XtraEditors.LabelControl();
            this.labelControl2 = new DevExpress.XtraEditors.LabelControl();
            ((System.ComponentModel.ISupportInitialize)(this.bsTransactionType)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.barManager1)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.txtTransactionTypeGroup.Properties)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.txtTransactionTypeDescrip.Properties)).BeginInit();
            this.SuspendLayout();
            // 
            // bsTransactionType
            // 
            this.bsTransactionType.DataSource = typeof(NorlaVio.BusinessEntities.TransactionType);
            // 
            // txtTransactionTypeGroup
            // 
            this.txtTransactionTypeGroup.EditValue = "TransactionTypeGroup";
            this.txtTransactionTypeGroup.Location = new System.Drawing.Point(91, 47);
            this.txtTransactionTypeGroup.MenuManager = this.barManager1;
            this.txtTransactionTypeGroup.Name = "txtTransactionTypeGroup";
            this.txtTransactionTypeGroup.Size = new System.Drawing.Size(137, 20);
            this.txtTransactionTypeGroup.TabIndex = 1;
            // 
            // txtTransactionTypeDescrip
            // 
            this.txtTransactionTypeDescrip.EditValue = "TransactionTypeDescrip";
            this.txtTransactionTypeDescrip.Location = new System.Drawing.Point(91, 71);
            this.txtTransactionTypeDescrip.MenuManager = this.barManager1;
            this.txtTransactionTypeDescrip.Name = "txtTransactionTypeDescrip";
            this.txtTransactionTypeDescrip.Size = new System.Drawing.Size(185, 20);
            this.txtTransactionTypeDescrip.TabIndex = 2;
            // 
            // labelControl1
            // 
            this.labelControl1.Location = new System.Drawing.Point(55, 50);
            this.labelControl1.Name = "labelControl1";
            this.labelControl1.Size = new System.Drawing.Size(31, 13);
            this.labelControl1.TabIndex = 7;
            this.labelControl1.Text = "Type: ";
            // 
            // labelControl2
            // 
            this.labelControl2.Location = new System.Drawing.Point(26, 74);
            this.labelControl2.Name = "labelControl2";
            this.labelControl2.Size = new System.Drawing.Size(60, 13);
            this.labelControl2.TabIndex = 7;
            this.labelControl2.Text = "Description: ";
            // 
            // CRUDTransactionType
            // 
            this.AutoScaleDimensions = new System.Drawing.SizeF(6F, 13F);
            this.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font;
            this.ClientSize = new System.Drawing.Size(292, 103);
            this.ControlBox = false;
            this.Controls.Add(this.labelControl2);
            this.Controls.Add(this.labelControl1);
            this.Controls.Add(this.txtTransactionTypeGroup);
            this.Controls.Add(this.txtTransactionTypeDescrip);
            this.Name = "CRUDTransactionType";
            this.Text = "TransactionType Details";
            this.Load += new System.EventHandler(this.CRUDTransactionType_Load);
            ((System.ComponentModel.ISupportInitialize)(this.bsTransactionType)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.barManager1)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.txtTransactionTypeGroup.Properties)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.txtTransactionTypeDescrip.Properties)).EndInit();
            this.ResumeLayout(false);
            this.PerformLayout();

		}

		#endregion
	}
}

namespace NorlaVio.UserInterface
{
	partial class CRUDTip
	{
		/// <summary>
		/// Required designer variable.
		/// </summary>
		private System.ComponentModel.IContainer components = null;
		private System.Windows.Forms.BindingSource bsTip;
        private DevExpress.XtraEditors.CheckEdit chkActive;
        private DevExpress.XtraEditors.CheckEdit chkShown;
        private DevExpress.XtraEditors.TextEdit txtTitle;
        private DevExpress.XtraEditors.MemoEdit txtDetails;
        private DevExpress.XtraEditors.LabelControl labelControl3;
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
            this.bsTip = new System.Windows.Forms.BindingSource(this.components);
            this.chkActive = new DevExpress.XtraEditors.CheckEdit();
            this.chkShown = new DevExpress.XtraEditors.CheckEdit();
            this.txtTitle = new DevExpress.XtraEditors.TextEdit();
            this.txtDetails = new DevExpress.XtraEditors.MemoEdit();
            this.labelControl2 = new DevExpress.XtraEditors.LabelControl();
            this.labelControl1 = new DevExpress.XtraEditors.LabelControl();
            this.labelControl3 = new DevExpress.XtraEditors.LabelControl();
            ((System.ComponentModel.ISupportInitialize)(this.bsTip)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.barManager1)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.chkActive.Properties)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.chkShown.Properties)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.txtTitle.Properties)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.txtDetails.Properties)).BeginInit();
            this.SuspendLayout();
            // 
            // bsTip
            // 
            this.bsTip.DataSource = typeof(NorlaVio.BusinessEntities.Tip);
            // 
            // chkActive
            // 
            this.chkActive.Location = new System.Drawing.Point(174, 46);
            this.chkActive.MenuManager = this.barManager1;
            this.chkActive.Name = "chkActive";
            this.chkActive.Properties.Caption = "Active";
            this.chkActive.Size = new System.Drawing.Size(60, 19);
            this.chkActive.TabIndex = 0;
            // 
            // chkShown
            // 
            this.chkShown.Location = new System.Drawing.Point(249, 46);
            this.chkShown.MenuManager = this.barManager1;
            this.chkShown.Name = "chkShown";
            this.chkShown.Properties.Caption = "Shown";
            this.chkShown.Size = new System.Drawing.Size(72, 19);
            this.chkShown.TabIndex = 1;
            // 
            // txtTitle
            // 
            this.txtTitle.EditValue = "";
            this.txtTitle.Location = new System.Drawing.Point(37, 70);
            this.txtTitle.MenuManager = this.barManager1;
            this.txtTitle.Name = "txtTitle";
            this.txtTitle.Size = new System.Drawing.Size(219, 20);
            this.txtTitle.TabIndex = 2;
            // 
            // txtDetails
            // 
            this.txtDetails.Anchor = ((System.Windows.Forms.AnchorStyles)((((System.Windows.Forms.AnchorStyles.Top | System.Windows.Forms.AnchorStyles.Bottom) 
            | System.Windows.Forms.AnchorStyles.Left) 
            | System.Windows.Forms.AnchorStyles.Right)));
            this.txtDetails.Location = new System.Drawing.Point(37, 97);
            this.txtDetails.MenuManager = this.barManager1;
            this.txtDetails.Name = "txtDetails";
            this.txtDetails.Size = new System.Drawing.Size(283, 88);
            this.txtDetails.TabIndex = 3;
            // 
            // labelControl2
            // 
            this.labelControl2.Location = new System.Drawing.Point(6, 73);
            this.labelControl2.Name = "labelControl2";
            this.labelControl2.Size = new System.Drawing.Size(27, 13);
            this.labelControl2.TabIndex = 11;
            this.labelControl2.Text = "Title: ";
            // 
            // labelControl1
            // 
            this.labelControl1.Location = new System.Drawing.Point(15, 47);
            this.labelControl1.Name = "labelControl1";
            this.labelControl1.Size = new System.Drawing.Size(18, 13);
            this.labelControl1.TabIndex = 10;
            this.labelControl1.Text = "ID: ";
            // 
            // labelControl3
            // 
            this.labelControl3.Location = new System.Drawing.Point(11, 100);
            this.labelControl3.Name = "labelControl3";
            this.labelControl3.Size = new System.Drawing.Size(21, 13);
            this.labelControl3.TabIndex = 11;
            this.labelControl3.Text = "Tip: ";
            // 
            // CRUDTip
            // 
            this.AutoScaleDimensions = new System.Drawing.SizeF(6F, 13F);
            this.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font;
            this.ClientSize = new System.Drawing.Size(324, 188);
            this.ControlBox = false;
            this.Controls.Add(this.labelControl3);
            this.Controls.Add(this.labelControl2);
            this.Controls.Add(this.labelControl1);
            this.Controls.Add(this.txtDetails);
            this.Controls.Add(this.chkActive);
            this.Controls.Add(this.chkShown);
            this.Controls.Add(this.txtTitle);
            this.Name = "CRUDTip";
            this.Text = "Tip Details";
            this.Load += new System.EventHandler(this.CRUDTip_Load);
            ((System.ComponentModel.ISupportInitialize)(this.bsTip)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.barManager1)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.chkActive.Properties)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.chkShown.Properties)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.txtTitle.Properties)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.txtDetails.Properties)).EndInit();
            this.ResumeLayout(false);
            this.PerformLayout();

		}

		#endregion
	}
}

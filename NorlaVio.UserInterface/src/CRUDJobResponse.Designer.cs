namespace NorlaVio.UserInterface
{
    partial class CRUDJobResponse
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
            this.bsJobResponse = new System.Windows.Forms.BindingSource(this.components);
            this.txtResponseName = new DevExpress.XtraEditors.TextEdit();
            this.spinResponseDuration = new DevExpress.XtraEditors.SpinEdit();
            this.txtResponseTag = new DevExpress.XtraEditors.TextEdit();
            this.labelControl3 = new DevExpress.XtraEditors.LabelControl();
            this.labelControl2 = new DevExpress.XtraEditors.LabelControl();
            ((System.ComponentModel.ISupportInitialize)(this.bsJobResponse)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.txtResponseName.Properties)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.spinResponseDuration.Properties)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.txtResponseTag.Properties)).BeginInit();
            this.SuspendLayout();
            // 
            // bsJobResponse
            // 
            this.bsJobResponse.DataSource = typeof(NorlaVio.BusinessEntities.JobResponse);
            // 
            // txtResponseName
            // 
            this.txtResponseName.EditValue = "";
            this.txtResponseName.Location = new System.Drawing.Point(75, 55);
            this.txtResponseName.MenuManager = this.barManager;
            this.txtResponseName.Name = "txtResponseName";
            this.txtResponseName.Size = new System.Drawing.Size(204, 20);
            this.txtResponseName.TabIndex = 0;
            // 
            // spinResponseDuration
            // 
            this.spinResponseDuration.EditValue = new decimal(new int[] {
            1,
            0,
            0,
            0});
            this.spinResponseDuration.Location = new System.Drawing.Point(75, 85);
            this.spinResponseDuration.MenuManager = this.barManager;
            this.spinResponseDuration.Name = "spinResponseDuration";
            this.spinResponseDuration.Properties.Buttons.AddRange(new DevExpress.XtraEditors.Controls.EditorButton[] {
            new DevExpress.XtraEditors.Controls.EditorButton()});
            this.spinResponseDuration.Properties.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Custom;
            this.spinResponseDuration.Properties.Mask.EditMask = "n";
            this.spinResponseDuration.Size = new System.Drawing.Size(100, 20);
            this.spinResponseDuration.TabIndex = 1;
            // 
            // txtResponseTag
            // 
            this.txtResponseTag.EditValue = "";
            this.txtResponseTag.Location = new System.Drawing.Point(75, 111);
            this.txtResponseTag.MenuManager = this.barManager;
            this.txtResponseTag.Name = "txtResponseTag";
            this.txtResponseTag.Size = new System.Drawing.Size(100, 20);
            this.txtResponseTag.TabIndex = 2;
            this.txtResponseTag.Visible = false;
            // 
            // labelControl3
            // 
            this.labelControl3.Location = new System.Drawing.Point(16, 59);
            this.labelControl3.Name = "labelControl3";
            this.labelControl3.Size = new System.Drawing.Size(55, 13);
            this.labelControl3.TabIndex = 14;
            this.labelControl3.Text = "Decription: ";
            // 
            // labelControl2
            // 
            this.labelControl2.Location = new System.Drawing.Point(23, 88);
            this.labelControl2.Name = "labelControl2";
            this.labelControl2.Size = new System.Drawing.Size(48, 13);
            this.labelControl2.TabIndex = 15;
            this.labelControl2.Text = "Duration: ";
            // 
            // CRUDJobResponse
            // 
            this.AutoScaleDimensions = new System.Drawing.SizeF(6F, 13F);
            this.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font;
            this.ClientSize = new System.Drawing.Size(311, 143);
            this.ControlBox = false;
            this.Controls.Add(this.labelControl3);
            this.Controls.Add(this.labelControl2);
            this.Controls.Add(this.txtResponseName);
            this.Controls.Add(this.spinResponseDuration);
            this.Controls.Add(this.txtResponseTag);
            this.Name = "CRUDJobResponse";
            this.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen;
            this.Text = "Job Response Details";
            this.Load += new System.EventHandler(this.CRUDJobResponse_Load);
            ((System.ComponentModel.ISupportInitialize)(this.bsJobResponse)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.txtResponseName.Properties)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.spinResponseDuration.Properties)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.txtResponseTag.Properties)).EndInit();
            this.ResumeLayout(false);
            this.PerformLayout();

        }

        #endregion

        private System.Windows.Forms.BindingSource bsJobResponse;
        private DevExpress.XtraEditors.TextEdit txtResponseName;
        private DevExpress.XtraEditors.SpinEdit spinResponseDuration;
        private DevExpress.XtraEditors.TextEdit txtResponseTag;
        private DevExpress.XtraEditors.LabelControl labelControl3;
        private DevExpress.XtraEditors.LabelControl labelControl2;




    }
}

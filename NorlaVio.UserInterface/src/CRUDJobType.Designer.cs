namespace NorlaVio.UserInterface
{
    partial class CRUDJobType
    {
        private System.ComponentModel.IContainer components = null;

        protected override void Dispose(bool disposing)
        {
            if (disposing && (components != null))
            {
                components.Dispose();
            }
            base.Dispose(disposing);
        }

        private void InitializeComponent()
        {
            this.bsJobType = new System.Windows.Forms.BindingSource();
            this.txtTypeCode = new DevExpress.XtraEditors.TextEdit();
            this.txtDescription = new DevExpress.XtraEditors.TextEdit();
            this.chkIsActive = new DevExpress.XtraEditors.CheckEdit();
            this.chkTimed = new DevExpress.XtraEditors.CheckEdit();
            this.spinRate = new DevExpress.XtraEditors.SpinEdit();
            this.labelControl3 = new DevExpress.XtraEditors.LabelControl();
            this.labelControl2 = new DevExpress.XtraEditors.LabelControl();
            this.labelControl4 = new DevExpress.XtraEditors.LabelControl();
            this.labelControl5 = new DevExpress.XtraEditors.LabelControl();
            this.txtAIForm1 = new DevExpress.XtraEditors.TextEdit();
            this.labelControl6 = new DevExpress.XtraEditors.LabelControl();
            this.txtAIForm2 = new DevExpress.XtraEditors.TextEdit();
            this.labelControl7 = new DevExpress.XtraEditors.LabelControl();
            this.xcbGLAccount = new DevExpress.XtraEditors.LookUpEdit();
            this.bsGLCodes = new System.Windows.Forms.BindingSource();
            this.spinDuration = new DevExpress.XtraEditors.SpinEdit();
            this.labelControl1 = new DevExpress.XtraEditors.LabelControl();
            this.chkAutoRaiseNewJob = new DevExpress.XtraEditors.CheckEdit();
            ((System.ComponentModel.ISupportInitialize)(this.bsJobType)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.txtTypeCode.Properties)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.txtDescription.Properties)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.chkIsActive.Properties)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.chkTimed.Properties)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.spinRate.Properties)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.txtAIForm1.Properties)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.txtAIForm2.Properties)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.xcbGLAccount.Properties)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.bsGLCodes)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.spinDuration.Properties)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.chkAutoRaiseNewJob.Properties)).BeginInit();
            this.SuspendLayout();
            // 
            // txtTypeCode
            // 
            this.txtTypeCode.EditValue = " ";
            this.txtTypeCode.Location = new System.Drawing.Point(66, 71);
            this.txtTypeCode.Name = "txtTypeCode";
            this.txtTypeCode.Properties.ReadOnly = true;
            this.txtTypeCode.Size = new System.Drawing.Size(100, 20);
            this.txtTypeCode.TabIndex = 3;
            // 
            // txtDescription
            // 
            this.txtDescription.EditValue = " ";
            this.txtDescription.Location = new System.Drawing.Point(66, 100);
            this.txtDescription.Name = "txtDescription";
            this.txtDescription.Properties.ReadOnly = true;
            this.txtDescription.Size = new System.Drawing.Size(217, 20);
            this.txtDescription.TabIndex = 5;
            // 
            // chkIsActive
            // 
            this.chkIsActive.Location = new System.Drawing.Point(64, 46);
            this.chkIsActive.Name = "chkIsActive";
            this.chkIsActive.Properties.Caption = "IsActive";
            this.chkIsActive.Properties.ReadOnly = true;
            this.chkIsActive.Size = new System.Drawing.Size(100, 19);
            this.chkIsActive.TabIndex = 0;
            // 
            // chkTimed
            // 
            this.chkTimed.Location = new System.Drawing.Point(367, 46);
            this.chkTimed.Name = "chkTimed";
            this.chkTimed.Properties.Caption = "Timed";
            this.chkTimed.Properties.ReadOnly = true;
            this.chkTimed.Size = new System.Drawing.Size(77, 19);
            this.chkTimed.TabIndex = 2;
            // 
            // spinRate
            // 
            this.spinRate.EditValue = new decimal(new int[] {
            1,
            0,
            0,
            0});
            this.spinRate.Location = new System.Drawing.Point(369, 100);
            this.spinRate.Name = "spinRate";
            this.spinRate.Properties.Buttons.AddRange(new DevExpress.XtraEditors.Controls.EditorButton[] {
            new DevExpress.XtraEditors.Controls.EditorButton()});
            this.spinRate.Properties.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric;
            this.spinRate.Properties.Mask.EditMask = "f";
            this.spinRate.Properties.ReadOnly = true;
            this.spinRate.Size = new System.Drawing.Size(65, 20);
            this.spinRate.TabIndex = 6;
            // 
            // labelControl3
            // 
            this.labelControl3.Location = new System.Drawing.Point(6, 104);
            this.labelControl3.Name = "labelControl3";
            this.labelControl3.Size = new System.Drawing.Size(55, 13);
            this.labelControl3.TabIndex = 17;
            this.labelControl3.Text = "Decription: ";
            // 
            // labelControl2
            // 
            this.labelControl2.Location = new System.Drawing.Point(29, 74);
            this.labelControl2.Name = "labelControl2";
            this.labelControl2.Size = new System.Drawing.Size(32, 13);
            this.labelControl2.TabIndex = 18;
            this.labelControl2.Text = "Code: ";
            // 
            // labelControl4
            // 
            this.labelControl4.Location = new System.Drawing.Point(333, 103);
            this.labelControl4.Name = "labelControl4";
            this.labelControl4.Size = new System.Drawing.Size(30, 13);
            this.labelControl4.TabIndex = 18;
            this.labelControl4.Text = "Rate: ";
            // 
            // labelControl5
            // 
            this.labelControl5.Location = new System.Drawing.Point(317, 75);
            this.labelControl5.Name = "labelControl5";
            this.labelControl5.Size = new System.Drawing.Size(47, 13);
            this.labelControl5.TabIndex = 18;
            this.labelControl5.Text = "GL Code: ";
            // 
            // txtAIForm1
            // 
            this.txtAIForm1.EditValue = " ";
            this.txtAIForm1.Location = new System.Drawing.Point(146, 155);
            this.txtAIForm1.Name = "txtAIForm1";
            this.txtAIForm1.Properties.ReadOnly = true;
            this.txtAIForm1.Size = new System.Drawing.Size(378, 20);
            this.txtAIForm1.TabIndex = 8;
            // 
            // labelControl6
            // 
            this.labelControl6.Location = new System.Drawing.Point(47, 158);
            this.labelControl6.Name = "labelControl6";
            this.labelControl6.Size = new System.Drawing.Size(88, 13);
            this.labelControl6.TabIndex = 17;
            this.labelControl6.Text = "JalnoLor Form 1:";
            // 
            // txtAIForm2
            // 
            this.txtAIForm2.EditValue = " ";
            this.txtAIForm2.Location = new System.Drawing.Point(146, 179);
            this.txtAIForm2.Name = "txtAIForm2";
            this.txtAIForm2.Properties.ReadOnly = true;
            this.txtAIForm2.Size = new System.Drawing.Size(378, 20);
            this.txtAIForm2.TabIndex = 9;
            // 
            // labelControl7
            // 
            this.labelControl7.Location = new System.Drawing.Point(47, 182);
            this.labelControl7.Name = "labelControl7";
            this.labelControl7.Size = new System.Drawing.Size(91, 13);
            this.labelControl7.TabIndex = 17;
            this.labelControl7.Text = "JalnoLor Form 2: ";
            // 
            // xcbGLAccount
            // 
            this.xcbGLAccount.EditValue = " ";
            this.xcbGLAccount.Location = new System.Drawing.Point(369, 71);
            this.xcbGLAccount.Name = "xcbGLAccount";
            this.xcbGLAccount.Properties.Buttons.AddRange(new DevExpress.XtraEditors.Controls.EditorButton[] {
            new DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)});
            this.xcbGLAccount.Properties.NullText = "";
            this.xcbGLAccount.Properties.ReadOnly = true;
            this.xcbGLAccount.Size = new System.Drawing.Size(155, 20);
            this.xcbGLAccount.TabIndex = 4;
            // 
            // bsGLCodes
            // 
            this.bsGLCodes.DataSource = typeof(NorlaVio.BusinessEntities.GLAccount);
            // 
            // spinDuration
            // 
            this.spinDuration.EditValue = new decimal(new int[] {
            1,
            0,
            0,
            0});
            this.spinDuration.Location = new System.Drawing.Point(369, 126);
            this.spinDuration.Name = "spinDuration";
            this.spinDuration.Properties.Buttons.AddRange(new DevExpress.XtraEditors.Controls.EditorButton[] {
            new DevExpress.XtraEditors.Controls.EditorButton()});
            this.spinDuration.Properties.Mask.EditMask = "f";
            this.spinDuration.Properties.ReadOnly = true;
            this.spinDuration.Size = new System.Drawing.Size(65, 20);
            this.spinDuration.TabIndex = 7;
            this.spinDuration.ToolTip = "The average time taken to complete this job, including preparation, travel and administrative time";
            // 
            // labelControl1
            // 
            this.labelControl1.Location = new System.Drawing.Point(315, 130);
            this.labelControl1.Name = "labelControl1";
            this.labelControl1.Size = new System.Drawing.Size(48, 13);
            this.labelControl1.TabIndex = 18;
            this.labelControl1.Text = "Duration: ";
            // 
            // chkAutoRaiseNewJob
            // 
            this.chkAutoRaiseNewJob.Location = new System.Drawing.Point(170, 46);
            this.chkAutoRaiseNewJob.Name = "chkAutoRaiseNewJob";
            this.chkAutoRaiseNewJob.Properties.Caption = "Automatically raise the next job";
            this.chkAutoRaiseNewJob.Properties.ReadOnly = true;
            this.chkAutoRaiseNewJob.Size = new System.Drawing.Size(180, 19);
            this.chkAutoRaiseNewJob.TabIndex = 1;
            // 
            // CRUDJobType
            // 
            this.AutoScaleDimensions = new System.Drawing.SizeF(6F, 13F);
            this.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font;
            this.ClientSize = new System.Drawing.Size(536, 203);
            this.ControlBox = false;
            this.Controls.Add(this.labelControl7);
            this.Controls.Add(this.labelControl6);
            this.Controls.Add(this.labelControl3);
            this.Controls.Add(this.labelControl5);
            this.Controls.Add(this.labelControl1);
            this.Controls.Add(this.labelControl4);
            this.Controls.Add(this.labelControl2);
            this.Controls.Add(this.txtTypeCode);
            this.Controls.Add(this.txtAIForm2);
            this.Controls.Add(this.txtAIForm1);
            this.Controls.Add(this.txtDescription);
            this.Controls.Add(this.chkAutoRaiseNewJob);
            this.Controls.Add(this.chkIsActive);
            this.Controls.Add(this.chkTimed);
            this.Controls.Add(this.spinDuration);
            this.Controls.Add(this.spinRate);
            this.Controls.Add(this.xcbGLAccount);
            this.Name = "CRUDJobType";
            this.Text = "Job Type Details";
            this.Load += new System.EventHandler(this.CRUDJobType_Load);
            ((System.ComponentModel.ISupportInitialize)(this.bsJobType)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.txtTypeCode.Properties)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.txtDescription.Properties)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.chkIsActive.Properties)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.chkTimed.Properties)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.spinRate.Properties)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.txtAIForm1.Properties)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.txtAIForm2.Properties)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.xcbGLAccount.Properties)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.bsGLCodes)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.spinDuration.Properties)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.chkAutoRaiseNewJob.Properties)).EndInit();
            this.ResumeLayout(false);
            this.PerformLayout();
        }

        private System.Windows.Forms.BindingSource bsJobType;
        private DevExpress.XtraEditors.TextEdit txtTypeCode;
        private DevExpress.XtraEditors.TextEdit txtDescription;
        private DevExpress.XtraEditors.CheckEdit chkIsActive;
        private DevExpress.XtraEditors.CheckEdit chkTimed;
        private DevExpress.XtraEditors.SpinEdit spinRate;
        private DevExpress.XtraEditors.LabelControl labelControl3;
        private DevExpress.XtraEditors.LabelControl labelControl5;
        private DevExpress.XtraEditors.LabelControl labelControl4;
        private DevExpress.XtraEditors.LabelControl labelControl2;
        private DevExpress.XtraEditors.LabelControl labelControl7;
        private DevExpress.XtraEditors.LabelControl labelControl6;
        private DevExpress.XtraEditors.TextEdit txtAIForm2;
        private DevExpress.XtraEditors.TextEdit txtAIForm1;
        private DevExpress.XtraEditors.LookUpEdit xcbGLAccount;
        private System.Windows.Forms.BindingSource bsGLCodes;
        private DevExpress.XtraEditors.SpinEdit spinDuration;
        private DevExpress.XtraEditors.LabelControl labelControl1;
        private DevExpress.XtraEditors.CheckEdit chkAutoRaiseNewJob;
    }
}

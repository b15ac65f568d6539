namespace NorlaVio.UserInterface
{
    partial class CRUDQuoteStatus
    {
        private System.ComponentModel.IContainer components;

        protected override void Dispose(bool disposing)
        {
            if (disposing && (components != null))
            {
                components.Dispose();
            }
            base.Dispose(disposing);
        }

        #region Windows Form Designer generated code

        private void InitializeComponent()
        {
            this.components = new System.ComponentModel.Container();
            this.bsQuoteStatus = new System.Windows.Forms.BindingSource(this.components);
            this.spinID = new DevExpress.XtraEditors.SpinEdit();
            this.txtStatusCode = new DevExpress.XtraEditors.TextEdit();
            this.txtDescription = new DevExpress.XtraEditors.TextEdit();
            this.chkIsActive = new DevExpress.XtraEditors.CheckEdit();
            this.chkOpenQuotesList = new DevExpress.XtraEditors.CheckEdit();
            this.lblID = new DevExpress.XtraEditors.LabelControl();
            this.lblStatusCode = new DevExpress.XtraEditors.LabelControl();
            this.lblDescription = new DevExpress.XtraEditors.LabelControl();
            this.grpColour = new DevExpress.XtraEditors.GroupControl();
            this.labelControl9 = new DevExpress.XtraEditors.LabelControl();
            this.labelControl8 = new DevExpress.XtraEditors.LabelControl();
            this.labelControl7 = new DevExpress.XtraEditors.LabelControl();
            this.labelControl6 = new DevExpress.XtraEditors.LabelControl();
            this.ceBackColor1 = new DevExpress.XtraEditors.ColorEdit();
            this.ceBackColor2 = new DevExpress.XtraEditors.ColorEdit();
            this.ceForeColor = new DevExpress.XtraEditors.ColorEdit();
            this.feFont = new DevExpress.XtraEditors.FontEdit();
            ((System.ComponentModel.ISupportInitialize)(this.bsQuoteStatus)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.spinID.Properties)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.txtStatusCode.Properties)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.txtDescription.Properties)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.chkIsActive.Properties)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.chkOpenQuotesList.Properties)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.grpColour)).BeginInit();
            this.grpColour.SuspendLayout();
            ((System.ComponentModel.ISupportInitialize)(this.ceBackColor1.Properties)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.ceBackColor2.Properties)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.ceForeColor.Properties)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.feFont.Properties)).BeginInit();
            this.SuspendLayout();
            // 
            // bsQuoteStatus
            // 
            this.bsQuoteStatus.DataSource = typeof(NorlaVio.BusinessEntities.QuoteStatus);
            // 
            // spinID
            // 
            this.spinID.EditValue = new decimal(new int[] {
            1,
            0,
            0,
            0});
            this.spinID.Location = new System.Drawing.Point(110, 48);
            this.spinID.Name = "spinID";
            this.spinID.Properties.Buttons.AddRange(new DevExpress.XtraEditors.Controls.EditorButton[] {
            new DevExpress.XtraEditors.Controls.EditorButton()});
            this.spinID.Properties.IsFloatValue = false;
            this.spinID.Properties.Mask.EditMask = "N00";
            this.spinID.Properties.ReadOnly = true;
            this.spinID.Size = new System.Drawing.Size(100, 20);
            this.spinID.TabIndex = 0;
            // 
            // txtStatusCode
            // 
            this.txtStatusCode.EditValue = "";
            this.txtStatusCode.Location = new System.Drawing.Point(110, 73);
            this.txtStatusCode.Name = "txtStatusCode";
            this.txtStatusCode.Properties.ReadOnly = true;
            this.txtStatusCode.Size = new System.Drawing.Size(100, 20);
            this.txtStatusCode.TabIndex = 2;
            // 
            // txtDescription
            // 
            this.txtDescription.EditValue = "";
            this.txtDescription.Location = new System.Drawing.Point(110, 98);
            this.txtDescription.Name = "txtDescription";
            this.txtDescription.Properties.ReadOnly = true;
            this.txtDescription.Size = new System.Drawing.Size(326, 20);
            this.txtDescription.TabIndex = 4;
            // 
            // chkIsActive
            // 
            this.chkIsActive.Location = new System.Drawing.Point(287, 48);
            this.chkIsActive.Name = "chkIsActive";
            this.chkIsActive.Properties.Caption = "Is Active";
            this.chkIsActive.Properties.ReadOnly = true;
            this.chkIsActive.Size = new System.Drawing.Size(100, 18);
            this.chkIsActive.TabIndex = 1;
            // 
            // chkOpenQuotesList
            // 
            this.chkOpenQuotesList.Location = new System.Drawing.Point(287, 73);
            this.chkOpenQuotesList.Name = "chkOpenQuotesList";
            this.chkOpenQuotesList.Properties.Caption = "Include in Open Quotes List";
            this.chkOpenQuotesList.Properties.ReadOnly = true;
            this.chkOpenQuotesList.Size = new System.Drawing.Size(161, 18);
            this.chkOpenQuotesList.TabIndex = 3;
            // 
            // lblID
            // 
            this.lblID.Location = new System.Drawing.Point(86, 51);
            this.lblID.Name = "lblID";
            this.lblID.Size = new System.Drawing.Size(18, 13);
            this.lblID.TabIndex = 1;
            this.lblID.Text = "ID: ";
            // 
            // lblStatusCode
            // 
            this.lblStatusCode.Location = new System.Drawing.Point(41, 76);
            this.lblStatusCode.Name = "lblStatusCode";
            this.lblStatusCode.Size = new System.Drawing.Size(66, 13);
            this.lblStatusCode.TabIndex = 2;
            this.lblStatusCode.Text = "Status Code: ";
            // 
            // lblDescription
            // 
            this.lblDescription.Location = new System.Drawing.Point(44, 101);
            this.lblDescription.Name = "lblDescription";
            this.lblDescription.Size = new System.Drawing.Size(60, 13);
            this.lblDescription.TabIndex = 3;
            this.lblDescription.Text = "Description: ";
            // 
            // grpColour
            // 
            this.grpColour.Controls.Add(this.labelControl9);
            this.grpColour.Controls.Add(this.labelControl8);
            this.grpColour.Controls.Add(this.labelControl7);
            this.grpColour.Controls.Add(this.labelControl6);
            this.grpColour.Controls.Add(this.ceBackColor1);
            this.grpColour.Controls.Add(this.ceBackColor2);
            this.grpColour.Controls.Add(this.ceForeColor);
            this.grpColour.Controls.Add(this.feFont);
            this.grpColour.Location = new System.Drawing.Point(129, 124);
            this.grpColour.Name = "grpColour";
            this.grpColour.Size = new System.Drawing.Size(214, 128);
            this.grpColour.TabIndex = 5;
            this.grpColour.Text = "Colours";
            // 
            // labelControl9
            // 
            this.labelControl9.Location = new System.Drawing.Point(63, 100);
            this.labelControl9.Name = "labelControl9";
            this.labelControl9.Size = new System.Drawing.Size(33, 13);
            this.labelControl9.TabIndex = 24;
            this.labelControl9.Text = "Front: ";
            // 
            // labelControl8
            // 
            this.labelControl8.Location = new System.Drawing.Point(33, 77);
            this.labelControl8.Name = "labelControl8";
            this.labelControl8.Size = new System.Drawing.Size(63, 13);
            this.labelControl8.TabIndex = 23;
            this.labelControl8.Text = "Fore Colour: ";
            // 
            // labelControl7
            // 
            this.labelControl7.Location = new System.Drawing.Point(12, 54);
            this.labelControl7.Name = "labelControl7";
            this.labelControl7.Size = new System.Drawing.Size(84, 13);
            this.labelControl7.TabIndex = 26;
            this.labelControl7.Text = "2nd Back Colour: ";
            // 
            // labelControl6
            // 
            this.labelControl6.Location = new System.Drawing.Point(15, 30);
            this.labelControl6.Name = "labelControl6";
            this.labelControl6.Size = new System.Drawing.Size(81, 13);
            this.labelControl6.TabIndex = 25;
            this.labelControl6.Text = "1st Back Colour: ";
            // 
            // ceBackColor1
            // 
            this.ceBackColor1.EditValue = System.Drawing.Color.Empty;
            this.ceBackColor1.Location = new System.Drawing.Point(102, 26);
            this.ceBackColor1.Name = "ceBackColor1";
            this.ceBackColor1.Properties.Buttons.AddRange(new DevExpress.XtraEditors.Controls.EditorButton[] {
            new DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)});
            this.ceBackColor1.Properties.ReadOnly = true;
            this.ceBackColor1.Size = new System.Drawing.Size(100, 20);
            this.ceBackColor1.TabIndex = 0;
            // 
            // ceBackColor2
            // 
            this.ceBackColor2.EditValue = System.Drawing.Color.Empty;
            this.ceBackColor2.Location = new System.Drawing.Point(102, 50);
            this.ceBackColor2.Name = "ceBackColor2";
            this.ceBackColor2.Properties.Buttons.AddRange(new DevExpress.XtraEditors.Controls.EditorButton[] {
            new DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)});
            this.ceBackColor2.Properties.ReadOnly = true;
            this.ceBackColor2.Size = new System.Drawing.Size(100, 20);
            this.ceBackColor2.TabIndex = 1;
            // 
            // ceForeColor
            // 
            this.ceForeColor.EditValue = System.Drawing.Color.Empty;
            this.ceForeColor.Location = new System.Drawing.Point(102, 74);
            this.ceForeColor.Name = "ceForeColor";
            this.ceForeColor.Properties.Buttons.AddRange(new DevExpress.XtraEditors.Controls.EditorButton[] {
            new DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)});
            this.ceForeColor.Properties.ReadOnly = true;
            this.ceForeColor.Size = new System.Drawing.Size(100, 20);
            this.ceForeColor.TabIndex = 2;
            // 
            // feFont
            // 
            this.feFont.EditValue = " ";
            this.feFont.Location = new System.Drawing.Point(102, 97);
            this.feFont.Name = "feFont";
            this.feFont.Properties.Buttons.AddRange(new DevExpress.XtraEditors.Controls.EditorButton[] {
            new DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)});
            this.feFont.Properties.ReadOnly = true;
            this.feFont.Size = new System.Drawing.Size(100, 20);
            this.feFont.TabIndex = 3;
            // 
            // CRUDQuoteStatus
            // 
            this.AutoScaleDimensions = new System.Drawing.SizeF(6F, 13F);
            this.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font;
            this.ClientSize = new System.Drawing.Size(459, 258);
            this.ControlBox = false;
            this.Controls.Add(this.grpColour);
            this.Controls.Add(this.spinID);
            this.Controls.Add(this.lblID);
            this.Controls.Add(this.txtStatusCode);
            this.Controls.Add(this.lblStatusCode);
            this.Controls.Add(this.txtDescription);
            this.Controls.Add(this.lblDescription);
            this.Controls.Add(this.chkIsActive);
            this.Controls.Add(this.chkOpenQuotesList);
            this.Name = "CRUDQuoteStatus";
            this.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen;
            this.Text = "QuoteStatus Details";
            this.Load += new System.EventHandler(this.CRUDQuoteStatus_Load);
            ((System.ComponentModel.ISupportInitialize)(this.bsQuoteStatus)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.spinID.Properties)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.txtStatusCode.Properties)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.txtDescription.Properties)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.chkIsActive.Properties)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.chkOpenQuotesList.Properties)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.grpColour)).EndInit();
            this.grpColour.ResumeLayout(false);
            this.grpColour.PerformLayout();
            ((System.ComponentModel.ISupportInitialize)(this.ceBackColor1.Properties)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.ceBackColor2.Properties)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.ceForeColor.Properties)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.feFont.Properties)).EndInit();
            this.ResumeLayout(false);
            this.PerformLayout();
        }

        #endregion

        private System.Windows.Forms.BindingSource bsQuoteStatus;
        private DevExpress.XtraEditors.SpinEdit spinID;
        private DevExpress.XtraEditors.TextEdit txtStatusCode;
        private DevExpress.XtraEditors.TextEdit txtDescription;
        private DevExpress.XtraEditors.CheckEdit chkIsActive;
        private DevExpress.XtraEditors.CheckEdit chkOpenQuotesList;
        private DevExpress.XtraEditors.LabelControl lblID;
        private DevExpress.XtraEditors.LabelControl lblStatusCode;
        private DevExpress.XtraEditors.LabelControl lblDescription;
        private DevExpress.XtraEditors.GroupControl grpColour;
        private DevExpress.XtraEditors.LabelControl labelControl9;
        private DevExpress.XtraEditors.LabelControl labelControl8;
        private DevExpress.XtraEditors.LabelControl labelControl7;
        private DevExpress.XtraEditors.LabelControl labelControl6;
        private DevExpress.XtraEditors.ColorEdit ceBackColor1;
        private DevExpress.XtraEditors.ColorEdit ceBackColor2;
        private DevExpress.XtraEditors.ColorEdit ceForeColor;
        private DevExpress.XtraEditors.FontEdit feFont;
    }
}

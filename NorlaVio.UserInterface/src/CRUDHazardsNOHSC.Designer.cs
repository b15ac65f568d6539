namespace NorlaVio.UserInterface
{
    partial class CRUDHazardsNOHSC
    {
        #region Designer generated code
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
            this.bsHazardsNOHSC = new System.Windows.Forms.BindingSource(this.components);
            this.txtDescription = new DevExpress.XtraEditors.TextEdit();
            this.picSymbol = new DevExpress.XtraEditors.PictureEdit();
            this.lblDescription = new DevExpress.XtraEditors.LabelControl();
            this.lblBackColor1 = new DevExpress.XtraEditors.LabelControl();
            this.lblBackColor2 = new DevExpress.XtraEditors.LabelControl();
            this.lblForeColor = new DevExpress.XtraEditors.LabelControl();
            this.lblFont = new DevExpress.XtraEditors.LabelControl();
            this.lblFontStyle = new DevExpress.XtraEditors.LabelControl();
            this.lblSymbol = new DevExpress.XtraEditors.LabelControl();
            this.txtBackColor1 = new DevExpress.XtraEditors.ColorEdit();
            this.txtBackColor2 = new DevExpress.XtraEditors.ColorEdit();
            this.txtForeColor = new DevExpress.XtraEditors.ColorEdit();
            this.txtFont = new DevExpress.XtraEditors.FontEdit();
            this.txtFontStyle = new DevExpress.XtraEditors.FontEdit();
            this.lookUpEdit1 = new DevExpress.XtraEditors.LookUpEdit();
            this.bsHazardCodes = new System.Windows.Forms.BindingSource(this.components);
            this.labelControl1 = new DevExpress.XtraEditors.LabelControl();
            this.labelControl2 = new DevExpress.XtraEditors.LabelControl();
            this.lookUpEdit2 = new DevExpress.XtraEditors.LookUpEdit();
            this.bsSafetyCodes = new System.Windows.Forms.BindingSource(this.components);
            ((System.ComponentModel.ISupportInitialize)(this.bsHazardsNOHSC)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.txtDescription.Properties)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.picSymbol.Properties)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.txtBackColor1.Properties)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.txtBackColor2.Properties)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.txtForeColor.Properties)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.txtFont.Properties)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.txtFontStyle.Properties)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.lookUpEdit1.Properties)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.lookUpEdit2.Properties)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.bsHazardCodes)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.bsSafetyCodes)).BeginInit();
            this.SuspendLayout();
            // 
            // txtDescription
            // 
            this.txtDescription.EditValue = "";
            this.txtDescription.Location = new System.Drawing.Point(96, 57);
            this.txtDescription.Name = "txtDescription";
            this.txtDescription.Properties.ReadOnly = true;
            this.txtDescription.Size = new System.Drawing.Size(304, 20);
            this.txtDescription.TabIndex = 0;
            // 
            // picSymbol
            // 
            this.picSymbol.Location = new System.Drawing.Point(300, 99);
            this.picSymbol.Name = "picSymbol";
            this.picSymbol.Properties.ReadOnly = true;
            this.picSymbol.Size = new System.Drawing.Size(100, 87);
            this.picSymbol.TabIndex = 8;
            // 
            // lblDescription
            // 
            this.lblDescription.Location = new System.Drawing.Point(30, 61);
            this.lblDescription.Name = "lblDescription";
            this.lblDescription.Size = new System.Drawing.Size(60, 13);
            this.lblDescription.TabIndex = 2;
            this.lblDescription.Text = "Description: ";
            // 
            // lblBackColor1
            // 
            this.lblBackColor1.Location = new System.Drawing.Point(21, 136);
            this.lblBackColor1.Name = "lblBackColor1";
            this.lblBackColor1.Size = new System.Drawing.Size(69, 13);
            this.lblBackColor1.TabIndex = 3;
            this.lblBackColor1.Text = "Back Colour1: ";
            // 
            // lblBackColor2
            // 
            this.lblBackColor2.Location = new System.Drawing.Point(21, 163);
            this.lblBackColor2.Name = "lblBackColor2";
            this.lblBackColor2.Size = new System.Drawing.Size(69, 13);
            this.lblBackColor2.TabIndex = 4;
            this.lblBackColor2.Text = "Back Colour2: ";
            // 
            // lblForeColor
            // 
            this.lblForeColor.Location = new System.Drawing.Point(30, 189);
            this.lblForeColor.Name = "lblForeColor";
            this.lblForeColor.Size = new System.Drawing.Size(60, 13);
            this.lblForeColor.TabIndex = 5;
            this.lblForeColor.Text = "ForeColour: ";
            // 
            // lblFont
            // 
            this.lblFont.Location = new System.Drawing.Point(61, 215);
            this.lblFont.Name = "lblFont";
            this.lblFont.Size = new System.Drawing.Size(29, 13);
            this.lblFont.TabIndex = 6;
            this.lblFont.Text = "Font: ";
            // 
            // lblFontStyle
            // 
            this.lblFontStyle.Location = new System.Drawing.Point(34, 241);
            this.lblFontStyle.Name = "lblFontStyle";
            this.lblFontStyle.Size = new System.Drawing.Size(56, 13);
            this.lblFontStyle.TabIndex = 7;
            this.lblFontStyle.Text = "Font Style: ";
            this.lblFontStyle.Visible = false;
            // 
            // lblSymbol
            // 
            this.lblSymbol.Location = new System.Drawing.Point(302, 83);
            this.lblSymbol.Name = "lblSymbol";
            this.lblSymbol.Size = new System.Drawing.Size(34, 13);
            this.lblSymbol.TabIndex = 8;
            this.lblSymbol.Text = "Symbol";
            // 
            // txtBackColor1
            // 
            this.txtBackColor1.EditValue = System.Drawing.Color.Empty;
            this.txtBackColor1.Location = new System.Drawing.Point(96, 133);
            this.txtBackColor1.Name = "txtBackColor1";
            this.txtBackColor1.Properties.Buttons.AddRange(new DevExpress.XtraEditors.Controls.EditorButton[] {
            new DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)});
            this.txtBackColor1.Properties.ReadOnly = true;
            this.txtBackColor1.Size = new System.Drawing.Size(165, 20);
            this.txtBackColor1.TabIndex = 3;
            // 
            // txtBackColor2
            // 
            this.txtBackColor2.EditValue = System.Drawing.Color.Empty;
            this.txtBackColor2.Location = new System.Drawing.Point(96, 159);
            this.txtBackColor2.Name = "txtBackColor2";
            this.txtBackColor2.Properties.Buttons.AddRange(new DevExpress.XtraEditors.Controls.EditorButton[] {
            new DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)});
            this.txtBackColor2.Properties.ReadOnly = true;
            this.txtBackColor2.Size = new System.Drawing.Size(165, 20);
            this.txtBackColor2.TabIndex = 4;
            // 
            // txtForeColor
            // 
            this.txtForeColor.EditValue = System.Drawing.Color.Empty;
            this.txtForeColor.Location = new System.Drawing.Point(96, 185);
            this.txtForeColor.Name = "txtForeColor";
            this.txtForeColor.Properties.Buttons.AddRange(new DevExpress.XtraEditors.Controls.EditorButton[] {
            new DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)});
            this.txtForeColor.Properties.ReadOnly = true;
            this.txtForeColor.Size = new System.Drawing.Size(165, 20);
            this.txtForeColor.TabIndex = 5;
            // 
            // txtFont
            // 
            this.txtFont.EditValue = "";
            this.txtFont.Location = new System.Drawing.Point(96, 211);
            this.txtFont.Name = "txtFont";
            this.txtFont.Properties.Buttons.AddRange(new DevExpress.XtraEditors.Controls.EditorButton[] {
            new DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)});
            this.txtFont.Properties.ReadOnly = true;
            this.txtFont.Size = new System.Drawing.Size(165, 20);
            this.txtFont.TabIndex = 6;
            // 
            // txtFontStyle
            // 
            this.txtFontStyle.EditValue = "";
            this.txtFontStyle.Location = new System.Drawing.Point(96, 237);
            this.txtFontStyle.Name = "txtFontStyle";
            this.txtFontStyle.Properties.Buttons.AddRange(new DevExpress.XtraEditors.Controls.EditorButton[] {
            new DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)});
            this.txtFontStyle.Properties.ReadOnly = true;
            this.txtFontStyle.Size = new System.Drawing.Size(100, 20);
            this.txtFontStyle.TabIndex = 7;
            this.txtFontStyle.Visible = false;
            // 
            // lookUpEdit1
            // 
            this.lookUpEdit1.Location = new System.Drawing.Point(96, 84);
            this.lookUpEdit1.Name = "lookUpEdit1";
            this.lookUpEdit1.Properties.Buttons.AddRange(new DevExpress.XtraEditors.Controls.EditorButton[] {
            new DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)});
            this.lookUpEdit1.Properties.DataSource = this.bsHazardCodes;
            this.lookUpEdit1.Properties.NullText = "";
            this.lookUpEdit1.Size = new System.Drawing.Size(198, 20);
            this.lookUpEdit1.TabIndex = 1;
            // 
            // labelControl1
            // 
            this.labelControl1.Location = new System.Drawing.Point(21, 87);
            this.labelControl1.Name = "labelControl1";
            this.labelControl1.Size = new System.Drawing.Size(69, 13);
            this.labelControl1.TabIndex = 2;
            this.labelControl1.Text = "Hazard Code: ";
            // 
            // labelControl2
            // 
            this.labelControl2.Location = new System.Drawing.Point(23, 111);
            this.labelControl2.Name = "labelControl2";
            this.labelControl2.Size = new System.Drawing.Size(67, 13);
            this.labelControl2.TabIndex = 2;
            this.labelControl2.Text = "Safety Code: ";
            // 
            // lookUpEdit2
            // 
            this.lookUpEdit2.Location = new System.Drawing.Point(96, 108);
            this.lookUpEdit2.Name = "lookUpEdit2";
            this.lookUpEdit2.Properties.Buttons.AddRange(new DevExpress.XtraEditors.Controls.EditorButton[] {
            new DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)});
            this.lookUpEdit2.Properties.DataSource = this.bsSafetyCodes;
            this.lookUpEdit2.Properties.NullText = "";
            this.lookUpEdit2.Size = new System.Drawing.Size(198, 20);
            this.lookUpEdit2.TabIndex = 2;
            // 
            // CRUDHazardsNOHSC
            // 
            this.AutoScaleDimensions = new System.Drawing.SizeF(6F, 13F);
            this.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font;
            this.ClientSize = new System.Drawing.Size(430, 262);
            this.ControlBox = false;
            this.Controls.Add(this.lookUpEdit2);
            this.Controls.Add(this.lookUpEdit1);
            this.Controls.Add(this.txtDescription);
            this.Controls.Add(this.labelControl2);
            this.Controls.Add(this.labelControl1);
            this.Controls.Add(this.lblDescription);
            this.Controls.Add(this.lblBackColor1);
            this.Controls.Add(this.lblBackColor2);
            this.Controls.Add(this.lblForeColor);
            this.Controls.Add(this.lblFont);
            this.Controls.Add(this.lblFontStyle);
            this.Controls.Add(this.picSymbol);
            this.Controls.Add(this.lblSymbol);
            this.Controls.Add(this.txtBackColor1);
            this.Controls.Add(this.txtBackColor2);
            this.Controls.Add(this.txtForeColor);
            this.Controls.Add(this.txtFont);
            this.Controls.Add(this.txtFontStyle);
            this.Name = "CRUDHazardsNOHSC";
            this.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen;
            this.Text = "Hazards NOHSC Details";
            this.Load += new System.EventHandler(this.CRUDHazardsNOHSC_Load);
            ((System.ComponentModel.ISupportInitialize)(this.bsHazardsNOHSC)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.txtDescription.Properties)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.picSymbol.Properties)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.txtBackColor1.Properties)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.txtBackColor2.Properties)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.txtForeColor.Properties)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.txtFont.Properties)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.txtFontStyle.Properties)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.lookUpEdit1.Properties)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.lookUpEdit2.Properties)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.bsHazardCodes)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.bsSafetyCodes)).EndInit();
            this.ResumeLayout(false);
            this.PerformLayout();

        }

        #endregion

        private System.Windows.Forms.BindingSource bsHazardsNOHSC;
        private DevExpress.XtraEditors.TextEdit txtDescription;
        private DevExpress.XtraEditors.PictureEdit picSymbol;
        private DevExpress.XtraEditors.LabelControl lblDescription;
        private DevExpress.XtraEditors.LabelControl lblBackColor1;
        private DevExpress.XtraEditors.LabelControl lblBackColor2;
        private DevExpress.XtraEditors.LabelControl lblForeColor;
        private DevExpress.XtraEditors.LabelControl lblFont;
        private DevExpress.XtraEditors.LabelControl lblFontStyle;
        private DevExpress.XtraEditors.LabelControl lblSymbol;
        private DevExpress.XtraEditors.ColorEdit txtBackColor1;
        private DevExpress.XtraEditors.ColorEdit txtBackColor2;
        private DevExpress.XtraEditors.ColorEdit txtForeColor;
        private DevExpress.XtraEditors.FontEdit txtFont;
        private DevExpress.XtraEditors.FontEdit txtFontStyle;
        private DevExpress.XtraEditors.LookUpEdit lookUpEdit1;
        private System.Windows.Forms.BindingSource bsHazardCodes;
        private DevExpress.XtraEditors.LabelControl labelControl1;
        private DevExpress.XtraEditors.LabelControl labelControl2;
        private DevExpress.XtraEditors.LookUpEdit lookUpEdit2;
        private System.Windows.Forms.BindingSource bsSafetyCodes;
        #endregion
    }
}

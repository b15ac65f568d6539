using System;
using System.Collections.Generic;
using System.ComponentModel;
using System.Windows.Forms;

namespace NorlaVio.UserInterface
{
    partial class CRUDGroup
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
            this.bsGroup = new System.Windows.Forms.BindingSource(this.components);
            this.txtGroupDesc = new DevExpress.XtraEditors.TextEdit();
            this.lblGroupDesc = new DevExpress.XtraEditors.LabelControl();
            this.lblGroupColour = new DevExpress.XtraEditors.LabelControl();
            this.colorGroupColour = new DevExpress.XtraEditors.ColorEdit();
            ((System.ComponentModel.ISupportInitialize)(this.bsGroup)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.txtGroupDesc.Properties)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.colorGroupColour.Properties)).BeginInit();
            this.SuspendLayout();
            // 
            // bsGroup
            // 
            this.bsGroup.DataSource = typeof(NorlaVio.BusinessEntities.Group);
            // 
            // txtGroupDesc
            // 
            this.txtGroupDesc.EditValue = "GroupDesc";
            this.txtGroupDesc.Location = new System.Drawing.Point(121, 56);
            this.txtGroupDesc.MenuManager = this.barManager1;
            this.txtGroupDesc.Name = "txtGroupDesc";
            this.txtGroupDesc.Properties.ReadOnly = true;
            this.txtGroupDesc.Size = new System.Drawing.Size(289, 20);
            this.txtGroupDesc.TabIndex = 1;
            // 
            // lblGroupDesc
            // 
            this.lblGroupDesc.Location = new System.Drawing.Point(34, 60);
            this.lblGroupDesc.Name = "lblGroupDesc";
            this.lblGroupDesc.Size = new System.Drawing.Size(60, 13);
            this.lblGroupDesc.TabIndex = 2;
            this.lblGroupDesc.Text = "Description: ";
            // 
            // lblGroupColour
            // 
            this.lblGroupColour.Location = new System.Drawing.Point(34, 86);
            this.lblGroupColour.Name = "lblGroupColour";
            this.lblGroupColour.Size = new System.Drawing.Size(38, 13);
            this.lblGroupColour.TabIndex = 3;
            this.lblGroupColour.Text = "Colour: ";
            // 
            // colorGroupColour
            // 
            this.colorGroupColour.EditValue = System.Drawing.Color.Empty;
            this.colorGroupColour.Location = new System.Drawing.Point(121, 82);
            this.colorGroupColour.MenuManager = this.barManager1;
            this.colorGroupColour.Name = "colorGroupColour";
            this.colorGroupColour.Properties.Buttons.AddRange(new DevExpress.XtraEditors.Controls.EditorButton[] {
            new DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)});
            this.colorGroupColour.Properties.ReadOnly = true;
            this.colorGroupColour.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.Standard;
            this.colorGroupColour.Size = new System.Drawing.Size(100, 20);
            this.colorGroupColour.TabIndex = 2;
            // 
            // CRUDGroup
            // 
            this.AutoScaleDimensions = new System.Drawing.SizeF(6F, 13F);
            this.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font;
            this.ClientSize = new System.Drawing.Size(458, 135);
            this.ControlBox = false;
            this.Controls.Add(this.txtGroupDesc);
            this.Controls.Add(this.lblGroupDesc);
            this.Controls.Add(this.lblGroupColour);
            this.Controls.Add(this.colorGroupColour);
            this.Name = "CRUDGroup";
            this.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen;
            this.Text = "Group Details";
            this.Load += new System.EventHandler(this.CRUDGroup_Load);
            ((System.ComponentModel.ISupportInitialize)(this.bsGroup)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.txtGroupDesc.Properties)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.colorGroupColour.Properties)).EndInit();
            this.ResumeLayout(false);
            this.PerformLayout();

        }
        #endregion

        private BindingSource bsGroup;
        private DevExpress.XtraEditors.TextEdit txtGroupDesc;
        private DevExpress.XtraEditors.LabelControl lblGroupDesc;
        private DevExpress.XtraEditors.LabelControl lblGroupColour;
        private DevExpress.XtraEditors.ColorEdit colorGroupColour;
    }
}

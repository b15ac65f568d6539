#pragma warning disable 1591

namespace NorlaVio.UserInterface
{
    partial class CRUDProductType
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

        #region Component Designer generated code

        /// <summary>
        /// Required method for Designer support - do not modify
        /// the contents of this method with the code editor.
        /// </summary>
        private void InitializeComponent()
        {
            this.components = new System.ComponentModel.Container();
            this.bsProductType = new System.Windows.Forms.BindingSource(this.components);
            this.txtCoalType = new DevExpress.XtraEditors.TextEdit();
            this.txtTypeCode = new DevExpress.XtraEditors.TextEdit();
            this.lblCoalType = new DevExpress.XtraEditors.LabelControl();
            this.lblTypeCode = new DevExpress.XtraEditors.LabelControl();
            ((System.ComponentModel.ISupportInitialize)(this.bsProductType)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.txtCoalType.Properties)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.txtTypeCode.Properties)).BeginInit();
            this.SuspendLayout();
            // 
            // bsProductType
            // 
            this.bsProductType.DataSource = typeof(NorlaVio.BusinessEntities.ProductType);
            // 
            // txtCoalType
            // 
            this.txtCoalType.EditValue = "";
            this.txtCoalType.Location = new System.Drawing.Point(110, 56);
            this.txtCoalType.MenuManager = this.barManagerMain;
            this.txtCoalType.Name = "txtCoalType";
            this.txtCoalType.Properties.ReadOnly = true;
            this.txtCoalType.Size = new System.Drawing.Size(100, 20);
            this.txtCoalType.TabIndex = 0;
            // 
            // txtTypeCode
            // 
            this.txtTypeCode.EditValue = "";
            this.txtTypeCode.Location = new System.Drawing.Point(110, 81);
            this.txtTypeCode.MenuManager = this.barManagerMain;
            this.txtTypeCode.Name = "txtTypeCode";
            this.txtTypeCode.Properties.ReadOnly = true;
            this.txtTypeCode.Size = new System.Drawing.Size(100, 20);
            this.txtTypeCode.TabIndex = 1;
            // 
            // lblCoalType
            // 
            this.lblCoalType.Location = new System.Drawing.Point(73, 59);
            this.lblCoalType.Name = "lblCoalType";
            this.lblCoalType.Size = new System.Drawing.Size(31, 13);
            this.lblCoalType.TabIndex = 2;
            this.lblCoalType.Text = "Type: ";
            // 
            // lblTypeCode
            // 
            this.lblTypeCode.Location = new System.Drawing.Point(45, 84);
            this.lblTypeCode.Name = "lblTypeCode";
            this.lblTypeCode.Size = new System.Drawing.Size(59, 13);
            this.lblTypeCode.TabIndex = 3;
            this.lblTypeCode.Text = "Type Code: ";
            // 
            // CRUDProductType
            // 
            this.AutoScaleDimensions = new System.Drawing.SizeF(6F, 13F);
            this.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font;
            this.ClientSize = new System.Drawing.Size(251, 111);
            this.ControlBox = false;
            this.Controls.Add(this.txtCoalType);
            this.Controls.Add(this.lblCoalType);
            this.Controls.Add(this.txtTypeCode);
            this.Controls.Add(this.lblTypeCode);
            this.Name = "CRUDProductType";
            this.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen;
            this.Text = "ProductType Details";
            this.Load += new System.EventHandler(this.CRUDProductType_Load);
            ((System.ComponentModel.ISupportInitialize)(this.bsProductType)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.txtCoalType.Properties)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.txtTypeCode.Properties)).EndInit();
            this.ResumeLayout(false);
            this.PerformLayout();

        }

        #endregion

        private System.Windows.Forms.BindingSource bsProductType;
        private DevExpress.XtraEditors.TextEdit txtCoalType;
        private DevExpress.XtraEditors.TextEdit txtTypeCode;
        private DevExpress.XtraEditors.LabelControl lblCoalType;
        private DevExpress.XtraEditors.LabelControl lblTypeCode;
    }
}

#pragma warning restore 1591

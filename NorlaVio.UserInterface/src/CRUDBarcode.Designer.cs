using System;
using System.Collections.Generic;
using System.ComponentModel;
using System.Windows.Forms;

namespace NorlaVio.UserInterface
{
    partial class CRUDBarcode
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
            this.bsBarcode = new System.Windows.Forms.BindingSource(this.components);
            this.txtBarCode = new DevExpress.XtraEditors.TextEdit();
            this.lblID = new DevExpress.XtraEditors.LabelControl();
            this.lblProductID = new DevExpress.XtraEditors.LabelControl();
            this.lblBarCode = new DevExpress.XtraEditors.LabelControl();
            this.xcbProducts = new DevExpress.XtraEditors.LookUpEdit();
            ((System.ComponentModel.ISupportInitialize)(this.bsBarcode)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.txtBarCode.Properties)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.xcbProducts.Properties)).BeginInit();
            this.SuspendLayout();
            // 
            // bsBarcode
            // 
            this.bsBarcode.DataSource = typeof(NorlaVio.BusinessEntities.Barcode);
            // 
            // txtBarCode
            // 
            this.txtBarCode.EditValue = "BarCode";
            this.txtBarCode.Location = new System.Drawing.Point(110, 95);
            this.txtBarCode.MenuManager = this.barManager1;
            this.txtBarCode.Name = "txtBarCode";
            this.txtBarCode.Properties.ReadOnly = true;
            this.txtBarCode.Size = new System.Drawing.Size(159, 20);
            this.txtBarCode.TabIndex = 2;
            // 
            // lblID
            // 
            this.lblID.Location = new System.Drawing.Point(23, 45);
            this.lblID.Name = "lblID";
            this.lblID.Size = new System.Drawing.Size(18, 13);
            this.lblID.TabIndex = 1;
            this.lblID.Text = "ID: ";
            // 
            // lblProductID
            // 
            this.lblProductID.Location = new System.Drawing.Point(23, 70);
            this.lblProductID.Name = "lblProductID";
            this.lblProductID.Size = new System.Drawing.Size(44, 13);
            this.lblProductID.TabIndex = 2;
            this.lblProductID.Text = "Product: ";
            // 
            // lblBarCode
            // 
            this.lblBarCode.Location = new System.Drawing.Point(23, 95);
            this.lblBarCode.Name = "lblBarCode";
            this.lblBarCode.Size = new System.Drawing.Size(51, 13);
            this.lblBarCode.TabIndex = 3;
            this.lblBarCode.Text = "Bar Code: ";
            // 
            // xcbProducts
            // 
            this.xcbProducts.EditValue = new decimal(new int[] {
            1,
            0,
            0,
            0});
            this.xcbProducts.Location = new System.Drawing.Point(110, 70);
            this.xcbProducts.MenuManager = this.barManager1;
            this.xcbProducts.Name = "xcbProducts";
            this.xcbProducts.Properties.Buttons.AddRange(new DevExpress.XtraEditors.Controls.EditorButton[] {
            new DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)});
            this.xcbProducts.Properties.NullText = "";
            this.xcbProducts.Properties.ReadOnly = true;
            this.xcbProducts.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.Standard;
            this.xcbProducts.Size = new System.Drawing.Size(159, 20);
            this.xcbProducts.TabIndex = 1;
            // 
            // CRUDBarcode
            // 
            this.AutoScaleDimensions = new System.Drawing.SizeF(6F, 13F);
            this.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font;
            this.ClientSize = new System.Drawing.Size(349, 141);
            this.ControlBox = false;
            this.Controls.Add(this.lblProductID);
            this.Controls.Add(this.txtBarCode);
            this.Controls.Add(this.lblBarCode);
            this.Controls.Add(this.xcbProducts);
            this.Name = "CRUDBarcode";
            this.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen;
            this.Text = "Barcode Details";
            this.Load += new System.EventHandler(this.CRUDBarcode_Load);
            ((System.ComponentModel.ISupportInitialize)(this.bsBarcode)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.txtBarCode.Properties)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.xcbProducts.Properties)).EndInit();
            this.ResumeLayout(false);
            this.PerformLayout();

        }
        #endregion

        private BindingSource bsBarcode;
        private DevExpress.XtraEditors.TextEdit txtBarCode;
        private DevExpress.XtraEditors.LabelControl lblID;
        private DevExpress.XtraEditors.LabelControl lblProductID;
        private DevExpress.XtraEditors.LabelControl lblBarCode;
        private DevExpress.XtraEditors.LookUpEdit xcbProducts;
    }
}

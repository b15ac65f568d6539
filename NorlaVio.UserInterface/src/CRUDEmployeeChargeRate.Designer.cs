using System;
using DevExpress.Utils;
using DevExpress.XtraEditors;
using DevExpress.XtraEditors.Controls;
using System.ComponentModel;
using System.Drawing;

using System.Windows.Forms;


namespace NorlaVio.UserInterface
{
	partial class CRUDEmployeeChargeRate
	{
        private System.ComponentModel.IContainer components;
        private BindingSource bsChargeRate;
        private TextEdit txtChargeName;
        private SpinEdit spinChargingRate;
        private LabelControl lblChargeName;
        private LabelControl lblChargingRate;

        private void InitializeComponent()
        {
            this.components = new System.ComponentModel.Container();
            this.bsChargeRate = new BindingSource(components);
            this.txtChargeName = new DevExpress.XtraEditors.TextEdit();
            this.spinChargingRate = new DevExpress.XtraEditors.SpinEdit();
            this.lblChargeName = new DevExpress.XtraEditors.LabelControl();
            this.lblChargingRate = new DevExpress.XtraEditors.LabelControl();
            ((System.ComponentModel.ISupportInitialize)(this.bsChargeRate)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.txtChargeName.Properties)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.spinChargingRate.Properties)).BeginInit();
            this.SuspendLayout();
            // 
            // bsChargeRate
            // 
            this.bsChargeRate.DataSource = typeof(NorlaVio.BusinessEntities.EmployeeChargeRate);
            // 
            // txtChargeName
            // 
            this.txtChargeName.EditValue = "";
            this.txtChargeName.Location = new System.Drawing.Point(94, 49);
            this.txtChargeName.MenuManager = this.v;
            this.txtChargeName.Name = "txtChargeName";
            this.txtChargeName.Properties.ReadOnly = true;
            this.txtChargeName.Size = new System.Drawing.Size(301, 20);
            this.txtChargeName.TabIndex = 0;
            // 
            // spinChargingRate
            // 
            this.spinChargingRate.EditValue = new decimal(new int[] {
            1,
            0,
            0,
            0});
            this.spinChargingRate.Location = new System.Drawing.Point(94, 75);
            this.spinChargingRate.MenuManager = this.v;
            this.spinChargingRate.Name = "spinChargingRate";
            this.spinChargingRate.Properties.Buttons.AddRange(new DevExpress.XtraEditors.Controls.EditorButton[] {
            new DevExpress.XtraEditors.Controls.EditorButton()});
            this.spinChargingRate.Properties.DisplayFormat.FormatString = "{0:c}";
            this.spinChargingRate.Properties.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Custom;
            this.spinChargingRate.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric;
            this.spinChargingRate.Properties.Mask.EditMask = "f";
            this.spinChargingRate.Properties.ReadOnly = true;
            this.spinChargingRate.Size = new System.Drawing.Size(100, 20);
            this.spinChargingRate.TabIndex = 2;
            // 
            // lblChargeName
            // 
            this.lblChargeName.Location = new System.Drawing.Point(16, 52);
            this.lblChargeName.Name = "lblChargeName";
            this.lblChargeName.Size = new System.Drawing.Size(72, 13);
            this.lblChargeName.TabIndex = 2;
            this.lblChargeName.Text = "Charge Name: ";
            // 
            // lblChargingRate
            // 
            this.lblChargingRate.Location = new System.Drawing.Point(14, 78);
            this.lblChargingRate.Name = "lblChargingRate";
            this.lblChargingRate.Size = new System.Drawing.Size(76, 13);
            this.lblChargingRate.TabIndex = 4;
            this.lblChargingRate.Text = "Charging Rate: ";
            // 
            // CRUDEmployeeChargeRate
            // 
            this.AutoScaleDimensions = new System.Drawing.SizeF(6F, 13F);
            this.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font;
            this.ClientSize = new System.Drawing.Size(405, 113);
            this.ControlBox = false;
            this.Controls.Add(this.txtChargeName);
            this.Controls.Add(this.lblChargeName);
            this.Controls.Add(this.spinChargingRate);
            this.Controls.Add(this.lblChargingRate);
            this.Name = "CRUDEmployeeChargeRate";
            this.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen;
            this.Text = "Charge Rate Details";
            this.Load += new System.EventHandler(this.CRUDEmployeeChargeRate_Load);
            ((System.ComponentModel.ISupportInitialize)(this.bsChargeRate)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.txtChargeName.Properties)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.spinChargingRate.Properties)).EndInit();
            this.ResumeLayout(false);
            this.PerformLayout();

		}
      

	}
}

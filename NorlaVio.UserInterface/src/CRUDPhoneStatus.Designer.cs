 namespace NorlaVio.UserInterface
 {
     partial class CRUDPhoneStatus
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
             this.bsPhoneStatus = new System.Windows.Forms.BindingSource(this.components);
             this.spinID = new DevExpress.XtraEditors.SpinEdit();
             this.txtStatusCode = new DevExpress.XtraEditors.TextEdit();
             this.txtDescription = new DevExpress.XtraEditors.TextEdit();
             this.lblID = new DevExpress.XtraEditors.LabelControl();
             this.lblStatusCode = new DevExpress.XtraEditors.LabelControl();
             this.lblDescription = new DevExpress.XtraEditors.LabelControl();
             ((System.ComponentModel.ISupportInitialize)(this.bsPhoneStatus)).BeginInit();
             ((System.ComponentModel.ISupportInitialize)(this.spinID.Properties)).BeginInit();
             ((System.ComponentModel.ISupportInitialize)(this.txtStatusCode.Properties)).BeginInit();
             ((System.ComponentModel.ISupportInitialize)(this.txtDescription.Properties)).BeginInit();
             this.SuspendLayout();
             // 
             // bsPhoneStatus
             // 
             this.bsPhoneStatus.DataSource = typeof(NorlaVio.BusinessEntities.PhoneStatus);
             // 
             // spinID
             // 
             this.spinID.EditValue = new decimal(new int[] {
             1,
             0,
             0,
             0});
             this.spinID.Location = new System.Drawing.Point(110, 45);
             this.spinID.MenuManager = this.menuManager1;
             this.spinID.Name = "spinID";
             this.spinID.Properties.Buttons.AddRange(new DevExpress.XtraEditors.Controls.EditorButton[] {
             new DevExpress.XtraEditors.Controls.EditorButton()});
             this.spinID.Properties.IsFloatValue = false;
             this.spinID.Properties.Mask.EditMask = "N00";
             this.spinID.Properties.ReadOnly = true;
             this.spinID.Size = new System.Drawing.Size(43, 20);
             this.spinID.TabIndex = 0;
             // 
             // txtStatusCode
             // 
             this.txtStatusCode.EditValue = "";
             this.txtStatusCode.Location = new System.Drawing.Point(110, 70);
             this.txtStatusCode.MenuManager = this.menuManager1;
             this.txtStatusCode.Name = "txtStatusCode";
             this.txtStatusCode.Properties.ReadOnly = true;
             this.txtStatusCode.Size = new System.Drawing.Size(80, 20);
             this.txtStatusCode.TabIndex = 1;
             // 
             // txtDescription
             // 
             this.txtDescription.EditValue = "";
             this.txtDescription.Location = new System.Drawing.Point(110, 95);
             this.txtDescription.MenuManager = this.menuManager1;
             this.txtDescription.Name = "txtDescription";
             this.txtDescription.Properties.ReadOnly = true;
             this.txtDescription.Size = new System.Drawing.Size(360, 20);
             this.txtDescription.TabIndex = 2;
             // 
             // lblID
             // 
             this.lblID.Location = new System.Drawing.Point(86, 48);
             this.lblID.Name = "lblID";
             this.lblID.Size = new System.Drawing.Size(18, 13);
             this.lblID.TabIndex = 1;
             this.lblID.Text = "ID: ";
             // 
             // lblStatusCode
             // 
             this.lblStatusCode.Location = new System.Drawing.Point(38, 73);
             this.lblStatusCode.Name = "lblStatusCode";
             this.lblStatusCode.Size = new System.Drawing.Size(66, 13);
             this.lblStatusCode.TabIndex = 2;
             this.lblStatusCode.Text = "Status Code: ";
             // 
             // lblDescription
             // 
             this.lblDescription.Location = new System.Drawing.Point(44, 98);
             this.lblDescription.Name = "lblDescription";
             this.lblDescription.Size = new System.Drawing.Size(60, 13);
             this.lblDescription.TabIndex = 3;
             this.lblDescription.Text = "Description: ";
             // 
             // CRUDPhoneStatus
             // 
             this.AutoScaleDimensions = new System.Drawing.SizeF(6F, 13F);
             this.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font;
             this.ClientSize = new System.Drawing.Size(479, 122);
             this.ControlBox = false;
             this.Controls.Add(this.spinID);
             this.Controls.Add(this.lblID);
             this.Controls.Add(this.txtStatusCode);
             this.Controls.Add(this.lblStatusCode);
             this.Controls.Add(this.txtDescription);
             this.Controls.Add(this.lblDescription);
             this.Name = "CRUDPhoneStatus";
             this.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen;
             this.Text = "Phone Status Details";
             this.Load += new System.EventHandler(this.CRUDPhoneStatu_Load);
             ((System.ComponentModel.ISupportInitialize)(this.bsPhoneStatus)).EndInit();
             ((System.ComponentModel.ISupportInitialize)(this.spinID.Properties)).EndInit();
             ((System.ComponentModel.ISupportInitialize)(this.txtStatusCode.Properties)).EndInit();
             ((System.ComponentModel.ISupportInitialize)(this.txtDescription.Properties)).EndInit();
             this.ResumeLayout(false);
             this.PerformLayout();
 
         }
 
         #endregion
 
         private System.Windows.Forms.BindingSource bsPhoneStatus;
         private DevExpress.XtraEditors.SpinEdit spinID;
         private DevExpress.XtraEditors.TextEdit txtStatusCode;
         private DevExpress.XtraEditors.TextEdit txtDescription;
         private DevExpress.XtraEditors.LabelControl lblID;
         private DevExpress.XtraEditors.LabelControl lblStatusCode;
         private DevExpress.XtraEditors.LabelControl lblDescription;
 
     }
 }

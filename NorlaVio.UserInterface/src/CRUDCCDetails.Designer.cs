namespace NorlaVio.UserInterface {
    partial class CRUDCCDetails {
        /// <summary>
        /// Required designer variable.
        /// </summary>
        private System.ComponentModel.IContainer components = null;

        /// <summary>
        /// Clean up any resources being used.
        /// </summary>
        /// <param name="disposing">true if managed resources should be disposed; otherwise, false.</param>
        protected override void Dispose(bool disposing) {
            if (disposing && (components != null)) {
                components.Dispose();
            }
            base.Dispose(disposing);
        }

        #region Windows Form Designer generated code

        /// <summary>
        /// Required method for Designer support - do not modify
        /// the contents of this method with the code editor.
        /// </summary>
        private void InitializeComponent() {
            this.components = new System.ComponentModel.Container();
            this.bsCCDetails = new System.Windows.Forms.BindingSource(this.components);
            this.bsCustomers = new System.Windows.Forms.BindingSource(this.components);
            this.xcbCustomer = new DevExpress.XtraEditors.LookUpEdit();
            this.txtCCName = new DevExpress.XtraEditors.TextEdit();
            this.txtCCNumber = new DevExpress.XtraEditors.TextEdit();
            this.txtCCExpiry = new DevExpress.XtraEditors.TextEdit();
            this.txtCCRefNum = new DevExpress.XtraEditors.TextEdit();
            this.lblCustomerID = new DevExpress.XtraEditors.LabelControl();
            this.lblCCType = new DevExpress.XtraEditors.LabelControl();
            this.lblCCName = new DevExpress.XtraEditors.LabelControl();
            this.lblCCNumber = new DevExpress.XtraEditors.LabelControl();
            this.lblCCExpiry = new DevExpress.XtraEditors.LabelControl();
            this.lblCCRefNum = new DevExpress.XtraEditors.LabelControl();
            this.cbCCType = new DevExpress.XtraEditors.ComboBoxEdit();
            ((System.ComponentModel.ISupportInitialize)(this.bsCCDetails)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.bsCustomers)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.xcbCustomer.Properties)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.txtCCName.Properties)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.txtCCNumber.Properties)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.txtCCExpiry.Properties)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.txtCCRefNum.Properties)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.cbCCType.Properties)).BeginInit();
            this.SuspendLayout();
            // 
            // bsCCDetails
            // 
            this.bsCCDetails.DataSource = typeof(NorlaVio.BusinessEntities.CCDetails);
            // 
            // bsCustomers
            // 
            this.bsCustomers.DataSource = typeof(NorlaVio.BusinessEntities.Customer);
            // 
            // xcbCustomer
            // 
            this.xcbCustomer.Location = new System.Drawing.Point(110, 51);
            this.xcbCustomer.Name = "xcbCustomer";
            this.xcbCustomer.Properties.AppearanceFocused.BackColor = System.Drawing.Color.FromArgb(((int)(((byte)(192)))), ((int)(((byte)(255)))), ((int)(((byte)(255)))));
            this.xcbCustomer.Properties.AppearanceFocused.Options.UseBackColor = true;
            this.xcbCustomer.Properties.Buttons.AddRange(new DevExpress.XtraEditors.Controls.EditorButton[] {
            new DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)});
            this.xcbCustomer.Properties.Columns.AddRange(new DevExpress.XtraEditors.Controls.LookUpColumnInfo[] {
            new DevExpress.XtraEditors.Controls.LookUpColumnInfo("ID", "ID", 34, DevExpress.Utils.FormatType.Numeric, "", false, DevExpress.Utils.HorzAlignment.Far),
            new DevExpress.XtraEditors.Controls.LookUpColumnInfo("MainName", "Main Name", 200, DevExpress.Utils.FormatType.None, "", true, DevExpress.Utils.HorzAlignment.Near),
            new DevExpress.XtraEditors.Controls.LookUpColumnInfo("CustCode", "Cust Code", 100, DevExpress.Utils.FormatType.None, "", true, DevExpress.Utils.HorzAlignment.Near)});
            this.xcbCustomer.Properties.DataSource = this.bsCustomers;
            this.xcbCustomer.Properties.DisplayMember = "MainName";
            this.xcbCustomer.Properties.DropDownRows = 20;
            this.xcbCustomer.Properties.NullText = "";
            this.xcbCustomer.Properties.PopupWidth = 300;
            this.xcbCustomer.Properties.ReadOnly = true;
            this.xcbCustomer.Properties.SearchMode = DevExpress.XtraEditors.Controls.SearchMode.AutoComplete;
            this.xcbCustomer.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.Standard;
            this.xcbCustomer.Properties.ValueMember = "ID";
            this.xcbCustomer.Size = new System.Drawing.Size(386, 20);
            this.xcbCustomer.TabIndex = 1;
            // 
            // txtCCName
            // 
            this.txtCCName.EditValue = "CCName";
            this.txtCCName.Location = new System.Drawing.Point(110, 120);
            this.txtCCName.Name = "txtCCName";
            this.txtCCName.Properties.ReadOnly = true;
            this.txtCCName.Size = new System.Drawing.Size(292, 20);
            this.txtCCName.TabIndex = 3;
            // 
            // txtCCNumber
            // 
            this.txtCCNumber.EditValue = "CCNumber";
            this.txtCCNumber.Location = new System.Drawing.Point(110, 145);
            this.txtCCNumber.Name = "txtCCNumber";
            this.txtCCNumber.Properties.Mask.EditMask = @"\d\d\d\d-\d\d\d\d-\d\d\d\d-\d\d\d\d";
            this.txtCCNumber.Properties.Mask.MaskType = DevExpress.XtraEditors.Mask.MaskType.RegEx;
            this.txtCCNumber.Properties.ReadOnly = true;
            this.txtCCNumber.Size = new System.Drawing.Size(214, 20);
            this.txtCCNumber.TabIndex = 4;
            // 
            // txtCCExpiry
            // 
            this.txtCCExpiry.EditValue = "CCExpiry";
            this.txtCCExpiry.Location = new System.Drawing.Point(110, 170);
            this.txtCCExpiry.Name = "txtCCExpiry";
            this.txtCCExpiry.Properties.ReadOnly = true;
            this.txtCCExpiry.Size = new System.Drawing.Size(63, 20);
            this.txtCCExpiry.TabIndex = 5;
            // 
            // txtCCRefNum
            // 
            this.txtCCRefNum.EditValue = "CCRefNum";
            this.txtCCRefNum.Location = new System.Drawing.Point(110, 195);
            this.txtCCRefNum.Name = "txtCCRefNum";
            this.txtCCRefNum.Properties.ReadOnly = true;
            this.txtCCRefNum.Size = new System.Drawing.Size(63, 20);
            this.txtCCRefNum.TabIndex = 6;
            // 
            // lblCustomerID
            // 
            this.lblCustomerID.Location = new System.Drawing.Point(51, 54);
            this.lblCustomerID.Name = "lblCustomerID";
            this.lblCustomerID.Size = new System.Drawing.Size(53, 13);
            this.lblCustomerID.TabIndex = 2;
            this.lblCustomerID.Text = "Customer: ";
            // 
            // lblCCType
            // 
            this.lblCCType.Location = new System.Drawing.Point(47, 98);
            this.lblCCType.Name = "lblCCType";
            this.lblCCType.Size = new System.Drawing.Size(57, 13);
            this.lblCCType.TabIndex = 3;
            this.lblCCType.Text = "Card Type: ";
            // 
            // lblCCName
            // 
            this.lblCCName.Location = new System.Drawing.Point(29, 123);
            this.lblCCName.Name = "lblCCName";
            this.lblCCName.Size = new System.Drawing.Size(75, 13);
            this.lblCCName.TabIndex = 4;
            this.lblCCName.Text = "Name on Card: ";
            // 
            // lblCCNumber
            // 
            this.lblCCNumber.Location = new System.Drawing.Point(34, 148);
            this.lblCCNumber.Name = "lblCCNumber";
            this.lblCCNumber.Size = new System.Drawing.Size(70, 13);
            this.lblCCNumber.TabIndex = 5;
            this.lblCCNumber.Text = "Card Number: ";
            // 
            // lblCCExpiry
            // 
            this.lblCCExpiry.Location = new System.Drawing.Point(67, 173);
            this.lblCCExpiry.Name = "lblCCExpiry";
            this.lblCCExpiry.Size = new System.Drawing.Size(37, 13);
            this.lblCCExpiry.TabIndex = 6;
            this.lblCCExpiry.Text = "Expiry: ";
            // 
            // lblCCRefNum
            // 
            this.lblCCRefNum.Location = new System.Drawing.Point(69, 198);
            this.lblCCRefNum.Name = "lblCCRefNum";
            this.lblCCRefNum.Size = new System.Drawing.Size(35, 13);
            this.lblCCRefNum.TabIndex = 7;
            this.lblCCRefNum.Text = "Ref #: ";
            // 
            // cbCCType
            // 
            this.cbCCType.EditValue = "CCType";
            this.cbCCType.Location = new System.Drawing.Point(110, 95);
            this.cbCCType.Name = "cbCCType";
            this.cbCCType.Properties.Buttons.AddRange(new DevExpress.XtraEditors.Controls.EditorButton[] {
            new DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)});
            this.cbCCType.Properties.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper;
            this.cbCCType.Properties.Items.AddRange(new object[] {
            "Master",
            "Visa"});
            this.cbCCType.Properties.ReadOnly = true;
            this.cbCCType.Size = new System.Drawing.Size(100, 20);
            this.cbCCType.TabIndex = 2;
            // 
            // CRUDCCDetails
            // 
            this.AutoScaleDimensions = new System.Drawing.SizeF(6F, 13F);
            this.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font;
            this.ClientSize = new System.Drawing.Size(563, 219);
            this.Controls.Add(this.xcbCustomer);
            this.Controls.Add(this.lblCustomerID);
            this.Controls.Add(this.lblCCType);
            this.Controls.Add(this.txtCCName);
            this.Controls.Add(this.lblCCName);
            this.Controls.Add(this.txtCCNumber);
            this.Controls.Add(this.lblCCNumber);
            this.Controls.Add(this.txtCCExpiry);
            this.Controls.Add(this.lblCCExpiry);
            this.Controls.Add(this.txtCCRefNum);
            this.Controls.Add(this.lblCCRefNum);
            this.Controls.Add(this.cbCCType);
            this.Name = "CRUDCCDetails";
            this.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen;
            this.Text = "CCDetails Details";
            this.Load += new System.EventHandler(this.CRUDCCDetails_Load);
            ((System.ComponentModel.ISupportInitialize)(this.bsCCDetails)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.bsCustomers)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.xcbCustomer.Properties)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.txtCCName.Properties)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.txtCCNumber.Properties)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.txtCCExpiry.Properties)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.txtCCRefNum.Properties)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.cbCCType.Properties)).EndInit();
            this.ResumeLayout(false);
            this.PerformLayout();

        }

        #endregion

        private System.Windows.Forms.BindingSource bsCCDetails;
        private int intID;
        private NorlaVio.BusinessEntities.CCDetails _CCDetails;

        System.Collections.Generic.List<NorlaVio.BusinessEntities.Customer> customers;
        private DevExpress.XtraEditors.LookUpEdit xcbCustomer;
        private System.Windows.Forms.BindingSource bsCustomers;
        private DevExpress.XtraEditors.TextEdit txtCCName;
        private DevExpress.XtraEditors.TextEdit txtCCNumber;
        private DevExpress.XtraEditors.TextEdit txtCCExpiry;
        private DevExpress.XtraEditors.TextEdit txtCCRefNum;
        private DevExpress.XtraEditors.ComboBoxEdit cbCCType;
        private DevExpress.XtraEditors.LabelControl lblCustomerID;
        private DevExpress.XtraEditors.LabelControl lblCCType;
        private DevExpress.XtraEditors.LabelControl lblCCName;
        private DevExpress.XtraEditors.LabelControl lblCCNumber;
        private DevExpress.XtraEditors.LabelControl lblCCExpiry;
        private DevExpress.XtraEditors.LabelControl lblCCRefNum;

    }
}

/*
 * Composes and sends one SMS through a gateway, then logs and saves it as a notification. On load
 * the form fills the customer and employee lookups, copies the SMSNotification object into the
 * inputs, and unlocks them only when no ID was given. Closing either lookup writes that person's
 * mobile number and name into the address and "To" fields. Send copies the inputs back into the
 * same notification object, then sends, audits and saves it, and closes the form. The
 * SMSNotification object is the state shared by binding, sending and saving, and a caller can set
 * it before the form loads.
 */
namespace NorlaVio.UserInterface
{
    using DevExpress.Utils;
    using DevExpress.XtraEditors;
    using DevExpress.XtraEditors.Controls;
    using System;
    using System.Collections.Generic;
    using System.ComponentModel;
    using System.Drawing;
    using System.Windows.Forms;
    using NorlaVio.BusinessEntities;
    using NorlaVio.BusinessLogicLayer;

    /// <summary>
    /// Dialog for composing and sending one SMS. Every input starts read-only from the designer and
    /// is unlocked only for a new message, so an existing notification opens as view-only.
    /// </summary>
    public class CRUDSMS : Form
    {
        /// <summary>
        /// Stays 0 with the parameterless constructor. The form only compares it with zero to
        /// choose between editable and read-only.
        /// </summary>
        private int intID;
        private int intSMSID;
        private int JobID;
        private string Kind;
        private string sMessage;
        private string Who;
        private string Number;
        private bool bCust;
        /// <summary>
        /// Filled by RefreshData and used as the data sources of bsCustomers and bsEmployees.
        /// </summary>
        private List<NorlaVio.BusinessEntities.Customer> customers;
        private List<NorlaVio.BusinessEntities.Employee> employees;
        private Notification _SMSNotification;
        private IContainer components;
        private LabelControl lblCharCount;
        private SimpleButton btnSendSMS;
        private TextEdit txtSMSReference;
        private LabelControl labelControl1;
        private TextEdit txtSMSTo;
        private LabelControl labelControl2;
        private TextEdit txtSMSNumber;
        private LabelControl labelControl3;
        private DateEdit dteSMSDateTime;
        private LabelControl labelControl4;
        private LabelControl labelControl5;
        private MemoEdit txtSMSMessage;
        private LookUpEdit xcbCustomers;
        private LabelControl labelControl6;
        private LabelControl labelControl7;
        private BindingSource bsCustomers;
        private BindingSource bsEmployees;
        private LookUpEdit xcbEmployees;

        /// <summary>
        /// Leaves intID at 0, so the dialog opens editable and stamped with the current time.
        /// </summary>
        public CRUDSMS()
        {
            this.InitializeComponent();
        }

        /// <summary>
        /// Any nonzero nID opens the form read-only. The displayed values come from
        /// SMSNotification, not from a lookup by this ID.
        /// </summary>
        public CRUDSMS(int nID)
        {
            this.InitializeComponent();
            this.intID = nID;
        }

        private void CRUDSMS_Load(object sender, EventArgs e)
        {
            // Loads the customer and employee lists that back the two recipient lookups.
            this.RefreshData();
            this.BindDataToControls();
            // An ID of 0 means a new message. The current time is set after binding so it replaces
            // whatever date the notification held.
            if (this.intID == 0)
            {
                this.LockControls(false);
                this.dteSMSDateTime.DateTime = System.DateTime.Now;
            }
        }

        /// <summary>
        /// The lookups are bound to the BindingSources, not to the lists directly, so replacing
        /// each DataSource here is what fills the drop-downs.
        /// </summary>
        private void RefreshData()
        {
            this.customers = NorlaVio.BusinessLogicLayer.Customers.Find();
            this.employees = NorlaVio.BusinessLogicLayer.Employees.Find();
            this.bsCustomers.DataSource = this.customers;
            this.bsEmployees.DataSource = this.employees;
        }

        /// <summary>
        /// Passing true makes all seven inputs read-only and false makes them editable. The Send
        /// button is not affected.
        /// </summary>
        private void LockControls(bool boolLock)
        {
            this.txtSMSReference.Properties.ReadOnly = boolLock;
            this.txtSMSNumber.Properties.ReadOnly = boolLock;
            this.txtSMSTo.Properties.ReadOnly = boolLock;
            this.dteSMSDateTime.Properties.ReadOnly = boolLock;
            this.txtSMSMessage.Properties.ReadOnly = boolLock;
            this.xcbCustomers.Properties.ReadOnly = boolLock;
            this.xcbEmployees.Properties.ReadOnly = boolLock;
        }

        /// <summary>
        /// Going through the SMSNotification property means that, when no notification was
        /// supplied, the inputs show the values of a freshly created Notification.
        /// </summary>
        private void BindDataToControls()
        {
            this.txtSMSReference.Text = this.SMSNotification.NotificationReference;
            this.txtSMSNumber.Text = this.SMSNotification.NotificationAddress;
            this.dteSMSDateTime.DateTime = this.SMSNotification.NotificationDateTime;
            this.txtSMSTo.Text = this.SMSNotification.NotificationTo;
            this.txtSMSMessage.Text = this.SMSNotification.Message;
        }

        /// <summary>
        /// Mirrors BindDataToControls field for field, so a value added to one method needs the
        /// matching line in the other.
        /// </summary>
        private void GetDataFromControls()
        {
            this.SMSNotification.NotificationReference = this.txtSMSReference.Text;
            this.SMSNotification.NotificationAddress = this.txtSMSNumber.Text;
            this.SMSNotification.NotificationDateTime = this.dteSMSDateTime.DateTime;
            this.SMSNotification.NotificationTo = this.txtSMSTo.Text;
            this.SMSNotification.Message = this.txtSMSMessage.Text;
            // The type is always stamped as SMS, whatever the notification carried before.
            this.SMSNotification.NotificationType = "SMS";
        }

        private void xcbCustomers_Closed(object sender, ClosedEventArgs e)
        {
            // Closed fires whenever the popup shuts, even with no row picked. Convert.ToString
            // turns a null column value into an empty string. "Mobile" must match both the lookup
            // column and the entity property.
            this.txtSMSNumber.Text = System.Convert.ToString(this.xcbCustomers.GetColumnValue("Mobile"));
            // Text is the display member, here the customer's MainName.
            this.txtSMSTo.Text = this.xcbCustomers.Text;
        }

        /// <summary>
        /// Works the same way as the customer handler, using the employee's AKA as the display
        /// text. Whichever lookup closes last decides the name and number.
        /// </summary>
        private void xcbEmployees_Closed(object sender, ClosedEventArgs e)
        {
            this.txtSMSNumber.Text = System.Convert.ToString(this.xcbEmployees.GetColumnValue("Mobile"));
            this.txtSMSTo.Text = this.xcbEmployees.Text;
        }

        private void btnSendSMS_Click(object sender, EventArgs e)
        {
            // Must run first, because SendSMS reads the notification object, not the controls.
            this.GetDataFromControls();
            this.SendSMS();
            // Reached only if SendSMS returns without throwing.
            this.Close();
        }

        private void txtSMSMessage_EditValueChanged(object sender, EventArgs e)
        {
            // One part per 140 characters, rounded up, using decimal division to avoid integer
            // truncation. For example, 140 characters give 1 part, 141 give 2 and an empty message
            // gives 0.
            decimal num = System.Math.Ceiling(System.Convert.ToDecimal(this.txtSMSMessage.Text.Length) / new decimal(140));
            // For example, a 150-character message shows "150 characters" and "2 x messages" on
            // two lines. Until the first edit, the label keeps its designer text "0 characters".
            this.lblCharCount.Text = this.txtSMSMessage.Text.Length + " characters" + System.Environment.NewLine + num.ToString() + " x messages";
        }

        /// <summary>
        /// Runs the steps in this order: gateway send, audit entry, save, then the confirmation
        /// box. The audit text reads the "To" control, which holds the same value
        /// GetDataFromControls just copied.
        /// </summary>
        private void SendSMS()
        {
            // If the gateway call throws, the audit entry and save below never happen.
            Notifications.SendSMSViaGateway(GlobalVars.gstrSMSURL, GlobalVars.gstrSMSUser, GlobalVars.gstrSMSPassword, GlobalVars.gstrSMSOriginator, GlobalVars.gstrTradingAs, this.SMSNotification);
            NorlaVio.BusinessLogicLayer.Utils.UpdateAudit("SMS sent to " + this.txtSMSTo.Text);
            // A local is needed because a property cannot be passed by ref. Any reference Save
            // assigns is not copied back.
            Notification e = this.SMSNotification;
            Notifications.Save(ref e);
            XtraMessageBox.Show("SMS sent.", "", MessageBoxButtons.OK, MessageBoxIcon.Asterisk);
        }

        /// <summary>
        /// Created on first access, so this never returns null.
        /// </summary>
        public Notification SMSNotification
        {
            get
            {
                if (this._SMSNotification == null)
                {
                    this._SMSNotification = new Notification();
                }
                return this._SMSNotification;
            }
            // Setting null is allowed, and the next get then creates a new empty Notification.
            set
            {
                this._SMSNotification = value;
            }
        }

        /// <summary>
        /// The components container owns both BindingSources, so disposing it releases them.
        /// </summary>
        protected override void Dispose(bool disposing)
        {
            if (disposing && (this.components != null))
            {
                this.components.Dispose();
            }
            base.Dispose(disposing);
        }

        /// <summary>
        /// Designer setup. Every input starts read-only, and both lookups use a hidden ID column as
        /// ValueMember, with Mobile as a column that the Closed handlers read.
        /// </summary>
        private void InitializeComponent()
        {
            this.components = new Container();
            this.lblCharCount = new LabelControl();
            this.btnSendSMS = new SimpleButton();
            this.txtSMSReference = new TextEdit();
            this.labelControl1 = new LabelControl();
            this.txtSMSTo = new TextEdit();
            this.labelControl2 = new LabelControl();
            this.txtSMSNumber = new TextEdit();
            this.labelControl3 = new LabelControl();
            this.dteSMSDateTime = new DateEdit();
            this.labelControl4 = new LabelControl();
            this.labelControl5 = new LabelControl();
            this.txtSMSMessage = new MemoEdit();
            this.xcbCustomers = new LookUpEdit();
            this.bsCustomers = new BindingSource(this.components);
            this.labelControl6 = new LabelControl();
            this.labelControl7 = new LabelControl();
            this.bsEmployees = new BindingSource(this.components);
            this.xcbEmployees = new LookUpEdit();
            ((ISupportInitialize)this.txtSMSReference.Properties).BeginInit();
            ((ISupportInitialize)this.txtSMSTo.Properties).BeginInit();
            ((ISupportInitialize)this.txtSMSNumber.Properties).BeginInit();
            ((ISupportInitialize)this.dteSMSDateTime.Properties.CalendarTimeProperties).BeginInit();
            ((ISupportInitialize)this.dteSMSDateTime.Properties).BeginInit();
            ((ISupportInitialize)this.txtSMSMessage.Properties).BeginInit();
            ((ISupportInitialize)this.xcbCustomers.Properties).BeginInit();
            ((ISupportInitialize)this.bsCustomers).BeginInit();
            ((ISupportInitialize)this.bsEmployees).BeginInit();
            ((ISupportInitialize)this.xcbEmployees.Properties).BeginInit();
            this.SuspendLayout();
            // lblCharCount
            this.lblCharCount.Location = new Point(488, 159);
            this.lblCharCount.Name = "lblCharCount";
            this.lblCharCount.Size = new Size(60, 13);
            this.lblCharCount.TabIndex = 43;
            this.lblCharCount.Text = "0 characters";
            // btnSendSMS
            this.btnSendSMS.Location = new Point(479, 43);
            this.btnSendSMS.Name = "btnSendSMS";
            this.btnSendSMS.Size = new Size(84, 41);
            this.btnSendSMS.TabIndex = 7;
            this.btnSendSMS.Text = "Send";
            this.btnSendSMS.Click += new EventHandler(this.btnSendSMS_Click);
            // txtSMSReference
            this.txtSMSReference.EditValue = "";
            this.txtSMSReference.Location = new Point(97, 13);
            this.txtSMSReference.Name = "txtSMSReference";
            this.txtSMSReference.Properties.ReadOnly = true;
            this.txtSMSReference.Size = new Size(231, 20);
            this.txtSMSReference.TabIndex = 0;
            // labelControl1
            this.labelControl1.Location = new Point(23, 16);
            this.labelControl1.Name = "labelControl1";
            this.labelControl1.Size = new Size(68, 13);
            this.labelControl1.TabIndex = 34;
            this.labelControl1.Text = "Reference #: ";
            // txtSMSTo
            this.txtSMSTo.EditValue = "";
            this.txtSMSTo.Location = new Point(97, 106);
            this.txtSMSTo.Name = "txtSMSTo";
            this.txtSMSTo.Properties.ReadOnly = true;
            this.txtSMSTo.Size = new Size(451, 20);
            this.txtSMSTo.TabIndex = 3;
            // labelControl2
            this.labelControl2.Location = new Point(72, 109);
            this.labelControl2.Name = "labelControl2";
            this.labelControl2.Size = new Size(19, 13);
            this.labelControl2.TabIndex = 36;
            this.labelControl2.Text = "To: ";
            // txtSMSNumber
            this.txtSMSNumber.EditValue = "";
            this.txtSMSNumber.Location = new Point(97, 132);
            this.txtSMSNumber.Name = "txtSMSNumber";
            this.txtSMSNumber.Properties.ReadOnly = true;
            this.txtSMSNumber.Size = new Size(451, 20);
            this.txtSMSNumber.TabIndex = 4;
            // labelControl3
            this.labelControl3.Location = new Point(45, 135);
            this.labelControl3.Name = "labelControl3";
            this.labelControl3.Size = new Size(46, 13);
            this.labelControl3.TabIndex = 38;
            this.labelControl3.Text = "Address: ";
            // dteSMSDateTime
            this.dteSMSDateTime.EditValue = null;
            this.dteSMSDateTime.Location = new Point(406, 14);
            this.dteSMSDateTime.Name = "dteSMSDateTime";
            this.dteSMSDateTime.Properties.Buttons.AddRange(new EditorButton[] { new EditorButton(ButtonPredefines.Combo) });
            this.dteSMSDateTime.Properties.CalendarTimeProperties.Buttons.AddRange(new EditorButton[] { new EditorButton(), new EditorButton() });
            this.dteSMSDateTime.Properties.CalendarTimeProperties.CloseUpKey = new KeyShortcut(Keys.F4);
            this.dteSMSDateTime.Properties.CalendarTimeProperties.PopupBorderStyle = PopupBorderStyles.Default;
            this.dteSMSDateTime.Properties.ReadOnly = true;
            this.dteSMSDateTime.Size = new Size(157, 20);
            this.dteSMSDateTime.TabIndex = 5;
            // labelControl4
            this.labelControl4.Location = new Point(345, 17);
            this.labelControl4.Name = "labelControl4";
            this.labelControl4.Size = new Size(56, 13);
            this.labelControl4.TabIndex = 40;
            this.labelControl4.Text = "Date/Time: ";
            // labelControl5
            this.labelControl5.Location = new Point(42, 193);
            this.labelControl5.Name = "labelControl5";
            this.labelControl5.Size = new Size(49, 13);
            this.labelControl5.TabIndex = 41;
            this.labelControl5.Text = "Message: ";
            // txtSMSMessage
            this.txtSMSMessage.Anchor = AnchorStyles.Top | AnchorStyles.Bottom | AnchorStyles.Left | AnchorStyles.Right;
            this.txtSMSMessage.EditValue = "";
            this.txtSMSMessage.Location = new Point(97, 190);
            this.txtSMSMessage.Name = "txtSMSMessage";
            this.txtSMSMessage.Properties.ReadOnly = true;
            this.txtSMSMessage.Size = new Size(466, 93);
            this.txtSMSMessage.TabIndex = 6;
            this.txtSMSMessage.UseOptimizedRendering = true;
            this.txtSMSMessage.EditValueChanged += new EventHandler(this.txtSMSMessage_EditValueChanged);
            // xcbCustomers
            this.xcbCustomers.Location = new Point(97, 40);
            this.xcbCustomers.Name = "xcbCustomers";
            this.xcbCustomers.Properties.Buttons.AddRange(new EditorButton[] { new EditorButton(ButtonPredefines.Combo) });
            this.xcbCustomers.Properties.Columns.AddRange(new LookUpColumnInfo[] {
                new LookUpColumnInfo("ID", "ID", 20, FormatType.None, "", false, HorzAlignment.Default),
                new LookUpColumnInfo("MainName", 200, "Customer Name"),
                new LookUpColumnInfo("Mobile", 50, "Mobile") });
            this.xcbCustomers.Properties.DataSource = this.bsCustomers;
            this.xcbCustomers.Properties.DisplayMember = "MainName";
            this.xcbCustomers.Properties.DropDownRows = 20;
            this.xcbCustomers.Properties.NullText = "";
            this.xcbCustomers.Properties.PopupWidth = 300;
            this.xcbCustomers.Properties.ReadOnly = true;
            this.xcbCustomers.Properties.ValueMember = "ID";
            this.xcbCustomers.Size = new Size(231, 20);
            this.xcbCustomers.TabIndex = 1;
            this.xcbCustomers.Closed += new ClosedEventHandler(this.xcbCustomers_Closed);
            // bsCustomers
            this.bsCustomers.DataSource = typeof(NorlaVio.BusinessEntities.Customer);
            // labelControl6
            this.labelControl6.Location = new Point(38, 43);
            this.labelControl6.Name = "labelControl6";
            this.labelControl6.Size = new Size(53, 13);
            this.labelControl6.TabIndex = 36;
            this.labelControl6.Text = "Customer: ";
            // labelControl7
            this.labelControl7.Location = new Point(38, 67);
            this.labelControl7.Name = "labelControl7";
            this.labelControl7.Size = new Size(53, 13);
            this.labelControl7.TabIndex = 36;
            this.labelControl7.Text = "Employee: ";
            // bsEmployees
            this.bsEmployees.DataSource = typeof(NorlaVio.BusinessEntities.Employee);
            // xcbEmployees
            this.xcbEmployees.Location = new Point(97, 64);
            this.xcbEmployees.Name = "xcbEmployees";
            this.xcbEmployees.Properties.Buttons.AddRange(new EditorButton[] { new EditorButton(ButtonPredefines.Combo) });
            this.xcbEmployees.Properties.Columns.AddRange(new LookUpColumnInfo[] {
                new LookUpColumnInfo("ID", "ID", 20, FormatType.None, "", false, HorzAlignment.Default),
                new LookUpColumnInfo("AKA", 150, "Employee"),
                new LookUpColumnInfo("Mobile", "Mobile") });
            this.xcbEmployees.Properties.DataSource = this.bsEmployees;
            this.xcbEmployees.Properties.DisplayMember = "AKA";
            this.xcbEmployees.Properties.DropDownRows = 20;
            this.xcbEmployees.Properties.NullText = "";
            this.xcbEmployees.Properties.PopupWidth = 300;
            this.xcbEmployees.Properties.ReadOnly = true;
            this.xcbEmployees.Properties.ValueMember = "ID";
            this.xcbEmployees.Size = new Size(231, 20);
            this.xcbEmployees.TabIndex = 2;
            this.xcbEmployees.Closed += new ClosedEventHandler(this.xcbEmployees_Closed);
            // CRUDSMS
            this.AutoScaleDimensions = new SizeF(6f, 13f);
            this.AutoScaleMode = AutoScaleMode.Font;
            this.ClientSize = new Size(571, 291);
            this.Controls.Add(this.xcbEmployees);
            this.Controls.Add(this.xcbCustomers);
            this.Controls.Add(this.lblCharCount);
            this.Controls.Add(this.btnSendSMS);
            this.Controls.Add(this.txtSMSReference);
            this.Controls.Add(this.labelControl1);
            this.Controls.Add(this.txtSMSTo);
            this.Controls.Add(this.labelControl7);
            this.Controls.Add(this.labelControl6);
            this.Controls.Add(this.labelControl2);
            this.Controls.Add(this.txtSMSNumber);
            this.Controls.Add(this.labelControl3);
            this.Controls.Add(this.dteSMSDateTime);
            this.Controls.Add(this.labelControl4);
            this.Controls.Add(this.labelControl5);
            this.Controls.Add(this.txtSMSMessage);
            this.MaximizeBox = false;
            this.MinimizeBox = false;
            this.Name = "CRUDSMS";
            this.StartPosition = FormStartPosition.CenterScreen;
            this.Text = "SMS";
            this.Load += new EventHandler(this.CRUDSMS_Load);
            ((ISupportInitialize)this.txtSMSReference.Properties).EndInit();
            ((ISupportInitialize)this.txtSMSTo.Properties).EndInit();
            ((ISupportInitialize)this.txtSMSNumber.Properties).EndInit();
            ((ISupportInitialize)this.dteSMSDateTime.Properties.CalendarTimeProperties).EndInit();
            ((ISupportInitialize)this.dteSMSDateTime.Properties).EndInit();
            ((ISupportInitialize)this.txtSMSMessage.Properties).EndInit();
            ((ISupportInitialize)this.xcbCustomers.Properties).EndInit();
            ((ISupportInitialize)this.bsCustomers).EndInit();
            ((ISupportInitialize)this.bsEmployees).EndInit();
            ((ISupportInitialize)this.xcbEmployees.Properties).EndInit();
            this.ResumeLayout(false);
            this.PerformLayout();
        }
    }
}

/*
 * Shows an unhandled thread exception in a dialog, logs it when the dialog loads, and lets the
 * user email a report to support. Both constructors store the exception data and customer name,
 * and the longer one also writes the SMTP server, employee, sender and app name into shared
 * GlobalProcs fields. ErrorWin_Load fills the memo boxes, shows the email button when a server is
 * set, and writes a log entry through Utils.WriteLog. The email button runs SendMessage, which
 * builds a MailMessage from GlobalProcs, the comments box and environment details and sends it
 * through SmtpClient. The GlobalProcs strings must be non-null before Load and SendMessage run,
 * because both call Trim on them.
 */
namespace BrideRa.PresentationLayer.UserInterface
{
	using System;
	using System.Text;
	using System.Drawing;
	using System.Reflection;
	using System.IO;
	using System.Collections;
	using System.ComponentModel;
	using System.Threading;
	using System.Windows.Forms;
	using System.Net.Mail;

	using DevExpress.XtraEditors;

	using BrideRa.BusinessTier.BusinessLogicLayer;
	using BrideRa.BusinessTier.BusinessEntities;

	public class ErrorWin : XtraForm
	{
		/// <summary>
		/// Exception data from the caller. The memo boxes, the log and the mail body all read
		/// ex.Exception, so it must be non-null before the form loads.
		/// </summary>
		private readonly ThreadExceptionEventArgs ex;
		/// <summary>
		/// Created anew on each SendMessage call. Host is the only client setting this code
		/// changes.
		/// </summary>
		private SmtpClient obj = null;
		/// <summary>
		/// Holds the log path after SendMessage finds that file. Otherwise it stays empty.
		/// </summary>
		private string strEmailAttachment = "";
		/// <summary>
		/// Printed under CUSTOMER in the mail body. It also becomes the From address when no sender
		/// email is configured.
		/// </summary>
		private string customerName = "";
		/// <summary>
		/// Printed under EMAIL in the mail body.
		/// </summary>
		private string email = "";

		private System.ComponentModel.IContainer components = null;
		private DevExpress.XtraEditors.MemoEdit txtSource;
		private DevExpress.XtraEditors.MemoEdit txtTarget;
		private DevExpress.XtraEditors.MemoEdit txtMessage;
		private DevExpress.XtraEditors.MemoEdit txtStack;
		private DevExpress.XtraEditors.TextEdit txtSMTPServer;
		private DevExpress.XtraEditors.LabelControl labelControl1;
		private DevExpress.XtraEditors.LabelControl labelControl2;
		private DevExpress.XtraEditors.LabelControl labelControl3;
		private DevExpress.XtraEditors.LabelControl labelControl4;
		private DevExpress.XtraEditors.LabelControl labelControl5;
		private DevExpress.XtraEditors.SimpleButton btnClose;
		private DevExpress.XtraEditors.SimpleButton btnEmail;
		private DevExpress.XtraEditors.MemoEdit txtComments;
		private DevExpress.XtraEditors.LabelControl labelControl6;

		/// <summary>
		/// This overload leaves the GlobalProcs settings as they are, and the reply email stays
		/// empty.
		/// </summary>
		public ErrorWin(ThreadExceptionEventArgs exData, string name)
		{
			//
			// Required for Windows Form Designer support
			//
			InitializeComponent();

			ex = exData;
			customerName = name;
		}

		/// <summary>
		/// Stores the same exception and name as the short overload, then sets the GlobalProcs
		/// fields that Load and SendMessage read.
		/// </summary>
		public ErrorWin(ThreadExceptionEventArgs exData, string name
			, string smtpServer, string employee, string senderEmail, string appName, string email)
		{

			//
			// Required for Windows Form Designer support
			//
			InitializeComponent();

			ex = exData;
			customerName = name;

			// These are shared globals that SendMessage reads later, so this overwrites them for
			// any other reader too.
			GlobalProcs.gstrSMTPServer = smtpServer;
			GlobalProcs.gstrEmployee = employee;
			GlobalProcs.gstrSenderEmail = senderEmail;
			GlobalProcs.gstrAppName = appName;
			this.email = senderEmail;
		}

		private void ErrorWin_Load(object sender, EventArgs e)
		{
			// populate controls
			this.Text = string.Format("Error in {0}", Environment.MachineName);
			// The memo boxes get the raw exception values. The log and the mail build their own
			// labelled text from the same values.
			txtMessage.Text = ex.Exception.Message;
			txtStack.Text = ex.Exception.StackTrace;
			txtSource.Text = ex.Exception.Source;
			txtTarget.Text = ex.Exception.TargetSite.ToString();

			// The email button starts hidden and appears only when an SMTP server is configured.
			if ( GlobalProcs.gstrSMTPServer.Trim() != string.Empty)
			{
				// This box only displays the setting. SendMessage reads
				// GlobalProcs.gstrSMTPServer, not the box's text.
				txtSMTPServer.Text = GlobalProcs.gstrSMTPServer.Trim();
				btnEmail.Visible = true;
			}

			StringBuilder sb = new StringBuilder();

			// The log entry has the timestamp and employee on its first line, then one labelled
			// line each for message, stack, source and target.
			sb.Append(DateTime.Now + " " + GlobalProcs.gstrEmployee + Environment.NewLine);
			sb.Append("Message: " + ex.Exception.Message + Environment.NewLine);
			sb.Append("Stack:   " + ex.Exception.StackTrace + Environment.NewLine);
			sb.Append("Source:  " + ex.Exception.Source + Environment.NewLine);
			sb.Append("Target:  " + ex.Exception.TargetSite + Environment.NewLine);

			// The error is logged every time the dialog loads, whether or not the user sends the
			// report.
			Utils.WriteLog(sb.ToString());

			sb.Length = 0;
		}
		/// <summary>
		/// Closes without sending anything. Load has already written the log entry by this point.
		/// </summary>
		private void btnClose_Click(object sender, System.EventArgs e)
		{
			Dispose(true);
			this.Close();
		}

		private void btnEmail_Click(object sender, System.EventArgs e)
		{
			// Any exception from SendMessage is shown and the dialog stays open, so the user can
			// retry. The cursor is reset on both paths.
			try 
			{
				// The wait cursor covers the synchronous send, which blocks the UI thread until
				// SMTP finishes or fails.
				this.Cursor = Cursors.WaitCursor;
				SendMessage();
                this.Cursor = Cursors.Default;
				MessageBox.Show("Your message was sent successfully.", "Message Sent", MessageBoxButtons.OK, MessageBoxIcon.Asterisk);
                // Reached only when SendMessage returned without throwing.
                this.Close();
			}
			catch (Exception ex) 
			{
                this.Cursor = Cursors.Default;
                MessageBox.Show(ex.Message, "Email Error", MessageBoxButtons.OK, MessageBoxIcon.Asterisk);
			}		
		}
		private void SendMessage()
		{
			//
			// Send an e-mail helper method.
			//
			obj = new SmtpClient();
			// An empty or blank server setting falls back to the default host.
			if (GlobalProcs.gstrSMTPServer.Trim() == string.Empty)
				obj.Host = "mail.bigpond.com";
			else
				obj.Host = GlobalProcs.gstrSMTPServer;

			string strSender;
			// Without a configured sender, customerName is used as the From address, so it must
			// parse as an email address. Otherwise MailAddress throws.
			if ( GlobalProcs.gstrSenderEmail.Trim() == string.Empty)
				strSender = customerName;
			else
				strSender = GlobalProcs.gstrSenderEmail;

			// The application name is the display name on the From address.
			MailAddress FromAddress = new MailAddress(strSender, 
				GlobalProcs.gstrAppName);
			// Fixed recipient, so every report goes to this one address.
			MailAddress ToAddress = new MailAddress("support@vendor.example");
			MailMessage mail = new MailMessage(FromAddress, ToAddress);
			// For example, if gstrAppName is Sales, the subject reads "Software Error in Sales".
			mail.Subject = string.Format("Software Error in {0}", GlobalProcs.gstrAppName);

			// attach the log file if present
			if ( File.Exists("C:\\BrideRa.log") )
			{
				// The path is fixed, and the log is attached only if it exists at send time.
				strEmailAttachment = "C:\\BrideRa.log"; 

				mail.Attachments.Add(new Attachment(strEmailAttachment));
			}

			// Each step below appends a label line, a value line and a blank line to the body
			// built so far.
			mail.Body = string.Format("--- START OF ERROR MESSAGE ---{0}{0}", Environment.NewLine);

			// insert customer name
			mail.Body = string.Format("{0}CUSTOMER{1}{2}{1}{1}", mail.Body, Environment.NewLine, customerName);

			// insert email address to reply
			mail.Body = string.Format("{0}EMAIL{1}{2}{1}{1}", mail.Body, Environment.NewLine, email);

			mail.Body = string.Format("{0}MACHINE{1}{2}{1}{1}", mail.Body, Environment.NewLine, Environment.MachineName);
			mail.Body = string.Format("{0}USER NAME{1}{2}{1}{1}", mail.Body, Environment.NewLine, Environment.UserName);
			mail.Body = string.Format("{0}USER DOMAIN NAME{1}{2}{1}{1}", mail.Body, Environment.NewLine, Environment.UserDomainName);

			// get current module name
			Module mdl = System.Reflection.Assembly.GetExecutingAssembly().GetModules()[0];
			// Reports the name of the executing assembly's first module, not the name of a form.
			mail.Body = string.Format("{0}MODULE{1}{2}{1}{1}", mail.Body, Environment.NewLine, mdl.Name);

			// get owned form names
			foreach (Form frm in this.OwnedForms)
			{
				// Owned form names get no heading line, just the name followed by a blank line
				// each. With no owned forms, nothing is added.
				mail.Body = string.Format("{0}{2}{1}{1}", mail.Body, Environment.NewLine, frm.Name);
			}
			// The text is trimmed, so an untouched box still sends its preset prompt "Please enter
			// comments here ...".
			mail.Body = string.Format("{0}COMMENTS{1}{2}{1}{1}", mail.Body, Environment.NewLine, txtComments.Text.Trim());
			mail.Body = string.Format("{0}SOURCE{1}{2}{1}{1}", mail.Body, Environment.NewLine, ex.Exception.Source);
			mail.Body = string.Format("{0}VERSION{1}{2}{1}{1}", mail.Body, Environment.NewLine, Application.ProductVersion);
			mail.Body = string.Format("{0}TARGET{1}{2}{1}{1}", mail.Body, Environment.NewLine, ex.Exception.TargetSite);
			// A null inner exception formats as an empty value line.
			mail.Body = string.Format("{0}INNER EXCEPTION{1}{2}{1}{1}", mail.Body, Environment.NewLine, ex.Exception.InnerException);
			mail.Body = string.Format("{0}MESSAGE{1}{2}{1}{1}", mail.Body, Environment.NewLine, ex.Exception.Message);
			// Stack gets one extra blank line after it, unlike the other sections.
			mail.Body = string.Format("{0}STACK{1}{2}{1}{1}{1}", mail.Body, Environment.NewLine, ex.Exception.StackTrace);
			mail.Body = string.Format("{0}O/S{1}{2}{1}{1}", mail.Body, Environment.NewLine, Environment.OSVersion);
			mail.Body = string.Format("{0}CLR{1}{2}{1}{1}", mail.Body, Environment.NewLine, Environment.Version);
			mail.Body = string.Format("{0}Command Line{1}{2}{1}{1}", mail.Body, Environment.NewLine, Environment.CommandLine);
			// Whole minutes since the system started, truncated; for example, 5,400,000 ms gives
			// 5400 s, which gives 90.
			mail.Body = string.Format("{0}Running Time{1}{2}{1}{1}", mail.Body, Environment.NewLine, (Environment.TickCount / 1000) / 60);
			mail.Body = string.Format("{0}CURRRENT DIR{1}{2}{1}{1}", mail.Body, Environment.NewLine, Environment.CurrentDirectory);
			mail.Body = string.Format("{0}ShutDown Started?{1}{2}{1}{1}", mail.Body, Environment.NewLine, Environment.HasShutdownStarted);
			mail.Body = string.Format("{0}# of CPUs{1}{2}{1}{1}", mail.Body, Environment.NewLine, Environment.ProcessorCount);
			mail.Body = string.Format("{0}System Directory:{1}{2}{1}{1}", mail.Body, Environment.NewLine, Environment.SystemDirectory);
			mail.Body = string.Format("{0}User Interactive Mode?{1}{2}{1}{1}", mail.Body, Environment.NewLine, Environment.UserInteractive);
			mail.Body = string.Format("{0}CLR Version{1}{2}{1}{1}", mail.Body, Environment.NewLine, Environment.Version);
			// The working set is reported in bytes.
			mail.Body = string.Format("{0}Working Set (Memory){1}{2}{1}{1}", mail.Body, Environment.NewLine, Environment.WorkingSet);
			// The end marker has no trailing newline.
			mail.Body = string.Format("{0}--- END OF MESSAGE ---", mail.Body);

			// send email
			try 
			{
				// Only recipient failures are handled here; any other SMTP or address error
				// propagates to btnEmail_Click.
				obj.Send(mail);
			}
			catch (SmtpFailedRecipientsException ex)
			{
				// After this message SendMessage returns normally, so btnEmail_Click still shows
				// its success box and closes the dialog.
				MessageBox.Show(ex.FailedRecipient + " - " + ex.GetBaseException());
			}
			finally
			{
				// Disposing the message also disposes its attachments, which releases the handle
				// on the log file.
				mail.Dispose();
			}
		}

		/// <summary>
		/// On explicit disposal, this releases the designer container first, then the base form
		/// does its own cleanup.
		/// </summary>
		protected override void Dispose( bool disposing )
		{
			if( disposing )
			{
				if(components != null)
				{
					components.Dispose();
				}
			}
			base.Dispose( disposing );
		}

		#region Windows Form Designer generated code
		/// <summary>
		/// Required method for Designer support - do not modify
		/// the contents of this method with the code editor.
		/// </summary>
		private void InitializeComponent()
		{
			txtSource = new DevExpress.XtraEditors.MemoEdit();
			txtTarget = new DevExpress.XtraEditors.MemoEdit();
			txtMessage = new DevExpress.XtraEditors.MemoEdit();
			txtStack = new DevExpress.XtraEditors.MemoEdit();
			txtSMTPServer = new DevExpress.XtraEditors.TextEdit();
			labelControl1 = new DevExpress.XtraEditors.LabelControl();
			labelControl2 = new DevExpress.XtraEditors.LabelControl();
			labelControl3 = new DevExpress.XtraEditors.LabelControl();
			labelControl4 = new DevExpress.XtraEditors.LabelControl();
			labelControl5 = new DevExpress.XtraEditors.LabelControl();
			btnClose = new DevExpress.XtraEditors.SimpleButton();
			btnEmail = new DevExpress.XtraEditors.SimpleButton();
			txtComments = new DevExpress.XtraEditors.MemoEdit();
			labelControl6 = new DevExpress.XtraEditors.LabelControl();
			((System.ComponentModel.ISupportInitialize)(txtSource.Properties)).BeginInit();
			((System.ComponentModel.ISupportInitialize)(txtTarget.Properties)).BeginInit();
			((System.ComponentModel.ISupportInitialize)(txtMessage.Properties)).BeginInit();
			((System.ComponentModel.ISupportInitialize)(txtStack.Properties)).BeginInit();
			((System.ComponentModel.ISupportInitialize)(txtSMTPServer.Properties)).BeginInit();
			((System.ComponentModel.ISupportInitialize)(txtComments.Properties)).BeginInit();
			SuspendLayout();
			// 
			// txtSource
			// 
			txtSource.Anchor = ((System.Windows.Forms.AnchorStyles)(((System.Windows.Forms.AnchorStyles.Top | System.Windows.Forms.AnchorStyles.Left) | System.Windows.Forms.AnchorStyles.Right)));
			txtSource.Location = new System.Drawing.Point(60, 10);
			txtSource.Name = "txtSource";
			txtSource.Size = new System.Drawing.Size(626, 28);
			txtSource.TabIndex = 24;
			// 
			// txtTarget
			// 
			txtTarget.Anchor = ((System.Windows.Forms.AnchorStyles)(((System.Windows.Forms.AnchorStyles.Top | System.Windows.Forms.AnchorStyles.Left) | System.Windows.Forms.AnchorStyles.Right)));
			txtTarget.Location = new System.Drawing.Point(60, 42);
			txtTarget.Name = "txtTarget";
			txtTarget.Size = new System.Drawing.Size(626, 25);
			txtTarget.TabIndex = 24;
			// 
			// txtMessage
			// 
			txtMessage.Anchor = ((System.Windows.Forms.AnchorStyles)(((System.Windows.Forms.AnchorStyles.Top | System.Windows.Forms.AnchorStyles.Left) | System.Windows.Forms.AnchorStyles.Right)));
			txtMessage.Location = new System.Drawing.Point(60, 72);
			txtMessage.Name = "txtMessage";
			txtMessage.Size = new System.Drawing.Size(626, 49);
			txtMessage.TabIndex = 24;
			// 
			// txtStack
			// 
			txtStack.Anchor = ((System.Windows.Forms.AnchorStyles)((((System.Windows.Forms.AnchorStyles.Top | System.Windows.Forms.AnchorStyles.Bottom) | System.Windows.Forms.AnchorStyles.Left) | System.Windows.Forms.AnchorStyles.Right)));
			txtStack.Location = new System.Drawing.Point(60, 125);
			txtStack.Name = "txtStack";
			txtStack.Size = new System.Drawing.Size(626, 192);
			txtStack.TabIndex = 24;
			// 
			// txtSMTPServer
			// 
			txtSMTPServer.Anchor = ((System.Windows.Forms.AnchorStyles)(((System.Windows.Forms.AnchorStyles.Bottom | System.Windows.Forms.AnchorStyles.Left) | System.Windows.Forms.AnchorStyles.Right)));
			txtSMTPServer.EditValue = "mail.bigpond.com";
			txtSMTPServer.Location = new System.Drawing.Point(135, 394);
			txtSMTPServer.Name = "txtSMTPServer";
			txtSMTPServer.Size = new System.Drawing.Size(551, 20);
			txtSMTPServer.TabIndex = 25;
			// 
			// labelControl1
			// 
			labelControl1.Location = new System.Drawing.Point(19, 8);
			labelControl1.Name = "labelControl1";
			labelControl1.Size = new System.Drawing.Size(37, 13);
			labelControl1.TabIndex = 26;
			labelControl1.Text = "Source:";
			// 
			// labelControl2
			// 
			labelControl2.Location = new System.Drawing.Point(20, 41);
			labelControl2.Name = "labelControl2";
			labelControl2.Size = new System.Drawing.Size(36, 13);
			labelControl2.TabIndex = 26;
			labelControl2.Text = "Target:";
			// 
			// labelControl3
			// 
			labelControl3.Location = new System.Drawing.Point(26, 130);
			labelControl3.Name = "labelControl3";
			labelControl3.Size = new System.Drawing.Size(30, 13);
			labelControl3.TabIndex = 26;
			labelControl3.Text = "Stack:";
			// 
			// labelControl4
			// 
			labelControl4.Location = new System.Drawing.Point(10, 71);
			labelControl4.Name = "labelControl4";
			labelControl4.Size = new System.Drawing.Size(46, 13);
			labelControl4.TabIndex = 26;
			labelControl4.Text = "Message:";
			// 
			// labelControl5
			// 
			labelControl5.Anchor = ((System.Windows.Forms.AnchorStyles)((System.Windows.Forms.AnchorStyles.Bottom | System.Windows.Forms.AnchorStyles.Left)));
			labelControl5.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far;
			labelControl5.Appearance.TextOptions.WordWrap = DevExpress.Utils.WordWrap.Wrap;
			labelControl5.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None;
			labelControl5.Location = new System.Drawing.Point(60, 394);
			labelControl5.Name = "labelControl5";
			labelControl5.Size = new System.Drawing.Size(71, 18);
			labelControl5.TabIndex = 26;
			labelControl5.Text = "Email Server:";
			// 
			// btnClose
			// 
			btnClose.Anchor = System.Windows.Forms.AnchorStyles.Bottom;
			btnClose.Appearance.BackColor = System.Drawing.Color.White;
			btnClose.Appearance.BackColor2 = System.Drawing.Color.Crimson;
			btnClose.Appearance.Options.UseBackColor = true;
			btnClose.Location = new System.Drawing.Point(481, 422);
			btnClose.LookAndFeel.Style = DevExpress.LookAndFeel.LookAndFeelStyle.Office2003;
			btnClose.LookAndFeel.UseDefaultLookAndFeel = false;
			btnClose.Name = "btnClose";
			btnClose.Size = new System.Drawing.Size(77, 35);
			btnClose.TabIndex = 28;
			btnClose.Text = "&Close";
			btnClose.Click += new System.EventHandler(btnClose_Click);
			// 
			// btnEmail
			// 
			btnEmail.Anchor = System.Windows.Forms.AnchorStyles.Bottom;
			btnEmail.Location = new System.Drawing.Point(168, 422);
			btnEmail.LookAndFeel.Style = DevExpress.LookAndFeel.LookAndFeelStyle.Office2003;
			btnEmail.LookAndFeel.UseDefaultLookAndFeel = false;
			btnEmail.Name = "btnEmail";
			btnEmail.Size = new System.Drawing.Size(159, 35);
			btnEmail.TabIndex = 27;
			btnEmail.Text = "Email Error to Tech Support";
			btnEmail.Visible = false;
			btnEmail.Click += new System.EventHandler(btnEmail_Click);
			// 
			// txtComments
			// 
			txtComments.Anchor = ((System.Windows.Forms.AnchorStyles)(((System.Windows.Forms.AnchorStyles.Bottom | System.Windows.Forms.AnchorStyles.Left) | System.Windows.Forms.AnchorStyles.Right)));
			txtComments.EditValue = "Please enter comments here ...";
			txtComments.Location = new System.Drawing.Point(60, 323);
			txtComments.Name = "txtComments";
			txtComments.Size = new System.Drawing.Size(626, 65);
			txtComments.TabIndex = 24;
			// 
			// labelControl6
			// 
			labelControl6.Anchor = ((System.Windows.Forms.AnchorStyles)((System.Windows.Forms.AnchorStyles.Bottom | System.Windows.Forms.AnchorStyles.Left)));
			labelControl6.Location = new System.Drawing.Point(2, 326);
			labelControl6.Name = "labelControl6";
			labelControl6.Size = new System.Drawing.Size(54, 13);
			labelControl6.TabIndex = 26;
			labelControl6.Text = "Comments:";
			// 
			// ErrorWin
			// 
			AutoScaleDimensions = new System.Drawing.SizeF(6F, 13F);
			AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font;
			ClientSize = new System.Drawing.Size(691, 467);
			Controls.Add(btnClose);
			Controls.Add(btnEmail);
			Controls.Add(labelControl4);
			Controls.Add(labelControl5);
			Controls.Add(labelControl6);
			Controls.Add(labelControl3);
			Controls.Add(labelControl2);
			Controls.Add(labelControl1);
			Controls.Add(txtSMTPServer);
			Controls.Add(txtStack);
			Controls.Add(txtComments);
			Controls.Add(txtMessage);
			Controls.Add(txtTarget);
			Controls.Add(txtSource);
			Name = "ErrorWin";
			Text = "Error in ";
			Load += new System.EventHandler(ErrorWin_Load);
			((System.ComponentModel.ISupportInitialize)(txtSource.Properties)).EndInit();
			((System.ComponentModel.ISupportInitialize)(txtTarget.Properties)).EndInit();
			((System.ComponentModel.ISupportInitialize)(txtMessage.Properties)).EndInit();
			((System.ComponentModel.ISupportInitialize)(txtStack.Properties)).EndInit();
			((System.ComponentModel.ISupportInitialize)(txtSMTPServer.Properties)).EndInit();
			((System.ComponentModel.ISupportInitialize)(txtComments.Properties)).EndInit();
			ResumeLayout(false);
			PerformLayout();

		}
		#endregion
	}
}

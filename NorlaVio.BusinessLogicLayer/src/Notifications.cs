/*
 * Exposes notification records from the data access layer and sends them as SMS or email. The
 * query and delete methods pass straight through, and Save picks Update or Insert by looking the
 * ID up first. Each send method builds the outgoing message from the notification's address and
 * text. After a send that does not fail, it stamps a reference, clears the response, sets the send
 * time and calls Save, so a sent notification is written back to storage. The SendEmail overload
 * without server arguments runs SendEmailOnThread on a worker thread and blocks until it finishes.
 */
using System;
using System.Collections.Generic;
using System.Text;
using System.ComponentModel;
using System.Data;
using System.IO;
using System.Web;
using System.Web.Security;
using System.Web.UI;
using System.Web.UI.WebControls;
using System.Web.UI.WebControls.WebParts;
using System.Web.UI.HtmlControls;
using System.Net;
using NorlaVio.BusinessEntities;
using NorlaVio.DataAccessLayer;

namespace NorlaVio.BusinessLogicLayer
{
    public class Notifications
    {
        public static List<Notification> Find()
        {
            return NorlaVio.DataAccessLayer.Notifications.SelectAll();
        }

        public static Notification FindByID(int ID)
        {
            return NorlaVio.DataAccessLayer.Notifications.SelectById(ID);
        }

        /// <summary>
        /// The FindBy overloads differ only in whether an operator string and a sort field are
        /// passed, and each forwards its arguments unchanged to the matching SelectBy.
        /// </summary>
        public static List<Notification> FindBy(Constants.NotificationFields fieldName, object value)
        {
            return NorlaVio.DataAccessLayer.Notifications.SelectBy(fieldName, value);
        }

        public static List<Notification> FindBy(Constants.NotificationFields fieldName, string operatorType, object value)
        {
            return NorlaVio.DataAccessLayer.Notifications.SelectBy(fieldName, operatorType, value);
        }

        public static List<Notification> FindBy(Constants.NotificationFields fieldName, object value, Constants.NotificationFields sortField)
        {
            return NorlaVio.DataAccessLayer.Notifications.SelectBy(fieldName, value, sortField);
        }

        public static List<Notification> FindBy(Constants.NotificationFields fieldName, string operatorType, object value, Constants.NotificationFields sortField)
        {
            return NorlaVio.DataAccessLayer.Notifications.SelectBy(fieldName, operatorType, value, sortField);
        }

        /// <summary>
        /// Returns whatever Update or Insert returns. The notification is passed by ref so that
        /// anything Insert assigns to its ref parameter reaches the caller's variable.
        /// </summary>
        public static bool Save(ref Notification notification)
        {
            bool result = false;
            // An ID with no stored row leads to Insert, and a found row leads to Update.
            if (NorlaVio.DataAccessLayer.Notifications.SelectById(notification.ID) != null)
            {
                result = NorlaVio.DataAccessLayer.Notifications.Update(notification);
            }
            else
            {
                result = NorlaVio.DataAccessLayer.Notifications.Insert(ref notification);
            }
            return result;
        }

        public static bool Delete(Notification notification)
        {
            return NorlaVio.DataAccessLayer.Notifications.Delete(notification);
        }

        //Added for SMS function
        public static bool SendSMSViaGateway(string smsurl, string username, string password, string originator, string campaign, Notification sms)
        {
            // Posts the notification to an HTTP SMS gateway as a form body, then stamps and saves
            // the notification once the gateway answers without an exception. Only the message
            // text is URL-encoded, and the other values are appended to the body as given.
            UTF8Encoding encoding = new UTF8Encoding();
            string postData = "USER_NAME=" + username;
            postData += ("&PASSWORD=" + password);
            postData += ("&ORIGINATOR=" + originator);
            postData += ("&RECIPIENT=" + sms.NotificationAddress);
            // The reference posted here is the one the notification holds on entry, and a new
            // reference is assigned only after the post succeeds.
            postData += ("&REFERENCE=" + sms.NotificationReference);
            postData += ("&MESSAGE_TEXT=" + HttpUtility.UrlEncode(sms.Message));
            postData += "&PROVIDER=default";
            postData += ("&CAMPAIGN=" + campaign);

            // A message longer than 160 characters gets CONCATENATE=1, while one of exactly 160
            // characters is sent without it.
            if (sms.Message.Length > 160)
            {
                postData += "&CONCATENATE=" + 1;
            }

            //dim the sending buffer     
            byte[] data = encoding.GetBytes(postData);

            try
            {
                //connection string
                HttpWebRequest request = (HttpWebRequest)WebRequest.Create(smsurl);

                //prepare for connection
                request.Method = "POST";
                request.ContentType = "application/x-www-form-urlencoded";
                // ContentLength is the UTF-8 byte count, not the character count, so non-ASCII
                // text still matches the bytes written below.
                request.ContentLength = data.Length;

                //attempt to connect and send message
                Stream stream = request.GetRequestStream();
                stream.Write(data, 0, data.Length);
                // Closing the request stream completes the body before GetResponse is called.
                stream.Close();

                //retrieve the response headers 
                HttpWebResponse response = (HttpWebResponse)request.GetResponse();

                //open the stream and the response into the string to be retreived for showing
                using (StreamReader loReader = new StreamReader(response.GetResponseStream()))
                {
                    // The reply body is read to the end but not examined. A non-success HTTP
                    // status already makes GetResponse throw a WebException, which the catch turns
                    // into false.
                    string lcHtml = loReader.ReadToEnd();
                }
            }
            catch
            {
                // Any failure while creating, sending or reading the request returns false before
                // the notification is changed or saved.
                return false;
            }

            // The new reference is the year, month, day, minute and second, none zero-padded and
            // with no hour, followed by the recipient address. With minute 5 and second 9, for
            // example, those two parts add 59.
            sms.NotificationReference = DateTime.Now.Year.ToString() + DateTime.Now.Month + DateTime.Now.Day + DateTime.Now.Minute + DateTime.Now.Second + sms.NotificationAddress;
            sms.NotificationResponse = string.Empty;
            sms.NotificationDateTime = DateTime.Now;
            //update the database
            Save(ref sms);

            return true;
        }

        /// <summary>
        /// Sends the message text as an email with an empty subject to an address built from the
        /// notification's number and a fixed gateway domain.
        /// </summary>
        public static bool SendSMSViaEmail(string SMTPServer, string senderEmail, Notification sms)
        {
            //attempt to send the message via the internet
            System.Net.Mail.SmtpClient SMTPSend = new System.Net.Mail.SmtpClient();

            // Only an empty string falls back to the fixed default server, so a null argument is
            // passed on to Host unchanged.
            if (SMTPServer == string.Empty)
            {
                SMTPServer = "mail.bigpond.com"; //assume bigpong is going to be the ISP if you give no server
            }
            SMTPSend.Host = SMTPServer;

            string senderALias;
            if (senderEmail == string.Empty)
            {
                senderALias = "norlavio@vendor.example";
            }
            else
            {
                senderALias = senderEmail;
            }
            System.Net.Mail.MailAddress from = new System.Net.Mail.MailAddress(senderALias, "NorlaVio");
            System.Net.Mail.MailAddress to = new System.Net.Mail.MailAddress(sms.NotificationAddress + "-SMS_ACCOUNT@sms.insermo.com");
            System.Net.Mail.MailMessage SingleMailMessage = new System.Net.Mail.MailMessage(from, to);
            SingleMailMessage.Subject = "";
            SingleMailMessage.Body = sms.Message;

            try
            {
                SMTPSend.Send(SingleMailMessage);
                // The reference is stamped and the record saved only after Send returns.
                sms.NotificationReference = DateTime.Now.Year.ToString() + DateTime.Now.Month + DateTime.Now.Day + DateTime.Now.Minute + DateTime.Now.Second + sms.NotificationAddress;
                sms.NotificationResponse = string.Empty;
                sms.NotificationDateTime = DateTime.Now;
                //update the database
                Save(ref sms);
            }
            catch (System.Net.Mail.SmtpFailedRecipientsException badRecip)
            {
                // Only a failed-recipients exception is turned into false, and any other exception
                // from Send or Save propagates to the caller.
                return false;
            }

            return true;
        }

        /// <summary>
        /// Sends the notification as email with the given subject and optional attachment, using
        /// the server and sender passed in, or fixed defaults when they are empty.
        /// </summary>
        public static bool SendEmail(string SMTPServer, string senderEmail, Notification email, string subject, System.Net.Mail.Attachment attach)
        {
            string senderALias;
            //attempt to send the message via the internet
            System.Net.Mail.SmtpClient SMTPSend = new System.Net.Mail.SmtpClient();

            if (SMTPServer == string.Empty)
            {
                SMTPServer = "mail.bigpond.com"; //assume bigpong is going to be the ISP if you give no server
            }
            SMTPSend.Host = SMTPServer;

            if (senderEmail == string.Empty)
            {
                senderALias = "norlavio@vendor.example";
            }
            else
            {
                senderALias = senderEmail;
            }

            System.Net.Mail.MailMessage SingleMailMessage = new System.Net.Mail.MailMessage();
            System.Net.Mail.MailAddress from = new System.Net.Mail.MailAddress(senderALias, "NorlaVio");
            // A single address is added as the To address; a list containing ';' goes to Bcc below.
            if (!email.NotificationAddress.Contains(";"))
            {
                SingleMailMessage.To.Add(new System.Net.Mail.MailAddress(email.NotificationAddress));
            }
            if (email.NotificationAddress.Contains(";"))
            {
                SingleMailMessage.From = from;
                SingleMailMessage.Sender = from;

                // Each part of the ';' list becomes a Bcc recipient, so recipients do not see each
                // other, and the message then has no To address.
                foreach (string strEmail in email.NotificationAddress.Split(';'))
                {
                    SingleMailMessage.Bcc.Add(strEmail);
                }
                //Add in BCC for Email Option
                if (!string.IsNullOrEmpty(GlobalVars.gstrBCCEmail))
                {
                    // The global Bcc copy is added only for a multi-address list, so a
                    // single-address email is sent without it.
                    SingleMailMessage.Bcc.Add(GlobalVars.gstrBCCEmail);
                }
            }
            else
            {
                SingleMailMessage.From = from;
                SingleMailMessage.Sender = from;
            }

            SingleMailMessage.Subject = subject;
            SingleMailMessage.Body = email.Message;

            //if we have an attachment
            if (attach != null)
            {
                SingleMailMessage.Attachments.Add(attach);
            }

            try
            {
                SMTPSend.Send(SingleMailMessage);
                // A reference the caller has already set is kept, and only an empty one is
                // replaced; unlike the SMS paths, the address is not appended.
                if (email.NotificationReference == string.Empty)
                {
                    email.NotificationReference = DateTime.Now.Year.ToString() + DateTime.Now.Month + DateTime.Now.Day + DateTime.Now.Minute + DateTime.Now.Second;
                }
                email.NotificationResponse = string.Empty;
                email.NotificationDateTime = DateTime.Now;
                //update the database
                Save(ref email);
            }
            catch (System.Net.Mail.SmtpFailedRecipientsException badRecip)
            {
                // As in the SMS-via-email path, only failed-recipients errors become false.
                return false;
            }
            return true;
        }

        /// <summary>
        /// Runs the send on a background worker and waits for it, so the result tells callers
        /// whether the send succeeded.
        /// </summary>
        public static bool SendEmail(Notification email, string subject, System.Net.Mail.Attachment attach)
        {
            //attempt to send the message via the internet
            bool result = false;
            // A null or empty address returns false without starting a worker.
            if (!string.IsNullOrEmpty(email.NotificationAddress))
            {
                BackgroundWorker sendEmail = new BackgroundWorker();
                sendEmail.WorkerReportsProgress = true;
                // The event starts unset. The finally block sets it whether the send returns or
                // throws, so an exception cannot leave the WaitOne below waiting.
                System.Threading.ManualResetEvent done = new System.Threading.ManualResetEvent(false);
                sendEmail.DoWork += (o, args) =>
                {
                    try
                    {
                        // result is a captured local, written on the worker thread and read by the
                        // caller only after the event is set.
                        result = SendEmailOnThread(email, subject, attach);
                    }
                    finally
                    {
                        done.Set();
                    }
                };
                // Exceptions thrown inside DoWork are captured by the worker, not rethrown here,
                // so a send that throws returns false.
                sendEmail.RunWorkerAsync(); //this will kick off the operation what ever it is, it runs in a new thread
                done.WaitOne(); //the result is read only once the worker has set it
            }
            return result;
        }

        /// <summary>
        /// Sends the email using the SMTP server, sender address and Bcc copy read from Comms_Prefs
        /// instead of arguments, and is the method the worker in SendEmail runs.
        /// </summary>
        public static bool SendEmailOnThread(Notification email, string subject, System.Net.Mail.Attachment attach)
        {
            string senderALias;
            if (!string.IsNullOrEmpty(email.NotificationAddress))
            {
                //attempt to send the message via the internet
                System.Net.Mail.SmtpClient SMTPSend = new System.Net.Mail.SmtpClient();

                SMTPSend.Host = Comms_Prefs.GetField(Constants.Comms_PrefFields.SMTPServer).ToString();
                senderALias = Comms_Prefs.GetField(Constants.Comms_PrefFields.SenderEmail).ToString();

                System.Net.Mail.MailAddress from = new System.Net.Mail.MailAddress(senderALias, "NorlaVio");
                System.Net.Mail.MailMessage SingleMailMessage = new System.Net.Mail.MailMessage();

                // A ';' list puts every part on CC, so recipients see each other, unlike the Bcc
                // used by the overload with explicit server values.
                if (email.NotificationAddress.Contains(";"))
                {
                    SingleMailMessage.From = from;
                    SingleMailMessage.Sender = from;

                    foreach (string strEmail in email.NotificationAddress.Split(';'))
                    {
                        SingleMailMessage.CC.Add(strEmail);
                    }
                }
                else
                {
                    System.Net.Mail.MailAddress to = new System.Net.Mail.MailAddress(email.NotificationAddress);
                    // The message built above is replaced here by one that already carries From
                    // and To, which is why From and Sender are set only in the list branch.
                    SingleMailMessage = new System.Net.Mail.MailMessage(from, to);
                }

                SingleMailMessage.Subject = subject;
                SingleMailMessage.Body = email.Message;

                //Add in BCC for Email Option
                if (!string.IsNullOrEmpty(Comms_Prefs.GetField(Constants.Comms_PrefFields.BCCEmail).ToString()))
                {
                    // Unlike the explicit-server overload, the configured Bcc copy is added for
                    // single and multiple addresses alike.
                    SingleMailMessage.Bcc.Add(Comms_Prefs.GetField(Constants.Comms_PrefFields.BCCEmail).ToString());
                }

                //if we have an attachment
                if (attach != null)
                {
                    SingleMailMessage.Attachments.Add(attach);
                }

                try
                {
                    SMTPSend.Send(SingleMailMessage);
                    if (email.NotificationReference == string.Empty)
                    {
                        email.NotificationReference = DateTime.Now.Year.ToString() + DateTime.Now.Month + DateTime.Now.Day + DateTime.Now.Minute + DateTime.Now.Second;
                    }
                    email.NotificationResponse = string.Empty;
                    email.NotificationDateTime = DateTime.Now;
                    //update the database
                    Save(ref email);
                }
                catch (System.Net.Mail.SmtpFailedRecipientsException badRecip)
                {
                    return false;
                }
                return true;
            }
            // An empty or null address returns false without sending or saving.
            return false;
        }
    }
}

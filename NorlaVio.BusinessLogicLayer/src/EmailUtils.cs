/*
 * Sends one plain-text e-mail. It reads the SMTP host, sender address and optional blind-copy
 * address from the communications preferences, builds the message, attaches a file when a path is
 * given, and sends it synchronously.
 */
using System;
using System.Net.Mail;
using NorlaVio.BusinessEntities;

namespace NorlaVio.BusinessLogicLayer
{
    /// <summary>
    /// Plain e-mail with an optional attached file, sent through the SMTP server of the
    /// communications preferences.
    /// </summary>
    public class EmailUtils
    {
        public static void SendEmail(string address, string subject, string body, string attachmentPath)
        {
            // A new client is created for each call, and its host is the string form of the
            // preference value.
            SmtpClient SMTPSend = new SmtpClient();
            SMTPSend.Host = Comms_Prefs.GetField(Constants.Comms_PrefFields.SMTPServer).ToString();

            MailAddress from = new MailAddress(Comms_Prefs.GetField(Constants.Comms_PrefFields.SenderEmail).ToString(), "NorlaVio");
            // Disposing the message after Send returns or throws also releases any attached file.
            using (MailMessage message = new MailMessage(from, new MailAddress(address)))
            {
                message.Subject = subject;
                message.Body = body;

                string bcc = Comms_Prefs.GetField(Constants.Comms_PrefFields.BCCEmail).ToString();
                // An empty blind-copy preference adds no extra recipient.
                if (!String.IsNullOrEmpty(bcc))
                {
                    message.Bcc.Add(bcc);
                }
                if (!String.IsNullOrEmpty(attachmentPath))
                {
                    message.Attachments.Add(new Attachment(attachmentPath));
                }
                SMTPSend.Send(message);
            }
        }
    }
}

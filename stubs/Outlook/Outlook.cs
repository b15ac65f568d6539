// Stand-in for the Office interop assembly Microsoft.Office.Interop.Outlook: an in-process mail
// store (Inbox, Sent Items, Outbox, Calendar, Tasks). A mail item that is sent is moved to Sent Items
// and written out as a file (<My Documents>/Outlook/Sent Items/*.eml). There is no Outlook window:
// Display keeps a mail in Outbox and writes it out to <My Documents>/Outlook/Outbox/*.eml, as the mail
// the user would send; Save keeps an item in its folder. As in Outlook, an attachment is a copy of the file
// taken when it is attached; the written mail carries it as a MIME part.
using System;
using System.Collections;
using System.Collections.Generic;
using System.Globalization;
using System.IO;
using System.Reflection;
using System.Runtime.InteropServices;
using System.Text;

namespace Microsoft.Office.Interop.Outlook
{
    public enum OlItemType { olMailItem = 0, olAppointmentItem = 1, olContactItem = 2, olTaskItem = 3 }
    public enum OlDefaultFolders { olFolderDeletedItems = 3, olFolderOutbox = 4, olFolderSentMail = 5, olFolderInbox = 6, olFolderCalendar = 9, olFolderTasks = 13 }
    public enum OlBodyFormat { olFormatUnspecified = 0, olFormatPlain = 1, olFormatHTML = 2, olFormatRichText = 3 }
    public enum OlMeetingStatus { olNonMeeting = 0, olMeeting = 1 }

    public class Attachment
    {
        internal Attachment(string path) { PathName = path; FileName = System.IO.Path.GetFileName(path); Content = File.ReadAllBytes(path); }
        public string PathName { get; private set; }
        public string FileName { get; private set; }
        internal byte[] Content { get; private set; }
        public void SaveAsFile(string path) { File.WriteAllBytes(path, Content); }
    }

    public class Attachments : IEnumerable
    {
        private readonly List<Attachment> list = new List<Attachment>();
        public Attachment Add(object source)
        {
            string path = Convert.ToString(source);
            // A missing file raises FileNotFoundException here, unlike Outlook, which raises a
            // COMException.
            if (!File.Exists(path)) throw new FileNotFoundException("Cannot add the attachment.", path);
            Attachment a = new Attachment(path);
            list.Add(a);
            return a;
        }
        public IEnumerator GetEnumerator() { return list.GetEnumerator(); }
    }

    public class Recipient
    {
        internal Recipient(string name) { Address = name; }
        internal string Address { get; private set; }
    }

    public class Recipients : IEnumerable
    {
        private readonly List<Recipient> list = new List<Recipient>();
        internal int Count { get { return list.Count; } }
        public Recipient Add(string name) { Recipient r = new Recipient(name); list.Add(r); return r; }
        public IEnumerator GetEnumerator() { return list.GetEnumerator(); }
        public override string ToString() { return string.Join("; ", list.ConvertAll(r => r.Address)); }
    }

    /// <summary>What mail, appointment and task items share.</summary>
    public abstract class OutlookItem
    {
        internal MAPIFolder Parent;
        public string Subject { get; set; } = "";
        public string Body { get; set; } = "";
        public string Categories { get; set; } = "";
        public bool UnRead { get; set; }
        public Attachments Attachments { get; } = new Attachments();
        public Recipients Recipients { get; } = new Recipients();

        internal abstract OlDefaultFolders HomeFolder { get; }

        /// <summary>Keeps the item in its folder.</summary>
        public void Save()
        {
            if (Parent == null) Session.Store.GetDefaultFolder(HomeFolder).Items.Put(this);
        }

        /// <summary>There is no Outlook window: the item is saved where Outlook would keep it.</summary>
        public virtual void Display() { Save(); }
    }

    [ComVisible(true), ProgId("Outlook.MailItem")]
    public class MailItem : OutlookItem
    {
        public string To { get; set; } = "";
        public string BCC { get; set; } = "";
        public OlBodyFormat BodyFormat { get; set; } = OlBodyFormat.olFormatPlain;
        public string SenderEmailAddress { get; set; } = "";
        public string SentOnBehalfOfName { get; set; } = "";
        public DateTime SentOn { get; set; } = new DateTime(4501, 1, 1);

        /// <summary>
        /// A saved, unsent mail is kept in Outbox in this stub, unlike Outlook, which keeps it in
        /// Drafts.
        /// </summary>
        internal override OlDefaultFolders HomeFolder { get { return OlDefaultFolders.olFolderOutbox; } }

        /// <summary>Keeps the mail in Outbox and writes it out there as an .eml file.</summary>
        public override void Display()
        {
            Save();
            WriteOut("Outbox", DateTime.Now);
        }

        /// <summary>Sends the mail: it goes to Sent Items and is written out as an .eml file.</summary>
        public void Send()
        {
            // The error is an InvalidOperationException here, unlike Outlook, which raises it as a
            // COMException.
            if (To.Length == 0 && Recipients.Count == 0 && BCC.Length == 0) throw new InvalidOperationException("There must be at least one name in the To, Cc, or Bcc box.");
            SentOn = DateTime.Now;
            if (Parent != null) Parent.Items.Take(this);
            Session.Store.GetDefaultFolder(OlDefaultFolders.olFolderSentMail).Items.Put(this);
            WriteOut("Sent Items", SentOn);
        }

        private void WriteOut(string folder, DateTime stamp)
        {
            string dir = Path.Combine(Environment.GetFolderPath(Environment.SpecialFolder.MyDocuments), "Outlook", folder);
            Directory.CreateDirectory(dir);
            string file = Path.Combine(dir, stamp.ToString("yyyyMMdd-HHmmss-fff", CultureInfo.InvariantCulture) + ".eml");
            StringBuilder eml = new StringBuilder();
            string to = To.Length > 0 ? To : Recipients.ToString();
            eml.Append("To: ").Append(to).Append("\r\n");
            if (BCC.Length > 0) eml.Append("Bcc: ").Append(BCC).Append("\r\n");
            eml.Append("Subject: ").Append(Subject).Append("\r\n");
            eml.Append("Date: ").Append(stamp.ToString("r", CultureInfo.InvariantCulture)).Append("\r\n");
            const string part = "--attachment-part";
            eml.Append("MIME-Version: 1.0\r\nContent-Type: multipart/mixed; boundary=\"attachment-part\"\r\n");
            eml.Append("\r\n").Append(part).Append("\r\nContent-Type: text/plain; charset=utf-8\r\n\r\n").Append(Body).Append("\r\n");
            foreach (Attachment a in Attachments)
            {
                eml.Append(part).Append("\r\nContent-Type: application/octet-stream; name=\"").Append(a.FileName).Append("\"\r\n");
                eml.Append("Content-Disposition: attachment; filename=\"").Append(a.FileName).Append("\"\r\nContent-Transfer-Encoding: base64\r\n\r\n");
                eml.Append(Convert.ToBase64String(a.Content, Base64FormattingOptions.InsertLineBreaks)).Append("\r\n");
            }
            eml.Append(part).Append("--\r\n");
            File.WriteAllText(file, eml.ToString());
        }
    }

    [ComVisible(true), ProgId("Outlook.AppointmentItem")]
    public class AppointmentItem : OutlookItem
    {
        public DateTime Start { get; set; } = DateTime.Now;
        public int Duration { get; set; } = 30;
        public string Location { get; set; } = "";
        public string RequiredAttendees { get; set; } = "";
        public bool ReminderSet { get; set; }
        public int ReminderMinutesBeforeStart { get; set; } = 15;
        public bool ResponseRequested { get; set; }
        public OlMeetingStatus MeetingStatus { get; set; }

        internal override OlDefaultFolders HomeFolder { get { return OlDefaultFolders.olFolderCalendar; } }
    }

    [ComVisible(true), ProgId("Outlook.TaskItem")]
    public class TaskItem : OutlookItem
    {
        public DateTime StartDate { get; set; } = new DateTime(4501, 1, 1);
        internal bool Assigned;

        internal override OlDefaultFolders HomeFolder { get { return OlDefaultFolders.olFolderTasks; } }

        /// <summary>
        /// Assign only sets a flag in this stub, unlike Outlook, which turns the task into a task
        /// request to be sent.
        /// </summary>
        public void Assign() { Assigned = true; }
    }

    /// <summary>
    /// Items of a folder (one-based). Restrict takes the filters the code writes:
    /// "[Prop] op value" joined with AND; op is =, &lt;&gt;, &lt;, &lt;=, &gt;, &gt;=.
    /// </summary>
    public class Items : IEnumerable
    {
        private readonly List<object> list = new List<object>();
        private readonly MAPIFolder folder;
        internal Items(MAPIFolder folder) { this.folder = folder; }

        public int Count { get { return list.Count; } }
        public object this[object index]
        {
            get { return list[Convert.ToInt32(index) - 1]; }
        }

        internal void Put(OutlookItem item)
        {
            if (folder != null) item.Parent = folder;
            if (!list.Contains(item)) list.Add(item);
        }

        internal void Take(OutlookItem item) { list.Remove(item); item.Parent = null; }

        public void Sort(string property, object descending = null)
        {
            string name = property.Trim('[', ']');
            bool desc = descending != null && Convert.ToBoolean(descending);
            list.Sort((a, b) =>
            {
                int c = Comparer.DefaultInvariant.Compare(Value(a, name), Value(b, name));
                return desc ? -c : c;
            });
        }

        public Items Restrict(string filter)
        {
            Items result = new Items(null);
            // Only AND joins clauses; OR, NOT, parentheses and @SQL= filters are not understood
            // here, unlike Outlook, which accepts them.
            string[] clauses = filter.Split(new[] { " AND ", " and ", " And " }, StringSplitOptions.RemoveEmptyEntries);
            foreach (object item in list)
            {
                bool all = true;
                foreach (string clause in clauses)
                    if (!Matches(item, clause.Trim())) { all = false; break; }
                if (all) result.list.Add(item);
            }
            return result;
        }

        private static object Value(object item, string name)
        {
            PropertyInfo p = item.GetType().GetProperty(name, BindingFlags.Public | BindingFlags.Instance | BindingFlags.IgnoreCase);
            return p == null ? null : p.GetValue(item, null);
        }

        private static bool Matches(object item, string clause)
        {
            int close = clause.IndexOf(']');
            if (!clause.StartsWith("[") || close < 0) throw new ArgumentException("Cannot parse the condition: " + clause);
            object value = Value(item, clause.Substring(1, close - 1));
            string rest = clause.Substring(close + 1).Trim();
            string op = rest.StartsWith("<=") || rest.StartsWith(">=") || rest.StartsWith("<>") ? rest.Substring(0, 2) : rest.Substring(0, 1);
            string text = rest.Substring(op.Length).Trim().Trim('\'', '"');
            // An unknown property or a null value just fails the clause, unlike Outlook, which
            // rejects a filter naming an unknown property with an error.
            if (value == null) return false;
            int c;
            if (value is DateTime) c = ((DateTime)value).CompareTo(DateTime.Parse(text, CultureInfo.CurrentCulture));
            else if (value is bool) c = ((bool)value).CompareTo(bool.Parse(text));
            else c = string.Compare(Convert.ToString(value), text, StringComparison.OrdinalIgnoreCase);
            switch (op)
            {
                case "=": return c == 0;
                case "<>": return c != 0;
                case "<": return c < 0;
                case "<=": return c <= 0;
                case ">": return c > 0;
                default: return c >= 0;
            }
        }

        public IEnumerator GetEnumerator() { return list.GetEnumerator(); }
    }

    public class Folders : IEnumerable
    {
        private readonly List<MAPIFolder> list = new List<MAPIFolder>();
        public int Count { get { return list.Count; } }
        /// <summary>By one-based position or by name.</summary>
        public MAPIFolder this[object index]
        {
            get
            {
                if (index is string)
                {
                    MAPIFolder f = list.Find(x => string.Equals(x.Name, (string)index, StringComparison.OrdinalIgnoreCase));
                    if (f == null) throw new COMException("The folder was not found: " + index);
                    return f;
                }
                return list[Convert.ToInt32(index) - 1];
            }
        }
        internal MAPIFolder Add(MAPIFolder f) { list.Add(f); return f; }
        public IEnumerator GetEnumerator() { return list.GetEnumerator(); }
    }

    public class MAPIFolder
    {
        internal MAPIFolder(string name) { Name = name; Items = new Items(this); }
        public string Name { get; private set; }
        public Items Items { get; private set; }
        public Folders Folders { get; } = new Folders();
    }

    public interface _NameSpace
    {
        Folders Folders { get; }
        MAPIFolder GetDefaultFolder(OlDefaultFolders folder);
    }

    /// <summary>The mail store of the process.</summary>
    public class NameSpace : _NameSpace
    {
        private readonly Folders folders = new Folders();
        private readonly Dictionary<OlDefaultFolders, MAPIFolder> defaults = new Dictionary<OlDefaultFolders, MAPIFolder>();

        internal NameSpace()
        {
            MAPIFolder root = folders.Add(new MAPIFolder("Personal Folders"));
            Add(root, OlDefaultFolders.olFolderInbox, "Inbox");
            Add(root, OlDefaultFolders.olFolderOutbox, "Outbox");
            Add(root, OlDefaultFolders.olFolderSentMail, "Sent Items");
            Add(root, OlDefaultFolders.olFolderDeletedItems, "Deleted Items");
            Add(root, OlDefaultFolders.olFolderCalendar, "Calendar");
            Add(root, OlDefaultFolders.olFolderTasks, "Tasks");
        }

        private void Add(MAPIFolder root, OlDefaultFolders id, string name)
        {
            defaults[id] = root.Folders.Add(new MAPIFolder(name));
        }

        public Folders Folders { get { return folders; } }
        public MAPIFolder GetDefaultFolder(OlDefaultFolders folder) { return defaults[folder]; }
    }

    internal static class Session
    {
        internal static readonly NameSpace Store = new NameSpace();
    }

    public interface _Application
    {
        NameSpace Session { get; }
        object CreateItem(OlItemType type);
    }

    [ComVisible(true), ProgId("Outlook.Application")]
    public class Application : _Application
    {
        public NameSpace Session { get { return Microsoft.Office.Interop.Outlook.Session.Store; } }

        internal static OutlookItem Create(OlItemType type)
        {
            switch (type)
            {
                case OlItemType.olAppointmentItem: return new AppointmentItem();
                case OlItemType.olTaskItem: return new TaskItem();
                case OlItemType.olMailItem: return new MailItem();
                // Contact items are not supported in this stub, unlike Outlook, which creates a
                // ContactItem for olContactItem.
                default: throw new NotSupportedException("Item type " + type);
            }
        }

        public object CreateItem(OlItemType type) { return Create(type); }
    }

    [ComVisible(true), ProgId("Outlook.Application")]
    public class ApplicationClass : Application { }
}

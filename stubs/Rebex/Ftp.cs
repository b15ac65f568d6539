// Stand-in for the Rebex FTP client (Rebex.Net.Ftp, licence-bound and not to be used): the members
// JalnoLor calls, carried out by System.Net.FtpWebRequest.
using System;
using System.Collections;
using System.Globalization;
using System.IO;
using System.Net;

namespace Rebex.Net
{
    public enum FtpTransferType { Ascii = 0, Binary = 1 }

    public enum FtpState { Disconnected = 0, Connecting = 1, Ready = 2, Sending = 3, Reading = 4, Processing = 5, Disposed = 6 }

    public class FtpStateChangedEventArgs : EventArgs
    {
        public FtpState NewState { get; set; }
    }

    public class FtpTransferProgressEventArgs : EventArgs
    {
    }

    public class FtpResponseReadEventArgs : EventArgs
    {
    }

    public class FtpCommandSentEventArgs : EventArgs
    {
        public string Command { get; set; }
    }

    /// <summary>One entry of a remote directory listing.</summary>
    public class FtpItem
    {
        public string Name { get; set; }
        public long Size { get; set; }
        public DateTime Modified { get; set; }
    }

    public class FtpList : CollectionBase
    {
        public FtpItem this[int index] { get { return (FtpItem)InnerList[index]; } }
        internal void Add(FtpItem item) { InnerList.Add(item); }
    }

    /// <summary>FTP session: Connect and Login remember the server, each command is one request.</summary>
    public class Ftp : IDisposable
    {
        private string host;
        private int port = 21;
        private NetworkCredential credential;
        private string directory = "/";
        private FtpTransferType transferType = FtpTransferType.Binary;

        public bool Passive { get; set; }

        /// <summary>
        /// Unlike Rebex, which opens the control connection here, this stub only stores the host
        /// and port; nothing goes over the network until Login.
        /// </summary>
        public void Connect(string serverName, int serverPort)
        {
            host = serverName;
            port = serverPort;
            directory = "/";
        }

        public void Login(string userName, string password)
        {
            credential = new NetworkCredential(userName, password);
            Request("", WebRequestMethods.Ftp.PrintWorkingDirectory).Dispose();
        }

        public void SetTransferType(FtpTransferType type)
        {
            transferType = type;
        }

        public void ChangeDirectory(string remotePath)
        {
            // Rebex sends CWD; here the directory is kept in this object and only checked by a
            // name-list request, and the old one comes back if that request fails.
            string target = remotePath.StartsWith("/") ? remotePath : directory + remotePath;
            if (!target.EndsWith("/")) target += "/";
            string previous = directory;
            directory = target;
            try
            {
                Request("", WebRequestMethods.Ftp.ListDirectory).Dispose();
            }
            catch
            {
                directory = previous;
                throw;
            }
        }

        public FtpList GetList()
        {
            FtpList list = new FtpList();
            // Rebex reads item details from one listing; here names come from NLST, and size and
            // time from one SIZE and one MDTM request per name, so a failing one leaves 0 or
            // DateTime.MinValue.
            using (FtpWebResponse response = Request("", WebRequestMethods.Ftp.ListDirectory))
            using (StreamReader reader = new StreamReader(response.GetResponseStream()))
            {
                string name;
                while ((name = reader.ReadLine()) != null)
                {
                    if (name.Length == 0) continue;
                    name = Path.GetFileName(name.TrimEnd('/'));
                    FtpItem item = new FtpItem { Name = name };
                    try { item.Size = GetFileLength(name); } catch (WebException) { }
                    try
                    {
                        using (FtpWebResponse stamp = Request(name, WebRequestMethods.Ftp.GetDateTimestamp))
                            item.Modified = stamp.LastModified;
                    }
                    catch (WebException) { }
                    list.Add(item);
                }
            }
            return list;
        }

        public long GetFileLength(string remotePath)
        {
            using (FtpWebResponse response = Request(remotePath, WebRequestMethods.Ftp.GetFileSize))
                return response.ContentLength;
        }

        public long PutFile(string localPath, string remotePath)
        {
            FtpWebRequest request = Create(remotePath, WebRequestMethods.Ftp.UploadFile);
            long length;
            using (FileStream source = File.OpenRead(localPath))
            using (Stream target = request.GetRequestStream())
            {
                source.CopyTo(target);
                length = source.Length;
            }
            request.GetResponse().Close();
            return length;
        }

        public void Disconnect()
        {
            host = null;
        }

        public void Dispose()
        {
            Disconnect();
        }

        private FtpWebRequest Create(string remotePath, string method)
        {
            if (host == null) throw new InvalidOperationException("Not connected.");
            string path = remotePath.StartsWith("/") ? remotePath : directory + remotePath;
            FtpWebRequest request = (FtpWebRequest)WebRequest.Create(string.Format(CultureInfo.InvariantCulture, "ftp://{0}:{1}{2}", host, port, path));
            request.Method = method;
            request.Credentials = credential;
            request.UsePassive = Passive;
            request.UseBinary = transferType == FtpTransferType.Binary;
            return request;
        }

        private FtpWebResponse Request(string remotePath, string method)
        {
            return (FtpWebResponse)Create(remotePath, method).GetResponse();
        }
    }
}

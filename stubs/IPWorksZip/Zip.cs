// Stand-in for the IPWorks Zip component (nsoftware.IPWorksZip.Zip): the members JalnoLor calls,
// carried out by System.IO.Compression. Archives are plain zip; a password with AES is not written.
using System;
using System.Collections.Generic;
using System.IO;
using System.IO.Compression;

namespace nsoftware.IPWorksZip
{
    public enum ZipEncryptionAlgorithms { eaNone = 0, eaAES128 = 1, eaAES192 = 2, eaAES256 = 3 }

    public class Zip : IDisposable
    {
        private readonly List<string> includes = new List<string>();

        public string ArchiveFile { get; set; }
        public string Password { get; set; }
        public bool RecurseSubdirectories { get; set; }
        public ZipEncryptionAlgorithms EncryptionAlgorithm { get; set; }

        /// <summary>Adds files to compress: a folder (all its files), a file, or a pattern such as C:\dir\*.txt.</summary>
        public void IncludeFiles(string files)
        {
            includes.Add(files);
        }

        public void Compress()
        {
            if (File.Exists(ArchiveFile)) File.Delete(ArchiveFile);
            SearchOption option = RecurseSubdirectories ? SearchOption.AllDirectories : SearchOption.TopDirectoryOnly;
            using (ZipArchive archive = ZipFile.Open(ArchiveFile, ZipArchiveMode.Create))
            {
                foreach (string include in includes)
                {
                    string root = Directory.Exists(include) ? include : Path.GetDirectoryName(include);
                    string[] found = Directory.Exists(include) ? Directory.GetFiles(include, "*", option)
                        : File.Exists(include) ? new[] { include }
                        : Directory.GetFiles(root, Path.GetFileName(include), option);
                    foreach (string file in found)
                    {
                        if (string.Equals(Path.GetFullPath(file), Path.GetFullPath(ArchiveFile), StringComparison.OrdinalIgnoreCase)) continue;
                        string entry = file.Substring(root.Length).TrimStart('\\', '/').Replace('\\', '/');
                        archive.CreateEntryFromFile(file, entry);
                    }
                }
            }
        }

        public void Dispose()
        {
            includes.Clear();
        }
    }
}

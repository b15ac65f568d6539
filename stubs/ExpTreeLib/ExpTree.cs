// Stand-in for the ExpTreeLib shell folder tree control: a TreeView of folders over System.IO.
// Desktop and My Computer are the roots; their children are the drives and the user's folders.
using System;
using System.Collections;
using System.Drawing;
using System.IO;
using System.Windows.Forms;

namespace ExpTreeLib
{
    /// <summary>A folder, drive or file, as the tree and the file list show it.</summary>
    public class CShItem : IComparable
    {
        public const string strMyComputer = "My Computer";

        private readonly FileSystemInfo info;
        private readonly string displayName;
        private readonly bool isComputer;

        public CShItem(string path)
        {
            if (Directory.Exists(path)) info = new DirectoryInfo(path);
            else info = new FileInfo(path);
            displayName = info.Name.Length > 0 ? info.Name : path;
            if (IsDisk) displayName = path;
        }

        private CShItem(string displayName, bool isComputer)
        {
            this.displayName = displayName;
            this.isComputer = isComputer;
        }

        internal static CShItem Computer() { return new CShItem(strMyComputer, true); }

        public string DisplayName { get { return displayName; } }
        public string Path { get { return info == null ? displayName : info.FullName; } }
        public bool IsFileSystem { get { return info != null; } }
        public bool IsFolder { get { return info == null || info is DirectoryInfo; } }
        public bool IsDisk { get { return info is DirectoryInfo && ((DirectoryInfo)info).Parent == null; } }
        public DateTime LastWriteTime { get { return info == null || IsDisk ? default(DateTime) : info.LastWriteTime; } }
        public long Length { get { FileInfo f = info as FileInfo; return f == null ? 0 : f.Length; } }
        public string TypeName
        {
            get
            {
                if (IsDisk) return "Local Disk";
                if (IsFolder) return "File Folder";
                string ext = System.IO.Path.GetExtension(Path).TrimStart('.');
                return ext.Length == 0 ? "File" : ext.ToUpperInvariant() + " File";
            }
        }

        /// <summary>The sub-folders (the drives for My Computer).</summary>
        public ArrayList GetDirectories(bool refresh)
        {
            ArrayList list = new ArrayList();
            try
            {
                if (isComputer)
                {
                    foreach (DriveInfo d in DriveInfo.GetDrives())
                        if (Directory.Exists(d.RootDirectory.FullName)) list.Add(new CShItem(d.RootDirectory.FullName));
                }
                else if (info is DirectoryInfo)
                {
                    foreach (DirectoryInfo d in ((DirectoryInfo)info).GetDirectories())
                        if ((d.Attributes & FileAttributes.Hidden) == 0) list.Add(new CShItem(d.FullName));
                }
            }
            catch (UnauthorizedAccessException) { }
            catch (IOException) { }
            return list;
        }

        /// <summary>The files matching the filter ("*.ActFrm;*.ActInk" or "Forms|*.ActFrm"; "" for all).</summary>
        public ArrayList GetFiles(string filter)
        {
            ArrayList list = new ArrayList();
            if (!(info is DirectoryInfo)) return list;
            if (string.IsNullOrEmpty(filter)) filter = "*";
            if (filter.Contains("|")) filter = filter.Substring(filter.LastIndexOf('|') + 1);
            try
            {
                foreach (string pattern in filter.Split(';'))
                    foreach (FileInfo f in ((DirectoryInfo)info).GetFiles(pattern.Trim()))
                        list.Add(new CShItem(f.FullName));
            }
            catch (UnauthorizedAccessException) { }
            catch (IOException) { }
            return list;
        }

        public int CompareTo(object obj)
        {
            CShItem other = obj as CShItem;
            return other == null ? 1 : string.Compare(DisplayName, other.DisplayName, StringComparison.OrdinalIgnoreCase);
        }

        public override string ToString() { return DisplayName; }
    }

    /// <summary>Icons of the items in a file list: one folder and one file image.</summary>
    public class SystemImageListManager
    {
        private static ImageList small, large;

        private static ImageList Make(int size)
        {
            ImageList list = new ImageList { ImageSize = new Size(size, size), ColorDepth = ColorDepth.Depth32Bit };
            list.Images.Add(Draw(size, Color.Goldenrod));
            list.Images.Add(Draw(size, Color.White));
            return list;
        }

        private static Bitmap Draw(int size, Color fill)
        {
            Bitmap b = new Bitmap(size, size);
            using (Graphics g = Graphics.FromImage(b))
            {
                g.FillRectangle(new SolidBrush(fill), 2, 2, size - 5, size - 5);
                g.DrawRectangle(Pens.Gray, 2, 2, size - 5, size - 5);
            }
            return b;
        }

        /// <summary>
        /// Only folder versus file picks the index here, and the open and selected flags are
        /// ignored, whereas the real manager gives each item its own icon from the Windows system
        /// image list.
        /// </summary>
        public static int GetIconIndex(object item, bool getOpenIcon, bool getSelectedIcon)
        {
            CShItem csi = item as CShItem;
            return csi != null && csi.IsFolder ? 0 : 1;
        }

        public static void SetListViewImageList(ListView listView, bool forLargeIcons, bool forceLoad)
        {
            if (forLargeIcons) listView.LargeImageList = large ?? (large = Make(32));
            else listView.SmallImageList = small ?? (small = Make(16));
        }
    }

    /// <summary>A tree of folders; selecting a node raises ExpTreeNodeSelected.</summary>
    public class ExpTree : UserControl
    {
        public enum StartDir { Desktop = 0, MyComputer = 17, Personal = 5 }

        public delegate void ExpTreeNodeSelectedEventHandler(string SelPath, CShItem Item);
        public delegate void StartUpDirectoryChangedEventHandler(StartDir newVal);

        public event ExpTreeNodeSelectedEventHandler ExpTreeNodeSelected;
        public event StartUpDirectoryChangedEventHandler StartUpDirectoryChanged;

        private readonly TreeView tree = new TreeView();
        private StartDir startDir = StartDir.Desktop;

        public ExpTree()
        {
            tree.Dock = DockStyle.Fill;
            tree.HideSelection = false;
            Controls.Add(tree);
            tree.BeforeExpand += (s, e) => Fill(e.Node);
            tree.AfterSelect += (s, e) =>
            {
                CShItem item = (CShItem)e.Node.Tag;
                if (ExpTreeNodeSelected != null) ExpTreeNodeSelected(item.Path, item);
            };
            RefreshTree(null);
        }

        public bool ShowRootLines { get { return tree.ShowRootLines; } set { tree.ShowRootLines = value; } }

        public StartDir StartUpDirectory
        {
            get { return startDir; }
            set
            {
                startDir = value;
                RefreshTree(null);
                if (StartUpDirectoryChanged != null) StartUpDirectoryChanged(value);
            }
        }

        public CShItem SelectedItem { get { return tree.SelectedNode == null ? null : (CShItem)tree.SelectedNode.Tag; } }

        private static TreeNode NodeOf(CShItem item)
        {
            TreeNode node = new TreeNode(item.DisplayName) { Tag = item };
            node.Nodes.Add(new TreeNode());
            return node;
        }

        private static void Fill(TreeNode node)
        {
            if (node.Nodes.Count == 1 && node.Nodes[0].Tag == null)
            {
                node.Nodes.Clear();
                foreach (CShItem child in ((CShItem)node.Tag).GetDirectories(true)) node.Nodes.Add(NodeOf(child));
            }
        }

        /// <summary>Rebuilds the tree from its start folder (the argument is the root to start at).</summary>
        public void RefreshTree(object rootItem)
        {
            tree.Nodes.Clear();
            CShItem root = rootItem as CShItem;
            if (root == null)
            {
                if (startDir == StartDir.MyComputer) root = CShItem.Computer();
                else root = new CShItem(Environment.GetFolderPath(startDir == StartDir.Personal ? Environment.SpecialFolder.Personal : Environment.SpecialFolder.Desktop));
            }
            TreeNode node = NodeOf(root);
            tree.Nodes.Add(node);
            if (startDir == StartDir.Desktop && root.IsFileSystem)
            {
                Fill(node);
                node.Nodes.Add(NodeOf(CShItem.Computer()));
                node.Expand();
            }
        }

        /// <summary>Opens the tree down to the folder and selects it; False when it is not under the tree.</summary>
        public bool ExpandANode(string path)
        {
            if (!Directory.Exists(path)) return false;
            string full = Path.GetFullPath(path).TrimEnd(Path.DirectorySeparatorChar);
            TreeNodeCollection level = tree.Nodes;
            TreeNode found = null;
            for (int depth = 0; depth < 64; depth++)
            {
                TreeNode next = null;
                foreach (TreeNode n in level)
                {
                    CShItem item = n.Tag as CShItem;
                    if (item == null) continue;
                    string p = item.IsFileSystem ? item.Path.TrimEnd(Path.DirectorySeparatorChar) : null;
                    if (p != null && string.Equals(p, full, StringComparison.OrdinalIgnoreCase)) { tree.SelectedNode = n; return true; }
                    if (p == null || full.StartsWith(p + Path.DirectorySeparatorChar, StringComparison.OrdinalIgnoreCase) || p.Length == 0 && full.StartsWith(Path.DirectorySeparatorChar.ToString()))
                    {
                        if (p == null && next != null) continue;
                        next = n;
                    }
                }
                if (next == null) break;
                Fill(next);
                next.Expand();
                found = next;
                level = next.Nodes;
            }
            if (found != null) tree.SelectedNode = found;
            return false;
        }
    }
}

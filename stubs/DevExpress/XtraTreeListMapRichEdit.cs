// Stand-in for DevExpress (DevExpress.XtraTreeList, XtraMap, XtraRichEdit): a tree list on a WinForms TreeView, a map
// that draws its pushpins around CenterPoint (no tiles are fetched), and a rich text box.
using System;
using System.Collections;
using System.Collections.Generic;
using System.ComponentModel;
using System.Drawing;
using System.Linq;
using System.Windows.Forms;
using DevExpress.XtraEditors.Repository;
using DevExpress.XtraTreeList.Columns;
using DevExpress.XtraTreeList.Nodes;

namespace DevExpress.XtraTreeList
{
    public class TreeListOptionsView
    {
        public bool ShowCheckBoxes { get; set; }
    }

    public class TreeListHitInfo
    {
        internal TreeListHitInfo(TreeListNode node) { Node = node; }
        public TreeListNode Node { get; }
    }

    /// Nodes hold their column values; a node shows its first value. DataSource rows become nodes too.
    public class TreeList : UserControl, ISupportInitialize
    {
        internal readonly TreeView tree = new TreeView { Dock = DockStyle.Fill, HideSelection = false };
        object dataSource;

        public TreeList()
        {
            Nodes = new TreeListNodes(this, null);
            Controls.Add(tree);
            tree.MouseClick += (s, e) => OnMouseClick(e);
        }

        public TreeListNodes Nodes { get; }
        public TreeListColumnCollection Columns { get; } = new TreeListColumnCollection();
        public TreeListOptionsView OptionsView { get; } = new TreeListOptionsView();
        public RepositoryItemCollection RepositoryItems { get; } = new RepositoryItemCollection();

        public object DataSource
        {
            get => dataSource;
            set
            {
                dataSource = value;
                ClearNodes();
                // When Columns is empty, each row becomes a root node holding only the row itself,
                // and no columns are created; DevExpress builds parent and child nodes from
                // KeyFieldName and ParentFieldName and can fill Columns itself.
                var rows = XtraEditors.ListData.Rows(value);
                var fields = XtraEditors.ListData.Fields(value, rows);
                foreach (var r in rows)
                    AppendNode(Columns.Count == 0 ? new[] { r } : Columns.Select(c => XtraEditors.ListData.Value(r, c.FieldName, fields)).ToArray(), null);
            }
        }

        public TreeListNode AppendNode(object nodeData, TreeListNode parentNode)
        {
            var values = nodeData as object[] ?? new[] { nodeData };
            var owner = parentNode == null ? Nodes : parentNode.Nodes;
            var n = new TreeListNode(this, values);
            owner.Add(n);
            return n;
        }

        public void ClearNodes() { Nodes.Clear(); }

        public TreeListHitInfo CalcHitInfo(Point pt)
        {
            var tn = tree.GetNodeAt(pt);
            return new TreeListHitInfo(tn?.Tag as TreeListNode);
        }

        /// Nodes added one by one are laid out once, after the caller's loop (TreeView lays out every node on each add).
        bool batching;
        internal void Batch()
        {
            if (batching || !tree.IsHandleCreated) return;
            batching = true;
            tree.BeginUpdate();
            tree.BeginInvoke((MethodInvoker)(() => { batching = false; tree.EndUpdate(); }));
        }

        public void BeginUpdate() { tree.BeginUpdate(); }
        public void EndUpdate() { tree.EndUpdate(); }
        public void BeginUnboundLoad() { tree.BeginUpdate(); }
        public void EndUnboundLoad() { tree.EndUpdate(); }
        void ISupportInitialize.BeginInit() { }
        /// <summary>
        /// ShowCheckBoxes reaches the TreeView only here and on each node add, so a later change
        /// shows nothing until another node is added, whereas DevExpress applies view options as
        /// soon as they change.
        /// </summary>
        void ISupportInitialize.EndInit() { tree.CheckBoxes = OptionsView.ShowCheckBoxes; }
    }
}

namespace DevExpress.XtraTreeList.Nodes
{
    public class TreeListNode
    {
        internal readonly TreeNode View;
        readonly object[] values;

        internal TreeListNode(TreeList owner, object[] values)
        {
            this.values = values;
            View = new TreeNode(Convert.ToString(values.FirstOrDefault())) { Tag = this };
            Nodes = new TreeListNodes(owner, this);
        }

        public TreeListNodes Nodes { get; }
        public bool HasChildren => Nodes.Count > 0;
        public bool Checked { get => View.Checked; set => View.Checked = value; }
        public string GetDisplayText(int columnIndex) => columnIndex >= 0 && columnIndex < values.Length ? Convert.ToString(values[columnIndex]) : "";
    }

    public class TreeListNodes
    {
        readonly TreeList owner; readonly TreeListNode parent;
        readonly List<TreeListNode> items = new List<TreeListNode>();
        internal TreeListNodes(TreeList owner, TreeListNode parent) { this.owner = owner; this.parent = parent; }

        public int Count => items.Count;
        public TreeListNode this[int index] => items[index];

        internal void Add(TreeListNode n)
        {
            items.Add(n);
            owner.Batch();
            (parent == null ? owner.tree.Nodes : parent.View.Nodes).Add(n.View);
            owner.tree.CheckBoxes = owner.OptionsView.ShowCheckBoxes;
        }

        internal void Clear()
        {
            items.Clear();
            (parent == null ? owner.tree.Nodes : parent.View.Nodes).Clear();
        }

    }
}

namespace DevExpress.XtraTreeList.Columns
{
    public class TreeListColumnCollection : List<TreeListColumn>
    {
        public TreeListColumn Add() { var c = new TreeListColumn { Visible = true, VisibleIndex = Count }; Add(c); return c; }
    }

    public class TreeListColumn
    {
        public string Name { get; set; }
        public string Caption { get; set; }
        public string FieldName { get; set; }
        public bool Visible { get; set; }
        public int VisibleIndex { get; set; } = -1;
    }
}

namespace DevExpress.XtraMap
{
    public class GeoPoint
    {
        public GeoPoint(double latitude, double longitude) { Latitude = latitude; Longitude = longitude; }
        /// <summary>
        /// Read-only and internal here, while DevExpress exposes Latitude and Longitude as public
        /// settable properties.
        /// </summary>
        internal double Latitude { get; }
        internal double Longitude { get; }
    }

    public class MapDataProviderBase { }
    public class OpenStreetMapDataProvider : MapDataProviderBase { }

    public class LayerBase { }

    public class ImageTilesLayer : LayerBase
    {
        public MapDataProviderBase DataProvider { get; set; }
    }

    public class MapItem { }

    public class MapPushpin : MapItem
    {
        public Image Image { get; set; }
        public GeoPoint Location { get; set; }
    }

    public class VectorItemsLayer : LayerBase
    {
        public List<MapItem> Items { get; } = new List<MapItem>();
    }

    public class NavigationPanelOptions
    {
        public int Height { get; set; }
        public bool ShowMilesScale { get; set; } = true;
    }

    /// Draws the pushpins of its vector layers at their Web-Mercator places around CenterPoint at ZoomLevel.
    public class MapControl : Control, ISupportInitialize
    {
        void ISupportInitialize.BeginInit() { }
        void ISupportInitialize.EndInit() { }
        public MapControl() { DoubleBuffered = true; BackColor = Color.FromArgb(230, 236, 240); }
        public List<LayerBase> Layers { get; } = new List<LayerBase>();
        public GeoPoint CenterPoint { get; set; } = new GeoPoint(0, 0);
        public double ZoomLevel { get; set; } = 1;
        /// <summary>
        /// No navigation panel is drawn, so Height and ShowMilesScale have no effect.
        /// </summary>
        public NavigationPanelOptions NavigationPanelOptions { get; } = new NavigationPanelOptions();

        static PointF World(GeoPoint p, double zoom)
        {
            double scale = 256 * Math.Pow(2, zoom);
            double x = (p.Longitude + 180) / 360 * scale;
            double s = Math.Sin(p.Latitude * Math.PI / 180);
            double y = (0.5 - Math.Log((1 + s) / (1 - s)) / (4 * Math.PI)) * scale;
            return new PointF((float)x, (float)y);
        }

        protected override void OnPaint(PaintEventArgs e)
        {
            base.OnPaint(e);
            var c = World(CenterPoint, ZoomLevel);
            foreach (var pin in Layers.OfType<VectorItemsLayer>().SelectMany(l => l.Items).OfType<MapPushpin>())
            {
                if (pin.Location == null) continue;
                var w = World(pin.Location, ZoomLevel);
                float x = w.X - c.X + Width / 2f, y = w.Y - c.Y + Height / 2f;
                if (pin.Image != null) e.Graphics.DrawImage(pin.Image, x - pin.Image.Width / 2f, y - pin.Image.Height);
                else e.Graphics.FillEllipse(Brushes.Red, x - 5, y - 5, 10, 10);
            }
        }
    }
}

namespace DevExpress.XtraRichEdit
{
    public class RichEditControl : RichTextBox { }
}

// Stand-in for the Tablet PC ink API (Microsoft.Ink): ink controls on Windows Forms that keep the
// strokes drawn with the mouse or pen and draw them; handwriting recognition returns nothing.
// Ink space is the control's pixel space here; Save/Load write this stand-in's own format.
using System;
using System.Collections;
using System.Collections.Generic;
using System.Drawing;
using System.Drawing.Drawing2D;
using System.IO;
using System.Windows.Forms;

namespace Microsoft.Ink
{
    public enum InkOverlayEditingMode { Ink = 0, Delete = 1, Select = 2 }
    public enum CollectionMode { InkOnly = 0, GestureOnly = 1, InkAndGesture = 2 }
    public enum ApplicationGesture { AllGestures = 0, NoGesture = 0xF000, Scratchout = 0xF001, Check = 0xF11C, Tap = 0xF0F1 }
    public enum PersistenceFormat { InkSerializedFormat = 0, Base64InkSerializedFormat = 1, Gif = 2, Base64Gif = 3 }
    public enum RecognitionStatus { NoError = 0, Interrupted = 1, ProcessFailed = 2 }
    public enum RecognitionModes { None = 0, Coerce = 2, LineMode = 4 }
    public enum RecognizerCapabilities { DontCare = 1 }
    public enum BoundingBoxMode { Default = 0, NoCurveFit = 1, CurveFit = 2, PointsOnly = 3, Union = 4 }

    /// <summary>Factoid names (what a field expects to be written).</summary>
    public static class Factoid
    {
        public const string WordList = "WORDLIST";
    }

    public class DrawingAttributes
    {
        public Color Color = Color.Black;
        public float Width = 2;
        public float Height = 2;
        public byte Transparency;

        public DrawingAttributes() { }

        public DrawingAttributes(Color color) { Color = color; }

        public DrawingAttributes Clone()
        {
            return (DrawingAttributes)MemberwiseClone();
        }
    }

    public class Stroke
    {
        internal Point[] points;

        internal Stroke(Point[] points, DrawingAttributes attributes)
        {
            this.points = points;
            DrawingAttributes = attributes.Clone();
        }

        public DrawingAttributes DrawingAttributes { get; set; }

        public void SetPoint(int index, Point point)
        {
            points[index] = point;
        }

        public Point[] GetPoints()
        {
            return (Point[])points.Clone();
        }

        public Rectangle GetBoundingBox()
        {
            if (points.Length == 0) return Rectangle.Empty;
            int x0 = int.MaxValue, y0 = int.MaxValue, x1 = int.MinValue, y1 = int.MinValue;
            foreach (Point p in points)
            {
                x0 = Math.Min(x0, p.X); y0 = Math.Min(y0, p.Y);
                x1 = Math.Max(x1, p.X); y1 = Math.Max(y1, p.Y);
            }
            return Rectangle.FromLTRB(x0, y0, x1 + 1, y1 + 1);
        }

        internal void Move(int dx, int dy)
        {
            for (int i = 0; i < points.Length; i++) points[i].Offset(dx, dy);
        }
    }

    public class Strokes : IEnumerable
    {
        internal readonly List<Stroke> list = new List<Stroke>();

        public int Count { get { return list.Count; } }
        public Stroke this[int index] { get { return list[index]; } }
        public void Add(Stroke stroke) { list.Add(stroke); }
        public void Remove(Stroke stroke) { list.Remove(stroke); }
        public void Clear() { list.Clear(); }
        public IEnumerator GetEnumerator() { return list.GetEnumerator(); }

        public Rectangle GetBoundingBox()
        {
            Rectangle box = Rectangle.Empty;
            foreach (Stroke s in list)
                box = box.IsEmpty ? s.GetBoundingBox() : Rectangle.Union(box, s.GetBoundingBox());
            return box;
        }

        public void ModifyDrawingAttributes(DrawingAttributes attributes)
        {
            foreach (Stroke s in list) s.DrawingAttributes = attributes.Clone();
        }

        /// <summary>The recognised text: nothing, there is no recognizer.</summary>
        public override string ToString()
        {
            return "";
        }
    }

    public class Ink
    {
        private readonly Strokes strokes = new Strokes();

        public Strokes Strokes { get { return strokes; } }

        public Stroke CreateStroke(Point[] points)
        {
            Stroke s = new Stroke((Point[])points.Clone(), new DrawingAttributes());
            strokes.Add(s);
            return s;
        }

        internal Stroke Add(Stroke stroke)
        {
            Stroke s = new Stroke(stroke.GetPoints(), stroke.DrawingAttributes);
            strokes.Add(s);
            return s;
        }

        public void DeleteStroke(Stroke stroke) { strokes.Remove(stroke); }

        public void DeleteStrokes() { strokes.Clear(); }

        public void DeleteStrokes(Strokes toDelete)
        {
            foreach (Stroke s in new List<Stroke>(toDelete.list)) strokes.Remove(s);
        }

        public Rectangle GetBoundingBox() { return strokes.GetBoundingBox(); }

        public Rectangle GetBoundingBox(BoundingBoxMode mode) { return strokes.GetBoundingBox(); }

        /// <summary>Copies strokes in, scaled and moved to fill the rectangle.</summary>
        public void AddStrokesAtRectangle(Strokes source, Rectangle destination)
        {
            Rectangle box = source.GetBoundingBox();
            float sx = box.Width == 0 ? 1 : (float)destination.Width / box.Width;
            float sy = box.Height == 0 ? 1 : (float)destination.Height / box.Height;
            foreach (Stroke s in source)
            {
                Point[] p = s.GetPoints();
                for (int i = 0; i < p.Length; i++)
                    p[i] = new Point(destination.X + (int)((p[i].X - box.X) * sx), destination.Y + (int)((p[i].Y - box.Y) * sy));
                strokes.Add(new Stroke(p, s.DrawingAttributes));
            }
        }

        /// <summary>The strokes with at least percentIntersect of their points inside the rectangle.</summary>
        public Strokes HitTest(Rectangle rect, float percentIntersect)
        {
            Strokes hit = new Strokes();
            foreach (Stroke s in strokes)
            {
                int inside = 0;
                foreach (Point p in s.points) if (rect.Contains(p)) inside++;
                if (s.points.Length > 0 && inside > 0 && inside * 100f / s.points.Length >= percentIntersect) hit.Add(s);
            }
            return hit;
        }

        public Ink Clone()
        {
            Ink copy = new Ink();
            foreach (Stroke s in strokes) copy.Add(s);
            return copy;
        }


        /// <summary>
        /// For the Gif and Base64Gif formats this stub writes its own binary data (Base64 text for
        /// Base64Gif), not a GIF image as the real Ink does.
        /// </summary>
        public byte[] Save(PersistenceFormat format)
        {
            MemoryStream ms = new MemoryStream();
            BinaryWriter w = new BinaryWriter(ms);
            w.Write(0x4B4E4953); // "SINK"
            w.Write(strokes.Count);
            foreach (Stroke s in strokes)
            {
                w.Write(s.DrawingAttributes.Color.ToArgb());
                w.Write(s.DrawingAttributes.Width);
                w.Write(s.DrawingAttributes.Height);
                w.Write(s.DrawingAttributes.Transparency);
                w.Write(s.points.Length);
                foreach (Point p in s.points) { w.Write(p.X); w.Write(p.Y); }
            }
            w.Flush();
            byte[] data = ms.ToArray();
            if (format == PersistenceFormat.Base64InkSerializedFormat || format == PersistenceFormat.Base64Gif)
                return System.Text.Encoding.ASCII.GetBytes(Convert.ToBase64String(data));
            return data;
        }

        /// <summary>Loads what Save wrote (plain or Base64) into an empty Ink.</summary>
        public void Load(byte[] data)
        {
            if (strokes.Count > 0) throw new InvalidOperationException("Ink can be loaded only into an empty Ink object.");
            if (data == null || data.Length == 0) return;
            if (data.Length < 4 || BitConverter.ToInt32(data, 0) != 0x4B4E4953)
                data = Convert.FromBase64String(System.Text.Encoding.ASCII.GetString(data));
            BinaryReader r = new BinaryReader(new MemoryStream(data));
            if (r.ReadInt32() != 0x4B4E4953) throw new ArgumentException("Not ink data.");
            int count = r.ReadInt32();
            for (int i = 0; i < count; i++)
            {
                DrawingAttributes da = new DrawingAttributes();
                da.Color = Color.FromArgb(r.ReadInt32());
                da.Width = r.ReadSingle();
                da.Height = r.ReadSingle();
                da.Transparency = r.ReadByte();
                Point[] p = new Point[r.ReadInt32()];
                for (int j = 0; j < p.Length; j++) p[j] = new Point(r.ReadInt32(), r.ReadInt32());
                strokes.Add(new Stroke(p, da));
            }
        }
    }

    public class Renderer
    {
        private float scaleX = 1, scaleY = 1;

        public void Scale(float x, float y) { scaleX *= x; scaleY *= y; }

        /// <summary>
        /// The Graphics argument is ignored in both conversions here and only the Scale factors
        /// apply, whereas the real Renderer uses the device's resolution to convert between pixels
        /// and HIMETRIC ink space.
        /// </summary>
        public void PixelToInkSpace(Graphics g, ref Point p) { p = new Point((int)(p.X / scaleX), (int)(p.Y / scaleY)); }

        public void InkSpaceToPixel(Graphics g, ref Point p) { p = new Point((int)(p.X * scaleX), (int)(p.Y * scaleY)); }

        public void Draw(Graphics g, Strokes strokes)
        {
            foreach (Stroke s in strokes) Draw(g, s);
        }

        public void Draw(Graphics g, Stroke stroke)
        {
            Draw(g, stroke, stroke.DrawingAttributes);
        }

        public void Draw(Graphics g, Stroke stroke, DrawingAttributes da)
        {
            Point[] p = stroke.GetPoints();
            for (int i = 0; i < p.Length; i++) p[i] = new Point((int)(p[i].X * scaleX), (int)(p[i].Y * scaleY));
            Color c = Color.FromArgb(255 - da.Transparency, da.Color);
            using (Pen pen = new Pen(c, Math.Max(1f, da.Width * scaleX)))
            {
                pen.StartCap = pen.EndCap = LineCap.Round;
                pen.LineJoin = LineJoin.Round;
                if (p.Length == 1) g.DrawEllipse(pen, p[0].X, p[0].Y, 1, 1);
                else if (p.Length > 1) g.DrawLines(pen, p);
            }
        }
    }

    public class InkCollectorStrokeEventArgs : EventArgs
    {
        public InkCollectorStrokeEventArgs(Stroke stroke) { Stroke = stroke; }
        public Stroke Stroke { get; private set; }
        public bool Cancel { get; set; }
    }

    public class Gesture
    {
        internal Gesture(ApplicationGesture id) { Id = id; }
        public ApplicationGesture Id { get; private set; }
    }

    public class InkCollectorGestureEventArgs : EventArgs
    {
        public InkCollectorGestureEventArgs(Strokes strokes, Gesture[] gestures) { Strokes = strokes; Gestures = gestures; }
        public Strokes Strokes { get; private set; }
        public Gesture[] Gestures { get; private set; }
    }

    public delegate void InkCollectorStrokeEventHandler(object sender, InkCollectorStrokeEventArgs e);
    public delegate void InkCollectorGestureEventHandler(object sender, InkCollectorGestureEventArgs e);

    /// <summary>
    /// Collects the strokes drawn with the left mouse button on a control into an Ink and paints
    /// them; shared by InkPicture and InkCollector.
    /// </summary>
    internal class InkSurface
    {
        private readonly Control control;
        private readonly Func<bool> enabled;
        private List<Point> current;
        public Ink Ink = new Ink();
        public Renderer Renderer = new Renderer();
        public DrawingAttributes DefaultDrawingAttributes = new DrawingAttributes();
        public InkOverlayEditingMode EditingMode;
        public Strokes Selection = new Strokes();
        public event InkCollectorStrokeEventHandler Stroke;

        public InkSurface(Control control, Func<bool> enabled)
        {
            this.control = control;
            this.enabled = enabled;
            control.MouseDown += (s, e) =>
            {
                if (e.Button == MouseButtons.Left && enabled()) current = new List<Point> { ToInk(e.Location) };
            };
            control.MouseMove += (s, e) =>
            {
                if (current == null) return;
                Point p = ToInk(e.Location);
                if (current[current.Count - 1] != p) current.Add(p);
                control.Invalidate();
            };
            control.MouseUp += (s, e) =>
            {
                if (current == null) return;
                Point[] points = current.ToArray();
                current = null;
                Finish(points, s);
            };
            control.Paint += (s, e) =>
            {
                Renderer.Draw(e.Graphics, Ink.Strokes);
                if (current != null && current.Count > 1)
                    Renderer.Draw(e.Graphics, new Stroke(current.ToArray(), DefaultDrawingAttributes));
            };
        }

        private Point ToInk(Point p)
        {
            Renderer.PixelToInkSpace(null, ref p);
            return p;
        }

        private void Finish(Point[] points, object sender)
        {
            Stroke drawn = new Stroke(points, DefaultDrawingAttributes);
            switch (EditingMode)
            {
                case InkOverlayEditingMode.Delete:
                    Ink.DeleteStrokes(Ink.HitTest(drawn.GetBoundingBox(), 1));
                    break;
                case InkOverlayEditingMode.Select:
                    Selection = Ink.HitTest(drawn.GetBoundingBox(), 100);
                    break;
                default:
                    Stroke added = Ink.Add(drawn);
                    InkCollectorStrokeEventArgs args = new InkCollectorStrokeEventArgs(added);
                    if (Stroke != null) Stroke(sender, args);
                    if (args.Cancel) Ink.DeleteStroke(added);
                    break;
            }
            control.Invalidate();
        }
    }

    /// <summary>A picture box that takes ink.</summary>
    public class InkPicture : PictureBox
    {
        private readonly InkSurface surface;
        private bool inkEnabled = true;

        public InkPicture()
        {
            surface = new InkSurface(this, () => inkEnabled && Enabled);
            surface.Stroke += (s, e) => { if (Stroke != null) Stroke(this, e); };
        }

        public event InkCollectorStrokeEventHandler Stroke;
        /// <summary>
        /// This stub never raises the Gesture event and only stores CollectionMode, unlike the real
        /// InkPicture, which recognises gestures when CollectionMode includes gestures.
        /// </summary>
        public event InkCollectorGestureEventHandler Gesture;

        public Ink Ink { get { return surface.Ink; } set { surface.Ink = value ?? new Ink(); Invalidate(); } }
        public bool InkEnabled { get { return inkEnabled; } set { inkEnabled = value; } }
        public DrawingAttributes DefaultDrawingAttributes { get { return surface.DefaultDrawingAttributes; } set { surface.DefaultDrawingAttributes = value; } }
        public Renderer Renderer { get { return surface.Renderer; } set { surface.Renderer = value; } }
        public InkOverlayEditingMode EditingMode { get { return surface.EditingMode; } set { surface.EditingMode = value; } }
        public Strokes Selection { get { return surface.Selection; } set { surface.Selection = value ?? new Strokes(); } }
        public int MarginX { get; set; }
        public int MarginY { get; set; }
        public CollectionMode CollectionMode { get; set; }

        /// <summary>Gestures are never recognised here; the status is accepted.</summary>
        public void SetGestureStatus(ApplicationGesture gesture, bool listen) { }
    }

    /// <summary>Collects ink on a window given by its handle or control.</summary>
    public class InkCollector : IDisposable
    {
        private readonly InkSurface surface;
        private bool enabled;

        public InkCollector(Control control)
        {
            surface = new InkSurface(control, () => enabled);
            surface.Stroke += (s, e) => { if (Stroke != null) Stroke(this, e); };
        }

        /// <summary>
        /// Only the handle of a Windows Forms control works here, because Control.FromHandle gives
        /// null for other windows, whereas the real collector attaches to any window handle.
        /// </summary>
        public InkCollector(IntPtr handle) : this(Control.FromHandle(handle)) { }

        public event InkCollectorStrokeEventHandler Stroke;

        public bool Enabled { get { return enabled; } set { enabled = value; } }

        /// <summary>
        /// Dispose here only turns collection off and leaves the mouse handlers attached, whereas
        /// the real collector releases its resources.
        /// </summary>
        public void Dispose() { enabled = false; }
        public Ink Ink { get { return surface.Ink; } set { surface.Ink = value ?? new Ink(); } }
        public Renderer Renderer { get { return surface.Renderer; } set { surface.Renderer = value; } }
    }

    /// <summary>A rich text box that would take handwriting; text is typed.</summary>
    public class InkEdit : RichTextBox
    {
        public string Factoid { get; set; } = "";
        public int RecoTimeout { get; set; } = 2000;
        public bool UseMouseForInput { get; set; }
    }

    public class WordList
    {
        private readonly List<string> words = new List<string>();
        public void Add(string word) { if (!words.Contains(word)) words.Add(word); }
    }

    public class RecognitionResult
    {
        public string TopString { get { return ""; } }
        public override string ToString() { return ""; }
    }

    /// <summary>Recognizes nothing: every result is the empty string.</summary>
    public class RecognizerContext
    {
        public Strokes Strokes { get; set; }
        public RecognitionModes RecognitionFlags { get; set; }
        public string Factoid { get; set; }
        public WordList WordList { get; set; }
        public void EndInkInput() { }

        public RecognitionResult Recognize(out RecognitionStatus status)
        {
            status = RecognitionStatus.NoError;
            return new RecognitionResult();
        }
    }

    public class Recognizer
    {
        internal Recognizer() { }
        /// <summary>
        /// A fixed name here, where the real Recognizer reports the name of an installed
        /// recognizer.
        /// </summary>
        public string Name { get { return "Stand-in recognizer"; } }
        public RecognizerCapabilities Capabilities { get { return RecognizerCapabilities.DontCare; } }
        public Guid[] SupportedProperties { get { return new Guid[0]; } }
        public RecognizerContext CreateRecognizerContext() { return new RecognizerContext(); }
    }

    /// <summary>The installed recognizers: the stand-in one.</summary>
    public class Recognizers : IEnumerable
    {
        private readonly Recognizer[] list = { new Recognizer() };
        public int Count { get { return list.Length; } }
        public Recognizer this[int index] { get { return list[index]; } }
        public IEnumerator GetEnumerator() { return list.GetEnumerator(); }
    }
}

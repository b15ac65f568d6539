using System;
using System.Collections.Generic;
using System.Drawing;
using System.Globalization;
using System.Windows.Forms;

namespace NorlaVio.UserInterface.Maps
{
    /// <summary>
    /// Map window for one or more "latitude,longitude" positions. No map tile service is reached
    /// from here: the positions are plotted on a plain latitude/longitude grid scaled to fit them,
    /// and listed beside it.
    /// </summary>
    public class Map : DevExpress.XtraEditors.XtraForm
    {
        private readonly List<PointF> points = new List<PointF>();
        private readonly Panel pnlMap = new Panel();
        private readonly ListBox lstPoints = new ListBox();

        public Map(List<string> coOrds)
        {
            foreach (string coOrd in coOrds)
            {
                string[] parts = coOrd.Split(',');
                double lat, lng;
                if (parts.Length == 2 && double.TryParse(parts[0].Trim(), NumberStyles.Float, CultureInfo.InvariantCulture, out lat)
                    && double.TryParse(parts[1].Trim(), NumberStyles.Float, CultureInfo.InvariantCulture, out lng))
                {
                    points.Add(new PointF((float)lng, (float)lat));
                    lstPoints.Items.Add(coOrd.Trim());
                }
            }

            this.Text = "Map";
            this.ClientSize = new Size(700, 500);
            this.StartPosition = FormStartPosition.CenterScreen;
            lstPoints.Dock = DockStyle.Right;
            lstPoints.Width = 180;
            pnlMap.Dock = DockStyle.Fill;
            pnlMap.BackColor = Color.White;
            pnlMap.Paint += new PaintEventHandler(this.pnlMap_Paint);
            pnlMap.Resize += delegate { pnlMap.Invalidate(); };
            this.Controls.Add(pnlMap);
            this.Controls.Add(lstPoints);
        }

        /// <summary>
        /// Draws each position as a red marker. The view is the points' bounding box with a margin
        /// (at least 0.01 degrees wide), so a single point sits in the middle.
        /// </summary>
        private void pnlMap_Paint(object sender, PaintEventArgs e)
        {
            if (points.Count == 0) return;
            float minX = float.MaxValue, maxX = float.MinValue, minY = float.MaxValue, maxY = float.MinValue;
            foreach (PointF p in points)
            {
                minX = Math.Min(minX, p.X); maxX = Math.Max(maxX, p.X);
                minY = Math.Min(minY, p.Y); maxY = Math.Max(maxY, p.Y);
            }
            float spanX = Math.Max(maxX - minX, 0.01f) * 1.2f, spanY = Math.Max(maxY - minY, 0.01f) * 1.2f;
            float cx = (minX + maxX) / 2, cy = (minY + maxY) / 2;
            int w = pnlMap.ClientSize.Width, h = pnlMap.ClientSize.Height;
            using (Pen grid = new Pen(Color.Gainsboro))
            {
                for (int i = 1; i < 10; i++)
                {
                    e.Graphics.DrawLine(grid, w * i / 10, 0, w * i / 10, h);
                    e.Graphics.DrawLine(grid, 0, h * i / 10, w, h * i / 10);
                }
            }
            foreach (PointF p in points)
            {
                float x = (p.X - cx) / spanX * w + w / 2f;
                float y = h / 2f - (p.Y - cy) / spanY * h;
                e.Graphics.FillEllipse(Brushes.Red, x - 6, y - 6, 12, 12);
                e.Graphics.DrawString(p.Y.ToString(CultureInfo.InvariantCulture) + "," + p.X.ToString(CultureInfo.InvariantCulture), this.Font, Brushes.Black, x + 8, y - 6);
            }
        }
    }
}

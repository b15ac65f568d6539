using System.Drawing;
using DevExpress.XtraPrinting.BarCode;
using DevExpress.XtraReports.UI;

namespace NorlaVio.UserInterface
{
    /// <summary>
    /// Builds the bands the report classes share. A field or column is written "Caption|Path" or
    /// "Caption|Path|Format": Path is the property path on the band's current row (for example
    /// "StockItem.StockCode"), and Format a string.Format pattern such as "{0:d}".
    /// </summary>
    internal static class ReportLayout
    {
        private const float LineHeight = 18f;
        private const float PageWidth = 750f;
        private const float QRSize = 100f;
        private static readonly Font TitleFont = new Font("Tahoma", 14f, FontStyle.Bold);
        private static readonly Font CaptionFont = new Font("Tahoma", 8f, FontStyle.Bold);
        private static readonly Font TextFont = new Font("Tahoma", 8f, FontStyle.Regular);

        /// <summary>
        /// The title, and an optional second line, printed once at the top of the report.
        /// </summary>
        public static ReportHeaderBand Title(string title, string subTitle = null)
        {
            ReportHeaderBand band = new ReportHeaderBand();
            band.Controls.Add(Label("lblTitle", title, 0, 0, PageWidth, TitleFont));
            if (!string.IsNullOrEmpty(subTitle))
            {
                band.Controls.Add(Label("lblSubTitle", subTitle, 0, 26f, PageWidth, CaptionFont));
            }
            band.HeightF = 50f;
            return band;
        }

        /// <summary>
        /// One "caption  value" line per field, bound to the report's row.
        /// </summary>
        public static DetailBand Fields(params string[] fields)
        {
            DetailBand band = new DetailBand();
            float y = 0;
            foreach (string field in fields)
            {
                string[] part = field.Split('|');
                band.Controls.Add(Label(null, part[0], 0, y, 150f, CaptionFont));
                band.Controls.Add(Bound(part, 150f, y, PageWidth - 150f));
                y += LineHeight;
            }
            band.HeightF = y;
            return band;
        }

        /// <summary>
        /// Adds the QR symbol of the row's value at the path under the band's lines, in line
        /// with their values.
        /// </summary>
        public static void QRCode(Band band, string path)
        {
            XRBarCode code = new XRBarCode();
            code.Symbology = new QRCodeGenerator();
            code.DataBindings.Add("Text", null, path);
            code.LocationF = new PointF(150f, band.HeightF);
            code.SizeF = new SizeF(QRSize, QRSize);
            band.Controls.Add(code);
            band.HeightF += QRSize + LineHeight;
        }

        /// <summary>
        /// The column captions of a listing, printed at the top of every page.
        /// </summary>
        public static PageHeaderBand ColumnHeads(params string[] columns)
        {
            PageHeaderBand band = new PageHeaderBand();
            AddHeads(band, columns, 0);
            band.HeightF = LineHeight;
            return band;
        }

        /// <summary>
        /// One line per row of the data source, a column per field.
        /// </summary>
        public static DetailBand Row(params string[] columns)
        {
            DetailBand band = new DetailBand();
            float width = PageWidth / columns.Length;
            for (int i = 0; i < columns.Length; i++)
            {
                band.Controls.Add(Bound(columns[i].Split('|'), i * width, 0, width));
            }
            band.HeightF = LineHeight;
            return band;
        }

        /// <summary>
        /// A captioned table printed after the report's own rows: the caption and column heads
        /// once, then a line per row of the given list.
        /// </summary>
        public static DetailReportBand Table(string caption, object rows, params string[] columns)
        {
            DetailReportBand report = new DetailReportBand();
            report.DataSource = rows;

            ReportHeaderBand header = new ReportHeaderBand();
            header.Controls.Add(Label(null, caption, 0, 6f, PageWidth, CaptionFont));
            AddHeads(header, columns, 6f + LineHeight);
            header.HeightF = 6f + 2 * LineHeight;

            report.Bands.Add(header);
            report.Bands.Add(Row(columns));
            return report;
        }

        private static void AddHeads(Band band, string[] columns, float y)
        {
            float width = PageWidth / columns.Length;
            for (int i = 0; i < columns.Length; i++)
            {
                band.Controls.Add(Label(null, columns[i].Split('|')[0], i * width, y, width, CaptionFont));
            }
        }

        private static XRLabel Bound(string[] part, float x, float y, float width)
        {
            XRLabel label = Label("lbl" + part[1].Replace(".", ""), string.Empty, x, y, width, TextFont);
            if (part.Length > 2)
            {
                label.DataBindings.Add("Text", null, part[1], part[2]);
            }
            else
            {
                label.DataBindings.Add("Text", null, part[1]);
            }
            return label;
        }

        private static XRLabel Label(string name, string text, float x, float y, float width, Font font)
        {
            XRLabel label = new XRLabel();
            if (name != null)
            {
                label.Name = name;
            }
            label.Text = text;
            label.Font = font;
            label.LocationF = new PointF(x, y);
            label.SizeF = new SizeF(width, font == TitleFont ? 24f : LineHeight);
            return label;
        }
    }
}

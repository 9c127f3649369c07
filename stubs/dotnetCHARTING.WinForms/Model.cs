// Stand-in for dotnetCHARTING's chart control and data objects (the chart engine). The chart
// keeps the series and elements the program gives it and shows them plainly as text: each
// series' name and its elements' names and values, on screen and in the image SaveImage writes.
using System;
using System.Collections.ObjectModel;
using System.ComponentModel;
using System.Drawing;
using System.Globalization;
using System.IO;
using System.Linq;
using System.Windows.Forms;

namespace dotnetCHARTING.WinForms
{
    public partial class Chart : Panel, ISupportInitialize
    {
        private SeriesCollection seriesCollection;

        public Chart()
        {
            BackColor = Color.White;
            DoubleBuffered = true;
        }

        public SeriesCollection SeriesCollection
        {
            get
            {
                if (seriesCollection == null)
                {
                    seriesCollection = new SeriesCollection();
                    seriesCollection.Changed += (sender, e) => Invalidate();
                }
                return seriesCollection;
            }
        }

        public FileManager FileManager => field ??= new FileManager(this);

        /// <summary>Chart settings are kept as given; the chart is not laid out.</summary>
        public new string Margin { get; set; }

        public string Title
        {
            get;
            set { field = value; Invalidate(); }
        }

        public void BeginInit() { }

        public void EndInit() { }

        /// <summary>The title, then one line per series: its name and each element's name and value.</summary>
        public string Describe()
        {
            var lines = new System.Collections.Generic.List<string>();
            if (!string.IsNullOrEmpty(Title)) lines.Add(Title);
            foreach (Series series in SeriesCollection)
                lines.Add(series.Name + ": " + string.Join("; ", series.Elements.Select(element =>
                    element.Name + " = " + element.YValue.ToString("0.##", CultureInfo.CurrentCulture))));
            return string.Join(Environment.NewLine, lines);
        }

        internal void DrawText(Graphics graphics, Rectangle area)
        {
            graphics.Clear(BackColor);
            using (var brush = new SolidBrush(ForeColor))
                graphics.DrawString(Describe(), Font, brush, area);
        }

        protected override void OnPaint(PaintEventArgs e)
        {
            base.OnPaint(e);
            DrawText(e.Graphics, ClientRectangle);
        }
    }

    /// <summary>Saves the chart's text picture under TempDirectory\FileName in the chosen format.</summary>
    public class FileManager
    {
        private readonly Chart chart;

        internal FileManager(Chart chart) { this.chart = chart; }

        public string SaveImage()
        {
            string extension;
            System.Drawing.Imaging.ImageFormat format;
            switch (chart.ImageFormat)
            {
                case ImageFormat.Jpg: extension = ".jpg"; format = System.Drawing.Imaging.ImageFormat.Jpeg; break;
                case ImageFormat.Bitmap: extension = ".bmp"; format = System.Drawing.Imaging.ImageFormat.Bmp; break;
                default: extension = ".png"; format = System.Drawing.Imaging.ImageFormat.Png; break;
            }
            string fileName = Path.Combine(chart.TempDirectory ?? "", (chart.FileName ?? "Chart") + extension);
            using (var bitmap = new Bitmap(Math.Max(1, chart.Width), Math.Max(1, chart.Height)))
            {
                using (Graphics graphics = Graphics.FromImage(bitmap))
                    chart.DrawText(graphics, new Rectangle(Point.Empty, bitmap.Size));
                // Through a managed stream, so the program's backslash paths reach the file system as its own file calls do.
                using (var stream = new FileStream(fileName, FileMode.Create))
                    bitmap.Save(stream, format);
            }
            return fileName;
        }
    }

    public partial class Series
    {
        public Series() { }

        public Series(string name) { Name = name; }

        public string Name { get; set; }

        public ElementCollection Elements { get; } = new ElementCollection();
    }

    public class SeriesCollection : Collection<Series>
    {
        internal event EventHandler Changed;

        public void Add(SeriesCollection series)
        {
            foreach (Series item in series.ToList()) Add(item);
        }

        protected override void InsertItem(int index, Series item)
        {
            base.InsertItem(index, item);
            Changed?.Invoke(this, EventArgs.Empty);
        }

        protected override void ClearItems()
        {
            base.ClearItems();
            Changed?.Invoke(this, EventArgs.Empty);
        }
    }

    public partial class Element
    {
        public Element() { }

        public Element(string name) { Name = name; }

        public string Name { get; set; }

        public double YValue { get; set; }
    }

    public class ElementCollection : Collection<Element>
    {
    }

    public class AxisMarkerCollection : Collection<AxisMarker>
    {
    }

    public partial class AxisMarker
    {
        public AxisMarker() { }

        public AxisMarker(string label, Color color, object valueLow, object valueHigh)
        {
            Label.Text = label;
            Color = color;
            ValueLow = valueLow;
            ValueHigh = valueHigh;
        }
    }
}

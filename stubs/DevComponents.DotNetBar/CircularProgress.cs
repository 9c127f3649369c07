// Stand-in for DevComponents DotNetBar's CircularProgress: a busy indicator whose dot circles
// while IsRunning is set.
using System;
using System.Drawing;
using System.Windows.Forms;

namespace DevComponents.DotNetBar.Controls
{
    public class CircularProgress : Control
    {
        private readonly Timer timer = new Timer { Interval = 100 };
        private int step;

        public CircularProgress()
        {
            DoubleBuffered = true;
            timer.Tick += (sender, e) => { step = (step + 1) % 12; Invalidate(); };
        }

        /// <summary>
        /// ProgressBarType and Style are only stored in this stub, which always draws a single dot.
        /// The library's control draws the chosen type.
        /// </summary>
        public eCircularProgressType ProgressBarType { get; set; }
        public Color ProgressColor { get; set; } = Color.Gray;
        public eDotNetBarStyle Style { get; set; }
        public ElementStyle BackgroundStyle { get; } = new ElementStyle();

        public bool IsRunning
        {
            get { return timer.Enabled; }
            set { timer.Enabled = value; Invalidate(); }
        }

        protected override void OnPaint(PaintEventArgs e)
        {
            base.OnPaint(e);
            if (!IsRunning) return;
            int size = Math.Max(2, Math.Min(Width, Height) / 6);
            double angle = step * Math.PI / 6;
            float x = (float)(Width / 2 + (Width / 2 - size) * Math.Cos(angle)) - size / 2f;
            float y = (float)(Height / 2 + (Height / 2 - size) * Math.Sin(angle)) - size / 2f;
            using (var brush = new SolidBrush(ProgressColor))
                e.Graphics.FillEllipse(brush, x, y, size, size);
        }

        protected override void Dispose(bool disposing)
        {
            if (disposing) timer.Dispose();
            base.Dispose(disposing);
        }
    }
}

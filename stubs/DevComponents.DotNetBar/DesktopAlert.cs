// Stand-in for DevComponents DotNetBar's DesktopAlert: a small window in a corner of the screen
// that shows a message, closes itself after the given seconds and reports a click.
using System;
using System.Drawing;
using System.Text.RegularExpressions;
using System.Windows.Forms;

namespace DevComponents.DotNetBar
{
    public enum eSymbolSet { Awesome }

    public enum eDesktopAlertColor { Red }

    public enum eAlertPosition { BottomLeft }

    public static class DesktopAlert
    {
        public static void Show(string text, string symbol, eSymbolSet symbolSet, Color symbolColor, eDesktopAlertColor alertColor,
            eAlertPosition position, int autoCloseSeconds, long alertId, Action<long> alertClicked)
        {
            var alert = new Form
            {
                FormBorderStyle = FormBorderStyle.FixedToolWindow,
                ShowInTaskbar = false,
                TopMost = true,
                StartPosition = FormStartPosition.Manual,
                Size = new Size(360, 120),
                BackColor = Color.FromName(alertColor.ToString()),
            };
            var label = new Label
            {
                Dock = DockStyle.Fill,
                ForeColor = symbolColor,
                Font = new Font(SystemFonts.MessageBoxFont, FontStyle.Bold),
                Text = Regex.Replace(text, "<[^>]+>", ""),
            };
            alert.Controls.Add(label);
            Rectangle area = Screen.PrimaryScreen.WorkingArea;
            alert.Location = new Point(area.Left, area.Bottom - alert.Height);
            label.Click += (sender, e) => { alertClicked?.Invoke(alertId); alert.Close(); };
            var timer = new Timer { Interval = Math.Max(1, autoCloseSeconds) * 1000 };
            timer.Tick += (sender, e) => alert.Close();
            alert.FormClosed += (sender, e) => timer.Dispose();
            alert.Show();
            timer.Start();
        }
    }
}

// Stand-in for Infragistics.Win.UltraWinStatusBar: a status bar built on the Windows Forms
// StatusStrip, one ToolStripStatusLabel per panel, looked up by the panel's key.
using System;
using System.Collections;
using System.Collections.Generic;
using System.ComponentModel;
using System.Windows.Forms;

namespace Infragistics.Win.UltraWinStatusBar
{
    public enum ViewStyle { Default, Standard, Office2007, VisualStudio2005 }
    public enum PanelSizingMode { Default, Fixed, Automatic, Adjustable, Spring }

    public class UltraStatusPanel
    {
        private readonly ToolStripStatusLabel label = new ToolStripStatusLabel();
        private PanelSizingMode sizingMode;

        public UltraStatusPanel() { label.AutoSize = false; label.Height = 17; label.TextAlign = System.Drawing.ContentAlignment.MiddleLeft; }

        internal ToolStripStatusLabel Label { get { return label; } }

        public string Key { get { return label.Name; } set { label.Name = value; } }
        public string Text { get { return label.Text; } set { label.Text = value; } }
        public int Width { get { return label.Width; } set { label.Width = value; } }

        public PanelSizingMode SizingMode
        {
            get { return sizingMode; }
            set { sizingMode = value; label.Spring = value == PanelSizingMode.Spring; }
        }
    }

    public class UltraStatusPanelsCollection : IEnumerable<UltraStatusPanel>
    {
        private readonly List<UltraStatusPanel> items = new List<UltraStatusPanel>();
        private readonly UltraStatusBar owner;

        internal UltraStatusPanelsCollection(UltraStatusBar owner) { this.owner = owner; }

        public int Count { get { return items.Count; } }
        public UltraStatusPanel this[int index] { get { return items[index]; } }

        public UltraStatusPanel this[string key]
        {
            get
            {
                foreach (UltraStatusPanel panel in items)
                    if (string.Equals(panel.Key, key, StringComparison.OrdinalIgnoreCase)) return panel;
                throw new ArgumentException("No status panel with the key " + key);
            }
        }

        public void AddRange(UltraStatusPanel[] panels)
        {
            foreach (UltraStatusPanel panel in panels) { items.Add(panel); owner.Items.Add(panel.Label); }
        }

        public IEnumerator<UltraStatusPanel> GetEnumerator() { return items.GetEnumerator(); }
        IEnumerator IEnumerable.GetEnumerator() { return items.GetEnumerator(); }
    }

    public class UltraStatusBar : StatusStrip, ISupportInitialize
    {
        private readonly UltraStatusPanelsCollection panels;

        public UltraStatusBar() { panels = new UltraStatusPanelsCollection(this); }

        public UltraStatusPanelsCollection Panels { get { return panels; } }
        public ViewStyle ViewStyle { get; set; }
        public void BeginInit() { }
        public void EndInit() { }
    }
}

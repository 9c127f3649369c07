// Stand-in for Infragistics.Win.Misc: group boxes, panels and buttons built on the Windows Forms
// GroupBox, Panel and Button. View styles and header positions are kept as plain properties.
using System.ComponentModel;
using System.Drawing;
using System.Windows.Forms;

namespace Infragistics.Win.Misc
{
    public enum GroupBoxHeaderPosition { Default, TopInsideBorder, TopOnBorder, TopOutsideBorder, BottomInsideBorder, BottomOnBorder, BottomOutsideBorder, LeftInsideBorder, LeftOnBorder, LeftOutsideBorder, RightInsideBorder, RightOnBorder, RightOutsideBorder, TopLeft, TopLeftCorner, LeftTop }
    public enum GroupBoxViewStyle { Default, Rectangular, XP, XPThemed, XPCommandArea, Office2003, Office2007, VisualStudio2005, PropertyPages }

    /// <summary>A GroupBox whose Text is the caption shown in its header.</summary>
    public class UltraGroupBox : GroupBox, ISupportInitialize
    {
        public GroupBoxHeaderPosition HeaderPosition { get; set; }
        public GroupBoxViewStyle ViewStyle { get; set; }
        public Appearance HeaderAppearance { get; set; } = new Appearance();
        public UIElementBorderStyle HeaderBorderStyle { get; set; }
        public void BeginInit() { }
        public void EndInit() { }
    }

    /// <summary>A group box that folds down to its header; its content sits in an UltraExpandableGroupBoxPanel.</summary>
    public class UltraExpandableGroupBox : UltraGroupBox
    {
        private const int HeaderExtent = 28;
        private bool expanded = true;
        private Size expandedSize;

        public Appearance HeaderCollapsedAppearance { get; set; } = new Appearance();
        public Appearance HeaderExpandedAppearance { get; set; } = new Appearance();

        /// <summary>A header at the left or right folds the box sideways.</summary>
        private bool HeaderAtSide
        {
            get { return HeaderPosition >= GroupBoxHeaderPosition.LeftInsideBorder && HeaderPosition <= GroupBoxHeaderPosition.RightOutsideBorder; }
        }

        public Size ExpandedSize
        {
            get { return expandedSize; }
            set { expandedSize = value; if (expanded) Size = value; }
        }

        public bool Expanded
        {
            get { return expanded; }
            set
            {
                if (expanded == value) return;
                if (!value) expandedSize = Size;
                expanded = value;
                foreach (Control child in Controls)
                {
                    if (child is UltraExpandableGroupBoxPanel) { child.Dock = DockStyle.Fill; child.Visible = value; }
                }
                if (value) { if (!expandedSize.IsEmpty) Size = expandedSize; }
                else if (HeaderAtSide) Width = HeaderExtent;
                else Height = HeaderExtent;
            }
        }

        /// <summary>A click on the header, or anywhere on the folded box, folds or unfolds it.</summary>
        protected override void OnMouseClick(MouseEventArgs e)
        {
            base.OnMouseClick(e);
            bool onHeader = HeaderAtSide ? e.X < HeaderExtent || e.X > Width - HeaderExtent : e.Y < HeaderExtent;
            if (!expanded || onHeader) Expanded = !expanded;
        }
    }

    public class UltraExpandableGroupBoxPanel : Panel { }

    /// <summary>A Panel whose child controls go into ClientArea, as in the designer code.</summary>
    public class UltraPanel : Panel
    {
        private readonly Panel clientArea = new Panel();
        private Appearance appearance;

        public UltraPanel()
        {
            clientArea.Dock = DockStyle.Fill;
            Controls.Add(clientArea);
        }

        public Panel ClientArea { get { return clientArea; } }

        // The client area takes the panel's size at once, also while the panel's layout is
        // suspended, so that the anchors of the controls in it count from the panel's own size.
        protected override void OnClientSizeChanged(System.EventArgs e)
        {
            clientArea.Size = ClientSize;
            base.OnClientSizeChanged(e);
        }

        public Appearance Appearance
        {
            get { return appearance; }
            set
            {
                appearance = value;
                if (value != null && !value.BackColor.IsEmpty) clientArea.BackColor = value.BackColor;
            }
        }

        public override bool AutoScroll
        {
            get { return clientArea.AutoScroll; }
            set { clientArea.AutoScroll = value; }
        }
    }

    public class UltraButton : Button
    {
        public UIElementButtonStyle ButtonStyle { get; set; }
    }
}

// Stand-in for Infragistics.Win.UltraWinToolTip: titled tooltips built on the Windows Forms ToolTip.
using System.Collections.Generic;
using System.ComponentModel;
using System.Windows.Forms;

namespace Infragistics.Win.UltraWinToolTip
{
    /// <summary>The tooltip of one control; a change shows on that control at once.</summary>
    public class UltraToolTipInfo
    {
        private readonly UltraToolTipManager manager;
        private readonly Control control;
        private string toolTipText;
        private string toolTipTitle;

        internal UltraToolTipInfo(UltraToolTipManager manager, Control control)
        {
            this.manager = manager;
            this.control = control;
        }

        public string ToolTipText
        {
            get { return toolTipText; }
            set { toolTipText = value; manager.Apply(control, this); }
        }

        public string ToolTipTitle
        {
            get { return toolTipTitle; }
            set { toolTipTitle = value; manager.Apply(control, this); }
        }
    }

    public class UltraToolTipManager : Component
    {
        private readonly ToolTip toolTip = new ToolTip();
        private readonly Dictionary<Control, UltraToolTipInfo> infos = new Dictionary<Control, UltraToolTipInfo>();

        public UltraToolTipManager()
        {
            // The title shown is the one of the control whose tip opens.
            toolTip.Popup += delegate (object sender, PopupEventArgs e)
            {
                UltraToolTipInfo info;
                toolTip.ToolTipTitle = e.AssociatedControl != null && infos.TryGetValue(e.AssociatedControl, out info) ? info.ToolTipTitle ?? "" : "";
            };
        }

        public UltraToolTipManager(IContainer container) : this() { if (container != null) container.Add(this); }

        public Control ContainingControl { get; set; }
        /// <summary>
        /// DisplayStyle and ToolTipImage are only stored in this stub and change nothing that is
        /// shown, unlike Infragistics, where they set the tooltip's style and its icon.
        /// </summary>
        public ToolTipDisplayStyle DisplayStyle { get; set; }
        public ToolTipImage ToolTipImage { get; set; }
        public int InitialDelay { get { return toolTip.InitialDelay; } set { toolTip.InitialDelay = value; } }
        public int AutoPopDelay { get { return toolTip.AutoPopDelay; } set { toolTip.AutoPopDelay = value; } }

        public UltraToolTipInfo GetUltraToolTip(Control control)
        {
            UltraToolTipInfo info;
            if (!infos.TryGetValue(control, out info))
            {
                info = new UltraToolTipInfo(this, control);
                infos.Add(control, info);
            }
            return info;
        }

        internal void Apply(Control control, UltraToolTipInfo info)
        {
            toolTip.SetToolTip(control, info.ToolTipText ?? info.ToolTipTitle);
        }

        protected override void Dispose(bool disposing)
        {
            if (disposing) toolTip.Dispose();
            base.Dispose(disposing);
        }
    }
}

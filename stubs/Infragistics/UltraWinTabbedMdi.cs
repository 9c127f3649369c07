// Stand-in for Infragistics.Win.UltraWinTabbedMdi: the MDI children open as ordinary Windows Forms
// MDI children of the form set as MdiParent.
using System.ComponentModel;
using System.Windows.Forms;
using Infragistics.Win.UltraWinTabs;

namespace Infragistics.Win.UltraWinTabbedMdi
{
    public enum ViewStyle { Default, Standard, Office2003, Office2007, VisualStudio2005 }

    public class TabGroupSettings
    {
        public TabCloseButtonLocation CloseButtonLocation { get; set; }
    }

    public class UltraTabbedMdiManager : Component, ISupportInitialize
    {
        private readonly TabGroupSettings tabGroupSettings = new TabGroupSettings();
        private Form mdiParent;

        public UltraTabbedMdiManager() { }
        public UltraTabbedMdiManager(IContainer container) : this() { if (container != null) container.Add(this); }

        public TabGroupSettings TabGroupSettings { get { return tabGroupSettings; } }
        public ViewStyle ViewStyle { get; set; }

        public Form MdiParent
        {
            get { return mdiParent; }
            set { mdiParent = value; if (value != null) value.IsMdiContainer = true; }
        }

        public void BeginInit() { }
        public void EndInit() { }
    }
}

// Stand-in for Infragistics.Win.UltraWinDock: dockable panes laid out by the designer as plain
// docked controls (WindowDockingArea panels holding DockableWindow panels). A pane's window fills
// its area; Activate brings it to the front, Closed hides it, and the manager shows or hides them all.
using System;
using System.Collections;
using System.Collections.Generic;
using System.ComponentModel;
using System.Drawing;
using System.Windows.Forms;

namespace Infragistics.Win.UltraWinDock
{
    public enum DockedLocation { Floating, DockedLeft, DockedRight, DockedTop, DockedBottom }
    public enum ChildPaneStyle { Default, HorizontalSplit, VerticalSplit, TabGroup, SlidingGroup }
    public enum WindowStyle { Default, Standard, VisualStudio2005, Office2003, Office2007 }

    public class DockableControlPaneSettings
    {
        public DefaultableBoolean AllowDragging { get; set; }
    }

    public abstract class DockablePaneBase
    {
        public Size Size { get; set; }
    }

    public class DockableControlPane : DockablePaneBase
    {
        private readonly DockableControlPaneSettings settings = new DockableControlPaneSettings();
        private bool closed;

        public DockableControlPane(Guid id, Guid floatingParentId, int floatingIndex, Guid dockedParentId, int dockedIndex) { }

        public Control Control { get; set; }
        public Rectangle OriginalControlBounds { get; set; }
        public DockableControlPaneSettings Settings { get { return settings; } }
        public string Text { get; set; }
        public string TextTab { get; set; }
        public bool Pinned { get; set; } = true;

        /// <summary>The dockable window that holds the pane's control.</summary>
        private Control Window { get { return Control == null ? null : Control.Parent as DockableWindow ?? Control; } }

        public bool Closed
        {
            get { return closed; }
            set { closed = value; if (Window != null) Window.Visible = !value; }
        }

        public void Activate()
        {
            if (Window == null) return;
            Window.Visible = true;
            closed = false;
            Window.BringToFront();
        }
    }

    public class DockAreaPane : DockablePaneBase
    {
        private readonly List<DockablePaneBase> panes = new List<DockablePaneBase>();

        public DockAreaPane(DockedLocation dockedLocation, Guid id) { DockedLocation = dockedLocation; }

        public DockedLocation DockedLocation { get; private set; }
        public ChildPaneStyle ChildPaneStyle { get; set; }
        public Guid DockedBefore { get; set; }
        public Point FloatingLocation { get; set; }
        public int SelectedTabIndex { get; set; }
        public List<DockablePaneBase> Panes { get { return panes; } }
    }

    public class DockableControlPanesCollection : IEnumerable<DockableControlPane>
    {
        private readonly List<DockableControlPane> items = new List<DockableControlPane>();
        internal void Add(DockableControlPane pane) { items.Add(pane); }
        public int Count { get { return items.Count; } }
        public DockableControlPane this[int index] { get { return items[index]; } }
        public IEnumerator<DockableControlPane> GetEnumerator() { return items.GetEnumerator(); }
        IEnumerator IEnumerable.GetEnumerator() { return items.GetEnumerator(); }
    }

    public class DockAreasCollection : List<DockAreaPane> { }

    public class UltraDockManager : Component, ISupportInitialize
    {
        private readonly DockAreasCollection dockAreas = new DockAreasCollection();
        private readonly DockableControlPanesCollection controlPanes = new DockableControlPanesCollection();
        internal readonly List<Control> OwnedControls = new List<Control>();
        private bool visible = true;

        public UltraDockManager() { }
        public UltraDockManager(IContainer container) : this() { if (container != null) container.Add(this); }

        public UIElementBorderStyle BorderStyleSplitterBars { get; set; }
        public bool CompressUnpinnedTabs { get; set; }
        public DockAreasCollection DockAreas { get { return dockAreas; } }
        public DockableControlPanesCollection ControlPanes { get { return controlPanes; } }
        public Control HostControl { get; set; }
        public bool ShowCloseButton { get; set; }
        public DefaultableBoolean ShowMenuButton { get; set; }
        public WindowStyle WindowStyle { get; set; }

        public bool Visible
        {
            get { return visible; }
            set
            {
                visible = value;
                foreach (Control control in OwnedControls)
                    if (control is WindowDockingArea) control.Visible = value;
            }
        }

        public void BeginInit() { }

        /// <summary>Lets each pane's window fill its area and brings the selected pane of each area to the front.</summary>
        public void EndInit()
        {
            foreach (DockAreaPane area in dockAreas)
            {
                foreach (DockablePaneBase pane in area.Panes)
                {
                    DockableControlPane controlPane = pane as DockableControlPane;
                    if (controlPane == null) continue;
                    controlPanes.Add(controlPane);
                    DockableWindow window = controlPane.Control == null ? null : controlPane.Control.Parent as DockableWindow;
                    if (window != null) { window.Dock = DockStyle.Fill; controlPane.Control.Dock = DockStyle.Fill; }
                }
                if (area.SelectedTabIndex >= 0 && area.SelectedTabIndex < area.Panes.Count)
                {
                    DockableControlPane selected = area.Panes[area.SelectedTabIndex] as DockableControlPane;
                    if (selected != null && selected.Control != null && selected.Control.Parent != null) selected.Control.Parent.BringToFront();
                }
            }
        }
    }

    /// <summary>A control placed on the form by the dock manager.</summary>
    public class DockManagerControl : Panel
    {
        private UltraDockManager owner;
        public UltraDockManager Owner
        {
            get { return owner; }
            set { owner = value; if (value != null) value.OwnedControls.Add(this); }
        }
    }

    public class WindowDockingArea : DockManagerControl { }
    public class DockableWindow : DockManagerControl { }
    public class UnpinnedTabArea : DockManagerControl { }
    public class AutoHideControl : DockManagerControl { }
}

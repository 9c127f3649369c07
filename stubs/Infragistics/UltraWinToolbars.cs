// Stand-in for Infragistics.Win.UltraWinToolbars: the toolbars manager with its ribbon, rendered as
// a Windows Forms MenuStrip on the form it docks in. The application menu and each ribbon tab
// become a top-level menu, each tool a menu item named by its key (popup menus become submenus),
// and a click raises ToolClick with that tool. Captions, visibility and enabled state set at run
// time go to the items; placing or removing tools rebuilds the menus.
using System;
using System.Collections;
using System.Collections.Generic;
using System.ComponentModel;
using System.Drawing;
using System.Windows.Forms;

namespace Infragistics.Win.UltraWinToolbars
{
    public enum DockedPosition { Left, Right, Top, Bottom }
    public enum MenuAnimationStyle { Default, None, Random, Unfold, Slide, SlideDown, Fade }
    public enum MiniToolbarAutoShow { Default, Always, Never }
    public enum RibbonToolSize { Default, ImageOnly, Normal, Large }
    public enum StateButtonToolbarDisplayStyle { Default, Glyph, StateButton }
    public enum ToolDisplayStyle { Default, ImageOnlyOnToolbars, TextOnlyInMenus, TextOnlyAlways, ImageAndText }
    public enum ToolbarStyle { Default, Office2000, OfficeXP, Office2003, VisualStudio2005, Office2007, Office2010, Office2013 }

    public class AppearancesHolder
    {
        public Appearance Appearance { get; set; } = new Appearance();
    }

    public class SharedProps
    {
        private readonly AppearancesHolder appearancesSmall = new AppearancesHolder();
        private readonly AppearancesHolder appearancesLarge = new AppearancesHolder();
        private string caption;
        private bool enabled = true;
        private bool visible = true;
        /// <summary>The menu items that show this tool.</summary>
        internal readonly List<ToolStripMenuItem> Items = new List<ToolStripMenuItem>();

        public ToolDisplayStyle DisplayStyle { get; set; }
        public AppearancesHolder AppearancesSmall { get { return appearancesSmall; } }
        public AppearancesHolder AppearancesLarge { get { return appearancesLarge; } }

        public string Caption
        {
            get { return caption; }
            set { caption = value; foreach (ToolStripMenuItem item in Items) item.Text = value; }
        }

        public bool Enabled
        {
            get { return enabled; }
            set { enabled = value; foreach (ToolStripMenuItem item in Items) item.Enabled = value; }
        }

        public bool Visible
        {
            get { return visible; }
            set { visible = value; foreach (ToolStripMenuItem item in Items) item.Visible = value; }
        }
    }

    public class InstanceProps
    {
        public bool IsFirstInGroup { get; set; }
        public RibbonToolSize MinimumSizeOnRibbon { get; set; }
        public RibbonToolSize PreferredSizeOnRibbon { get; set; }
    }

    public abstract class ToolBase
    {
        private readonly SharedProps sharedProps = new SharedProps();
        private readonly InstanceProps instanceProps = new InstanceProps();

        protected ToolBase(string key) { Key = key; }

        public string Key { get; private set; }
        /// <summary>
        /// In this stub each tool object has its own SharedProps, and the menus read only the root
        /// tool's, so setting them on a placed instance changes no menu item; in Infragistics all
        /// instances of one key share a single SharedProps object.
        /// </summary>
        public SharedProps SharedProps { get { return sharedProps; } }
        public SharedProps SharedPropsInternal { get { return sharedProps; } }
        public InstanceProps InstanceProps { get { return instanceProps; } }
    }

    public class ButtonTool : ToolBase
    {
        public ButtonTool(string key) : base(key) { }
    }

    public class StateButtonTool : ButtonTool
    {
        public StateButtonTool(string key) : base(key) { }
        public StateButtonTool(string key, string optionSetKey) : base(key) { OptionSetKey = optionSetKey; }

        public string OptionSetKey { get; set; }
        public bool Checked { get; set; }
        public StateButtonToolbarDisplayStyle ToolbarDisplayStyle { get; set; }
    }

    public class PopupMenuTool : ToolBase
    {
        private readonly ToolsCollection tools = new ToolsCollection();
        public PopupMenuTool(string key) : base(key) { }
        public ToolsCollection Tools { get { return tools; } }
    }

    public class OptionSet
    {
        public OptionSet(string key) { Key = key; AllowAllUp = true; }
        public string Key { get; private set; }
        public bool AllowAllUp { get; set; }
    }

    public class OptionSetsCollection : List<OptionSet> { }

    /// <summary>Tools looked up by key; the manager's collection holds the root tools.</summary>
    public class ToolsCollection : IEnumerable<ToolBase>
    {
        private readonly List<ToolBase> items = new List<ToolBase>();
        internal UltraToolbarsManager Manager;

        public int Count { get { return items.Count; } }
        public ToolBase this[int index] { get { return items[index]; } }

        public ToolBase this[string key]
        {
            get
            {
                ToolBase tool = Find(key);
                if (tool == null) throw new ArgumentException("No tool with the key " + key);
                return tool;
            }
        }

        internal ToolBase Find(string key)
        {
            foreach (ToolBase tool in items)
                if (string.Equals(tool.Key, key, StringComparison.OrdinalIgnoreCase)) return tool;
            return null;
        }

        public void AddRange(ToolBase[] tools)
        {
            items.AddRange(tools);
        }

        /// <summary>Places another instance of the root tool with this key.</summary>
        public ToolBase AddTool(string key)
        {
            ToolBase root = Manager == null ? null : Manager.Tools.Find(key);
            ToolBase tool = root == null ? new ButtonTool(key) : (ToolBase)Activator.CreateInstance(root.GetType(), key);
            items.Add(tool);
            if (Manager != null) Manager.RefreshMenus();
            return tool;
        }

        public void Clear()
        {
            items.Clear();
            if (Manager != null) Manager.RefreshMenus();
        }

        public IEnumerator<ToolBase> GetEnumerator() { return items.GetEnumerator(); }
        IEnumerator IEnumerable.GetEnumerator() { return items.GetEnumerator(); }
    }

    public class RibbonGroup
    {
        private readonly ToolsCollection tools = new ToolsCollection();
        private bool visible = true;
        internal UltraToolbarsManager Manager;

        public RibbonGroup(string key) { Key = key; }

        public string Key { get; private set; }
        public string Caption { get; set; }
        public ToolsCollection Tools { get { return tools; } }

        public bool Visible
        {
            get { return visible; }
            set { visible = value; if (Manager != null) Manager.RefreshMenus(); }
        }
    }

    public class RibbonGroupsCollection : IEnumerable<RibbonGroup>
    {
        private readonly List<RibbonGroup> items = new List<RibbonGroup>();
        internal UltraToolbarsManager Manager;

        public int Count { get { return items.Count; } }
        public RibbonGroup this[int index] { get { return items[index]; } }

        public RibbonGroup this[string key]
        {
            get
            {
                foreach (RibbonGroup group in items)
                    if (string.Equals(group.Key, key, StringComparison.OrdinalIgnoreCase)) return group;
                throw new ArgumentException("No ribbon group with the key " + key);
            }
        }

        public void AddRange(RibbonGroup[] groups)
        {
            items.AddRange(groups);
            if (Manager != null) Manager.Attach(this);
        }

        public IEnumerator<RibbonGroup> GetEnumerator() { return items.GetEnumerator(); }
        IEnumerator IEnumerable.GetEnumerator() { return items.GetEnumerator(); }
    }

    public class RibbonTab
    {
        private readonly RibbonGroupsCollection groups = new RibbonGroupsCollection();
        private string caption;
        private bool visible = true;
        internal UltraToolbarsManager Manager;
        internal ToolStripMenuItem MenuItem;

        public RibbonTab(string key) { Key = key; }

        public string Key { get; private set; }
        public RibbonGroupsCollection Groups { get { return groups; } }

        public string Caption
        {
            get { return caption; }
            set { caption = value; if (MenuItem != null) MenuItem.Text = value; }
        }

        public bool Visible
        {
            get { return visible; }
            set { visible = value; if (MenuItem != null) MenuItem.Visible = value; }
        }
    }

    public class RibbonTabsCollection : IEnumerable<RibbonTab>
    {
        private readonly List<RibbonTab> items = new List<RibbonTab>();
        private readonly UltraToolbarsManager manager;

        internal RibbonTabsCollection(UltraToolbarsManager manager) { this.manager = manager; }

        public int Count { get { return items.Count; } }
        public RibbonTab this[int index] { get { return items[index]; } }

        public RibbonTab this[string key]
        {
            get
            {
                foreach (RibbonTab tab in items)
                    if (string.Equals(tab.Key, key, StringComparison.OrdinalIgnoreCase)) return tab;
                throw new ArgumentException("No ribbon tab with the key " + key);
            }
        }

        public void AddRange(RibbonTab[] tabs)
        {
            foreach (RibbonTab tab in tabs)
            {
                items.Add(tab);
                tab.Manager = manager;
                tab.Groups.Manager = manager;
                manager.Attach(tab.Groups);
            }
        }

        public IEnumerator<RibbonTab> GetEnumerator() { return items.GetEnumerator(); }
        IEnumerator IEnumerable.GetEnumerator() { return items.GetEnumerator(); }
    }

    public class ToolArea
    {
        private readonly ToolsCollection nonInheritedTools = new ToolsCollection();
        public ToolsCollection NonInheritedTools { get { return nonInheritedTools; } }
        public int MinWidth { get; set; }
    }

    public class ApplicationMenu
    {
        private readonly ToolArea footerToolbar = new ToolArea();
        private readonly ToolArea toolAreaLeft = new ToolArea();
        private readonly ToolArea toolAreaRight = new ToolArea();
        public ToolArea FooterToolbar { get { return footerToolbar; } }
        public ToolArea ToolAreaLeft { get { return toolAreaLeft; } }
        public ToolArea ToolAreaRight { get { return toolAreaRight; } }
    }

    public class Ribbon
    {
        private readonly ApplicationMenu applicationMenu = new ApplicationMenu();
        private readonly RibbonTabsCollection tabs;

        internal Ribbon(UltraToolbarsManager manager) { tabs = new RibbonTabsCollection(manager); }

        public ApplicationMenu ApplicationMenu { get { return applicationMenu; } }
        public RibbonTabsCollection NonInheritedRibbonTabs { get { return tabs; } }
        public RibbonTabsCollection Tabs { get { return tabs; } }
        /// <summary>
        /// IsMinimized and Visible are only stored in this stub and change no menu, whereas in
        /// Infragistics they collapse the ribbon or show and hide it.
        /// </summary>
        public bool IsMinimized { get; set; }
        public bool Visible { get; set; }
    }

    public class MiniToolbar
    {
        public MiniToolbarAutoShow AutoShow { get; set; }
    }

    public class ToolClickEventArgs : EventArgs
    {
        public ToolClickEventArgs(ToolBase tool) { Tool = tool; }
        public ToolBase Tool { get; private set; }
    }

    public delegate void ToolClickEventHandler(object sender, ToolClickEventArgs e);

    /// <summary>The strip along one edge of the form where the toolbars dock; the top one holds the menu.</summary>
    public class UltraToolbarsDockArea : Control
    {
        private DockedPosition dockedPosition;
        private UltraToolbarsManager toolbarsManager;

        public int InitialResizeAreaExtent { get; set; }

        public DockedPosition DockedPosition
        {
            get { return dockedPosition; }
            set
            {
                dockedPosition = value;
                Dock = value == DockedPosition.Top ? DockStyle.Top : value == DockedPosition.Bottom ? DockStyle.Bottom
                    : value == DockedPosition.Left ? DockStyle.Left : DockStyle.Right;
            }
        }

        public UltraToolbarsManager ToolbarsManager
        {
            get { return toolbarsManager; }
            set { toolbarsManager = value; if (value != null) value.DockAreas.Add(this); }
        }
    }

    public class UltraToolbarsManager : Component, ISupportInitialize
    {
        private readonly ToolsCollection tools = new ToolsCollection();
        private readonly OptionSetsCollection optionSets = new OptionSetsCollection();
        private readonly MiniToolbar miniToolbar = new MiniToolbar();
        private readonly Ribbon ribbon;
        internal readonly List<UltraToolbarsDockArea> DockAreas = new List<UltraToolbarsDockArea>();
        private MenuStrip menuStrip;
        private ToolStripMenuItem applicationMenuItem;
        private bool visible = true;

        public UltraToolbarsManager() { tools.Manager = this; ribbon = new Ribbon(this); }
        public UltraToolbarsManager(IContainer container) : this() { if (container != null) container.Add(this); }

        public event ToolClickEventHandler ToolClick;

        public int DesignerFlags { get; set; }
        public Control DockWithinContainer { get; set; }
        public Type DockWithinContainerBaseType { get; set; }
        public ImageList ImageListLarge { get; set; }
        public ImageList ImageListSmall { get; set; }
        public MenuAnimationStyle MenuAnimationStyle { get; set; }
        public MiniToolbar MiniToolbar { get { return miniToolbar; } }
        public OptionSetsCollection OptionSets { get { return optionSets; } }
        public Ribbon Ribbon { get { return ribbon; } }
        public int ShowFullMenusDelay { get; set; }
        public ToolbarStyle Style { get; set; }
        public ToolsCollection Tools { get { return tools; } }

        public bool Visible
        {
            get { return visible; }
            set
            {
                visible = value;
                if (menuStrip == null) return;
                menuStrip.Visible = value;
                if (menuStrip.Parent is UltraToolbarsDockArea) menuStrip.Parent.Visible = value;
            }
        }

        public void BeginInit() { }

        /// <summary>Puts the menu on the form once the designer has set everything up.</summary>
        public void EndInit()
        {
            if (menuStrip != null || DockWithinContainer == null) return;
            menuStrip = new MenuStrip();
            menuStrip.Name = "UltraToolbarsManagerMenu";
            menuStrip.Visible = visible;
            applicationMenuItem = new ToolStripMenuItem("Datei");
            menuStrip.Items.Add(applicationMenuItem);
            foreach (RibbonTab tab in ribbon.Tabs)
            {
                tab.MenuItem = new ToolStripMenuItem(tab.Caption ?? tab.Key);
                tab.MenuItem.Name = tab.Key;
                tab.MenuItem.Visible = tab.Visible;
                menuStrip.Items.Add(tab.MenuItem);
            }
            RefreshMenus();

            UltraToolbarsDockArea top = DockAreas.Find(a => a.DockedPosition == DockedPosition.Top);
            foreach (UltraToolbarsDockArea area in DockAreas)
            {
                if (area.Dock == DockStyle.Left || area.Dock == DockStyle.Right) area.Width = 0; else area.Height = 0;
            }
            if (top != null)
            {
                menuStrip.Dock = DockStyle.Fill;
                top.Controls.Add(menuStrip);
                top.Height = menuStrip.PreferredSize.Height;
                top.Visible = visible;
            }
            else
            {
                DockWithinContainer.Controls.Add(menuStrip);
            }
            Form form = DockWithinContainer as Form;
            if (form != null) form.MainMenuStrip = menuStrip;
        }

        internal void Attach(RibbonGroupsCollection groups)
        {
            foreach (RibbonGroup group in groups) { group.Manager = this; group.Tools.Manager = this; }
        }

        /// <summary>Rebuilds the menus after tools were placed or removed or a group was shown or hidden.</summary>
        internal void RefreshMenus()
        {
            if (menuStrip == null) return;
            BuildApplicationMenu();
            foreach (RibbonTab tab in ribbon.Tabs) BuildTabMenu(tab);
        }

        private void BuildApplicationMenu()
        {
            ApplicationMenu menu = ribbon.ApplicationMenu;
            ToolStripItemCollection items = applicationMenuItem.DropDownItems;
            ClearItems(items);
            AddTools(items, menu.ToolAreaLeft.NonInheritedTools);
            AddSeparator(items);
            AddTools(items, menu.ToolAreaRight.NonInheritedTools);
            AddSeparator(items);
            AddTools(items, menu.FooterToolbar.NonInheritedTools);
        }

        private void BuildTabMenu(RibbonTab tab)
        {
            if (tab.MenuItem == null) return;
            ToolStripItemCollection items = tab.MenuItem.DropDownItems;
            ClearItems(items);
            foreach (RibbonGroup group in tab.Groups)
            {
                if (!group.Visible) continue;
                AddSeparator(items);
                AddTools(items, group.Tools);
            }
        }

        private static void ClearItems(ToolStripItemCollection items)
        {
            foreach (ToolStripItem item in items)
            {
                ToolStripMenuItem menuItem = item as ToolStripMenuItem;
                if (menuItem == null) continue;
                SharedProps props = menuItem.Tag as SharedProps;
                if (props != null) props.Items.Remove(menuItem);
                ClearItems(menuItem.DropDownItems);
            }
            items.Clear();
        }

        private static void AddSeparator(ToolStripItemCollection items)
        {
            if (items.Count > 0 && !(items[items.Count - 1] is ToolStripSeparator)) items.Add(new ToolStripSeparator());
        }

        private void AddTools(ToolStripItemCollection items, ToolsCollection placed)
        {
            foreach (ToolBase instance in placed)
            {
                ToolBase root = tools.Find(instance.Key) ?? instance;
                SharedProps props = root.SharedProps;
                if (instance.InstanceProps.IsFirstInGroup) AddSeparator(items);
                ToolStripMenuItem item = new ToolStripMenuItem(string.IsNullOrEmpty(props.Caption) ? root.Key : props.Caption);
                item.Name = root.Key;
                item.Enabled = props.Enabled;
                item.Visible = props.Visible;
                item.Tag = props;
                props.Items.Add(item);
                item.Image = ImageOf(props);
                PopupMenuTool popup = root as PopupMenuTool;
                StateButtonTool state = root as StateButtonTool;
                if (popup != null)
                {
                    AddTools(item.DropDownItems, popup.Tools);
                }
                else
                {
                    if (state != null) item.Checked = state.Checked;
                    item.Click += delegate { OnToolClick(root); };
                }
                items.Add(item);
            }
            while (items.Count > 0 && items[items.Count - 1] is ToolStripSeparator) items.RemoveAt(items.Count - 1);
        }

        private Image ImageOf(SharedProps props)
        {
            Appearance appearance = props.AppearancesSmall.Appearance ?? props.AppearancesLarge.Appearance;
            if (appearance == null || appearance.Image == null) return null;
            if (appearance.Image is Image) return (Image)appearance.Image;
            ImageList list = ImageListSmall ?? ImageListLarge;
            if (list == null) return null;
            if (appearance.Image is string && list.Images.ContainsKey((string)appearance.Image)) return list.Images[(string)appearance.Image];
            if (appearance.Image is int && (int)appearance.Image < list.Images.Count) return list.Images[(int)appearance.Image];
            return null;
        }

        /// <summary>Raises ToolClick for the tool; a state button in an option set becomes the checked one.</summary>
        private void OnToolClick(ToolBase tool)
        {
            StateButtonTool state = tool as StateButtonTool;
            if (state != null)
            {
                OptionSet set = optionSets.Find(o => string.Equals(o.Key, state.OptionSetKey, StringComparison.OrdinalIgnoreCase));
                if (set != null)
                {
                    foreach (ToolBase other in tools)
                    {
                        StateButtonTool sibling = other as StateButtonTool;
                        if (sibling != null && sibling != state && sibling.OptionSetKey == state.OptionSetKey) sibling.Checked = false;
                    }
                    state.Checked = set.AllowAllUp ? !state.Checked : true;
                }
                else state.Checked = !state.Checked;
            }
            if (ToolClick != null) ToolClick(this, new ToolClickEventArgs(tool));
        }
    }
}

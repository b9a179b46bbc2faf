// Stand-in for the Infragistics WinForms control suite (namespace Infragistics.Win.UltraWinDock): a dock manager
// that docks, unpins (tab plus fly-out), closes and shows the panes of its host control, built on
// System.Windows.Forms. Only the members the client uses are provided.
using System;
using System.Collections.Generic;
using System.ComponentModel;
using System.Drawing;
using System.Linq;
using System.Windows.Forms;
using System.Xml;

namespace Infragistics.Win.UltraWinDock
{
    public enum DockedLocation { DockedBottom, DockedRight }
    public enum WindowStyle { Default, Office2003, VisualStudio2005 }

    public class PaneSettings
    {
        internal PaneSettings() { }
        /// <summary>
        /// These three settings are stored but never read here. Infragistics uses them to allow or
        /// forbid closing, dragging and floating a pane.
        /// </summary>
        public DefaultableBoolean AllowClose { get; set; }
        public DefaultableBoolean AllowDragging { get; set; }
        public DefaultableBoolean AllowFloating { get; set; }
    }

    public class DockablePaneBase
    {
        private readonly PaneSettings settings = new PaneSettings();
        private bool closed;
        private string text;
        internal DockableGroupPane Parent;

        internal DockablePaneBase() { }

        internal virtual UltraDockManager Manager { get { return Parent == null ? null : Parent.Manager; } }

        /// <summary>Hides or shows the pane; showing a pane also shows the group that holds it.</summary>
        public bool Closed
        {
            get { return closed; }
            set
            {
                closed = value;
                if (!value && Parent != null) Parent.closed = false;
                Arrange();
            }
        }

        public void Close() { Closed = true; }

        public string Text
        {
            get { return text; }
            set { text = value; Arrange(); }
        }

        public Size Size { get; set; }
        public PaneSettings Settings { get { return settings; } }

        internal void Arrange()
        {
            var manager = Manager;
            if (manager != null) manager.Arrange();
        }
    }

    public class DockableGroupPane : DockablePaneBase
    {
        internal readonly List<DockablePaneBase> Children = new List<DockablePaneBase>();

        internal DockableGroupPane() { }

        /// <summary>Turns every pane of the group into an unpinned one (a tab at the edge that flies out).</summary>
        public void Unpin()
        {
            foreach (var pane in Children.OfType<DockableControlPane>()) pane.pinned = false;
            Arrange();
        }
    }

    public class PanesCollection
    {
        private readonly DockableGroupPane group;

        internal PanesCollection(DockableGroupPane group) { this.group = group; }

        public void AddRange(DockablePaneBase[] panes)
        {
            foreach (var pane in panes)
            {
                pane.Parent = group;
                group.Children.Add(pane);
            }
            group.Arrange();
        }
    }

    /// <summary>One edge of the host control with its panes.</summary>
    public class DockAreaPane : DockableGroupPane
    {
        internal UltraDockManager Owner;

        /// <summary>
        /// The id argument is not stored here, while Infragistics keeps it as the area's identity.
        /// </summary>
        public DockAreaPane(DockedLocation location, Guid id)
        {
            Location = location;
            Panes = new PanesCollection(this);
        }

        internal DockedLocation Location { get; private set; }
        internal DockStyle Side { get { return Location == DockedLocation.DockedRight ? DockStyle.Right : DockStyle.Bottom; } }
        internal override UltraDockManager Manager { get { return Owner; } }

        /// <summary>
        /// This value is stored but never read here, so the order of the edges comes only from
        /// DockAreas; Infragistics uses it to place this area before the one with that id.
        /// </summary>
        public Guid DockedBefore { get; set; }
        public PanesCollection Panes { get; private set; }
    }

    public class DockAreasCollection
    {
        private readonly UltraDockManager manager;
        internal readonly List<DockAreaPane> List = new List<DockAreaPane>();

        internal DockAreasCollection(UltraDockManager manager) { this.manager = manager; }

        public DockAreaPane this[int index] { get { return List[index]; } }

        public void AddRange(DockAreaPane[] areas)
        {
            foreach (var area in areas)
            {
                area.Owner = manager;
                List.Add(area);
            }
            manager.Arrange();
        }
    }

    /// <summary>A pane hosting one control: docked at its edge when pinned, else a tab at the edge that flies out.</summary>
    public class DockableControlPane : DockablePaneBase
    {
        internal bool pinned = true;
        internal bool FlyingOut;
        internal DockableWindow Window;
        internal PaneTab Tab;

        /// <summary>
        /// All five arguments are ignored here, while Infragistics keeps them as the pane's id and
        /// its place in its original group.
        /// </summary>
        public DockableControlPane(Guid id, Guid parentId, int index, Guid originalGroupId, int originalGroupIndex) { }

        public Control Control { get; set; }
        public Size FlyoutSize { get; set; }
        public Rectangle OriginalControlBounds { get; set; }

        public bool Pinned
        {
            get { return pinned; }
            set
            {
                pinned = value;
                FlyingOut = false;
                Arrange();
            }
        }

        public void Show() { Closed = false; }

        /// <summary>Brings the pane forward: an unpinned pane flies out; the pane's control gets the focus.</summary>
        public void Activate()
        {
            if (!pinned) FlyingOut = true;
            Arrange();
            if (Control != null && Control.Visible) Control.Select();
        }
    }

    /// <summary>The designer's container of a pane's control.</summary>
    public class DockableWindow : Panel
    {
        private UltraDockManager owner;
        public UltraDockManager Owner { get { return owner; } set { owner = value; UltraDockManager.Register(value, this); } }
    }

    /// <summary>Holds the windows of the pinned panes of one edge.</summary>
    public class WindowDockingArea : Panel
    {
        private UltraDockManager owner;
        public UltraDockManager Owner { get { return owner; } set { owner = value; UltraDockManager.Register(value, this); } }
    }

    /// <summary>Holds the tabs of the unpinned panes of one edge.</summary>
    public class UnpinnedTabArea : Panel
    {
        private UltraDockManager owner;
        public UltraDockManager Owner { get { return owner; } set { owner = value; UltraDockManager.Register(value, this); } }
    }

    /// <summary>Shows the window of an unpinned pane over the host, next to its tab.</summary>
    public class AutoHideControl : Panel
    {
        private UltraDockManager owner;
        public UltraDockManager Owner { get { return owner; } set { owner = value; UltraDockManager.Register(value, this); } }
    }

    /// <summary>The tab of an unpinned pane; a click shows or hides its fly-out.</summary>
    internal class PaneTab : Control
    {
        internal readonly DockableControlPane Pane;

        internal PaneTab(DockableControlPane pane)
        {
            Pane = pane;
            SetStyle(ControlStyles.ResizeRedraw | ControlStyles.OptimizedDoubleBuffer, true);
            SetStyle(ControlStyles.Selectable, false);
        }

        internal bool Vertical { get; set; }

        protected override void OnPaint(PaintEventArgs e)
        {
            e.Graphics.DrawRectangle(SystemPens.ControlDark, 0, 0, Width - 1, Height - 1);
            if (Vertical)
            {
                e.Graphics.TranslateTransform(Width, 0);
                e.Graphics.RotateTransform(90);
            }
            e.Graphics.DrawString(Text, Font, SystemBrushes.ControlText, 4, 3);
        }
    }

    /// <summary>
    /// Places the controls of its panes in the host control: pinned panes in the docking area of their edge,
    /// unpinned panes as tabs in the tab area of their edge with a fly-out, closed panes nowhere.
    /// </summary>
    public class UltraDockManager : Component, ISupportInitialize
    {
        private readonly List<Control> parts = new List<Control>();
        private Control hostControl;
        private bool initializing, arranging;

        public UltraDockManager(IContainer container)
        {
            if (container != null) container.Add(this);
            DockAreas = new DockAreasCollection(this);
        }

        public DockAreasCollection DockAreas { get; private set; }
        /// <summary>
        /// These four display options are stored but never read here, so pane captions get no
        /// buttons or visual style; in Infragistics they change the caption buttons and the look of
        /// the panes.
        /// </summary>
        public bool ShowCloseButton { get; set; }
        public bool ShowDisabledButtons { get; set; }
        public DefaultableBoolean ShowMenuButton { get; set; }
        public WindowStyle WindowStyle { get; set; }

        public Control HostControl
        {
            get { return hostControl; }
            set
            {
                if (hostControl != null) hostControl.Resize -= OnHostResize;
                if (hostControl is Form) ((Form)hostControl).MdiChildActivate -= OnWindowLeave;
                hostControl = value;
                if (hostControl != null) hostControl.Resize += OnHostResize;
                if (hostControl is Form) ((Form)hostControl).MdiChildActivate += OnWindowLeave;
                Arrange();
            }
        }

        public void BeginInit() { initializing = true; }

        public void EndInit()
        {
            initializing = false;
            Arrange();
        }

        public DockableControlPane PaneFromControl(Control control)
        {
            return Panes.FirstOrDefault(p => p.Control == control);
        }

        /// <summary>Writes the closed and pinned state of every area and pane.</summary>
        public void SaveAsXML(string filename)
        {
            var doc = new XmlDocument();
            var root = doc.AppendChild(doc.CreateElement("DockLayout"));
            foreach (var area in DockAreas.List)
            {
                var areaNode = (XmlElement)root.AppendChild(doc.CreateElement("Area"));
                areaNode.SetAttribute("Closed", area.Closed.ToString());
                foreach (var pane in area.Children.OfType<DockableControlPane>())
                {
                    var paneNode = (XmlElement)areaNode.AppendChild(doc.CreateElement("Pane"));
                    paneNode.SetAttribute("Closed", pane.Closed.ToString());
                    paneNode.SetAttribute("Pinned", pane.Pinned.ToString());
                }
            }
            doc.Save(filename);
        }

        /// <summary>Applies a layout written by SaveAsXML to the areas and panes, in the same order.</summary>
        public void LoadFromXML(string filename)
        {
            var doc = new XmlDocument();
            doc.Load(filename);
            var areaNodes = doc.DocumentElement.SelectNodes("Area").Cast<XmlElement>().ToList();
            for (int i = 0; i < areaNodes.Count && i < DockAreas.List.Count; i++)
            {
                var area = DockAreas.List[i];
                var panes = area.Children.OfType<DockableControlPane>().ToList();
                var paneNodes = areaNodes[i].SelectNodes("Pane").Cast<XmlElement>().ToList();
                for (int j = 0; j < paneNodes.Count && j < panes.Count; j++)
                {
                    panes[j].pinned = bool.Parse(paneNodes[j].GetAttribute("Pinned"));
                    panes[j].FlyingOut = false;
                    panes[j].Closed = bool.Parse(paneNodes[j].GetAttribute("Closed"));
                }
                area.Closed = bool.Parse(areaNodes[i].GetAttribute("Closed"));
            }
            Arrange();
        }

        internal static void Register(UltraDockManager manager, Control part)
        {
            if (manager != null && !manager.parts.Contains(part)) manager.parts.Add(part);
        }

        private IEnumerable<DockableControlPane> Panes
        {
            get { return DockAreas.List.SelectMany(a => a.Children.OfType<DockableControlPane>()); }
        }

        /// <summary>The designer's part of that kind for the edge, or a new one added to the host.</summary>
        private T Part<T>(DockStyle side) where T : Control, new()
        {
            var part = parts.OfType<T>().FirstOrDefault(p => p.Dock == side);
            if (part != null) return part;
            part = new T();
            part.Dock = side;
            parts.Add(part);
            hostControl.Controls.Add(part);
            hostControl.Controls.SetChildIndex(part, 0);
            return part;
        }

        private void OnHostResize(object sender, EventArgs e) { Arrange(); }

        /// <summary>A fly-out closes when the focus leaves it or another MDI child is activated.</summary>
        private void OnWindowLeave(object sender, EventArgs e)
        {
            if (arranging) return;
            foreach (var pane in Panes.Where(p => p.Window == sender || sender == hostControl)) pane.FlyingOut = false;
            Arrange();
        }

        private void OnTabClick(object sender, EventArgs e)
        {
            var pane = ((PaneTab)sender).Pane;
            if (!pane.FlyingOut)
            {
                pane.Activate();
                return;
            }
            pane.FlyingOut = false;
            Arrange();
        }

        internal void Arrange()
        {
            if (initializing || arranging || hostControl == null) return;
            arranging = true;
            try
            {
                var flyHost = parts.OfType<AutoHideControl>().FirstOrDefault();
                if (flyHost == null)
                {
                    flyHost = new AutoHideControl();
                    parts.Add(flyHost);
                    hostControl.Controls.Add(flyHost);
                }
                flyHost.Dock = DockStyle.None;
                DockableControlPane flying = null;
                var used = new HashSet<Control>();
                foreach (var area in DockAreas.List)
                {
                    var docking = Part<WindowDockingArea>(area.Side);
                    var tabs = Part<UnpinnedTabArea>(area.Side);
                    used.Add(docking);
                    used.Add(tabs);
                    bool vertical = area.Side == DockStyle.Right;
                    int offset = 0;
                    bool anyPinned = false;
                    foreach (var pane in area.Children.OfType<DockableControlPane>())
                    {
                        if (pane.Control == null) continue;
                        if (pane.Window == null)
                        {
                            pane.Window = pane.Control.Parent as DockableWindow ?? new DockableWindow();
                            pane.Window.Controls.Add(pane.Control);
                            pane.Control.Dock = DockStyle.Fill;
                            pane.Window.Leave += OnWindowLeave;
                            pane.Tab = new PaneTab(pane);
                            pane.Tab.Click += OnTabClick;
                        }
                        bool shown = !pane.Closed && !area.Closed;
                        pane.Window.Dock = DockStyle.Fill;
                        if (shown && pane.Pinned)
                        {
                            docking.Controls.Add(pane.Window);
                            anyPinned = true;
                        }
                        else if (shown && pane.FlyingOut && flying == null)
                        {
                            flyHost.Controls.Add(pane.Window);
                            flying = pane;
                        }
                        pane.Window.Visible = shown && (pane.Pinned || pane == flying);

                        var tab = pane.Tab;
                        tab.Text = pane.Text;
                        tab.Vertical = vertical;
                        tab.Visible = shown && !pane.Pinned;
                        if (tab.Visible)
                        {
                            if (tab.Parent != tabs) tabs.Controls.Add(tab);
                            int length = TextRenderer.MeasureText(pane.Text ?? "", tab.Font).Width + 12;
                            tab.Bounds = vertical ? new Rectangle(0, offset, 21, length) : new Rectangle(offset, 0, length, 21);
                            offset += length + 2;
                            tab.Invalidate();
                        }
                    }
                    docking.Visible = anyPinned;
                    if (anyPinned && !area.Size.IsEmpty)
                    {
                        if (vertical) docking.Width = area.Size.Width;
                        else docking.Height = area.Size.Height;
                    }
                    tabs.Visible = offset > 0;
                    if (vertical) tabs.Width = 21;
                    else tabs.Height = 21;
                }
                foreach (var part in parts.Where(p => (p is UnpinnedTabArea || p is WindowDockingArea) && !used.Contains(p)))
                    part.Visible = false;
                foreach (var window in flyHost.Controls.OfType<DockableWindow>())
                    if (flying == null || window != flying.Window) window.Visible = false;
                flyHost.Visible = flying != null;
                if (flying != null) PlaceFlyout(flyHost, flying);
            }
            finally
            {
                arranging = false;
            }
        }

        /// <summary>Puts the fly-out host over the host control, against the tab area of the pane's edge.</summary>
        private void PlaceFlyout(AutoHideControl flyHost, DockableControlPane pane)
        {
            var area = (DockAreaPane)pane.Parent;
            var tabs = Part<UnpinnedTabArea>(area.Side);
            hostControl.PerformLayout();
            var size = pane.FlyoutSize;
            if (area.Side == DockStyle.Right)
            {
                int width = size.Width > 0 ? size.Width : area.Size.Width > 0 ? area.Size.Width : 200;
                flyHost.Bounds = new Rectangle(tabs.Left - width, tabs.Top, width, tabs.Height);
            }
            else
            {
                int height = size.Height > 0 ? size.Height : area.Size.Height > 0 ? area.Size.Height : 150;
                flyHost.Bounds = new Rectangle(tabs.Left, tabs.Top - height, tabs.Width, height);
            }
            flyHost.BringToFront();
        }
    }
}

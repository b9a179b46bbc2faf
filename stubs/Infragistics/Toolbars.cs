// Stand-in for the Infragistics WinForms control suite (namespace Infragistics.Win.UltraWinToolbars): a toolbars
// manager whose tools are shown as real menus (MenuStrip), toolbars (ToolStrip) and context menus
// (ContextMenuStrip), built on System.Windows.Forms. Only the members the client uses are provided.
using System;
using System.Collections.Generic;
using System.ComponentModel;
using System.Drawing;
using System.Linq;
using System.Windows.Forms;

namespace Infragistics.Win.UltraWinToolbars
{
    /// <summary>
    /// Toolbars manager that turns its tools into WinForms strips. After EndInit, Build makes a
    /// ToolStrip (a MenuStrip for the main menu bar) for each toolbar in the dock area of its
    /// DockedPosition, with one item per visible tool instance. RefreshTools copies each tool's
    /// shared state onto those items whenever shared tool state or a display setting changes.
    /// Instances of a key share the SharedProps and typed state of the root tool of the same key
    /// and type in Tools, so checking, selecting or typing in one item shows in the others. Popup
    /// and context menus are refilled from the tools each time they open. Floating, customizing and
    /// most look settings are kept here but have no effect.
    /// </summary>
    public enum DockedPosition { Top, Bottom, Left, Right }
    public enum DropDownArrowStyle { }
    public enum MenuAnimationStyle { }
    public enum RuntimeCustomizationOptions { }
    // 1 = DisplayToolImage: the designer code casts the number 1 to this enum.
    public enum StateButtonMenuDisplayStyle { DisplayCheckmark = 0, DisplayToolImage = 1 }
    // 0 is the default of the tool type (image when there is one); the designer casts 4 (= ImageAndText).
    public enum ToolDisplayStyle { TextOnlyAlways = 1, ImageOnlyOnToolbars = 3, ImageAndText = 4 }
    public enum ToolbarStyle { Default, Office2000, OfficeXP, Office2003, VisualStudio2005 }

    public delegate void ToolClickEventHandler(object sender, ToolClickEventArgs e);
    public delegate void ToolDropdownEventHandler(object sender, ToolDropdownEventArgs e);
    public delegate void BeforeToolDropdownEventHandler(object sender, BeforeToolDropdownEventArgs e);
    public delegate void ToolKeyPressEventHandler(object sender, ToolKeyPressEventArgs e);

    public class ToolEventArgs : EventArgs
    {
        internal ToolEventArgs(ToolBase tool) { Tool = tool; }
        public ToolBase Tool { get; private set; }
    }

    public class ToolClickEventArgs : ToolEventArgs
    {
        internal ToolClickEventArgs(ToolBase tool) : base(tool) { }
    }

    public class ToolDropdownEventArgs : ToolEventArgs
    {
        internal ToolDropdownEventArgs(ToolBase tool) : base(tool) { }
    }

    public class ToolKeyPressEventArgs : ToolEventArgs
    {
        internal ToolKeyPressEventArgs(ToolBase tool, char keyChar) : base(tool) { KeyChar = keyChar; }
        public char KeyChar { get; private set; }
    }

    public class BeforeToolDropdownEventArgs : EventArgs
    {
        /// <summary>
        /// Unlike the real event arguments, which name the tool and let the handler cancel the
        /// drop-down, these carry nothing. The event is raised only after the menu has already been
        /// filled.
        /// </summary>
        internal BeforeToolDropdownEventArgs() { }
    }

    public class ToolAppearances
    {
        private readonly SharedProps owner;
        private Appearance appearance;

        internal ToolAppearances(SharedProps owner) { this.owner = owner; }

        public Appearance Appearance
        {
            get { return appearance ?? (Appearance = new Appearance()); }
            set { Infragistics.Win.Appearance.Swap(ref appearance, value, owner.OnChanged); }
        }

        /// <summary>
        /// AppearanceOnToolbar and PressedAppearance are only stored here, and items show
        /// Appearance alone (through Current). The real tools use these for a separate look on
        /// toolbars and while pressed.
        /// </summary>
        public Appearance AppearanceOnToolbar { get; set; }
        public Appearance PressedAppearance { get; set; }

        internal Appearance Current { get { return appearance; } }
    }

    /// <summary>
    /// The settings of a tool key, held by the root tool in the manager's Tools and reached from every instance.
    /// The internal fields are the shared state of the typed tools (checked state, list value, text).
    /// </summary>
    public class SharedProps
    {
        private readonly ToolBase owner;
        private string caption, toolTipText;
        private bool enabled = true, visible = true;
        private ToolAppearances small, large;

        internal bool Checked;
        internal string OptionSetKey;
        internal StateButtonMenuDisplayStyle MenuDisplayStyle;
        internal ValueList ValueList;
        internal ValueListItem SelectedItem;
        internal object FreeValue;
        internal string Text = "";

        internal SharedProps(ToolBase owner) { this.owner = owner; }

        public string Caption
        {
            get { return caption ?? ""; }
            set { if (caption != value) { caption = value; OnChanged(); } }
        }

        public bool Enabled
        {
            get { return enabled; }
            set { if (enabled != value) { enabled = value; OnChanged(); } }
        }

        public bool Visible
        {
            get { return visible; }
            set { if (visible != value) { visible = value; OnChanged(); } }
        }

        public string ToolTipText
        {
            get { return toolTipText; }
            set { if (toolTipText != value) { toolTipText = value; OnChanged(); } }
        }

        public ToolAppearances AppearancesSmall { get { return small ?? (small = new ToolAppearances(this)); } }
        public ToolAppearances AppearancesLarge { get { return large ?? (large = new ToolAppearances(this)); } }
        /// <summary>
        /// There is no customizer here, so these captions are only stored.
        /// </summary>
        public string CustomizerCaption { get; set; }
        public string CustomizerDescription { get; set; }

        /// <summary>The appearance to show: the large one on toolbars that use large images, if it has an image.</summary>
        internal Appearance ShownAppearance(bool largeImages)
        {
            if (largeImages && large != null && large.Current != null && large.Current.ImageObject != null) return large.Current;
            return small == null ? null : small.Current;
        }

        internal void SetValueList(ValueList list)
        {
            if (ValueList != null) ValueList.ValueListItems.Changed -= OnChanged;
            ValueList = list;
            if (list != null) list.ValueListItems.Changed += OnChanged;
            OnChanged();
        }

        internal void OnChanged(object sender, EventArgs e) { OnChanged(); }

        internal void OnChanged()
        {
            if (SelectedItem != null && (ValueList == null || ValueList.ValueListItems.IndexOf(SelectedItem) < 0)) SelectedItem = null;
            var manager = owner.Manager;
            if (manager != null) manager.RefreshTools();
        }
    }

    public class InstanceProps
    {
        internal InstanceProps() { }
        public bool IsFirstInGroup { get; set; }
        public object Tag { get; set; }
        public DefaultableBoolean Visible { get; set; }
        public int Width { get; set; }
    }

    /// <summary>
    /// A tool: the root of its key when it is in the manager's Tools, otherwise an instance on a toolbar or menu.
    /// SharedProps and the typed state come from the root of the same key; InstanceProps belong to the object.
    /// </summary>
    public abstract class ToolBase
    {
        private readonly SharedProps sharedProps;
        private readonly InstanceProps instanceProps = new InstanceProps();
        internal ToolsCollectionBase Owner;

        protected ToolBase(string key)
        {
            Key = key;
            sharedProps = new SharedProps(this);
        }

        public string Key { get; set; }
        public SharedProps SharedProps { get { return Root.sharedProps; } }
        public InstanceProps InstanceProps { get { return instanceProps; } }

        internal UltraToolbarsManager Manager { get { return Owner == null ? null : Owner.Manager; } }

        internal ToolBase Root
        {
            get
            {
                var manager = Manager;
                var root = manager == null ? null : manager.Tools.Find(Key);
                return root != null && root.GetType() == GetType() ? root : this;
            }
        }
    }

    public class ButtonTool : ToolBase
    {
        public ButtonTool(string key) : base(key) { }
    }

    public class StateButtonTool : ButtonTool
    {
        public StateButtonTool(string key) : base(key) { }
        public StateButtonTool(string key, string optionSetKey) : base(key) { OptionSetKey = optionSetKey; }

        /// <summary>Shared by all instances; a change raises ToolClick, as a click does.</summary>
        public bool Checked
        {
            get { return SharedProps.Checked; }
            set
            {
                if (!SetChecked(value)) return;
                var manager = Manager;
                if (manager != null) manager.OnToolClick(this);
            }
        }

        public StateButtonMenuDisplayStyle MenuDisplayStyle
        {
            get { return SharedProps.MenuDisplayStyle; }
            set { SharedProps.MenuDisplayStyle = value; }
        }

        public string OptionSetKey
        {
            get { return SharedProps.OptionSetKey; }
            set { SharedProps.OptionSetKey = value; }
        }

        /// <summary>Sets the shared state; checking a tool of an option set unchecks the others of the set.</summary>
        internal bool SetChecked(bool value)
        {
            var shared = SharedProps;
            if (shared.Checked == value) return false;
            shared.Checked = value;
            var manager = Manager;
            if (value && manager != null && !string.IsNullOrEmpty(shared.OptionSetKey))
            {
                foreach (var other in manager.Tools.List.OfType<StateButtonTool>())
                {
                    var otherShared = other.SharedProps;
                    if (otherShared != shared && otherShared.OptionSetKey == shared.OptionSetKey) otherShared.Checked = false;
                }
            }
            shared.OnChanged();
            return true;
        }
    }

    public class PopupMenuSettings
    {
        internal PopupMenuSettings() { }
        /// <summary>
        /// Only stored here: menu items always show image and text, where the real setting decides
        /// how tools in the menu are displayed.
        /// </summary>
        public ToolDisplayStyle ToolDisplayStyle { get; set; }
    }

    public class PopupMenuTool : ToolBase
    {
        private readonly ToolsCollection tools;
        private readonly PopupMenuSettings settings = new PopupMenuSettings();

        public PopupMenuTool(string key) : base(key) { tools = new ToolsCollection(this, null); }

        /// <summary>
        /// Only stored: the arrow is the ordinary one of the ToolStrip drop-down item, whatever
        /// style is set.
        /// </summary>
        public DropDownArrowStyle DropDownArrowStyle { get; set; }
        public PopupMenuSettings Settings { get { return settings; } }

        /// <summary>The menu items: instances held by the root popup of this key.</summary>
        public ToolsCollection Tools { get { return ((PopupMenuTool)Root).tools; } }
    }

    public class ComboBoxTool : ToolBase
    {
        public ComboBoxTool(string key) : base(key) { }

        public ValueList ValueList
        {
            get { return SharedProps.ValueList; }
            set { SharedProps.SetValueList(value); }
        }

        public int SelectedIndex
        {
            get
            {
                var shared = SharedProps;
                return shared.ValueList == null || shared.SelectedItem == null ? -1 : shared.ValueList.ValueListItems.IndexOf(shared.SelectedItem);
            }
            set
            {
                var shared = SharedProps;
                shared.SelectedItem = value < 0 ? null : shared.ValueList.ValueListItems[value];
                shared.FreeValue = null;
                shared.OnChanged();
            }
        }

        /// <summary>The selected ValueListItem.</summary>
        public object SelectedItem { get { return SharedProps.SelectedItem; } }

        /// <summary>DataValue of the selected item. Setting selects the item with that value, or keeps the value as typed.</summary>
        public object Value
        {
            get
            {
                var shared = SharedProps;
                return shared.SelectedItem != null ? shared.SelectedItem.DataValue : shared.FreeValue;
            }
            set
            {
                var shared = SharedProps;
                int index = shared.ValueList == null ? -1 : shared.ValueList.ValueListItems.IndexOfValue(value);
                shared.SelectedItem = index < 0 ? null : shared.ValueList.ValueListItems[index];
                shared.FreeValue = index < 0 ? value : null;
                shared.OnChanged();
            }
        }

        public string Text
        {
            get
            {
                var shared = SharedProps;
                return shared.SelectedItem != null ? shared.SelectedItem.DisplayText : Convert.ToString(shared.FreeValue);
            }
        }
    }

    public class TextBoxTool : ToolBase
    {
        public TextBoxTool(string key) : base(key) { }

        public string Text
        {
            get { return SharedProps.Text; }
            set
            {
                var shared = SharedProps;
                if (shared.Text == (value ?? "")) return;
                shared.Text = value ?? "";
                shared.OnChanged();
            }
        }
    }

    /// <summary>Tools by exact key or index. The manager's Tools holds the roots, the other collections hold instances.</summary>
    public class ToolsCollectionBase
    {
        internal readonly List<ToolBase> List = new List<ToolBase>();

        internal ToolsCollectionBase() { }

        internal virtual UltraToolbarsManager Manager { get { return null; } }

        public ToolBase this[int index] { get { return List[index]; } }

        public ToolBase this[string key]
        {
            get
            {
                var tool = Find(key);
                if (tool == null) throw new KeyNotFoundException("No tool with the key '" + key + "'.");
                return tool;
            }
        }

        public int Count { get { return List.Count; } }

        public ToolBase Add(ToolBase tool)
        {
            Insert(List.Count, tool);
            return tool;
        }

        public void AddRange(ToolBase[] tools)
        {
            foreach (var tool in tools) Insert(List.Count, tool);
        }

        public void Clear()
        {
            foreach (var tool in List) tool.Owner = null;
            List.Clear();
            OnChanged();
        }

        public bool Exists(string key) { return Find(key) != null; }

        /// <summary>Adds an instance of the root tool with that key at the index and returns it.</summary>
        public ToolBase InsertTool(int index, string key)
        {
            var root = Manager.Tools[key];
            var tool = (ToolBase)Activator.CreateInstance(root.GetType(), key);
            Insert(index, tool);
            return tool;
        }

        internal ToolBase Find(string key)
        {
            foreach (var tool in List)
                if (tool.Key == key) return tool;
            return null;
        }

        private void Insert(int index, ToolBase tool)
        {
            List.Insert(index, tool);
            tool.Owner = this;
            OnChanged();
        }

        internal virtual void OnChanged() { }
    }

    /// <summary>The tool instances of a toolbar or of a popup menu.</summary>
    public class ToolsCollection : ToolsCollectionBase
    {
        private readonly PopupMenuTool popup;
        private readonly UltraToolbar toolbar;

        internal ToolsCollection(PopupMenuTool popup, UltraToolbar toolbar)
        {
            this.popup = popup;
            this.toolbar = toolbar;
        }

        internal override UltraToolbarsManager Manager
        {
            get { return popup != null ? popup.Manager : toolbar.Manager; }
        }

        internal override void OnChanged()
        {
            if (toolbar != null && toolbar.Manager != null) toolbar.Manager.Rebuild();
        }
    }

    /// <summary>The root tools of a manager, one per key.</summary>
    public class RootToolsCollection : ToolsCollectionBase
    {
        private readonly UltraToolbarsManager manager;
        internal RootToolsCollection(UltraToolbarsManager manager) { this.manager = manager; }
        internal override UltraToolbarsManager Manager { get { return manager; } }
    }

    public class OptionSet
    {
        public OptionSet(string key)
        {
            Key = key;
            AllowAllUp = true;
        }

        internal string Key { get; private set; }

        /// <summary>False: a click on the checked tool of the set leaves it checked.</summary>
        public bool AllowAllUp { get; set; }
    }

    public class OptionSetsCollection
    {
        internal readonly List<OptionSet> List = new List<OptionSet>();
        internal OptionSetsCollection() { }

        public int Add(OptionSet optionSet)
        {
            List.Add(optionSet);
            return List.Count - 1;
        }
    }

    public class ToolbarSettings
    {
        private readonly Action changed;
        private ToolDisplayStyle toolDisplayStyle;

        internal ToolbarSettings(Action changed) { this.changed = changed; }

        /// <summary>
        /// Of these settings, only ToolDisplayStyle and CaptionPlacement (and only its Below value)
        /// change anything here. A manager-level CaptionPlacement is never read. The allow
        /// settings, Appearance and BorderStyleDocked are stored without effect, so users cannot
        /// customize, float or hide toolbars as they can with the real manager.
        /// </summary>
        public DefaultableBoolean AllowCustomize { get; set; }
        public DefaultableBoolean AllowFloating { get; set; }
        public DefaultableBoolean AllowHiding { get; set; }
        public Appearance Appearance { get; set; }
        public UIElementBorderStyle BorderStyleDocked { get; set; }
        public TextPlacement CaptionPlacement { get; set; }

        public ToolDisplayStyle ToolDisplayStyle
        {
            get { return toolDisplayStyle; }
            set { toolDisplayStyle = value; changed(); }
        }
    }

    public class MenuSettings
    {
        internal MenuSettings() { }
        /// <summary>
        /// Only stored; menus here are plain drop-downs whatever it holds.
        /// </summary>
        public DefaultableBoolean IsSideStripVisible { get; set; }
    }

    /// <summary>A toolbar, shown as a ToolStrip (a MenuStrip when IsMainMenuBar) in the dock area of its position.</summary>
    public class UltraToolbar
    {
        private bool visible = true;
        internal UltraToolbarsManager Manager;
        internal ToolStrip Strip;

        public UltraToolbar(string key)
        {
            Key = key;
            Tools = new ToolsCollection(null, this);
            Settings = new ToolbarSettings(() => { if (Manager != null) Manager.RefreshTools(); });
        }

        internal string Key { get; private set; }

        /// <summary>
        /// DockedRow and DockedColumn only order the strips within their dock area.
        /// FloatingLocation and FloatingSize are stored without effect, since no toolbar floats
        /// here.
        /// </summary>
        public int DockedColumn { get; set; }
        public DockedPosition DockedPosition { get; set; }
        public int DockedRow { get; set; }
        public Point FloatingLocation { get; set; }
        public Size FloatingSize { get; set; }
        public bool IsMainMenuBar { get; set; }
        public ToolbarSettings Settings { get; private set; }
        public string Text { get; set; }
        public ToolsCollection Tools { get; private set; }

        public bool Visible
        {
            get { return visible; }
            set
            {
                visible = value;
                if (Manager != null) Manager.RefreshTools();
            }
        }

        public int Height
        {
            get { return Strip == null || !visible ? 0 : Strip.GetPreferredSize(Size.Empty).Height; }
        }
    }

    public class ToolbarsCollection
    {
        private readonly UltraToolbarsManager manager;
        internal readonly List<UltraToolbar> List = new List<UltraToolbar>();

        internal ToolbarsCollection(UltraToolbarsManager manager) { this.manager = manager; }

        public UltraToolbar this[int index] { get { return List[index]; } }

        public UltraToolbar this[string key]
        {
            get
            {
                var toolbar = List.FirstOrDefault(t => t.Key == key);
                if (toolbar == null) throw new KeyNotFoundException("No toolbar with the key '" + key + "'.");
                return toolbar;
            }
        }

        public void AddRange(UltraToolbar[] toolbars)
        {
            foreach (var toolbar in toolbars)
            {
                toolbar.Manager = manager;
                List.Add(toolbar);
            }
            manager.Rebuild();
        }
    }

    /// <summary>One edge of the container (Left/Right/Top/Bottom); hosts the strips of the toolbars docked there.</summary>
    public class UltraToolbarsDockArea : Panel
    {
        private DockedPosition dockedPosition;
        private UltraToolbarsManager manager;

        public UltraToolbarsDockArea() { Dock = DockStyle.Top; }

        public DockedPosition DockedPosition
        {
            get { return dockedPosition; }
            set
            {
                dockedPosition = value;
                Dock = value == DockedPosition.Left ? DockStyle.Left : value == DockedPosition.Right ? DockStyle.Right
                    : value == DockedPosition.Bottom ? DockStyle.Bottom : DockStyle.Top;
                if (manager != null) manager.Rebuild();
            }
        }

        public UltraToolbarsManager ToolbarsManager
        {
            get { return manager; }
            set
            {
                if (manager != null) manager.Areas.Remove(this);
                manager = value;
                if (manager != null)
                {
                    manager.Areas.Add(this);
                    manager.Rebuild();
                }
            }
        }

        internal bool Vertical { get { return dockedPosition == DockedPosition.Left || dockedPosition == DockedPosition.Right; } }
    }

    /// <summary>A text box that also reports Enter, also inside a drop-down menu.</summary>
    internal class ToolTextBox : TextBox
    {
        protected override bool IsInputKey(Keys keyData) { return keyData == Keys.Enter || base.IsInputKey(keyData); }
    }

    // Mono's control host disposes its control also when finalized, off the UI thread, which can end the process;
    // these hosts dispose it only on an explicit Dispose.
    internal class ToolTextBoxHost : ToolStripControlHost
    {
        internal ToolTextBoxHost() : base(new ToolTextBox()) { }
        protected override void Dispose(bool disposing) { if (disposing) base.Dispose(true); }
    }

    internal class ToolComboBox : ToolStripComboBox
    {
        protected override void Dispose(bool disposing) { if (disposing) base.Dispose(true); }
    }

    /// <summary>
    /// Owns the root tools, the toolbars and the option sets. After EndInit it builds a strip per toolbar into
    /// the dock areas linked to it; popup menus and context menus are rebuilt from the tools each time they open.
    /// </summary>
    public class UltraToolbarsManager : Component, ISupportInitialize
    {
        internal readonly List<UltraToolbarsDockArea> Areas = new List<UltraToolbarsDockArea>();
        private readonly List<KeyValuePair<ToolStripItem, bool>> liveItems = new List<KeyValuePair<ToolStripItem, bool>>();
        private readonly OptionSetsCollection optionSets = new OptionSetsCollection();
        private readonly MenuSettings menuSettings = new MenuSettings();
        private readonly List<ContextMenuStrip> contextMenus = new List<ContextMenuStrip>();
        private bool initializing, built, syncing, visible = true, enabled = true, largeImages;
        private ToolbarStyle style;

        public UltraToolbarsManager(IContainer container)
        {
            if (container != null) container.Add(this);
            Tools = new RootToolsCollection(this);
            Toolbars = new ToolbarsCollection(this);
            ToolbarSettings = new ToolbarSettings(RefreshTools);
        }

        public event ToolClickEventHandler ToolClick;
        public event ToolDropdownEventHandler AfterToolCloseup;
        public event BeforeToolDropdownEventHandler BeforeToolDropdown;
        public event ToolKeyPressEventHandler ToolKeyPress;

        public RootToolsCollection Tools { get; private set; }
        public ToolbarsCollection Toolbars { get; private set; }
        public ToolbarSettings ToolbarSettings { get; private set; }
        public OptionSetsCollection OptionSets { get { return optionSets; } }
        public MenuSettings MenuSettings { get { return menuSettings; } }

        /// <summary>
        /// Apart from DesignerFlags, these are read nowhere here. DockWithinContainer creates no
        /// dock areas, and only areas linked through their ToolbarsManager property get strips.
        /// There is no MDI menu merging, menu animation, runtime customizing, quick-customize
        /// button or shortcut text in tooltips, all of which the real manager provides.
        /// </summary>
        public int DesignerFlags { get; set; }
        public Control DockWithinContainer { get; set; }
        public bool MdiMergeable { get; set; }
        public MenuAnimationStyle MenuAnimationStyle { get; set; }
        public RuntimeCustomizationOptions RuntimeCustomizationOptions { get; set; }
        public int ShowFullMenusDelay { get; set; }
        public bool ShowQuickCustomizeButton { get; set; }
        public bool ShowShortcutsInToolTips { get; set; }

        public bool Enabled
        {
            get { return enabled; }
            set { enabled = value; RefreshTools(); }
        }

        public bool Visible
        {
            get { return visible; }
            set { visible = value; RefreshTools(); }
        }

        /// <summary>
        /// Only Office2003 and VisualStudio2005 change anything here, switching toolbars other than
        /// the main menu bar to the professional ToolStrip renderer; every other style uses the
        /// system renderer. The real manager draws each style in its own look.
        /// </summary>
        public ToolbarStyle Style
        {
            get { return style; }
            set { style = value; RefreshTools(); }
        }

        public bool UseLargeImagesOnToolbar
        {
            get { return largeImages; }
            set { largeImages = value; RefreshTools(); }
        }

        public void BeginInit() { initializing = true; }

        public void EndInit()
        {
            initializing = false;
            Build();
        }

        /// <summary>Shows the popup menu of that key as the control's (and its children's) right-click menu.</summary>
        public void SetContextMenuUltra(Control control, string popupMenuKey)
        {
            var menu = new ContextMenuStrip();
            contextMenus.Add(menu);
            menu.Opening += (sender, e) =>
            {
                var popup = Tools.Find(popupMenuKey) as PopupMenuTool;
                if (popup != null && enabled) Fill(menu.Items, popup);
                e.Cancel = popup == null || !enabled || menu.Items.Count == 0;
                if (!e.Cancel) OnBeforeToolDropdown();
            };
            menu.Closed += (sender, e) =>
            {
                var popup = Tools.Find(popupMenuKey);
                if (popup != null) OnAfterToolCloseup(popup);
            };
            AttachContextMenu(control, menu);
        }

        protected override void Dispose(bool disposing)
        {
            if (disposing)
                foreach (var menu in contextMenus)
                {
                    DisposeItems(menu.Items);
                    menu.Dispose();
                }
            base.Dispose(disposing);
        }

        private static void AttachContextMenu(Control control, ContextMenuStrip menu)
        {
            control.ContextMenuStrip = menu;
            foreach (Control child in control.Controls) AttachContextMenu(child, menu);
            control.ControlAdded += (sender, e) => AttachContextMenu(e.Control, menu);
        }

        internal void OnToolClick(ToolBase tool)
        {
            if (!initializing && ToolClick != null) ToolClick(this, new ToolClickEventArgs(tool));
        }

        private void OnBeforeToolDropdown()
        {
            if (BeforeToolDropdown != null) BeforeToolDropdown(this, new BeforeToolDropdownEventArgs());
        }

        private void OnAfterToolCloseup(ToolBase tool)
        {
            if (AfterToolCloseup != null) AfterToolCloseup(this, new ToolDropdownEventArgs(tool));
        }

        private void OnToolKeyPress(ToolBase tool, char keyChar)
        {
            if (ToolKeyPress != null) ToolKeyPress(this, new ToolKeyPressEventArgs(tool, keyChar));
        }

        /// <summary>A click on a tool instance: a state button toggles (within the rules of its option set), then ToolClick.</summary>
        private void OnItemClick(ToolBase tool)
        {
            var state = tool as StateButtonTool;
            if (state != null)
            {
                bool value = !state.Checked;
                var set = optionSets.List.FirstOrDefault(s => s.Key == state.OptionSetKey);
                if (value || set == null || set.AllowAllUp) state.SetChecked(value);
            }
            OnToolClick(tool);
        }

        internal void Rebuild()
        {
            if (built) Build();
        }

        private void Build()
        {
            if (initializing) return;
            built = true;
            liveItems.Clear();
            foreach (var area in Areas)
                foreach (var old in area.Controls.OfType<ToolStrip>().ToArray())
                {
                    DisposeItems(old.Items);
                    old.Dispose();
                }
            // Within a dock area the strip added last is docked outermost, so rows are added from the inside out.
            foreach (var toolbar in Toolbars.List.OrderByDescending(t => t.DockedRow).ThenByDescending(t => t.DockedColumn))
            {
                toolbar.Strip = null;
                var area = Areas.FirstOrDefault(a => a.DockedPosition == toolbar.DockedPosition);
                if (area == null) continue;
                var strip = toolbar.IsMainMenuBar ? new MenuStrip() : new ToolStrip();
                strip.GripStyle = ToolStripGripStyle.Hidden;
                strip.Text = toolbar.Text;
                strip.Tag = toolbar;
                strip.Dock = area.Vertical ? DockStyle.Left : DockStyle.Top;
                if (area.Vertical) strip.LayoutStyle = ToolStripLayoutStyle.VerticalStackWithOverflow;
                toolbar.Strip = strip;
                area.Controls.Add(strip);
                foreach (var tool in toolbar.Tools.List) AddItems(strip.Items, tool, toolbar.IsMainMenuBar, true);
            }
            RefreshTools();
        }

        /// <summary>Brings every toolbar item, strip and dock area up to date with the tools and settings.</summary>
        internal void RefreshTools()
        {
            if (!built || initializing) return;
            foreach (var item in liveItems) Apply(item.Key, item.Value);
            var imageSize = largeImages ? new Size(32, 32) : new Size(16, 16);
            var renderMode = style == ToolbarStyle.Office2003 || style == ToolbarStyle.VisualStudio2005
                ? ToolStripRenderMode.Professional : ToolStripRenderMode.System;
            foreach (var toolbar in Toolbars.List.Where(t => t.Strip != null))
            {
                toolbar.Strip.Visible = toolbar.Visible;
                toolbar.Strip.Enabled = enabled;
                if (toolbar.Strip.ImageScalingSize != imageSize) toolbar.Strip.ImageScalingSize = imageSize;
                if (!toolbar.IsMainMenuBar && toolbar.Strip.RenderMode != renderMode) toolbar.Strip.RenderMode = renderMode;
            }
            foreach (var area in Areas)
            {
                var strips = area.Controls.OfType<ToolStrip>().Where(s => ((UltraToolbar)s.Tag).Visible).ToList();
                area.Visible = visible && strips.Count > 0;
                if (area.Vertical) area.Width = strips.Sum(s => s.GetPreferredSize(Size.Empty).Width);
                else area.Height = strips.Sum(s => s.GetPreferredSize(Size.Empty).Height);
            }
        }

        /// <summary>Refills a menu with items for the instances of a popup tool.</summary>
        private void Fill(ToolStripItemCollection items, PopupMenuTool popup)
        {
            DisposeItems(items);
            foreach (var tool in popup.Tools.List) AddItems(items, tool, true, false);
        }

        /// <summary>Disposes the replaced menu items and their hosted text boxes.</summary>
        private static void DisposeItems(ToolStripItemCollection items)
        {
            foreach (var item in items.Cast<ToolStripItem>().ToArray())
            {
                var dropDown = item as ToolStripDropDownItem;
                if (dropDown != null && dropDown.HasDropDownItems) DisposeItems(dropDown.DropDownItems);
                item.Dispose();
            }
        }

        private void AddItems(ToolStripItemCollection items, ToolBase tool, bool menu, bool live)
        {
            if (tool.InstanceProps.Visible == DefaultableBoolean.False) return;
            if (tool.InstanceProps.IsFirstInGroup && items.Count > 0) items.Add(new ToolStripSeparator());
            ToolStripItem item;
            var popup = tool as PopupMenuTool;
            if (popup != null)
            {
                var dropDown = menu ? (ToolStripDropDownItem)new ToolStripMenuItem() : new ToolStripDropDownButton();
                Fill(dropDown.DropDownItems, popup);
                dropDown.DropDownOpening += (sender, e) =>
                {
                    Fill(dropDown.DropDownItems, popup);
                    OnBeforeToolDropdown();
                };
                dropDown.DropDownClosed += (sender, e) => OnAfterToolCloseup(popup);
                item = dropDown;
            }
            else if (tool is ComboBoxTool)
            {
                var comboTool = (ComboBoxTool)tool;
                var combo = new ToolComboBox();
                combo.DropDownStyle = ComboBoxStyle.DropDownList;
                if (tool.InstanceProps.Width > 0) combo.Width = tool.InstanceProps.Width;
                combo.SelectedIndexChanged += (sender, e) => { if (!syncing) comboTool.SelectedIndex = combo.SelectedIndex; };
                combo.DropDownClosed += (sender, e) =>
                {
                    if (!syncing && combo.SelectedIndex != comboTool.SelectedIndex) comboTool.SelectedIndex = combo.SelectedIndex;
                    OnAfterToolCloseup(tool);
                };
                item = combo;
            }
            else if (tool is TextBoxTool)
            {
                var textTool = (TextBoxTool)tool;
                if (menu)
                {
                    var label = new ToolStripLabel(tool.SharedProps.Caption);
                    label.Available = tool.SharedProps.Visible;
                    items.Add(label);
                }
                var host = new ToolTextBoxHost();
                var box = host.Control;
                box.MinimumSize = new Size(tool.InstanceProps.Width > 0 ? tool.InstanceProps.Width : 100, 0);
                box.TextChanged += (sender, e) => { if (!syncing) textTool.Text = box.Text; };
                box.KeyDown += (sender, e) =>
                {
                    if (e.KeyCode != Keys.Enter) return;
                    CloseMenus(host);
                    OnToolClick(tool);
                };
                box.KeyPress += (sender, e) => OnToolKeyPress(tool, e.KeyChar);
                item = host;
            }
            else
            {
                item = menu ? (ToolStripItem)new ToolStripMenuItem() : new ToolStripButton();
                item.Click += (sender, e) => OnItemClick(tool);
            }
            item.Tag = tool;
            items.Add(item);
            if (live) liveItems.Add(new KeyValuePair<ToolStripItem, bool>(item, menu));
            Apply(item, menu);
        }

        private static void CloseMenus(ToolStripItem item)
        {
            var dropDown = item.Owner as ToolStripDropDown;
            while (dropDown != null)
            {
                var parent = dropDown.OwnerItem == null ? null : dropDown.OwnerItem.Owner as ToolStripDropDown;
                dropDown.Close(ToolStripDropDownCloseReason.ItemClicked);
                dropDown = parent;
            }
        }

        /// <summary>Shows the shared and typed state of the item's tool.</summary>
        private void Apply(ToolStripItem item, bool menu)
        {
            var tool = (ToolBase)item.Tag;
            var shared = tool.SharedProps;
            item.Available = shared.Visible;
            item.Enabled = shared.Enabled;
            item.ToolTipText = string.IsNullOrEmpty(shared.ToolTipText) ? shared.Caption : shared.ToolTipText;
            var host = item as ToolStripControlHost;
            if (host != null)
            {
                Sync(host, tool);
                return;
            }
            var appearance = shared.ShownAppearance(largeImages && !menu);
            var image = appearance == null ? null : appearance.ImageObject;
            var state = tool as StateButtonTool;
            if (state != null && menu && shared.MenuDisplayStyle == StateButtonMenuDisplayStyle.DisplayCheckmark) image = null;
            item.Image = image;
            item.Text = shared.Caption.Length == 0 && image == null ? tool.Key : shared.Caption;
            if (menu) item.DisplayStyle = ToolStripItemDisplayStyle.ImageAndText;
            else
            {
                var toolbar = item.Owner == null ? null : item.Owner.Tag as UltraToolbar;
                var display = toolbar != null && toolbar.Settings.ToolDisplayStyle != 0 ? toolbar.Settings.ToolDisplayStyle : ToolbarSettings.ToolDisplayStyle;
                item.DisplayStyle = image == null || display == ToolDisplayStyle.TextOnlyAlways ? ToolStripItemDisplayStyle.Text
                    : display == ToolDisplayStyle.ImageAndText ? ToolStripItemDisplayStyle.ImageAndText : ToolStripItemDisplayStyle.Image;
                if (toolbar != null && toolbar.Settings.CaptionPlacement == TextPlacement.Below) item.TextImageRelation = TextImageRelation.ImageAboveText;
            }
            // Of the appearance, only the image, bold and back colour reach the item here; other
            // appearance settings are not shown.
            bool bold = appearance != null && appearance.IsBold;
            if (item.Font.Bold != bold) item.Font = new Font(item.Font, bold ? item.Font.Style | FontStyle.Bold : item.Font.Style & ~FontStyle.Bold);
            item.BackColor = appearance == null ? Color.Empty : appearance.BackColor;
            if (state != null)
            {
                var button = item as ToolStripButton;
                if (button != null) button.Checked = shared.Checked;
                var menuItem = item as ToolStripMenuItem;
                if (menuItem != null) menuItem.Checked = shared.Checked;
            }
        }

        private void Sync(ToolStripControlHost host, ToolBase tool)
        {
            syncing = true;
            try
            {
                var comboTool = tool as ComboBoxTool;
                var combo = host as ToolStripComboBox;
                if (comboTool != null && combo != null)
                {
                    var texts = comboTool.ValueList == null ? new string[0]
                        : comboTool.ValueList.ValueListItems.Cast<ValueListItem>().Select(v => v.DisplayText).ToArray();
                    if (!combo.Items.Cast<object>().Select(o => o.ToString()).SequenceEqual(texts))
                    {
                        combo.Items.Clear();
                        combo.Items.AddRange(texts);
                    }
                    if (combo.SelectedIndex != comboTool.SelectedIndex) combo.SelectedIndex = comboTool.SelectedIndex;
                }
                var textTool = tool as TextBoxTool;
                if (textTool != null && host.Control.Text != textTool.Text) host.Control.Text = textTool.Text;
            }
            finally
            {
                syncing = false;
            }
        }
    }
}

// Stand-in for the Infragistics WinForms control suite (namespace Infragistics.Win.UltraWinTabControl): a tab
// control whose tabs show their page controls, built on System.Windows.Forms. Only the members the client uses
// are provided.
using System;
using System.Collections.Generic;
using System.ComponentModel;
using System.Drawing;
using System.Linq;
using System.Windows.Forms;

namespace Infragistics.Win.UltraWinTabControl
{
    /// <summary>
    /// Tab control built from a ToolStrip header with one button per visible tab. Clicking a button
    /// sets SelectedTab; UpdateView then checks that button, shows only the selected tab's page and
    /// moves the shared page's controls onto it, and OnLayout sizes every page to the area below
    /// the header. When the selected tab is null or hidden, UpdateView picks the first visible tab
    /// without raising SelectedTabChanged, and the event is also held back between BeginInit and
    /// EndInit. Style, ViewStyle, TabPadding, the tab widths and the appearances are only stored
    /// here and change nothing on screen, unlike the real control, which draws its tabs by them.
    /// </summary>
    public enum UltraTabControlStyle { Office2003 = 1, StateButtons, VisualStudio }
    public enum ViewStyle { Default, Office2003, Standard, VisualStudio2005 }

    public delegate void SelectedTabChangedEventHandler(object sender, SelectedTabChangedEventArgs e);

    public class SelectedTabChangedEventArgs : EventArgs
    {
        internal SelectedTabChangedEventArgs(UltraTab tab) { Tab = tab; }
        public UltraTab Tab { get; private set; }
    }

    public class TabPageMargins
    {
        internal TabPageMargins() { }
        public int Top { get; set; }
    }

    /// <summary>The page shown while its tab is selected.</summary>
    public class UltraTabPageControl : Panel
    {
    }

    /// <summary>Its controls are shown on every tab: they move onto the page of the selected tab.</summary>
    public class UltraTabSharedControlsPage : Panel
    {
    }

    public class UltraTab
    {
        private string text;
        private bool visible = true;
        private UltraTabPageControl tabPage;
        internal UltraTabControl Owner;
        internal readonly ToolStripButton Button = new ToolStripButton();

        public UltraTab() { Button.Click += (sender, e) => { if (Owner != null) Owner.SelectedTab = this; }; }
        public UltraTab(bool designerTab) : this() { }

        public int FixedWidth { get; set; }
        public string Key { get; set; }

        public UltraTabPageControl TabPage
        {
            get { return tabPage; }
            set { tabPage = value; if (Owner != null) Owner.UpdateView(); }
        }

        public string Text
        {
            get { return text; }
            set { text = value; Button.Text = value; }
        }

        public bool Visible
        {
            get { return visible; }
            set { visible = value; if (Owner != null) Owner.UpdateView(); }
        }
    }

    public class UltraTabsCollection
    {
        private readonly UltraTabControl owner;
        internal readonly List<UltraTab> List = new List<UltraTab>();

        internal UltraTabsCollection(UltraTabControl owner) { this.owner = owner; }

        public UltraTab this[string key]
        {
            get
            {
                var tab = List.FirstOrDefault(t => t.Key == key);
                if (tab == null) throw new KeyNotFoundException("No tab with the key '" + key + "'.");
                return tab;
            }
        }

        public void AddRange(UltraTab[] tabs)
        {
            foreach (var tab in tabs)
            {
                tab.Owner = owner;
                List.Add(tab);
                owner.Header.Items.Add(tab.Button);
            }
            owner.UpdateView();
        }
    }

    /// <summary>
    /// Tab buttons along the top; the page of the selected tab fills the rest. The tab pages and the shared page
    /// are the designer's child controls.
    /// </summary>
    public class UltraTabControl : Control, ISupportInitialize
    {
        internal readonly ToolStrip Header = new ToolStrip();
        private readonly TabPageMargins tabPageMargins = new TabPageMargins();
        private readonly List<Control> sharedControls = new List<Control>();
        private UltraTab selectedTab;
        private bool initializing;

        public UltraTabControl()
        {
            Tabs = new UltraTabsCollection(this);
            Header.GripStyle = ToolStripGripStyle.Hidden;
            Header.Dock = DockStyle.Top;
            Controls.Add(Header);
        }

        public event SelectedTabChangedEventHandler SelectedTabChanged;

        public UltraTabsCollection Tabs { get; private set; }
        public TabPageMargins TabPageMargins { get { return tabPageMargins; } }
        public UltraTabSharedControlsPage SharedControlsPage { get; set; }

        public Appearance ActiveTabAppearance { get; set; }
        public Appearance Appearance { get; set; }
        public Appearance SelectedTabAppearance { get; set; }
        public int MaxTabWidth { get; set; }
        public int MinTabWidth { get; set; }
        public bool ShowButtonSeparators { get; set; }
        public DefaultableBoolean ShowTabListButton { get; set; }
        public UltraTabControlStyle Style { get; set; }
        public bool SupportThemes { get; set; }
        public Size TabPadding { get; set; }
        public ViewStyle ViewStyle { get; set; }

        public UltraTab SelectedTab
        {
            get { return selectedTab; }
            set
            {
                if (value == selectedTab || (value != null && !value.Visible)) return;
                selectedTab = value;
                UpdateView();
                if (!initializing && SelectedTabChanged != null) SelectedTabChanged(this, new SelectedTabChangedEventArgs(value));
            }
        }

        public void BeginInit() { initializing = true; }

        public void EndInit()
        {
            initializing = false;
            UpdateView();
        }

        /// <summary>Shows the selected page (the first visible tab when none is selected) and hides the others.</summary>
        internal void UpdateView()
        {
            if (selectedTab == null || !selectedTab.Visible) selectedTab = Tabs.List.FirstOrDefault(t => t.Visible);
            foreach (var tab in Tabs.List)
            {
                tab.Button.Available = tab.Visible;
                tab.Button.Checked = tab == selectedTab;
            }
            var page = selectedTab == null ? null : selectedTab.TabPage;
            if (SharedControlsPage != null)
            {
                SharedControlsPage.Visible = false;
                if (page != null)
                {
                    sharedControls.AddRange(SharedControlsPage.Controls.Cast<Control>().ToArray());
                    foreach (var control in sharedControls)
                    {
                        page.Controls.Add(control);
                        control.BringToFront();
                    }
                }
            }
            foreach (var tab in Tabs.List)
                if (tab.TabPage != null && tab.TabPage != page) tab.TabPage.Visible = false;
            if (page != null) page.Visible = true;
            PerformLayout();
        }

        protected override void OnLayout(LayoutEventArgs levent)
        {
            base.OnLayout(levent);
            var client = DisplayRectangle;
            int top = Header.Bottom;
            var bounds = new Rectangle(client.Left, top, client.Width, Math.Max(0, client.Bottom - top));
            foreach (var tab in Tabs.List)
                if (tab.TabPage != null) tab.TabPage.Bounds = bounds;
        }
    }
}

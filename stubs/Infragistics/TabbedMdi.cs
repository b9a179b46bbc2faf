// Stand-in for the Infragistics WinForms control suite (namespace Infragistics.Win.UltraWinTabbedMdi): one tab per
// MDI child of a form, built on System.Windows.Forms, with a tab layout saved and loaded as XML. Only the members
// the client uses are provided, plus RestoreTab, the load-side counterpart of StoreTab.
using System;
using System.Collections.Generic;
using System.ComponentModel;
using System.Linq;
using System.Windows.Forms;
using System.Xml;

namespace Infragistics.Win.UltraWinTabbedMdi
{
    public enum ViewStyle { Default, Office2003, VisualStudio2005 }

    public delegate void StoreTabEventHandler(object sender, StoreTabEventArgs e);
    public delegate void RestoreTabEventHandler(object sender, RestoreTabEventArgs e);

    /// <summary>A tab: its MDI child form (Nothing for a loaded tab whose form is not open) and the text kept with it.</summary>
    public class MdiTab
    {
        internal MdiTab(Form form, string persistedInfo)
        {
            Form = form;
            PersistedInfo = persistedInfo;
        }

        public Form Form { get; private set; }
        public string PersistedInfo { get; set; }
    }

    /// <summary>Raised for each tab while SaveAsXml runs; the handler sets Tab.PersistedInfo.</summary>
    public class StoreTabEventArgs : EventArgs
    {
        internal StoreTabEventArgs(MdiTab tab) { Tab = tab; }
        public MdiTab Tab { get; private set; }
    }

    /// <summary>Raised for each saved tab while LoadFromXml runs, with the PersistedInfo that was stored.</summary>
    public class RestoreTabEventArgs : EventArgs
    {
        internal RestoreTabEventArgs(MdiTab tab) { Tab = tab; }
        public MdiTab Tab { get; private set; }
    }

    /// <summary>
    /// While enabled, shows a strip of tabs above the MDI area of MdiParent, one per visible MDI child; a click on a
    /// tab activates its form, and the active child is maximized to fill the area.
    /// </summary>
    public class UltraTabbedMdiManager : Component, ISupportInitialize
    {
        private readonly ToolStrip strip = new ToolStrip();
        private readonly HashSet<Form> children = new HashSet<Form>();
        private Form mdiParent;
        private bool enabled = true;

        public UltraTabbedMdiManager(IContainer container)
        {
            if (container != null) container.Add(this);
            strip.GripStyle = ToolStripGripStyle.Hidden;
            strip.Dock = DockStyle.Top;
            strip.Visible = false;
        }

        public event StoreTabEventHandler StoreTab;
        public event RestoreTabEventHandler RestoreTab;

        public DefaultableBoolean AllowNestedTabGroups { get; set; }
        public ViewStyle ViewStyle { get; set; }

        public bool Enabled
        {
            get { return enabled; }
            set
            {
                enabled = value;
                UpdateTabs(null);
            }
        }

        public Form MdiParent
        {
            get { return mdiParent; }
            set
            {
                if (mdiParent != null)
                {
                    mdiParent.MdiChildActivate -= OnMdiChildActivate;
                    mdiParent.Controls.Remove(strip);
                }
                mdiParent = value;
                if (mdiParent != null)
                {
                    mdiParent.MdiChildActivate += OnMdiChildActivate;
                    // At the front of the z-order the strip is docked last, right above the MDI area.
                    mdiParent.Controls.Add(strip);
                    mdiParent.Controls.SetChildIndex(strip, 0);
                }
                UpdateTabs(null);
            }
        }

        public void BeginInit() { }

        public void EndInit() { UpdateTabs(null); }

        /// <summary>Writes one entry per MDI child, raising StoreTab for each so the handler can set PersistedInfo.</summary>
        public void SaveAsXml(string filename)
        {
            var doc = new XmlDocument();
            var root = doc.AppendChild(doc.CreateElement("TabbedMdiLayout"));
            foreach (var form in MdiChildren)
            {
                var tab = new MdiTab(form, null);
                if (StoreTab != null) StoreTab(this, new StoreTabEventArgs(tab));
                var node = (XmlElement)root.AppendChild(doc.CreateElement("Tab"));
                node.SetAttribute("Name", form.Name);
                node.SetAttribute("Text", form.Text);
                node.SetAttribute("PersistedInfo", tab.PersistedInfo ?? "");
            }
            doc.Save(filename);
        }

        /// <summary>Reads a file written by SaveAsXml and raises RestoreTab for each saved tab, in the saved order.</summary>
        public void LoadFromXml(string filename)
        {
            var doc = new XmlDocument();
            doc.Load(filename);
            foreach (XmlElement node in doc.DocumentElement.SelectNodes("Tab"))
            {
                var form = MdiChildren.FirstOrDefault(f => f.Name == node.GetAttribute("Name"));
                var tab = new MdiTab(form, node.GetAttribute("PersistedInfo"));
                if (RestoreTab != null) RestoreTab(this, new RestoreTabEventArgs(tab));
            }
            UpdateTabs(null);
        }

        private IEnumerable<Form> MdiChildren
        {
            get { return mdiParent == null || !mdiParent.IsMdiContainer ? Enumerable.Empty<Form>() : mdiParent.MdiChildren; }
        }

        private void OnMdiChildActivate(object sender, EventArgs e) { UpdateTabs(null); }

        private void OnChildChanged(object sender, EventArgs e) { UpdateTabs(null); }

        private void OnChildClosed(object sender, FormClosedEventArgs e)
        {
            var form = (Form)sender;
            children.Remove(form);
            form.VisibleChanged -= OnChildChanged;
            form.TextChanged -= OnChildChanged;
            form.FormClosed -= OnChildClosed;
            UpdateTabs(form);
        }

        /// <summary>Rebuilds the tabs from the visible MDI children (leaving out one that is closing).</summary>
        private void UpdateTabs(Form closing)
        {
            if (mdiParent == null) return;
            var forms = MdiChildren.Where(f => f != closing && !f.IsDisposed).ToList();
            foreach (var form in forms.Where(f => children.Add(f)))
            {
                form.VisibleChanged += OnChildChanged;
                form.TextChanged += OnChildChanged;
                form.FormClosed += OnChildClosed;
            }
            var active = mdiParent.ActiveMdiChild;
            strip.Items.Clear();
            foreach (var form in forms.Where(f => f.Visible))
            {
                var button = new ToolStripButton(form.Text);
                button.Tag = form;
                button.Checked = form == active;
                button.Click += (sender, e) => ((Form)((ToolStripItem)sender).Tag).Activate();
                strip.Items.Add(button);
            }
            strip.Visible = enabled && strip.Items.Count > 0;
            if (enabled && active != null && active != closing && active.WindowState != FormWindowState.Maximized)
                active.WindowState = FormWindowState.Maximized;
        }
    }
}

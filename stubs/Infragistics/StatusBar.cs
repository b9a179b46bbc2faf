// Stand-in for the Infragistics WinForms control suite (namespace Infragistics.Win.UltraWinStatusBar): a status bar
// whose panels are labels of a System.Windows.Forms.StatusStrip. Only the members the client uses are provided.
using System.Collections.Generic;
using System.Linq;
using System.Windows.Forms;

namespace Infragistics.Win.UltraWinStatusBar
{
    // The designer code casts numbers: 3 makes the panel take the free width, 1 sizes it to its text.
    public enum PanelSizingMode { }

    public class UltraStatusPanel
    {
        internal readonly ToolStripStatusLabel Label = new ToolStripStatusLabel();
        private PanelSizingMode sizingMode;
        private bool visible = true;

        public UltraStatusPanel()
        {
            Label.TextAlign = System.Drawing.ContentAlignment.MiddleLeft;
            Label.BorderSides = ToolStripStatusLabelBorderSides.All;
            Label.BorderStyle = Border3DStyle.SunkenOuter;
        }

        public Appearance Appearance { get; set; }
        public string Key { get; set; }
        public int MinWidth { get; set; }
        public int Width { get; set; }

        public PanelSizingMode SizingMode
        {
            get { return sizingMode; }
            set
            {
                sizingMode = value;
                Label.Spring = (int)value == 3;
            }
        }

        public string Text
        {
            get { return Label.Text; }
            set { Label.Text = value; }
        }

        public bool Visible
        {
            get { return visible; }
            set
            {
                visible = value;
                Label.Available = value;
            }
        }
    }

    public class StatusPanelsCollection
    {
        private readonly UltraStatusBar owner;
        private readonly List<UltraStatusPanel> panels = new List<UltraStatusPanel>();

        internal StatusPanelsCollection(UltraStatusBar owner) { this.owner = owner; }

        public UltraStatusPanel this[string key]
        {
            get
            {
                var panel = panels.FirstOrDefault(p => p.Key == key);
                if (panel == null) throw new KeyNotFoundException("No status panel with the key '" + key + "'.");
                return panel;
            }
        }

        public void AddRange(UltraStatusPanel[] items)
        {
            foreach (var panel in items)
            {
                panels.Add(panel);
                owner.Items.Add(panel.Label);
            }
        }
    }

    /// <summary>Docked at the bottom of its form; one label per panel.</summary>
    public class UltraStatusBar : StatusStrip
    {
        public UltraStatusBar()
        {
            Panels = new StatusPanelsCollection(this);
            SizingGrip = false;
        }

        public StatusPanelsCollection Panels { get; private set; }
    }
}

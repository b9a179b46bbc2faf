// Stand-in for the Infragistics WinForms control suite (namespace Infragistics.Win.UltraWinToolTip): tooltips with
// a title per control, shown by a System.Windows.Forms.ToolTip. Only the members the client uses are provided.
using System;
using System.Collections.Generic;
using System.ComponentModel;
using System.Windows.Forms;

namespace Infragistics.Win.UltraWinToolTip
{
    public class UltraToolTipInfo
    {
        internal DefaultableBoolean Enabled;

        public UltraToolTipInfo() { }

        public UltraToolTipInfo(string toolTipText, ToolTipImage toolTipImage, string toolTipTitle, DefaultableBoolean enabled)
        {
            ToolTipText = toolTipText;
            ToolTipTitle = toolTipTitle;
            Enabled = enabled;
        }

        public string ToolTipText { get; set; }
        public string ToolTipTitle { get; set; }
        public Appearance ToolTipTitleAppearance { get; set; }
    }

    /// <summary>Keeps one UltraToolTipInfo per control; its text and title are shown when the mouse rests on the control.</summary>
    public class UltraToolTipManager : Component
    {
        private readonly ToolTip toolTip = new ToolTip();
        private readonly Dictionary<Control, UltraToolTipInfo> infos = new Dictionary<Control, UltraToolTipInfo>();
        private readonly HashSet<Control> attached = new HashSet<Control>();

        public UltraToolTipManager(IContainer container)
        {
            if (container != null) container.Add(this);
        }

        public int AutoPopDelay
        {
            get { return toolTip.AutoPopDelay; }
            set { toolTip.AutoPopDelay = value; }
        }

        public int InitialDelay
        {
            get { return toolTip.InitialDelay; }
            set { toolTip.InitialDelay = value; }
        }

        public ToolTipImage ToolTipImage { get; set; }
        public Appearance ToolTipTitleAppearance { get; set; }

        /// <summary>The tooltip of the control; a new empty one is attached when it has none.</summary>
        public UltraToolTipInfo GetUltraToolTip(Control control)
        {
            UltraToolTipInfo info;
            if (!infos.TryGetValue(control, out info)) SetUltraToolTip(control, info = new UltraToolTipInfo());
            return info;
        }

        /// <summary>Attaches the tooltip to the control and to its child controls (an editor's inner text box).</summary>
        public void SetUltraToolTip(Control control, UltraToolTipInfo toolTipInfo)
        {
            infos[control] = toolTipInfo;
            string text = toolTipInfo == null || toolTipInfo.Enabled == DefaultableBoolean.False ? null : toolTipInfo.ToolTipText;
            Attach(control, text);
        }

        private void Attach(Control control, string text)
        {
            toolTip.SetToolTip(control, text);
            if (attached.Add(control)) control.MouseEnter += OnMouseEnter;
            foreach (Control child in control.Controls)
                if (!infos.ContainsKey(child)) Attach(child, text);
        }

        /// <summary>The ToolTip has one title, so it is set to the title of the control the mouse enters.</summary>
        private void OnMouseEnter(object sender, EventArgs e)
        {
            UltraToolTipInfo info = null;
            for (var control = (Control)sender; control != null && !infos.TryGetValue(control, out info); control = control.Parent) { }
            toolTip.ToolTipTitle = info == null ? "" : info.ToolTipTitle ?? "";
        }

        protected override void Dispose(bool disposing)
        {
            if (disposing) toolTip.Dispose();
            base.Dispose(disposing);
        }
    }
}

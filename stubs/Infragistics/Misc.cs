// Stand-in for the Infragistics WinForms control suite (namespace Infragistics.Win.Misc): button, label and
// group box built on the System.Windows.Forms ones. Only the members the client uses are provided.
using System;
using System.ComponentModel;
using System.Drawing;
using System.Windows.Forms;

namespace Infragistics.Win.Misc
{
    /// <summary>
    /// Button, label and group box on the WinForms ones: OnAppearanceChanged, the handler given to
    /// Appearance.Swap, copies the appearance with ApplyTo, and the button and label show its image
    /// at the left. ButtonStyle, ShowFocusRect, ShowOutline and SupportThemes are only stored and
    /// change nothing on screen here, and the group box's BeginInit and EndInit are empty.
    /// </summary>
    public class UltraButton : Button
    {
        private Appearance appearance;

        public Appearance Appearance
        {
            get { return appearance ?? (Appearance = new Appearance()); }
            set { Appearance.Swap(ref appearance, value, OnAppearanceChanged); }
        }

        public UIElementButtonStyle ButtonStyle { get; set; }
        public Size ImageSize { get; set; }
        public new Size Padding { get; set; }
        public bool ShowFocusRect { get; set; }
        public bool ShowOutline { get; set; }
        public bool SupportThemes { get; set; }

        private void OnAppearanceChanged(object sender, EventArgs e)
        {
            if (appearance == null) return;
            appearance.ApplyTo(this, false);
            if (appearance.ImageObject != null)
            {
                Image = appearance.ImageObject;
                ImageAlign = ContentAlignment.MiddleLeft;
                TextImageRelation = TextImageRelation.ImageBeforeText;
            }
        }
    }

    public class UltraLabel : Label
    {
        private Appearance appearance;

        public Appearance Appearance
        {
            get { return appearance ?? (Appearance = new Appearance()); }
            set { Appearance.Swap(ref appearance, value, OnAppearanceChanged); }
        }

        private void OnAppearanceChanged(object sender, EventArgs e)
        {
            if (appearance == null) return;
            appearance.ApplyTo(this, false);
            if (appearance.ImageObject != null)
            {
                Image = appearance.ImageObject;
                ImageAlign = ContentAlignment.MiddleLeft;
            }
        }
    }

    public class UltraGroupBox : GroupBox, ISupportInitialize
    {
        private Appearance appearance;

        public Appearance Appearance
        {
            get { return appearance ?? (Appearance = new Appearance()); }
            set { Appearance.Swap(ref appearance, value, OnAppearanceChanged); }
        }

        public bool SupportThemes { get; set; }

        public void BeginInit() { }
        public void EndInit() { }

        private void OnAppearanceChanged(object sender, EventArgs e)
        {
            if (appearance != null) appearance.ApplyTo(this, false);
        }
    }
}

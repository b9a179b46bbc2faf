// Stand-in for the Infragistics WinForms control suite (namespace Infragistics.Win.UltraWinEditors): check box,
// numeric spin box, radio-button set, picture box and text box built on System.Windows.Forms, with the
// <Property>Changed events that WinForms data binding needs. Only the members the client uses are provided.
using System;
using System.Collections.Generic;
using System.ComponentModel;
using System.Drawing;
using System.Windows.Forms;

namespace Infragistics.Win.UltraWinEditors
{
    /// <summary>Check box; a user toggle first raises ValidateCheckState, whose NewCheckState is applied.</summary>
    public class UltraCheckEditor : CheckBox
    {
        private Appearance appearance;

        public UltraCheckEditor()
        {
            AutoCheck = false;
        }

        public new Appearance Appearance
        {
            get { return appearance ?? (Appearance = new Appearance()); }
            set { Infragistics.Win.Appearance.Swap(ref appearance, value, OnAppearanceChanged); }
        }

        public event ValidateCheckStateEventHandler ValidateCheckState;

        protected override void OnClick(EventArgs e)
        {
            var next = CheckState == CheckState.Checked ? CheckState.Unchecked : CheckState.Checked;
            var args = new ValidateCheckStateEventArgs(next);
            ValidateCheckState?.Invoke(this, args);
            CheckState = args.NewCheckState;
            base.OnClick(e);
        }

        private void OnAppearanceChanged(object sender, EventArgs e)
        {
            if (appearance != null) appearance.ApplyTo(this, false);
        }
    }

    /// <summary>Integer spin box; Value, MinValue and MaxValue are objects holding the numbers.</summary>
    public class UltraNumericEditor : Control, ISupportInitialize
    {
        private readonly NumericUpDown box = new NumericUpDown();
        private Appearance appearance;
        private object value = 0, minValue = 0, maxValue = 100;
        private bool syncing;

        public UltraNumericEditor()
        {
            SetStyle(ControlStyles.SupportsTransparentBackColor, true);
            box.Dock = DockStyle.Fill;
            box.Minimum = 0;
            box.Maximum = 100;
            // Only whole numbers reach Value, as an int cast from the spin box, whereas
            // Infragistics can also hold decimal or double values.
            box.ValueChanged += (s, e) => { if (!syncing) Value = (int)box.Value; };
            Controls.Add(box);
        }

        public Appearance Appearance
        {
            get { return appearance ?? (Appearance = new Appearance()); }
            set { Infragistics.Win.Appearance.Swap(ref appearance, value, (s, e) => { if (appearance != null) appearance.ApplyTo(box, false); }); }
        }

        /// <summary>
        /// These five settings are stored but never applied to the inner NumericUpDown. In
        /// Infragistics they set the editor's border, buttons, prompt character and spin buttons.
        /// </summary>
        public UIElementBorderStyle BorderStyle { get; set; }
        public UIElementButtonStyle ButtonStyle { get; set; }
        public char PromptChar { get; set; }
        public ButtonAlignment SpinButtonAlignment { get; set; }
        public ButtonDisplayStyle SpinButtonDisplayStyle { get; set; }

        public object MinValue
        {
            get { return minValue; }
            set { minValue = value; box.Minimum = ToDecimal(value, decimal.MinValue); Sync(); }
        }

        public object MaxValue
        {
            get { return maxValue; }
            set { maxValue = value; box.Maximum = ToDecimal(value, decimal.MaxValue); Sync(); }
        }

        public object Value
        {
            get { return value; }
            set
            {
                if (Equals(this.value, value)) return;
                this.value = value;
                Sync();
                OnValueChanged(EventArgs.Empty);
            }
        }

        public event EventHandler ValueChanged;

        protected virtual void OnValueChanged(EventArgs e) { ValueChanged?.Invoke(this, e); }

        /// <summary>
        /// Both methods do nothing here, so values set during designer initialization take effect
        /// at once.
        /// </summary>
        public void BeginInit() { }
        public void EndInit() { }

        private void Sync()
        {
            syncing = true;
            try
            {
                decimal d = ToDecimal(value, box.Minimum);
                box.Value = Math.Min(box.Maximum, Math.Max(box.Minimum, d));
            }
            finally { syncing = false; }
        }

        private static decimal ToDecimal(object v, decimal fallback)
        {
            if (v == null || v is DBNull) return fallback;
            try { return Convert.ToDecimal(v); }
            catch (FormatException) { return fallback; }
            catch (InvalidCastException) { return fallback; }
        }
    }

    /// <summary>A set of radio buttons, one per item; Value is the DataValue of the checked item.</summary>
    public class UltraOptionSet : Control, ISupportInitialize
    {
        private readonly ValueListItemsCollection items = new ValueListItemsCollection();
        private readonly List<RadioButton> buttons = new List<RadioButton>();
        private Appearance appearance;
        private int checkedIndex = -1;
        private Point itemOrigin;
        private int itemSpacingVertical;
        private bool initializing;

        public UltraOptionSet()
        {
            SetStyle(ControlStyles.SupportsTransparentBackColor, true);
            items.Changed += (s, e) => RebuildButtons();
        }

        public Appearance Appearance
        {
            get { return appearance ?? (Appearance = new Appearance()); }
            set { Infragistics.Win.Appearance.Swap(ref appearance, value, (s, e) => { if (appearance != null) appearance.ApplyTo(this, false); }); }
        }

        /// <summary>
        /// These four settings are stored only; the radio buttons ignore border, flat mode, item
        /// appearance and indentation, which Infragistics applies to its drawn items.
        /// </summary>
        public UIElementBorderStyle BorderStyle { get; set; }
        public bool FlatMode { get; set; }
        public Appearance ItemAppearance { get; set; }
        public int TextIndentation { get; set; }
        public Point ItemOrigin { get { return itemOrigin; } set { itemOrigin = value; LayoutButtons(); } }
        public int ItemSpacingVertical { get { return itemSpacingVertical; } set { itemSpacingVertical = value; LayoutButtons(); } }

        public ValueListItemsCollection Items { get { return items; } }

        public int CheckedIndex
        {
            get { return checkedIndex; }
            set
            {
                // While initializing, the designer may set the index before it adds the items.
                if (value < -1 || (value >= items.Count && !initializing)) value = -1;
                if (checkedIndex == value) return;
                checkedIndex = value;
                for (int i = 0; i < buttons.Count; i++) buttons[i].Checked = i == value;
                OnValueChanged(EventArgs.Empty);
            }
        }

        public object Value
        {
            get { return checkedIndex >= 0 && checkedIndex < items.Count ? items[checkedIndex].DataValue : null; }
            set { CheckedIndex = items.IndexOfValue(value); }
        }

        public event EventHandler ValueChanged;

        protected virtual void OnValueChanged(EventArgs e) { ValueChanged?.Invoke(this, e); }

        public void BeginInit() { initializing = true; }

        public void EndInit()
        {
            initializing = false;
            if (checkedIndex >= items.Count) CheckedIndex = -1;
        }

        protected override void OnLayout(LayoutEventArgs levent)
        {
            base.OnLayout(levent);
            LayoutButtons();
        }

        private void RebuildButtons()
        {
            foreach (var b in buttons) { Controls.Remove(b); b.Dispose(); }
            buttons.Clear();
            for (int i = 0; i < items.Count; i++)
            {
                int index = i;
                var b = new RadioButton { Text = items[i].DisplayText, AutoSize = true, AutoCheck = false, Checked = i == checkedIndex };
                b.Click += (s, e) => CheckedIndex = index;
                buttons.Add(b);
                Controls.Add(b);
            }
            if (!initializing && checkedIndex >= items.Count) CheckedIndex = -1;
            LayoutButtons();
        }

        // Items go down from ItemOrigin and continue in a new column when the control is full.
        private void LayoutButtons()
        {
            int x = itemOrigin.X, y = itemOrigin.Y, columnWidth = 0;
            foreach (var b in buttons)
            {
                var size = b.PreferredSize;
                if (y > itemOrigin.Y && y + size.Height > ClientSize.Height)
                {
                    x += columnWidth + 8;
                    y = itemOrigin.Y;
                    columnWidth = 0;
                }
                b.Bounds = new Rectangle(new Point(x, y), size);
                y += size.Height + itemSpacingVertical;
                columnWidth = Math.Max(columnWidth, size.Width);
            }
        }
    }

    /// <summary>Picture box; Image is an object holding an Image (drawn scaled to fit).</summary>
    public class UltraPictureBox : Control
    {
        private object image;

        public UltraPictureBox()
        {
            SetStyle(ControlStyles.SupportsTransparentBackColor | ControlStyles.ResizeRedraw | ControlStyles.OptimizedDoubleBuffer, true);
        }

        /// <summary>
        /// Appearance, BorderShadowColor and BorderStyle are stored but never drawn here, so only
        /// the image is painted.
        /// </summary>
        public Appearance Appearance { get; set; }
        public Color BorderShadowColor { get; set; }
        public UIElementBorderStyle BorderStyle { get; set; }
        public ScaleImage ScaleImage { get; set; }

        public object Image
        {
            get { return image; }
            set { image = value; Invalidate(); }
        }

        protected override void OnPaint(PaintEventArgs e)
        {
            base.OnPaint(e);
            var img = image as Image;
            if (img == null || ClientSize.Width == 0 || ClientSize.Height == 0) return;
            var rect = new Rectangle(Point.Empty, img.Size);
            if (ScaleImage == ScaleImage.Always || img.Width > ClientSize.Width || img.Height > ClientSize.Height)
            {
                float scale = Math.Min((float)ClientSize.Width / img.Width, (float)ClientSize.Height / img.Height);
                rect.Size = new Size((int)(img.Width * scale), (int)(img.Height * scale));
            }
            rect.Location = new Point((ClientSize.Width - rect.Width) / 2, (ClientSize.Height - rect.Height) / 2);
            e.Graphics.DrawImage(img, rect);
        }
    }

    /// <summary>Text box (inheritable); ValueChanged follows TextChanged, Appearance.BackColor is shown.</summary>
    public class UltraTextEditor : TextBox, ISupportInitialize
    {
        private Appearance appearance;

        public Appearance Appearance
        {
            get { return appearance ?? (Appearance = new Appearance()); }
            set { Infragistics.Win.Appearance.Swap(ref appearance, value, (s, e) => { if (appearance != null) appearance.ApplyTo(this, true); }); }
        }

        /// <summary>
        /// These three flags are stored only, and BeginInit and EndInit below do nothing.
        /// </summary>
        public bool AlwaysInEditMode { get; set; }
        public bool FlatMode { get; set; }
        public bool SupportThemes { get; set; }

        public event EventHandler ValueChanged;

        protected override void OnTextChanged(EventArgs e)
        {
            base.OnTextChanged(e);
            ValueChanged?.Invoke(this, e);
        }

        public void BeginInit() { }
        public void EndInit() { }
    }
}

// Stand-in for the Infragistics WinForms control suite (namespace Infragistics.Win and the empty
// Infragistics.Shared): shared appearance, value-list and hit-test types, built on System.Windows.Forms.
// Only the members the client uses are provided.
using System;
using System.Collections;
using System.Collections.Generic;
using System.Drawing;
using System.Windows.Forms;

namespace Infragistics.Shared
{
    /// <summary>The client imports this namespace but uses nothing from it.</summary>
    public static class SharedNamespace { }
}

namespace Infragistics.Win
{
    public enum Alpha { Default, Transparent }
    public enum ButtonAlignment { Left, Right }
    public enum ButtonDisplayStyle { Always, OnMouseEnter }
    public enum DefaultableBoolean { Default, False, True }
    public enum GradientAlignment { Default, Element, Container, Client }
    public enum GradientStyle { Default, None, Vertical, Horizontal, VerticalBump }
    public enum HAlign { Default, Left, Center, Right }
    public enum VAlign { Default, Top, Middle, Bottom }
    public enum HeaderStyle { Default, Standard, WindowsXPCommand }
    public enum ScaleImage { Default, Never, OnlyWhenNeeded, Always }
    public enum TextPlacement { Default, Right, Below, BelowImage }
    public enum TextTrimming { Default, None, EllipsisCharacter }
    public enum ToolTipImage { Default, None, Info, Warning, Error }
    // 1 = None: the designer code casts the number 1 to this enum.
    public enum UIElementBorderStyle { Default = 0, None = 1, Dotted, Solid, Inset, Raised, InsetSoft }
    public enum UIElementButtonStyle
    {
        Default, Button3D, ButtonSoft, Borderless, FlatBorderless, Office2000ToolbarButton, Office2003,
        Office2003Button, Office2003ToolbarButton, VisualStudio2005Button, WindowsVista, WindowsXPCommandButton
    }

    /// <summary>Font settings of an <see cref="Appearance"/>; Bold is applied by the host.</summary>
    public class FontData
    {
        private readonly Appearance owner;
        private DefaultableBoolean bold;
        internal FontData(Appearance owner) { this.owner = owner; }

        public DefaultableBoolean Bold
        {
            get { return bold; }
            set { if (bold != value) { bold = value; owner.OnChanged(); } }
        }

        public string BoldAsString
        {
            get { return bold.ToString(); }
            set { Bold = (DefaultableBoolean)Enum.Parse(typeof(DefaultableBoolean), value, true); }
        }
    }

    /// <summary>
    /// Property bag of display settings. BackColor, ForeColor, Image and FontData.Bold are applied by the
    /// control, row or cell that holds it; the rest is only stored.
    /// </summary>
    public class Appearance
    {
        private Color backColor = Color.Empty, foreColor = Color.Empty;
        private object image;
        private FontData fontData;

        /// <summary>Raised when a setting that hosts display changes.</summary>
        internal event EventHandler Changed;

        public Appearance() { }

        public Color BackColor { get { return backColor; } set { if (backColor != value) { backColor = value; OnChanged(); } } }
        public Color ForeColor { get { return foreColor; } set { if (foreColor != value) { foreColor = value; OnChanged(); } } }
        public object Image { get { return image; } set { if (!Equals(image, value)) { image = value; OnChanged(); } } }
        public FontData FontData { get { return fontData ?? (fontData = new FontData(this)); } }

        public Color BackColor2 { get; set; }
        public GradientAlignment BackGradientAlignment { get; set; }
        public GradientStyle BackGradientStyle { get; set; }
        public Color BorderColor { get; set; }
        public HAlign ImageHAlign { get; set; }
        public VAlign ImageVAlign { get; set; }
        public HAlign TextHAlign { get; set; }
        public TextTrimming TextTrimming { get; set; }
        public VAlign TextVAlign { get; set; }
        public Alpha ThemedElementAlpha { get; set; }

        internal void OnChanged() { Changed?.Invoke(this, EventArgs.Empty); }

        internal bool IsBold { get { return fontData != null && fontData.Bold == DefaultableBoolean.True; } }
        internal bool HasBold { get { return fontData != null && fontData.Bold != DefaultableBoolean.Default; } }

        /// <summary>The colour to show: transparent or unset colours fall back to the given default.</summary>
        internal static Color Pick(Color c, Color fallback) { return c.IsEmpty || c.A == 0 ? fallback : c; }

        /// <summary>
        /// Applies the displayed settings to a WinForms control. Unset colours are left alone, or reset to the
        /// control's default when <paramref name="resetUnset"/> is true.
        /// </summary>
        internal void ApplyTo(Control c, bool resetUnset)
        {
            if (!backColor.IsEmpty) { try { c.BackColor = backColor; } catch (ArgumentException) { } }
            else if (resetUnset) c.ResetBackColor();
            if (!foreColor.IsEmpty) { try { c.ForeColor = foreColor; } catch (ArgumentException) { } }
            else if (resetUnset) c.ResetForeColor();
            if (HasBold && c.Font.Bold != IsBold)
                c.Font = new Font(c.Font, IsBold ? c.Font.Style | FontStyle.Bold : c.Font.Style & ~FontStyle.Bold);
        }

        internal Image ImageObject { get { return image as Image; } }

        /// <summary>Keeps a host subscribed to whichever appearance it currently holds.</summary>
        internal static void Swap(ref Appearance field, Appearance value, EventHandler onChanged)
        {
            if (ReferenceEquals(field, value)) return;
            if (field != null) field.Changed -= onChanged;
            field = value;
            if (field != null) field.Changed += onChanged;
            onChanged(field, EventArgs.Empty);
        }
    }

    public static class Office2003Colors
    {
        public static Color MenuExpandButtonGradientLight { get { return Color.FromArgb(227, 239, 255); } }
        public static Color MenuExpandButtonGradientDark { get { return Color.FromArgb(123, 164, 224); } }
    }

    public class VisualStudio2005ColorTable
    {
        private static readonly VisualStudio2005ColorTable colors = new VisualStudio2005ColorTable();
        public static VisualStudio2005ColorTable Colors { get { return colors; } }
        public Color DockAreaGradientLight { get { return SystemColors.ControlLightLight; } }
        public Color DockAreaGradientDark { get { return SystemColors.Control; } }
    }

    /// <summary>One choice of a value list: DataValue is stored, DisplayText is shown.</summary>
    public class ValueListItem
    {
        private string displayText;
        public ValueListItem() { }
        public object DataValue { get; set; }
        public string DisplayText
        {
            get { return displayText ?? (DataValue == null ? "" : DataValue.ToString()); }
            set { displayText = value; }
        }
        public Appearance Appearance { get; set; }
    }

    public class ValueListItemsCollection : IEnumerable
    {
        private readonly List<ValueListItem> items = new List<ValueListItem>();
        internal event EventHandler Changed;

        public int Count { get { return items.Count; } }
        public ValueListItem this[int index] { get { return items[index]; } }

        public int Add(ValueListItem item) { items.Add(item); OnChanged(); return items.Count - 1; }
        public void Clear() { items.Clear(); OnChanged(); }
        public void Remove(object item) { if (items.Remove(item as ValueListItem)) OnChanged(); }
        public IEnumerator GetEnumerator() { return items.GetEnumerator(); }

        internal int IndexOf(ValueListItem item) { return items.IndexOf(item); }

        /// <summary>Index of the item whose DataValue equals the value (compared as text when the types differ).</summary>
        internal int IndexOfValue(object value)
        {
            for (int i = 0; i < items.Count; i++)
                if (SameValue(items[i].DataValue, value)) return i;
            return -1;
        }

        internal int IndexOfText(string text)
        {
            for (int i = 0; i < items.Count; i++)
                if (string.Equals(items[i].DisplayText, text, StringComparison.OrdinalIgnoreCase)) return i;
            return -1;
        }

        internal static bool SameValue(object a, object b)
        {
            if (a == null || a is DBNull) return b == null || b is DBNull;
            if (b == null || b is DBNull) return false;
            if (a.Equals(b)) return true;
            return string.Equals(Convert.ToString(a), Convert.ToString(b), StringComparison.OrdinalIgnoreCase);
        }

        private void OnChanged() { Changed?.Invoke(this, EventArgs.Empty); }
    }

    public class ValueList
    {
        private readonly ValueListItemsCollection items = new ValueListItemsCollection();
        public ValueList() { }
        public ValueList(int key) { }
        public ValueListItemsCollection ValueListItems { get { return items; } }
    }

    public class ValidateCheckStateEventArgs : EventArgs
    {
        public ValidateCheckStateEventArgs(CheckState newState) { NewCheckState = newState; }
        public CheckState NewCheckState { get; set; }
    }

    public delegate void ValidateCheckStateEventHandler(object sender, ValidateCheckStateEventArgs e);

    /// <summary>Answers the hit-test questions for the control that owns a tree of elements.</summary>
    internal interface IUIElementHost
    {
        UIElement ElementFromPoint(Point p);
        UIElement AdjustableElementFromPoint(Point p);
        UIElement LastElementEntered { get; }
    }

    /// <summary>
    /// A hit-test element: a part of a control (row, cell, header...) with the object it shows as context
    /// and the element that contains it as parent.
    /// </summary>
    public class UIElement
    {
        internal UIElement(IUIElementHost host, UIElement parent, object context)
        {
            Host = host;
            Parent = parent;
            Context = context;
        }

        internal IUIElementHost Host { get; private set; }
        public UIElement Parent { get; private set; }
        internal object Context { get; private set; }

        public UIElement ElementFromPoint(Point point) { return Host.ElementFromPoint(point); }
        public UIElement AdjustableElementFromPoint(Point point) { return Host.AdjustableElementFromPoint(point); }
        public UIElement LastElementEntered { get { return Host.LastElementEntered; } }

        public UIElement GetAncestor(Type type)
        {
            for (var e = Parent; e != null; e = e.Parent)
                if (type.IsInstanceOfType(e)) return e;
            return null;
        }

        public object GetContext(Type type)
        {
            for (var e = this; e != null; e = e.Parent)
                if (e.Context != null && type.IsInstanceOfType(e.Context)) return e.Context;
            return null;
        }
    }
}

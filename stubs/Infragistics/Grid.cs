// Stand-in for the Infragistics WinForms control suite (namespace Infragistics.Win.UltraWinGrid): a data grid
// (UltraGrid, on a virtual-mode DataGridView) and a drop-down (UltraCombo, on a ComboBox), both bound to a
// DataTable or to the first table of a DataSet. Only the members the client uses are provided.
using System;
using System.Collections;
using System.Collections.Generic;
using System.ComponentModel;
using System.Data;
using System.Drawing;
using System.Globalization;
using System.Linq;
using System.Windows.Forms;
using System.Xml;

namespace Infragistics.Win.UltraWinGrid
{
    /// <summary>
    /// Wraps a DataTable, or the first table of a DataSet, in a DataView, and keeps UltraGridRow
    /// and UltraGridCell wrappers over its rows, through UltraGridBase, which both UltraGrid (over
    /// a virtual-mode DataGridView) and UltraCombo (over an owner-drawn ComboBox) derive from.
    /// Layout, band, column and override setters report GridChange flags to that owner. The owner
    /// gathers the flags while BeginUpdate or BeginInit is open, then runs RefreshControl on the
    /// control's thread. EnsureRows rebuilds the row list from the view only when it is marked
    /// dirty, and keeps the earlier order unless a reset or a sort change asks for a resort. Only
    /// one root band exists, and many settings are stored without anything reading them.
    /// </summary>
    public enum AddNewBoxStyle { Full, Compact }
    public enum AllowAddNew { Default, No, Yes, TemplateOnBottom, FixedAddRowOnTop }
    public enum AllowColMoving { Default, NotAllowed, WithinBand, WithinGroup }
    public enum AllowColSizing { Default, None, Free, Synchronized }
    public enum AllowColSwapping { Default, NotAllowed, WithinBand }
    public enum AutoFitStyle { None, ResizeAllColumns, ExtendLastColumn }
    public enum ButtonDisplayStyle { OnMouseEnter, Always }
    public enum CardStyle { MergedLabels, Compressed }
    public enum CellClickAction { Default, Edit, EditAndSelectText, RowSelect, CellSelect }
    public enum ColumnAutoSizeMode { Default, None, VisibleRows, AllRowsInBand }
    public enum ColumnStyle { Default, Edit, Button, DropDownList }
    public enum FilterEvaluationTrigger { Default, OnCellValueChange }
    public enum FilterOperatorDefaultValue { Default, Equals, Contains }
    public enum FilterUIType { Default, HeaderIcons, FilterRow }
    public enum HeaderClickAction { Default, Select, SortSingle, SortMulti }
    public enum LabelPosition { Default, Left }
    public enum RowConnectorStyle { Default, None, Dashed }
    public enum RowFilterAction { Default, HideFilteredOutRows }
    public enum RowLayoutSizing { None, Both }
    public enum RowScrollAction { Top, Bottom, LastRow }
    public enum RowSizing { Default, Fixed, AutoFree }
    public enum ScrollBounds { ScrollToLastItem, ScrollToFill }
    public enum ScrollStyle { Deferred, Immediate }
    public enum SelectType { Default, None, Single, Extended, SingleAutoDrag }
    public enum SortIndicator { None, Ascending, Descending }
    public enum TabNavigation { NextCell, NextControl }
    public enum UltraComboStyle { DropDown, DropDownList }
    public enum UltraGridAction { EnterEditMode, BelowCell }
    public enum ViewStyle { MultiBand, SingleBand }
    public enum ViewStyleBand { Vertical, OutlookGroupBy }

    public delegate void InitializeLayoutEventHandler(object sender, InitializeLayoutEventArgs e);
    public delegate void CellEventHandler(object sender, CellEventArgs e);
    public delegate void CancelableCellEventHandler(object sender, CancelableCellEventArgs e);
    public delegate void RowEventHandler(object sender, RowEventArgs e);
    public delegate void BeforeRowsDeletedEventHandler(object sender, BeforeRowsDeletedEventArgs e);
    public delegate void BeforeCellUpdateEventHandler(object sender, BeforeCellUpdateEventArgs e);

    public class InitializeLayoutEventArgs : EventArgs
    {
        public InitializeLayoutEventArgs(UltraGridLayout layout) { Layout = layout; }
        public UltraGridLayout Layout { get; private set; }
    }

    public class CellEventArgs : EventArgs
    {
        public CellEventArgs(UltraGridCell cell) { Cell = cell; }
        public UltraGridCell Cell { get; private set; }
    }

    public class CancelableCellEventArgs : CancelEventArgs
    {
        public CancelableCellEventArgs(UltraGridCell cell) { Cell = cell; }
        public UltraGridCell Cell { get; private set; }
    }

    public class RowEventArgs : EventArgs
    {
        public RowEventArgs(UltraGridRow row) { Row = row; }
        public UltraGridRow Row { get; private set; }
    }

    public class BeforeRowsDeletedEventArgs : CancelEventArgs
    {
        public BeforeRowsDeletedEventArgs(UltraGridRow[] rows) { Rows = rows; }
        public UltraGridRow[] Rows { get; private set; }
    }

    public class BeforeCellUpdateEventArgs : CancelEventArgs
    {
        public BeforeCellUpdateEventArgs(UltraGridCell cell) { Cell = cell; }
        public UltraGridCell Cell { get; private set; }
    }

    // ---------------------------------------------------------------- layout settings

    public class AddNewBox
    {
        private readonly UltraGridLayout layout;
        private bool hidden = true;
        internal AddNewBox(UltraGridLayout layout) { this.layout = layout; }
        public Appearance Appearance { get; set; }
        public UIElementBorderStyle BorderStyle { get; set; }
        public Appearance ButtonAppearance { get; set; }
        public UIElementButtonStyle ButtonStyle { get; set; }
        public string Prompt { get; set; }
        public AddNewBoxStyle Style { get; set; }
        /// <summary>False shows a button that adds a row.</summary>
        public bool Hidden { get { return hidden; } set { hidden = value; layout.Changed(GridChange.Settings); } }
    }

    /// <summary>
    /// GroupByBox settings are only stored and no group-by area is ever drawn, while the real
    /// control shows a group-by box when ViewStyleBand is OutlookGroupBy.
    /// </summary>
    public class GroupByBox
    {
        public Appearance Appearance { get; set; }
        public Appearance BandLabelAppearance { get; set; }
        public UIElementBorderStyle BorderStyle { get; set; }
        public Appearance PromptAppearance { get; set; }
    }

    public class CardSettings
    {
        public CardStyle Style { get; set; }
    }

    public class UltraGridOverride
    {
        private readonly UltraGridLayout layout;
        private AllowAddNew allowAddNew;
        private DefaultableBoolean allowDelete, allowUpdate, rowSelectors;
        private CellClickAction cellClickAction;
        private SelectType selectTypeRow;
        private HeaderClickAction headerClickAction;
        private AllowColMoving allowColMoving;
        private AllowColSizing allowColSizing;
        private Appearance rowAppearance;
        private int minRowHeight;

        internal UltraGridOverride(UltraGridLayout layout) { this.layout = layout; }

        private void Set<T>(ref T field, T value) { field = value; if (layout != null) layout.Changed(GridChange.Settings); }

        public AllowAddNew AllowAddNew { get { return allowAddNew; } set { Set(ref allowAddNew, value); } }
        public DefaultableBoolean AllowDelete { get { return allowDelete; } set { Set(ref allowDelete, value); } }
        public DefaultableBoolean AllowUpdate { get { return allowUpdate; } set { Set(ref allowUpdate, value); } }
        public DefaultableBoolean RowSelectors { get { return rowSelectors; } set { Set(ref rowSelectors, value); } }
        public CellClickAction CellClickAction { get { return cellClickAction; } set { Set(ref cellClickAction, value); } }
        public SelectType SelectTypeRow { get { return selectTypeRow; } set { Set(ref selectTypeRow, value); } }
        public HeaderClickAction HeaderClickAction { get { return headerClickAction; } set { Set(ref headerClickAction, value); } }
        public AllowColMoving AllowColMoving { get { return allowColMoving; } set { Set(ref allowColMoving, value); } }
        public AllowColSizing AllowColSizing { get { return allowColSizing; } set { Set(ref allowColSizing, value); } }
        public Appearance RowAppearance { get { return rowAppearance; } set { Set(ref rowAppearance, value); } }
        public int MinRowHeight { get { return minRowHeight; } set { Set(ref minRowHeight, value); } }

        /// <summary>
        /// The settings from here to the end of the class are only stored: nothing here reads them,
        /// so cell and header appearances, filtering UI, row sizing and cell or column selection
        /// types have no effect, while the real control applies each of them to how rows, cells and
        /// headers look and behave.
        /// </summary>
        public Appearance ActiveCellAppearance { get; set; }
        public Appearance ActiveRowAppearance { get; set; }
        public AllowColSwapping AllowColSwapping { get; set; }
        public DefaultableBoolean AllowRowFiltering { get; set; }
        public RowLayoutSizing AllowRowLayoutLabelSizing { get; set; }
        public UIElementBorderStyle BorderStyleCell { get; set; }
        public UIElementBorderStyle BorderStyleRow { get; set; }
        public Appearance CardAreaAppearance { get; set; }
        public Appearance CellAppearance { get; set; }
        public int CellPadding { get; set; }
        public ColumnAutoSizeMode ColumnAutoSizeMode { get; set; }
        public FilterEvaluationTrigger FilterEvaluationTrigger { get; set; }
        public FilterOperatorDefaultValue FilterOperatorDefaultValue { get; set; }
        public FilterUIType FilterUIType { get; set; }
        public Appearance GroupByRowAppearance { get; set; }
        public Appearance HeaderAppearance { get; set; }
        public HeaderStyle HeaderStyle { get; set; }
        public Appearance HotTrackRowAppearance { get; set; }
        public RowFilterAction RowFilterAction { get; set; }
        public Appearance RowSelectorAppearance { get; set; }
        public HeaderStyle RowSelectorStyle { get; set; }
        public RowSizing RowSizing { get; set; }
        public Appearance SelectedRowAppearance { get; set; }
        public SelectType SelectTypeCell { get; set; }
        public SelectType SelectTypeCol { get; set; }
        public Appearance TemplateAddRowAppearance { get; set; }
    }

    public class RowLayoutColumnInfo
    {
        private int? originX;
        public RowLayoutColumnInfo(string key, int id, DefaultableBoolean hidden) { }
        internal RowLayoutColumnInfo() { }
        public int OriginX { get { return originX ?? 0; } set { originX = value; } }
        internal int? OriginXIfSet { get { return originX; } }
        public int OriginY { get; set; }
        public int SpanX { get; set; }
        public int SpanY { get; set; }
        public Size MinimumCellSize { get; set; }
        public Size MinimumLabelSize { get; set; }
        public Size PreferredCellSize { get; set; }
    }

    public class RowLayoutColumnInfosCollection
    {
        private readonly List<RowLayoutColumnInfo> items = new List<RowLayoutColumnInfo>();
        public void AddRange(RowLayoutColumnInfo[] infos) { items.AddRange(infos); }
    }

    public class RowLayout
    {
        private readonly RowLayoutColumnInfosCollection columnInfos = new RowLayoutColumnInfosCollection();
        public RowLayout(string key) { }
        public RowLayoutColumnInfosCollection ColumnInfos { get { return columnInfos; } }
    }

    public class RowLayoutsCollection
    {
        private readonly List<RowLayout> items = new List<RowLayout>();
        public void AddRange(RowLayout[] layouts) { items.AddRange(layouts); }
    }

    public class HeaderBase
    {
        private string caption;
        private int visiblePosition = -1;
        internal UltraGridColumn column;

        public Appearance Appearance { get; set; }

        public string Caption
        {
            get
            {
                if (caption != null || column == null) return caption ?? "";
                return column.DataColumn != null ? column.DataColumn.Caption : column.Key;
            }
            set { caption = value; Notify(); }
        }

        /// <summary>Display order of the column; -1 until set.</summary>
        public int VisiblePosition { get { return visiblePosition; } set { visiblePosition = value; Notify(); } }

        internal void SetVisiblePositionSilently(int value) { visiblePosition = value; }

        private void Notify() { if (column != null) column.Notify(GridChange.Columns); }
    }

    public class ColumnHeader : HeaderBase
    {
        internal ColumnHeader(UltraGridColumn column) { this.column = column; }
    }

    public class UltraGridColumn
    {
        private readonly ColumnHeader header;
        private readonly RowLayoutColumnInfo rowLayoutColumnInfo = new RowLayoutColumnInfo();
        private bool hidden;
        private int width = 100;
        private string format, nullText;
        private ColumnStyle style;
        private ValueList valueList;
        private Appearance cellAppearance;
        private int maxLength;

        public UltraGridColumn(string key)
        {
            Key = key;
            header = new ColumnHeader(this);
        }

        /// <summary>A designer column that is not in the data source: its cells hold their own values.</summary>
        public UltraGridColumn(string key, int id) : this(key) { IsUnbound = true; }

        /// <summary>A bound designer column that sorts the band.</summary>
        public UltraGridColumn(string key, int id, object valueList, int sortIndex, SortIndicator sortIndicator, bool hidden)
            : this(key)
        {
            InitialSort = sortIndicator;
            this.hidden = hidden;
        }

        public string Key { get; internal set; }
        public int Index { get; internal set; }
        public ColumnHeader Header { get { return header; } }
        public RowLayoutColumnInfo RowLayoutColumnInfo { get { return rowLayoutColumnInfo; } }

        public bool Hidden { get { return hidden; } set { hidden = value; Notify(GridChange.Columns); } }
        public int Width { get { return width; } set { width = value; Notify(GridChange.Columns); } }
        public string Format { get { return format; } set { format = value; Notify(GridChange.Display); } }
        public string NullText { get { return nullText; } set { nullText = value; Notify(GridChange.Display); } }
        public int MaxLength { get { return maxLength; } set { maxLength = value; Notify(GridChange.Columns); } }
        public ColumnStyle Style { get { return style; } set { style = value; Notify(GridChange.Columns); } }
        public Appearance CellAppearance { get { return cellAppearance; } set { cellAppearance = value; Notify(GridChange.Display); } }

        public ValueList ValueList
        {
            get { return valueList; }
            set
            {
                if (valueList != null) valueList.ValueListItems.Changed -= OnValueListChanged;
                valueList = value;
                if (valueList != null) valueList.ValueListItems.Changed += OnValueListChanged;
                Notify(GridChange.Columns);
            }
        }

        public string MaskInput { get; set; }
        /// <summary>
        /// MaxWidth is only stored: user resizing is not capped by it, while the real column keeps
        /// its width within this limit.
        /// </summary>
        public int MaxWidth { get; set; }
        public object DefaultCellValue { get; set; }
        public ButtonDisplayStyle ButtonDisplayStyle { get; set; }

        internal UltraGridBand Band { get; set; }
        internal DataColumn DataColumn { get; set; }
        internal bool IsUnbound { get; private set; }
        internal bool IsDesigner { get; set; }
        internal SortIndicator InitialSort { get; private set; }
        internal bool HasWidthSet { get; private set; }

        internal bool IsCheckBox { get { return DataColumn != null && DataColumn.DataType == typeof(bool) && style != ColumnStyle.Button; } }
        internal bool IsDropDown { get { return style == ColumnStyle.DropDownList && valueList != null; } }

        internal void SetWidthSilently(int value) { width = value; }

        private void OnValueListChanged(object sender, EventArgs e) { Notify(GridChange.Columns); }

        internal void Notify(GridChange change)
        {
            if (Band != null) Band.Changed(change);
        }

        /// <summary>Converts a value to the data type of the column (strings are parsed, Nothing becomes DBNull).</summary>
        internal object ToDataValue(object value)
        {
            if (DataColumn == null) return value;
            if (value == null || value is DBNull) return DBNull.Value;
            var type = DataColumn.DataType;
            if (type.IsInstanceOfType(value)) return value;
            if (value is string && ((string)value).Length == 0 && type != typeof(string)) return DBNull.Value;
            return Convert.ChangeType(value, type, CultureInfo.CurrentCulture);
        }

        /// <summary>The text shown for a value: value-list text, formatted value, or NullText.</summary>
        internal string TextOf(object value)
        {
            if (value == null || value is DBNull) return nullText ?? "";
            if (valueList != null)
            {
                int i = valueList.ValueListItems.IndexOfValue(value);
                if (i >= 0) return valueList.ValueListItems[i].DisplayText;
            }
            if (!string.IsNullOrEmpty(format) && value is IFormattable)
                return ((IFormattable)value).ToString(format, CultureInfo.CurrentCulture);
            return Convert.ToString(value, CultureInfo.CurrentCulture);
        }
    }

    public class ColumnsCollection : IEnumerable
    {
        private readonly UltraGridBand band;
        internal List<UltraGridColumn> list = new List<UltraGridColumn>();

        internal ColumnsCollection(UltraGridBand band) { this.band = band; }

        public int Count { get { return list.Count; } }
        public UltraGridColumn this[int index] { get { return list[index]; } }

        /// <summary>Case-insensitive lookup by key; a missing key throws.</summary>
        public UltraGridColumn this[string key]
        {
            get
            {
                var col = Find(key);
                if (col == null) throw new ArgumentException("Key not found: " + key, "key");
                return col;
            }
        }

        /// <summary>Designer: registers the band's columns (merged into the bound columns by key).</summary>
        public void AddRange(object[] columns)
        {
            foreach (UltraGridColumn col in columns)
            {
                col.IsDesigner = true;
                band.Register(col);
                if (Find(col.Key) == null) { col.Index = list.Count; list.Add(col); }
            }
        }

        public IEnumerator GetEnumerator() { return list.ToList().GetEnumerator(); }

        internal UltraGridColumn Find(string key)
        {
            foreach (var c in list)
                if (string.Equals(c.Key, key, StringComparison.OrdinalIgnoreCase)) return c;
            return null;
        }
    }

    public class SortedColumnsCollection
    {
        private readonly UltraGridBand band;
        internal readonly List<KeyValuePair<string, bool>> list = new List<KeyValuePair<string, bool>>();

        internal SortedColumnsCollection(UltraGridBand band) { this.band = band; }

        public void Clear()
        {
            list.Clear();
            band.Changed(GridChange.Sort);
        }

        /// <summary>Sorts the rows by the column (after any columns added before).</summary>
        public int Add(string key, bool descending)
        {
            list.RemoveAll(p => string.Equals(p.Key, key, StringComparison.OrdinalIgnoreCase));
            list.Add(new KeyValuePair<string, bool>(key, descending));
            band.Changed(GridChange.Sort);
            return list.Count - 1;
        }

        internal void SetSilently(string key, bool descending)
        {
            list.Clear();
            list.Add(new KeyValuePair<string, bool>(key, descending));
        }
    }

    public class UltraGridBand
    {
        private readonly ColumnsCollection columns;
        private readonly SortedColumnsCollection sortedColumns;
        private readonly Dictionary<string, UltraGridColumn> known = new Dictionary<string, UltraGridColumn>(StringComparer.OrdinalIgnoreCase);
        private readonly UltraGridOverride ovr;
        private readonly HeaderBase header = new HeaderBase();
        private readonly CardSettings cardSettings = new CardSettings();
        private readonly RowLayoutsCollection rowLayouts = new RowLayoutsCollection();
        private bool useRowLayout;
        private string addButtonCaption;

        public UltraGridBand(string key, int parentIndex)
        {
            Key = key;
            columns = new ColumnsCollection(this);
            sortedColumns = new SortedColumnsCollection(this);
            // The band's override gets no layout, so setting it neither refreshes the grid nor is
            // read anywhere: only DisplayLayout.Override is applied, while in the real control a
            // band's override takes precedence over the layout's for that band.
            ovr = new UltraGridOverride(null);
        }

        public string Key { get; internal set; }
        public ColumnsCollection Columns { get { return columns; } }
        public SortedColumnsCollection SortedColumns { get { return sortedColumns; } }
        public UltraGridOverride Override { get { return ovr; } }
        public HeaderBase Header { get { return header; } }
        public CardSettings CardSettings { get { return cardSettings; } }
        public RowLayoutsCollection RowLayouts { get { return rowLayouts; } }
        public LabelPosition RowLayoutLabelPosition { get; set; }
        public string AddButtonToolTipText { get; set; }
        public string AddButtonCaption { get { return addButtonCaption; } set { addButtonCaption = value; Changed(GridChange.Settings); } }
        /// <summary>True: the column order follows RowLayoutColumnInfo.OriginX.</summary>
        public bool UseRowLayout { get { return useRowLayout; } set { useRowLayout = value; Changed(GridChange.Columns); } }

        internal UltraGridLayout Layout { get; set; }

        internal void Changed(GridChange change) { if (Layout != null) Layout.Changed(change); }

        internal void Register(UltraGridColumn col)
        {
            col.Band = this;
            known[col.Key] = col;
            if (col.InitialSort != SortIndicator.None && sortedColumns.list.Count == 0)
                sortedColumns.SetSilently(col.Key, col.InitialSort == SortIndicator.Descending);
        }

        internal UltraGridColumn Known(string key)
        {
            UltraGridColumn col;
            return known.TryGetValue(key, out col) ? col : null;
        }

        /// <summary>
        /// Builds the column list for a table: one column per DataColumn (reusing a column of the same key, so
        /// designer or loaded settings apply), then the designer's unbound columns.
        /// </summary>
        internal void BindColumns(DataTable table)
        {
            var result = new List<UltraGridColumn>();
            if (table == null)
            {
                result.AddRange(known.Values.Where(c => c.IsDesigner));
                foreach (var c in result) c.DataColumn = null;
            }
            else
            {
                foreach (DataColumn dc in table.Columns)
                {
                    var col = Known(dc.ColumnName);
                    if (col == null) { col = new UltraGridColumn(dc.ColumnName); Register(col); }
                    col.Key = dc.ColumnName;
                    col.DataColumn = dc;
                    result.Add(col);
                }
                foreach (var col in known.Values)
                    if (col.IsUnbound && table.Columns.IndexOf(col.Key) < 0) { col.DataColumn = null; result.Add(col); }
            }
            for (int i = 0; i < result.Count; i++) result[i].Index = i;
            columns.list = result;
        }

        /// <summary>Columns in display order: RowLayout origin or VisiblePosition first, then data order.</summary>
        internal List<UltraGridColumn> DisplayOrder()
        {
            Func<UltraGridColumn, int> pos = c =>
            {
                if (useRowLayout && c.RowLayoutColumnInfo.OriginXIfSet.HasValue) return c.RowLayoutColumnInfo.OriginXIfSet.Value;
                return c.Header.VisiblePosition >= 0 ? c.Header.VisiblePosition : int.MaxValue;
            };
            return columns.list.OrderBy(pos).ThenBy(c => c.Index).ToList();
        }
    }

    public class BandsCollection
    {
        private readonly UltraGridLayout layout;
        internal BandsCollection(UltraGridLayout layout) { this.layout = layout; }

        /// <summary>Only the root band exists: index 0.</summary>
        public UltraGridBand this[int index]
        {
            get
            {
                // Any index other than 0 throws here, because only the first table of a DataSet is
                // bound and no child bands are built, while the real grid shows a DataSet's
                // relations as child bands under the root band.
                if (index != 0) throw new ArgumentOutOfRangeException("index");
                return layout.RootBand;
            }
        }

        /// <summary>The root band under its key (the designer key or the bound table name), case-insensitive.</summary>
        public UltraGridBand this[string key]
        {
            get
            {
                var band = layout.RootBand;
                if (string.Equals(band.Key, key, StringComparison.OrdinalIgnoreCase)
                    || (layout.Owner != null && layout.Owner.Table != null && string.Equals(layout.Owner.Table.TableName, key, StringComparison.OrdinalIgnoreCase)))
                    return band;
                throw new ArgumentException("Key not found: " + key, "key");
            }
        }
    }

    public class BandsSerializer
    {
        private readonly UltraGridLayout layout;
        internal BandsSerializer(UltraGridLayout layout) { this.layout = layout; }

        /// <summary>Designer: the band (with its columns and settings) becomes the root band.</summary>
        public void Add(UltraGridBand band) { layout.SetRootBand(band); }
    }

    public class ValueListsCollection
    {
        private readonly List<ValueList> list = new List<ValueList>();
        public ValueList this[int index] { get { return list[index]; } }
        public ValueList Add(ValueList valueList) { list.Add(valueList); return valueList; }
    }

    /// <summary>What has to be shown again; changes made during BeginUpdate/BeginInit accumulate.</summary>
    [Flags]
    internal enum GridChange { Display = 1, Settings = 2, Columns = 4, Sort = 8, Rows = 16 }

    public class UltraGridLayout
    {
        private readonly BandsCollection bands;
        private readonly BandsSerializer bandsSerializer;
        private readonly UltraGridOverride ovr;
        private readonly AddNewBox addNewBox;
        private readonly GroupByBox groupByBox = new GroupByBox();
        private readonly ValueListsCollection valueLists = new ValueListsCollection();
        private Appearance appearance;
        private AutoFitStyle autoFitStyle;
        private DefaultableBoolean captionVisible;

        internal UltraGridLayout(UltraGridBase owner)
        {
            Owner = owner;
            bands = new BandsCollection(this);
            bandsSerializer = new BandsSerializer(this);
            ovr = new UltraGridOverride(this);
            addNewBox = new AddNewBox(this);
            RootBand = new UltraGridBand("Band 0", -1) { Layout = this };
        }

        internal UltraGridBase Owner { get; private set; }
        internal UltraGridBand RootBand { get; private set; }

        public BandsCollection Bands { get { return bands; } }
        public BandsSerializer BandsSerializer { get { return bandsSerializer; } }
        public UltraGridOverride Override { get { return ovr; } }
        public AddNewBox AddNewBox { get { return addNewBox; } }
        public GroupByBox GroupByBox { get { return groupByBox; } }
        public ValueListsCollection ValueLists { get { return valueLists; } }
        /// <summary>Root element for hit-testing the grid.</summary>
        public UIElement UIElement { get { return Owner.RootElement; } }

        public Appearance Appearance
        {
            get { return appearance ?? (Appearance = new Appearance()); }
            set { Appearance.Swap(ref appearance, value, (s, e) => Changed(GridChange.Settings)); }
        }

        public AutoFitStyle AutoFitStyle { get { return autoFitStyle; } set { autoFitStyle = value; Changed(GridChange.Columns); } }
        public DefaultableBoolean CaptionVisible { get { return captionVisible; } set { captionVisible = value; Changed(GridChange.Settings); } }

        /// <summary>
        /// These layout settings are only stored: borders, row connectors, scroll regions, scroll
        /// behaviour, tab navigation and view styles have no effect here, while the real control
        /// applies them; Tab, for instance, moves as the DataGridView does whatever TabNavigation
        /// holds.
        /// </summary>
        public UIElementBorderStyle BorderStyle { get; set; }
        public UIElementBorderStyle BorderStyleCaption { get; set; }
        public Appearance CaptionAppearance { get; set; }
        public int InterBandSpacing { get; set; }
        public int MaxColScrollRegions { get; set; }
        public int MaxRowScrollRegions { get; set; }
        public Color RowConnectorColor { get; set; }
        public RowConnectorStyle RowConnectorStyle { get; set; }
        public ScrollBounds ScrollBounds { get; set; }
        public ScrollStyle ScrollStyle { get; set; }
        public TabNavigation TabNavigation { get; set; }
        public ViewStyle ViewStyle { get; set; }
        public ViewStyleBand ViewStyleBand { get; set; }

        internal void SetRootBand(UltraGridBand band)
        {
            band.Layout = this;
            RootBand = band;
            Changed(GridChange.Rows);
        }

        internal void Changed(GridChange change) { if (Owner != null) Owner.OnLayoutChanged(change); }

        /// <summary>Writes the column layout (key, caption, hidden, width, position) and the sort of the root band.</summary>
        public void SaveAsXml(string fileName)
        {
            // Only each column's key, caption, hidden flag, width and visible position and the
            // root band's sort are written, in a small XML format of this stub's own; the real
            // control serializes the whole layout, appearances and overrides included, in its own
            // format.
            var doc = new XmlDocument();
            var root = doc.AppendChild(doc.CreateElement("GridLayout"));
            var band = doc.CreateElement("Band");
            band.SetAttribute("Key", RootBand.Key ?? "");
            root.AppendChild(band);
            foreach (var col in RootBand.Columns.list)
            {
                var e = doc.CreateElement("Column");
                e.SetAttribute("Key", col.Key);
                e.SetAttribute("Caption", col.Header.Caption);
                e.SetAttribute("Hidden", col.Hidden.ToString());
                e.SetAttribute("Width", col.Width.ToString(CultureInfo.InvariantCulture));
                e.SetAttribute("VisiblePosition", col.Header.VisiblePosition.ToString(CultureInfo.InvariantCulture));
                band.AppendChild(e);
            }
            foreach (var sort in RootBand.SortedColumns.list)
            {
                var e = doc.CreateElement("Sort");
                e.SetAttribute("Key", sort.Key);
                e.SetAttribute("Descending", sort.Value.ToString());
                band.AppendChild(e);
            }
            doc.Save(fileName);
        }

        /// <summary>Reads back what SaveAsXml wrote; settings of columns not bound yet apply when they are.</summary>
        public void LoadFromXml(string fileName)
        {
            var doc = new XmlDocument();
            doc.Load(fileName);
            var band = doc.SelectSingleNode("/GridLayout/Band") as XmlElement;
            if (band == null) throw new FormatException("Not a grid layout file: " + fileName);
            var rb = RootBand;
            foreach (XmlElement e in band.SelectNodes("Column"))
            {
                string key = e.GetAttribute("Key");
                var col = rb.Columns.Find(key) ?? rb.Known(key);
                if (col == null) { col = new UltraGridColumn(key); rb.Register(col); }
                col.Header.Caption = e.GetAttribute("Caption");
                col.Hidden = bool.Parse(e.GetAttribute("Hidden"));
                col.Width = int.Parse(e.GetAttribute("Width"), CultureInfo.InvariantCulture);
                col.Header.VisiblePosition = int.Parse(e.GetAttribute("VisiblePosition"), CultureInfo.InvariantCulture);
            }
            var sorts = band.SelectNodes("Sort");
            if (sorts.Count > 0)
            {
                rb.SortedColumns.list.Clear();
                foreach (XmlElement e in sorts) rb.SortedColumns.list.Add(new KeyValuePair<string, bool>(e.GetAttribute("Key"), bool.Parse(e.GetAttribute("Descending"))));
                rb.Changed(GridChange.Sort);
            }
        }
    }

    // ---------------------------------------------------------------- rows and cells

    public class UltraGridCell
    {
        private object unboundValue;
        private Appearance appearance;
        private bool hasPending;
        private object pendingValue;

        internal UltraGridCell(UltraGridRow row, UltraGridColumn column) { Row = row; Column = column; }

        public UltraGridRow Row { get; private set; }
        public UltraGridColumn Column { get; private set; }

        public Appearance Appearance
        {
            get { return appearance ?? (Appearance = new Appearance()); }
            set { Appearance.Swap(ref appearance, value, (s, e) => Row.Owner.OnLayoutChanged(GridChange.Display)); }
        }

        internal Appearance AppearanceIfSet { get { return appearance; } }

        /// <summary>The data object of the cell: the DataRow field, or the cell's own value for unbound columns.</summary>
        public object Value
        {
            get
            {
                var dc = Column.DataColumn;
                if (dc == null || dc.Table != Row.DataRow.Table) return unboundValue;
                var dr = Row.DataRow;
                if (dr.RowState == DataRowState.Deleted) return dr[dc, DataRowVersion.Original];
                if (dr.RowState == DataRowState.Detached && !dr.HasVersion(DataRowVersion.Proposed)) return DBNull.Value;
                return dr[dc];
            }
            set { Row.Owner.SetCellValue(this, value); }
        }

        /// <summary>The value before the pending changes (the DataRow's original version).</summary>
        public object OriginalValue
        {
            get
            {
                var dc = Column.DataColumn;
                if (dc != null && dc.Table == Row.DataRow.Table && Row.DataRow.HasVersion(DataRowVersion.Original))
                    return Row.DataRow[dc, DataRowVersion.Original];
                return Value;
            }
        }

        /// <summary>The text shown (while an update is being validated: the text of the new value).</summary>
        public string Text { get { return Column.TextOf(hasPending ? pendingValue : Value); } }

        internal void BeginPending(object value) { hasPending = true; pendingValue = value; }
        internal void EndPending() { hasPending = false; pendingValue = null; }

        internal void Store(object value)
        {
            var dc = Column.DataColumn;
            if (dc == null || dc.Table != Row.DataRow.Table) unboundValue = value;
            else Row.DataRow[dc] = Column.ToDataValue(value);
        }
    }

    public class CellsCollection : IEnumerable
    {
        private readonly UltraGridRow row;
        private readonly Dictionary<UltraGridColumn, UltraGridCell> cells = new Dictionary<UltraGridColumn, UltraGridCell>();

        internal CellsCollection(UltraGridRow row) { this.row = row; }

        public int Count { get { return Columns.Count; } }
        public UltraGridCell this[int index] { get { return Get(Columns[index]); } }
        /// <summary>Case-insensitive lookup by column key.</summary>
        public UltraGridCell this[string key] { get { return Get(Columns[key]); } }

        public IEnumerator GetEnumerator()
        {
            foreach (UltraGridColumn c in Columns) yield return Get(c);
        }

        private ColumnsCollection Columns { get { return row.Owner.DisplayLayout.RootBand.Columns; } }

        internal UltraGridCell Get(UltraGridColumn column)
        {
            UltraGridCell cell;
            if (!cells.TryGetValue(column, out cell)) cells[column] = cell = new UltraGridCell(row, column);
            return cell;
        }
    }

    public class UltraGridRow
    {
        private CellsCollection cells;
        private Appearance appearance;
        private bool hidden;

        internal UltraGridRow(UltraGridBase owner, DataRow dataRow)
        {
            Owner = owner;
            DataRow = dataRow;
        }

        internal UltraGridBase Owner { get; private set; }
        internal DataRow DataRow { get; private set; }
        internal DataRowView PendingView { get; set; }

        public CellsCollection Cells { get { return cells ?? (cells = new CellsCollection(this)); } }

        /// <summary>The position in the grid's rows; -1 once the row has left them.</summary>
        public int Index { get { return Owner.RowList.IndexOf(this); } }
        internal int IndexInternal { get; set; }

        public bool Hidden
        {
            get { return hidden; }
            set { if (hidden != value) { hidden = value; Owner.OnLayoutChanged(GridChange.Rows); } }
        }

        public bool Selected
        {
            get { return Owner.IsSelected(this); }
            set { Owner.SetSelected(this, value); }
        }

        public Appearance Appearance
        {
            get { return appearance ?? (Appearance = new Appearance()); }
            set { Appearance.Swap(ref appearance, value, (s, e) => Owner.OnLayoutChanged(GridChange.Display)); }
        }

        internal Appearance AppearanceIfSet { get { return appearance; } }

        /// <summary>Deletes the data row; false when the deletion was cancelled.</summary>
        public bool Delete(bool displayPrompt) { return Owner.DeleteRows(new[] { this }, displayPrompt); }
    }

    public class RowsCollection : IEnumerable
    {
        private readonly UltraGridBase owner;
        internal RowsCollection(UltraGridBase owner) { this.owner = owner; }

        public int Count { get { return owner.RowList.Count; } }
        public UltraGridRow this[int index] { get { return owner.RowList[index]; } }
        public IEnumerator GetEnumerator() { return owner.RowList.ToList().GetEnumerator(); }
    }

    public class SelectedRowsCollection : IEnumerable
    {
        private readonly UltraGridBase owner;
        internal SelectedRowsCollection(UltraGridBase owner) { this.owner = owner; }

        private List<UltraGridRow> Sorted { get { owner.EnsureRows(); return owner.SelectedList.OrderBy(r => r.IndexInternal).ToList(); } }
        public int Count { get { return Sorted.Count; } }
        public UltraGridRow this[int index] { get { return Sorted[index]; } }
        public IEnumerator GetEnumerator() { return Sorted.GetEnumerator(); }
    }

    public class Selected
    {
        private readonly SelectedRowsCollection rows;
        internal Selected(UltraGridBase owner) { rows = new SelectedRowsCollection(owner); }
        public SelectedRowsCollection Rows { get { return rows; } }
    }

    public class RowScrollRegion
    {
        private readonly UltraGrid grid;
        internal RowScrollRegion(UltraGrid grid) { this.grid = grid; }
        /// <summary>Bottom/LastRow scroll the last row into view; Top the first.</summary>
        public void Scroll(RowScrollAction action) { grid.ScrollTo(action); }
    }

    /// <summary>The hit-test element of a grid row.</summary>
    public class RowUIElement : UIElement
    {
        internal RowUIElement(IUIElementHost host, UIElement parent, UltraGridRow row) : base(host, parent, row) { }
    }

    // ---------------------------------------------------------------- bound controls

    /// <summary>Binding, layout and rows shared by UltraGrid and UltraCombo.</summary>
    public abstract class UltraGridBase : Control, ISupportInitialize
    {
        private readonly UltraGridLayout layout;
        private readonly RowsCollection rows;
        private readonly object sync = new object();
        private object dataSource;
        private DataView view;
        private List<UltraGridRow> rowList = new List<UltraGridRow>();
        private Dictionary<DataRow, UltraGridRow> rowMap = new Dictionary<DataRow, UltraGridRow>();
        private bool rowsDirty, resort;
        private int initDepth, updateDepth;
        private bool bindPending;
        private GridChange pending;
        internal readonly List<UltraGridRow> SelectedList = new List<UltraGridRow>();

        protected UltraGridBase()
        {
            layout = new UltraGridLayout(this);
            rows = new RowsCollection(this);
        }

        public UltraGridLayout DisplayLayout { get { return layout; } }
        public RowsCollection Rows { get { return rows; } }

        public event InitializeLayoutEventHandler InitializeLayout;

        /// <summary>A DataTable, a DataSet (its first table is shown) or Nothing; read back as set.</summary>
        public object DataSource
        {
            get { return dataSource; }
            set
            {
                dataSource = value;
                if (initDepth > 0) bindPending = true;
                else Bind();
            }
        }

        internal DataTable Table { get; private set; }
        internal virtual UIElement RootElement { get { return null; } }
        internal bool IsUpdating { get { return updateDepth > 0 || initDepth > 0; } }

        public void BeginUpdate() { updateDepth++; }

        public void EndUpdate()
        {
            if (updateDepth > 0 && --updateDepth == 0) FlushChanges();
        }

        public void BeginInit() { initDepth++; }

        public void EndInit()
        {
            if (initDepth > 0 && --initDepth == 0)
            {
                if (bindPending) Bind();
                else OnLayoutChanged(GridChange.Columns);
            }
        }

        private void Bind()
        {
            bindPending = false;
            lock (sync)
            {
                if (view != null) view.ListChanged -= OnListChanged;
                var ds = dataSource as DataSet;
                Table = ds != null ? (ds.Tables.Count > 0 ? ds.Tables[0] : null) : dataSource as DataTable;
                view = Table == null ? null : new DataView(Table);
                if (view != null) view.ListChanged += OnListChanged;
                rowMap = new Dictionary<DataRow, UltraGridRow>();
                rowList = new List<UltraGridRow>();
                SelectedList.Clear();
                rowsDirty = resort = true;
                layout.RootBand.BindColumns(Table);
                if (Table != null && (layout.RootBand.Key == null || layout.RootBand.Key == "Band 0")) layout.RootBand.Key = Table.TableName;
            }
            OnBound();
            if (Table != null) InitializeLayout?.Invoke(this, new InitializeLayoutEventArgs(layout));
            OnLayoutChanged(GridChange.Columns);
        }

        /// <summary>Called after a new data source is bound, before InitializeLayout.</summary>
        internal virtual void OnBound() { }

        private void OnListChanged(object sender, ListChangedEventArgs e)
        {
            if (e.ListChangedType == ListChangedType.ItemChanged) { OnLayoutChanged(GridChange.Display); return; }
            if (e.ListChangedType == ListChangedType.PropertyDescriptorAdded || e.ListChangedType == ListChangedType.PropertyDescriptorDeleted
                || e.ListChangedType == ListChangedType.PropertyDescriptorChanged)
            {
                layout.RootBand.BindColumns(Table);
                OnLayoutChanged(GridChange.Columns);
                return;
            }
            lock (sync)
            {
                rowsDirty = true;
                if (e.ListChangedType == ListChangedType.Reset) resort = true;
            }
            OnLayoutChanged(GridChange.Rows);
        }

        internal List<UltraGridRow> RowList { get { EnsureRows(); return rowList; } }

        /// <summary>
        /// Brings the rows up to date: rows keep their order, new rows go to the end, deleted rows leave;
        /// the band's sort is applied after a reset or a sort change.
        /// </summary>
        internal void EnsureRows()
        {
            lock (sync)
            {
                if (!rowsDirty) return;
                rowsDirty = false;
                var newMap = new Dictionary<DataRow, UltraGridRow>();
                var current = new List<UltraGridRow>();
                if (view != null)
                {
                    foreach (DataRowView drv in view)
                    {
                        UltraGridRow r;
                        if (!rowMap.TryGetValue(drv.Row, out r)) r = new UltraGridRow(this, drv.Row);
                        if (newMap.ContainsKey(drv.Row)) continue;
                        newMap[drv.Row] = r;
                        current.Add(r);
                    }
                }
                List<UltraGridRow> ordered;
                if (resort) ordered = current;
                else
                {
                    var present = new HashSet<UltraGridRow>(current);
                    ordered = rowList.Where(present.Contains).ToList();
                    var kept = new HashSet<UltraGridRow>(ordered);
                    ordered.AddRange(current.Where(r => !kept.Contains(r)));
                }
                if (resort) ordered = Sort(ordered);
                resort = false;
                rowMap = newMap;
                rowList = ordered;
                for (int i = 0; i < rowList.Count; i++) rowList[i].IndexInternal = i;
                SelectedList.RemoveAll(r => !newMap.ContainsKey(r.DataRow));
            }
        }

        private List<UltraGridRow> Sort(List<UltraGridRow> list)
        {
            var band = layout.RootBand;
            var keys = band.SortedColumns.list.Select(p => new { Col = band.Columns.Find(p.Key), Desc = p.Value }).Where(k => k.Col != null).ToList();
            if (keys.Count == 0) return list;
            IOrderedEnumerable<UltraGridRow> q = null;
            foreach (var k in keys)
            {
                var col = k.Col;
                Func<UltraGridRow, object> sel = r => r.Cells.Get(col).Value;
                if (q == null) q = k.Desc ? list.OrderByDescending(sel, ValueComparer.Instance) : list.OrderBy(sel, ValueComparer.Instance);
                else q = k.Desc ? q.ThenByDescending(sel, ValueComparer.Instance) : q.ThenBy(sel, ValueComparer.Instance);
            }
            return q.ToList();
        }

        private sealed class ValueComparer : IComparer<object>
        {
            internal static readonly ValueComparer Instance = new ValueComparer();
            public int Compare(object a, object b)
            {
                bool na = a == null || a is DBNull, nb = b == null || b is DBNull;
                if (na || nb) return na == nb ? 0 : na ? -1 : 1;
                if (a.GetType() == b.GetType() && a is IComparable) return ((IComparable)a).CompareTo(b);
                return string.Compare(Convert.ToString(a), Convert.ToString(b), StringComparison.CurrentCultureIgnoreCase);
            }
        }

        internal void OnLayoutChanged(GridChange change)
        {
            lock (sync)
            {
                if ((change & GridChange.Sort) != 0) rowsDirty = resort = true;
                if ((change & GridChange.Rows) != 0) rowsDirty = true;
                pending |= change;
            }
            if (!IsUpdating) FlushChanges();
        }

        // Shows the accumulated changes, on the control's thread.
        private void FlushChanges()
        {
            if (InvokeRequired)
            {
                if (IsHandleCreated) BeginInvoke(new Action(FlushChanges));
                return;
            }
            GridChange change;
            lock (sync) { change = pending; pending = 0; }
            if (change != 0 && !IsUpdating) RefreshControl(change);
        }

        /// <summary>Shows the current rows/columns/settings.</summary>
        internal abstract void RefreshControl(GridChange change);

        internal bool IsSelected(UltraGridRow row) { lock (sync) return SelectedList.Contains(row); }

        internal virtual void SetSelected(UltraGridRow row, bool selected)
        {
            lock (sync)
            {
                if (selected && !SelectedList.Contains(row)) SelectedList.Add(row);
                if (!selected) SelectedList.Remove(row);
            }
        }

        internal virtual void SetCellValue(UltraGridCell cell, object value)
        {
            cell.Store(value);
            OnLayoutChanged(GridChange.Display);
        }

        internal virtual bool DeleteRows(UltraGridRow[] rows, bool displayPrompt)
        {
            foreach (var r in rows) DeleteDataRow(r);
            return true;
        }

        internal void DeleteDataRow(UltraGridRow r)
        {
            if (r.PendingView != null) { r.PendingView.CancelEdit(); r.PendingView = null; }
            else if (r.DataRow.RowState != DataRowState.Deleted && r.DataRow.RowState != DataRowState.Detached) r.DataRow.Delete();
            lock (sync) { SelectedList.Remove(r); rowsDirty = true; }
        }

        /// <summary>Starts a new row (not yet committed to the table) with the columns' default values.</summary>
        internal UltraGridRow AddNewRow()
        {
            if (view == null) return null;
            view.AllowNew = true;
            var drv = view.AddNew();
            foreach (var col in layout.RootBand.Columns.list)
                if (col.DefaultCellValue != null && col.DataColumn != null) drv.Row[col.DataColumn] = col.ToDataValue(col.DefaultCellValue);
            EnsureRows();
            UltraGridRow row;
            lock (sync)
            {
                if (!rowMap.TryGetValue(drv.Row, out row)) return null;
            }
            row.PendingView = drv;
            return row;
        }

        /// <summary>Commits new rows to the table; false if a row still breaks a constraint.</summary>
        internal bool CommitNewRows()
        {
            bool ok = true;
            foreach (var r in rowList.Where(x => x.PendingView != null).ToList())
            {
                try { r.PendingView.EndEdit(); r.PendingView = null; }
                catch (Exception ex) when (ex is ConstraintException || ex is NoNullAllowedException || ex is InvalidConstraintException) { ok = false; }
            }
            return ok;
        }
    }

    public class UltraGrid : UltraGridBase, IUIElementHost
    {
        private readonly DataGridView dgv = new GridView();
        private readonly Label caption = new Label();
        private readonly Button addButton = new Button();
        private readonly Selected selected;
        private readonly RowScrollRegion scrollRegion;
        private readonly UIElement rootElement;
        private List<UltraGridRow> visible = new List<UltraGridRow>();
        private bool applying, syncingSelection;
        private Point lastMouse = new Point(-1, -1);
        private Control editingControl;
        private Font boldFont;

        public UltraGrid()
        {
            selected = new Selected(this);
            scrollRegion = new RowScrollRegion(this);
            rootElement = new UIElement(this, null, null);

            caption.Dock = DockStyle.Top;
            caption.TextAlign = ContentAlignment.MiddleCenter;
            caption.BackColor = SystemColors.ActiveCaption;
            caption.ForeColor = SystemColors.ActiveCaptionText;
            caption.Height = 20;
            caption.Visible = false;
            addButton.Visible = false;
            addButton.Height = 24;
            addButton.Click += (s, e) => AddRowByUser();

            dgv.Dock = DockStyle.Fill;
            dgv.VirtualMode = true;
            dgv.AllowUserToAddRows = false;
            dgv.AllowUserToDeleteRows = false;
            dgv.AllowUserToResizeRows = false;
            dgv.AutoGenerateColumns = false;
            dgv.RowHeadersWidth = 22;
            dgv.ColumnHeadersHeightSizeMode = DataGridViewColumnHeadersHeightSizeMode.DisableResizing;
            dgv.CellValueNeeded += OnCellValueNeeded;
            dgv.CellValuePushed += OnCellValuePushed;
            dgv.CellFormatting += OnCellFormatting;
            dgv.CellPainting += OnCellPainting;
            dgv.CellContentClick += OnCellContentClick;
            dgv.CellClick += OnCellClick;
            dgv.CellValidating += OnCellValidating;
            dgv.CurrentCellDirtyStateChanged += OnCurrentCellDirtyStateChanged;
            dgv.EditingControlShowing += OnEditingControlShowing;
            dgv.CellEndEdit += (s, e) => UnhookEditingControl();
            dgv.SelectionChanged += OnSelectionChanged;
            dgv.CurrentCellChanged += OnCurrentCellChanged;
            dgv.ColumnHeaderMouseClick += OnColumnHeaderMouseClick;
            dgv.ColumnWidthChanged += (s, e) => { if (!applying && e.Column.Tag is UltraGridColumn) ((UltraGridColumn)e.Column.Tag).SetWidthSilently(e.Column.Width); };
            dgv.ColumnDisplayIndexChanged += OnColumnDisplayIndexChanged;
            dgv.DataError += (s, e) => { e.ThrowException = false; };

            // The client handles these on the grid itself: forward them from the inner view.
            dgv.MouseDown += (s, e) => OnMouseDown(ToGrid(e));
            dgv.MouseUp += (s, e) => OnMouseUp(ToGrid(e));
            dgv.MouseMove += (s, e) => { lastMouse = e.Location; OnMouseMove(ToGrid(e)); };
            dgv.MouseClick += (s, e) => OnMouseClick(ToGrid(e));
            dgv.MouseDoubleClick += (s, e) => OnMouseDoubleClick(ToGrid(e));
            dgv.Click += (s, e) => OnClick(e);
            dgv.DoubleClick += (s, e) => OnDoubleClick(e);
            dgv.MouseEnter += (s, e) => OnMouseEnter(e);
            dgv.MouseLeave += (s, e) => OnMouseLeave(e);
            // Rows are committed on row change or when the grid loses focus (OnRowChangeOrLostFocus).
            dgv.Leave += (s, e) => UpdateData();
            dgv.KeyDown += OnViewKeyDown;
            dgv.KeyUp += (s, e) => OnKeyUp(e);
            dgv.KeyPress += (s, e) => OnKeyPress(e);

            Controls.Add(dgv);
            Controls.Add(addButton);
            Controls.Add(caption);
            Size = new Size(300, 200);
        }

        private sealed class GridView : DataGridView
        {
            public GridView() { DoubleBuffered = true; }

            // The view has no DataSource (virtual mode); Mono re-binds here and commits the open editor.
            protected override void OnBindingContextChanged(EventArgs e) { }
        }

        public Selected Selected { get { return selected; } }
        public RowScrollRegion ActiveRowScrollRegion { get { return scrollRegion; } }
        internal override UIElement RootElement { get { return rootElement; } }

        public event CellEventHandler AfterCellListCloseUp;
        public event CellEventHandler AfterCellUpdate;
        public event CellEventHandler CellChange;
        public event CellEventHandler ClickCellButton;
        public event RowEventHandler AfterRowInsert;
        public event EventHandler AfterRowsDeleted;
        public event CancelEventHandler BeforeCellDeactivate;
        public event CancelableCellEventHandler BeforeCellListDropDown;
        public event BeforeCellUpdateEventHandler BeforeCellUpdate;
        public event BeforeRowsDeletedEventHandler BeforeRowsDeleted;

        /// <summary>The row of the current cell, or Nothing.</summary>
        public UltraGridRow ActiveRow
        {
            get
            {
                var p = dgv.CurrentCellAddress;
                return p.Y >= 0 && p.Y < visible.Count ? visible[p.Y] : null;
            }
        }

        public UltraGridCell ActiveCell
        {
            get
            {
                var row = ActiveRow;
                return row == null || dgv.CurrentCell == null ? null : row.Cells.Get((UltraGridColumn)dgv.CurrentCell.OwningColumn.Tag);
            }
            set
            {
                if (value == null) return;
                var col = dgv.Columns.Cast<DataGridViewColumn>().FirstOrDefault(c => c.Tag == value.Column);
                if (col != null) MakeCurrent(value.Row, col);
            }
        }

        /// <summary>Commits the pending edit and new rows to the data source.</summary>
        public void UpdateData()
        {
            if (dgv.IsCurrentCellInEditMode) dgv.EndEdit();
            CommitNewRows();
        }

        public bool PerformAction(UltraGridAction action, bool shift, bool control)
        {
            switch (action)
            {
                case UltraGridAction.EnterEditMode:
                    if (dgv.CurrentCell == null) return false;
                    Defer(() => dgv.BeginEdit(true));
                    return true;
                case UltraGridAction.BelowCell:
                    var cell = dgv.CurrentCell;
                    if (cell == null || cell.RowIndex + 1 >= dgv.RowCount) return false;
                    Defer(() => { try { dgv.CurrentCell = dgv[cell.ColumnIndex, cell.RowIndex + 1]; } catch (InvalidOperationException) { } });
                    return true;
            }
            return false;
        }

        public void DeleteSelectedRows() { DeleteSelectedRows(true); }

        public void DeleteSelectedRows(bool displayPrompt)
        {
            var rows = Selected.Rows.Cast<UltraGridRow>().ToArray();
            if (rows.Length > 0) DeleteRows(rows, displayPrompt);
        }

        internal override bool DeleteRows(UltraGridRow[] rows, bool displayPrompt)
        {
            var e = new BeforeRowsDeletedEventArgs(rows);
            BeforeRowsDeleted?.Invoke(this, e);
            if (e.Cancel) return false;
            if (displayPrompt && MessageBox.Show(this, "You have selected " + rows.Length + " row(s) for deletion.\nChoose Yes to delete the row(s) or No to exit.",
                    "Delete Rows", MessageBoxButtons.YesNo, MessageBoxIcon.Question) != DialogResult.Yes)
                return false;
            if (dgv.IsCurrentCellInEditMode) dgv.CancelEdit();
            foreach (var r in rows) DeleteDataRow(r);
            OnLayoutChanged(GridChange.Rows);
            AfterRowsDeleted?.Invoke(this, EventArgs.Empty);
            return true;
        }

        internal override void SetCellValue(UltraGridCell cell, object value)
        {
            var e = new BeforeCellUpdateEventArgs(cell);
            cell.BeginPending(value);
            try { BeforeCellUpdate?.Invoke(this, e); }
            finally { cell.EndPending(); }
            if (e.Cancel) return;
            cell.Store(value);
            OnLayoutChanged(GridChange.Display);
            AfterCellUpdate?.Invoke(this, new CellEventArgs(cell));
        }

        internal override void SetSelected(UltraGridRow row, bool selected)
        {
            base.SetSelected(row, selected);
            if (!IsUpdating) ShowSelection();
        }

        internal void ScrollTo(RowScrollAction action)
        {
            if (dgv.RowCount == 0) return;
            try { dgv.FirstDisplayedScrollingRowIndex = action == RowScrollAction.Top ? 0 : dgv.RowCount - 1; }
            catch (InvalidOperationException) { }
        }

        // ------------------------------------------------------------ showing the model

        internal override void RefreshControl(GridChange change)
        {
            if (IsUpdating) return;
            applying = true;
            try
            {
                if (change != GridChange.Display) ApplySettings();
                if ((change & GridChange.Columns) != 0) BuildColumns();
                if (change != GridChange.Display) ShowRows();
                dgv.Invalidate();
            }
            finally { applying = false; }
        }

        private void ApplySettings()
        {
            var o = DisplayLayout.Override;
            bool rowSelect = o.CellClickAction == CellClickAction.RowSelect;
            dgv.ReadOnly = o.AllowUpdate == DefaultableBoolean.False;
            dgv.SelectionMode = rowSelect ? DataGridViewSelectionMode.FullRowSelect : DataGridViewSelectionMode.RowHeaderSelect;
            dgv.MultiSelect = o.SelectTypeRow == SelectType.Extended || o.SelectTypeRow == SelectType.Default;
            dgv.EditMode = o.CellClickAction == CellClickAction.EditAndSelectText || o.CellClickAction == CellClickAction.Edit
                ? DataGridViewEditMode.EditOnEnter : DataGridViewEditMode.EditOnKeystrokeOrF2;
            dgv.RowHeadersVisible = o.RowSelectors != DefaultableBoolean.False;
            dgv.AllowUserToOrderColumns = o.AllowColMoving != AllowColMoving.NotAllowed;
            dgv.AllowUserToResizeColumns = o.AllowColSizing != AllowColSizing.None;
            if (o.MinRowHeight > 0) dgv.RowTemplate.Height = Math.Max(o.MinRowHeight, dgv.RowTemplate.Height);

            var back = Appearance.Pick(DisplayLayout.Appearance.BackColor, SystemColors.Window);
            dgv.BackgroundColor = back;
            dgv.DefaultCellStyle.BackColor = o.RowAppearance != null ? Appearance.Pick(o.RowAppearance.BackColor, back) : back;

            caption.Text = Text;
            caption.Visible = DisplayLayout.CaptionVisible != DefaultableBoolean.False && !string.IsNullOrEmpty(Text);

            var add = o.AllowAddNew;
            // A template row (here: an add button at its place) or a visible AddNewBox; Yes alone has no add UI.
            bool canAdd = add == AllowAddNew.TemplateOnBottom || add == AllowAddNew.FixedAddRowOnTop
                || (!DisplayLayout.AddNewBox.Hidden && add != AllowAddNew.No);
            addButton.Visible = canAdd && Table != null;
            addButton.Dock = add == AllowAddNew.FixedAddRowOnTop ? DockStyle.Top : DockStyle.Bottom;
            addButton.Text = DisplayLayout.RootBand.AddButtonCaption ?? "Add new row";
        }

        private void BuildColumns()
        {
            if (dgv.IsCurrentCellInEditMode) dgv.CancelEdit();
            var band = DisplayLayout.RootBand;
            var order = band.DisplayOrder();
            dgv.RowCount = 0;
            dgv.Columns.Clear();
            var fit = DisplayLayout.AutoFitStyle;
            bool rowSelect = DisplayLayout.Override.CellClickAction == CellClickAction.RowSelect;
            DataGridViewColumn last = null;
            foreach (var col in order)
            {
                DataGridViewColumn c;
                if (col.Style == ColumnStyle.Button) c = new DataGridViewButtonColumn();
                else if (col.IsDropDown)
                {
                    var combo = new DataGridViewComboBoxColumn { FlatStyle = FlatStyle.Flat };
                    combo.DisplayStyle = col.ButtonDisplayStyle == ButtonDisplayStyle.Always ? DataGridViewComboBoxDisplayStyle.DropDownButton : DataGridViewComboBoxDisplayStyle.Nothing;
                    foreach (ValueListItem item in col.ValueList.ValueListItems) combo.Items.Add(item.DisplayText);
                    c = combo;
                }
                else if (col.IsCheckBox) c = new DataGridViewCheckBoxColumn();
                else
                {
                    var text = new DataGridViewTextBoxColumn();
                    if (col.MaxLength > 0) text.MaxInputLength = col.MaxLength;
                    c = text;
                }
                c.Name = col.Key;
                c.HeaderText = col.Header.Caption;
                c.Tag = col;
                c.Visible = !col.Hidden;
                // A band in row layout sizes its cells from the row-layout column info.
                int width = band.UseRowLayout && col.RowLayoutColumnInfo.PreferredCellSize.Width > 0 ? col.RowLayoutColumnInfo.PreferredCellSize.Width : col.Width;
                c.Width = Math.Max(5, width);
                c.SortMode = DataGridViewColumnSortMode.Programmatic;
                c.ReadOnly = rowSelect && !col.IsDropDown;
                if (fit == AutoFitStyle.ResizeAllColumns) { c.AutoSizeMode = DataGridViewAutoSizeColumnMode.Fill; c.FillWeight = Math.Max(1, width); }
                dgv.Columns.Add(c);
                if (c.Visible) last = c;
            }
            if (fit == AutoFitStyle.ExtendLastColumn && last != null) last.AutoSizeMode = DataGridViewAutoSizeColumnMode.Fill;
            var sort = band.SortedColumns.list.FirstOrDefault();
            if (sort.Key != null && dgv.Columns.Contains(sort.Key))
                dgv.Columns[sort.Key].HeaderCell.SortGlyphDirection = sort.Value ? SortOrder.Descending : SortOrder.Ascending;
        }

        private void ShowRows()
        {
            var current = ActiveRow;
            visible = RowList.Where(r => !r.Hidden).ToList();
            if (dgv.Columns.Count == 0) { dgv.RowCount = 0; return; }
            if (dgv.IsCurrentCellInEditMode && dgv.RowCount != visible.Count) dgv.CancelEdit();
            if (dgv.RowCount != visible.Count)
            {
                try { dgv.RowCount = visible.Count; }
                catch (InvalidOperationException) { }
            }
            if (current != null && visible.Contains(current) && dgv.CurrentCell != null && dgv.CurrentCell.RowIndex != visible.IndexOf(current))
                MakeCurrent(current, dgv.CurrentCell.OwningColumn);
            ShowSelection();
        }

        private void ShowSelection()
        {
            syncingSelection = true;
            try
            {
                var sel = new HashSet<UltraGridRow>(SelectedList);
                for (int i = 0; i < visible.Count && i < dgv.RowCount; i++)
                {
                    bool want = sel.Contains(visible[i]);
                    bool has = (dgv.Rows.GetRowState(i) & DataGridViewElementStates.Selected) != 0;
                    if (has != want) dgv.Rows[i].Selected = want;
                }
            }
            finally { syncingSelection = false; }
        }

        private DataGridViewColumn FirstVisibleColumn()
        {
            return dgv.Columns.Cast<DataGridViewColumn>().Where(c => c.Visible).OrderBy(c => c.DisplayIndex).FirstOrDefault();
        }

        private void MakeCurrent(UltraGridRow row, DataGridViewColumn col)
        {
            int index = visible.IndexOf(row);
            if (index < 0 || index >= dgv.RowCount || !col.Visible) return;
            Defer(() =>
            {
                // Moving the current cell must not change the selected rows.
                syncingSelection = true;
                try { dgv.CurrentCell = dgv[col.Index, index]; }
                catch (InvalidOperationException) { }
                finally { syncingSelection = false; }
                ShowSelection();
            });
        }

        private bool inViewEvent;

        // Changing the current cell from inside a cell event of the view is not allowed: run it after.
        private void Defer(Action action)
        {
            if (inViewEvent && IsHandleCreated) BeginInvoke(action);
            else action();
        }

        private UltraGridCell CellAt(int row, int column)
        {
            if (row < 0 || row >= visible.Count || column < 0 || column >= dgv.Columns.Count) return null;
            return visible[row].Cells.Get((UltraGridColumn)dgv.Columns[column].Tag);
        }

        // ------------------------------------------------------------ view events

        private void OnCellValueNeeded(object sender, DataGridViewCellValueEventArgs e)
        {
            var cell = CellAt(e.RowIndex, e.ColumnIndex);
            if (cell == null) return;
            if (cell.Column.IsCheckBox)
            {
                var v = cell.Value;
                e.Value = v is bool ? v : false;
            }
            else e.Value = cell.Text;
        }

        private void OnCellValuePushed(object sender, DataGridViewCellValueEventArgs e)
        {
            var cell = CellAt(e.RowIndex, e.ColumnIndex);
            if (cell == null) return;
            var col = cell.Column;
            object value = e.Value;
            if (col.IsDropDown)
            {
                int i = col.ValueList.ValueListItems.IndexOfText(Convert.ToString(value));
                if (i < 0) return;
                value = col.ValueList.ValueListItems[i].DataValue;
            }
            if (col.IsCheckBox || col.IsDropDown ? ValueListItemsCollection.SameValue(cell.Value, value)
                                                 : string.Equals(cell.Text, Convert.ToString(value), StringComparison.Ordinal)) return;
            inViewEvent = true;
            try { SetCellValue(cell, value); }
            catch (Exception ex) when (ex is FormatException || ex is InvalidCastException || ex is ArgumentException || ex is OverflowException)
            {
                MessageBox.Show(this, ex.Message, "Data Error", MessageBoxButtons.OK, MessageBoxIcon.Warning);
            }
            finally { inViewEvent = false; }
        }

        private void OnCellFormatting(object sender, DataGridViewCellFormattingEventArgs e)
        {
            if (e.RowIndex < 0 || e.RowIndex >= visible.Count) return;
            var row = visible[e.RowIndex];
            var cell = CellAt(e.RowIndex, e.ColumnIndex);
            foreach (var a in new[] { cell == null ? null : cell.Column.CellAppearance, row.AppearanceIfSet, cell == null ? null : cell.AppearanceIfSet })
            {
                if (a == null) continue;
                if (!a.BackColor.IsEmpty && a.BackColor.A != 0) e.CellStyle.BackColor = a.BackColor;
                if (!a.ForeColor.IsEmpty && a.ForeColor.A != 0) e.CellStyle.ForeColor = a.ForeColor;
                if (a.HasBold)
                {
                    var f = e.CellStyle.Font ?? dgv.Font;
                    if (a.IsBold) e.CellStyle.Font = boldFont != null && boldFont.FontFamily.Equals(f.FontFamily) && boldFont.Size == f.Size ? boldFont : (boldFont = new Font(f, FontStyle.Bold));
                    else if (f.Bold) e.CellStyle.Font = dgv.Font;
                }
            }
        }

        private void OnCellPainting(object sender, DataGridViewCellPaintingEventArgs e)
        {
            var cell = CellAt(e.RowIndex, e.ColumnIndex);
            if (cell == null || cell.Column.IsCheckBox) return;
            var img = ImageOf(cell);
            if (img == null) return;
            e.Paint(e.CellBounds, DataGridViewPaintParts.All & ~DataGridViewPaintParts.ContentForeground);
            int size = Math.Min(e.CellBounds.Height - 2, img.Height);
            int w = img.Height == 0 ? size : img.Width * size / img.Height;
            e.Graphics.DrawImage(img, new Rectangle(e.CellBounds.X + 2, e.CellBounds.Y + (e.CellBounds.Height - size) / 2, w, size));
            var textRect = new Rectangle(e.CellBounds.X + w + 4, e.CellBounds.Y, Math.Max(0, e.CellBounds.Width - w - 6), e.CellBounds.Height);
            bool sel = (e.State & DataGridViewElementStates.Selected) != 0;
            TextRenderer.DrawText(e.Graphics, Convert.ToString(e.FormattedValue), e.CellStyle.Font ?? dgv.Font, textRect,
                sel ? e.CellStyle.SelectionForeColor : e.CellStyle.ForeColor, TextFormatFlags.VerticalCenter | TextFormatFlags.Left | TextFormatFlags.EndEllipsis);
            e.Handled = true;
        }

        private static Image ImageOf(UltraGridCell cell)
        {
            foreach (var a in new[] { cell.AppearanceIfSet, cell.Row.AppearanceIfSet, cell.Column.CellAppearance })
                if (a != null && a.ImageObject != null) return a.ImageObject;
            return null;
        }

        private void OnCellContentClick(object sender, DataGridViewCellEventArgs e)
        {
            var cell = CellAt(e.RowIndex, e.ColumnIndex);
            if (cell == null) return;
            inViewEvent = true;
            try
            {
                if (cell.Column.Style == ColumnStyle.Button) ClickCellButton?.Invoke(this, new CellEventArgs(cell));
                else if (cell.Column.IsCheckBox && !dgv.ReadOnly) dgv.CommitEdit(DataGridViewDataErrorContexts.Commit);
            }
            finally { inViewEvent = false; }
        }

        private void OnCellClick(object sender, DataGridViewCellEventArgs e)
        {
            var cell = CellAt(e.RowIndex, e.ColumnIndex);
            if (cell == null || !cell.Column.IsDropDown || dgv.ReadOnly || dgv.Columns[e.ColumnIndex].ReadOnly) return;
            if (!dgv.IsCurrentCellInEditMode) dgv.BeginEdit(false);
            var combo = dgv.EditingControl as ComboBox;
            if (combo != null) combo.DroppedDown = true;
        }

        private void OnCellValidating(object sender, DataGridViewCellValidatingEventArgs e)
        {
            if (BeforeCellDeactivate == null) return;
            var args = new CancelEventArgs();
            inViewEvent = true;
            try { BeforeCellDeactivate(this, args); }
            finally { inViewEvent = false; }
            if (args.Cancel) e.Cancel = true;
        }

        private void OnCurrentCellDirtyStateChanged(object sender, EventArgs e)
        {
            if (!dgv.IsCurrentCellDirty || dgv.CurrentCell == null) return;
            var cell = CellAt(dgv.CurrentCell.RowIndex, dgv.CurrentCell.ColumnIndex);
            if (cell != null && cell.Column.IsCheckBox) CellChange?.Invoke(this, new CellEventArgs(cell));
        }

        private void OnEditingControlShowing(object sender, DataGridViewEditingControlShowingEventArgs e)
        {
            UnhookEditingControl();
            editingControl = e.Control;
            editingControl.TextChanged += OnEditorTextChanged;
            editingControl.KeyPress += OnEditorKeyPress;
            var combo = editingControl as ComboBox;
            if (combo != null)
            {
                combo.DropDown += OnEditorDropDown;
                combo.DropDownClosed += OnEditorDropDownClosed;
            }
        }

        private void UnhookEditingControl()
        {
            if (editingControl == null) return;
            editingControl.TextChanged -= OnEditorTextChanged;
            editingControl.KeyPress -= OnEditorKeyPress;
            var combo = editingControl as ComboBox;
            if (combo != null)
            {
                combo.DropDown -= OnEditorDropDown;
                combo.DropDownClosed -= OnEditorDropDownClosed;
            }
            editingControl = null;
        }

        private UltraGridCell CurrentCell
        {
            get { return dgv.CurrentCell == null ? null : CellAt(dgv.CurrentCell.RowIndex, dgv.CurrentCell.ColumnIndex); }
        }

        private void OnEditorTextChanged(object sender, EventArgs e)
        {
            var cell = CurrentCell;
            if (cell != null && !(editingControl is ComboBox)) CellChange?.Invoke(this, new CellEventArgs(cell));
        }

        // MaskInput of 9s/#s: digits only.
        private void OnEditorKeyPress(object sender, KeyPressEventArgs e)
        {
            // Only a mask made entirely of 9 and # characters has an effect here, limiting typing
            // to digits and control keys; any other mask is ignored, while the real column
            // enforces the full mask syntax, literals included.
            var cell = CurrentCell;
            var mask = cell == null ? null : cell.Column.MaskInput;
            if (!string.IsNullOrEmpty(mask) && mask.All(ch => ch == '9' || ch == '#') && !char.IsDigit(e.KeyChar) && !char.IsControl(e.KeyChar))
                e.Handled = true;
        }

        private void OnEditorDropDown(object sender, EventArgs e)
        {
            var cell = CurrentCell;
            if (cell != null) BeforeCellListDropDown?.Invoke(this, new CancelableCellEventArgs(cell));
        }

        private void OnEditorDropDownClosed(object sender, EventArgs e)
        {
            var cell = CurrentCell;
            if (cell == null) return;
            if (dgv.IsCurrentCellDirty) dgv.CommitEdit(DataGridViewDataErrorContexts.Commit);
            AfterCellListCloseUp?.Invoke(this, new CellEventArgs(cell));
        }

        private void OnSelectionChanged(object sender, EventArgs e)
        {
            if (syncingSelection || applying) return;
            var mode = DisplayLayout.Override.SelectTypeRow;
            if (mode == SelectType.None) return;
            var list = new List<UltraGridRow>();
            foreach (DataGridViewRow r in dgv.SelectedRows)
                if (r.Index >= 0 && r.Index < visible.Count) list.Add(visible[r.Index]);
            SelectedList.Clear();
            SelectedList.AddRange(list);
        }

        private void OnCurrentCellChanged(object sender, EventArgs e)
        {
            var row = ActiveRow;
            if (RowList.Any(r => r.PendingView != null && r != row)) CommitNewRows();
        }

        private void OnColumnHeaderMouseClick(object sender, DataGridViewCellMouseEventArgs e)
        {
            var action = DisplayLayout.Override.HeaderClickAction;
            if (e.Button != MouseButtons.Left || (action != HeaderClickAction.SortSingle && action != HeaderClickAction.SortMulti)) return;
            var col = (UltraGridColumn)dgv.Columns[e.ColumnIndex].Tag;
            var sorted = DisplayLayout.RootBand.SortedColumns;
            var first = sorted.list.FirstOrDefault();
            bool desc = first.Key != null && string.Equals(first.Key, col.Key, StringComparison.OrdinalIgnoreCase) && !first.Value;
            // SortMulti acts like SortSingle here: each click replaces the sort with this one
            // column, so a second click on the same column flips it between ascending and
            // descending. In the real grid, SortMulti lets a user sort by several columns at once.
            sorted.list.Clear();
            sorted.Add(col.Key, desc);
        }

        private void OnColumnDisplayIndexChanged(object sender, DataGridViewColumnEventArgs e)
        {
            if (applying) return;
            foreach (DataGridViewColumn c in dgv.Columns)
                ((UltraGridColumn)c.Tag).Header.SetVisiblePositionSilently(c.DisplayIndex);
        }

        private void OnViewKeyDown(object sender, KeyEventArgs e)
        {
            OnKeyDown(e);
            if (e.Handled || e.KeyCode != Keys.Delete || dgv.IsCurrentCellInEditMode) return;
            if (DisplayLayout.Override.AllowDelete != DefaultableBoolean.False && SelectedList.Count > 0)
            {
                DeleteSelectedRows(true);
                e.Handled = true;
            }
        }

        private void AddRowByUser()
        {
            if (dgv.IsCurrentCellInEditMode) dgv.EndEdit();
            CommitNewRows();
            var row = AddNewRow();
            if (row == null) return;
            AfterRowInsert?.Invoke(this, new RowEventArgs(row));
            OnLayoutChanged(GridChange.Rows);
            var col = FirstVisibleColumn();
            if (col != null)
            {
                MakeCurrent(row, col);
                dgv.Focus();
            }
        }

        private MouseEventArgs ToGrid(MouseEventArgs e)
        {
            return new MouseEventArgs(e.Button, e.Clicks, e.X + dgv.Left, e.Y + dgv.Top, e.Delta);
        }

        protected override void OnTextChanged(EventArgs e)
        {
            base.OnTextChanged(e);
            if (!IsUpdating) ApplySettings();
        }

        protected override void OnGotFocus(EventArgs e)
        {
            base.OnGotFocus(e);
            dgv.Focus();
        }

        protected override void OnContextMenuStripChanged(EventArgs e)
        {
            base.OnContextMenuStripChanged(e);
            dgv.ContextMenuStrip = ContextMenuStrip;
        }

        // ------------------------------------------------------------ hit-testing (points in grid coordinates)

        UIElement IUIElementHost.ElementFromPoint(Point point)
        {
            var p = new Point(point.X - dgv.Left, point.Y - dgv.Top);
            if (!dgv.ClientRectangle.Contains(p)) return rootElement;
            var hit = dgv.HitTest(p.X, p.Y);
            if (hit.Type == DataGridViewHitTestType.ColumnHeader && hit.ColumnIndex >= 0)
                return new UIElement(this, rootElement, ((UltraGridColumn)dgv.Columns[hit.ColumnIndex].Tag).Header);
            if ((hit.Type == DataGridViewHitTestType.Cell || hit.Type == DataGridViewHitTestType.RowHeader) && hit.RowIndex >= 0 && hit.RowIndex < visible.Count)
            {
                var rowElement = new RowUIElement(this, rootElement, visible[hit.RowIndex]);
                var cell = CellAt(hit.RowIndex, hit.ColumnIndex);
                return cell == null ? rowElement : new UIElement(this, rowElement, cell);
            }
            return rootElement;
        }

        /// <summary>An element is adjustable near a column border in the header (where columns are resized).</summary>
        UIElement IUIElementHost.AdjustableElementFromPoint(Point point)
        {
            var p = new Point(point.X - dgv.Left, point.Y - dgv.Top);
            var hit = dgv.HitTest(p.X, p.Y);
            if (hit.Type != DataGridViewHitTestType.ColumnHeader || hit.ColumnIndex < 0) return null;
            var rect = dgv.GetCellDisplayRectangle(hit.ColumnIndex, -1, false);
            if (p.X - rect.Left <= 3 || rect.Right - p.X <= 3)
                return new UIElement(this, rootElement, ((UltraGridColumn)dgv.Columns[hit.ColumnIndex].Tag).Header);
            return null;
        }

        UIElement IUIElementHost.LastElementEntered
        {
            get
            {
                if (lastMouse.X < 0) return rootElement;
                return ((IUIElementHost)this).ElementFromPoint(new Point(lastMouse.X + dgv.Left, lastMouse.Y + dgv.Top));
            }
        }
    }

    /// <summary>Drop-down list of the rows of a table; Value is the ValueMember field of the selected row.</summary>
    public class UltraCombo : UltraGridBase
    {
        private readonly ComboBox box = new ComboBox();
        private string displayMember = "", valueMember = "";
        private UltraGridRow selectedRow;
        private object lastValue;
        private object pendingValue;
        private bool syncing;
        private UltraComboStyle dropDownStyle;
        private CurrencyManager currency;

        private sealed class Item
        {
            internal readonly UltraGridRow Row;
            internal readonly string Text;
            internal Item(UltraGridRow row, string text) { Row = row; Text = text; }
            public override string ToString() { return Text; }
        }

        public UltraCombo()
        {
            box.Dock = DockStyle.Fill;
            box.DropDownStyle = ComboBoxStyle.DropDown;
            box.DrawMode = DrawMode.OwnerDrawFixed;
            box.DrawItem += OnDrawItem;
            box.SelectedIndexChanged += (s, e) => { if (!syncing) SelectRow(box.SelectedItem is Item ? ((Item)box.SelectedItem).Row : null, false); };
            box.TextChanged += OnBoxTextChanged;
            box.KeyPress += (s, e) => OnKeyPress(e);
            box.KeyDown += (s, e) => OnKeyDown(e);
            box.KeyUp += (s, e) => OnKeyUp(e);
            Controls.Add(box);
            Size = new Size(120, 21);
        }

        public event EventHandler ValueChanged;

        public string DisplayMember { get { return displayMember; } set { displayMember = value ?? ""; OnLayoutChanged(GridChange.Rows); } }
        public string ValueMember { get { return valueMember; } set { valueMember = value ?? ""; OnLayoutChanged(GridChange.Rows); } }

        public UltraComboStyle DropDownStyle
        {
            get { return dropDownStyle; }
            set { dropDownStyle = value; box.DropDownStyle = value == UltraComboStyle.DropDownList ? ComboBoxStyle.DropDownList : ComboBoxStyle.DropDown; }
        }

        public int DropDownWidth { get { return box.DropDownWidth; } set { box.DropDownWidth = Math.Max(1, value); } }
        /// <summary>
        /// CharacterCasing is only stored: typed text keeps its case, while the real combo converts
        /// what is typed to upper or lower case.
        /// </summary>
        public CharacterCasing CharacterCasing { get; set; }
        /// <summary>True: the selected row follows, and moves, the position of the form's CurrencyManager for the data source.</summary>
        public bool SyncWithCurrencyManager { get; set; }

        public override string Text
        {
            get { return box.Text; }
            set { box.Text = value; }
        }

        public UltraGridRow SelectedRow
        {
            get { return selectedRow; }
            set { SelectRow(value, true); }
        }

        public object Value
        {
            get { return ValueOf(selectedRow); }
            set
            {
                var row = FindRow(value);
                if (row == null && RowList.Count == 0) pendingValue = value;
                if (row != null || dropDownStyle == UltraComboStyle.DropDownList) SelectRow(row, true);
                else
                {
                    SelectRow(null, true);
                    syncing = true;
                    try { box.Text = value == null || value is DBNull ? "" : Convert.ToString(value); }
                    finally { syncing = false; }
                }
            }
        }

        /// <summary>True when a row shows exactly this text (ignoring case).</summary>
        public bool IsItemInList(string text) { return FindByText(text) != null; }

        private UltraGridColumn ColumnOf(string member)
        {
            var cols = DisplayLayout.RootBand.Columns;
            if (member.Length > 0 && cols.Find(member) != null) return cols.Find(member);
            return null;
        }

        private UltraGridColumn ValueColumn { get { return ColumnOf(valueMember) ?? ColumnOf(displayMember) ?? FirstColumn; } }
        private UltraGridColumn DisplayColumn { get { return ColumnOf(displayMember) ?? ColumnOf(valueMember) ?? FirstColumn; } }
        private UltraGridColumn FirstColumn { get { var cols = DisplayLayout.RootBand.Columns; return cols.Count > 0 ? cols[0] : null; } }

        private object ValueOf(UltraGridRow row)
        {
            var col = ValueColumn;
            return row == null || col == null ? null : row.Cells.Get(col).Value;
        }

        private string TextOf(UltraGridRow row)
        {
            var col = DisplayColumn;
            return row == null || col == null ? "" : row.Cells.Get(col).Text;
        }

        private UltraGridRow FindRow(object value)
        {
            if (value == null || value is DBNull) return null;
            return RowList.FirstOrDefault(r => ValueListItemsCollection.SameValue(ValueOf(r), value));
        }

        private UltraGridRow FindByText(string text)
        {
            return RowList.FirstOrDefault(r => string.Equals(TextOf(r), text, StringComparison.OrdinalIgnoreCase));
        }

        private void SelectRow(UltraGridRow row, bool updateBox)
        {
            selectedRow = row;
            if (row != null) pendingValue = null;
            if (updateBox)
            {
                syncing = true;
                try
                {
                    int index = -1;
                    for (int i = 0; i < box.Items.Count; i++) if (((Item)box.Items[i]).Row == row) index = i;
                    box.SelectedIndex = index;
                    if (row != null) box.Text = TextOf(row);
                    else if (dropDownStyle == UltraComboStyle.DropDownList) box.Text = "";
                }
                finally { syncing = false; }
            }
            if (row != null && SyncWithCurrencyManager) MoveCurrency(row);
            CheckValueChanged();
        }

        private void CheckValueChanged()
        {
            var v = Value;
            if (ValueListItemsCollection.SameValue(v, lastValue) && (v == null) == (lastValue == null)) return;
            lastValue = v;
            ValueChanged?.Invoke(this, EventArgs.Empty);
        }

        private void OnBoxTextChanged(object sender, EventArgs e)
        {
            if (!syncing)
            {
                var item = box.SelectedItem as Item;
                var row = item != null && item.Text == box.Text ? item.Row : FindByText(box.Text);
                selectedRow = row;
                if (row != null && SyncWithCurrencyManager) MoveCurrency(row);
                CheckValueChanged();
            }
            OnTextChanged(EventArgs.Empty);
        }

        internal override void OnBound()
        {
            selectedRow = null;
            HookCurrency();
        }

        internal override void RefreshControl(GridChange change)
        {
            if (IsUpdating) return;
            string text = box.Text;
            syncing = true;
            try
            {
                box.BeginUpdate();
                box.Items.Clear();
                foreach (var r in RowList.Where(r => !r.Hidden)) box.Items.Add(new Item(r, TextOf(r)));
                int width = VisibleColumns().Sum(c => c.Width);
                if (width > box.DropDownWidth) box.DropDownWidth = width;
                box.EndUpdate();
                if (selectedRow != null && !RowList.Contains(selectedRow)) selectedRow = null;
                if (selectedRow == null && pendingValue != null) selectedRow = FindRow(pendingValue);
                if (selectedRow == null && SyncWithCurrencyManager && currency != null && currency.Count > 0) selectedRow = RowOfCurrency();
            }
            finally { syncing = false; }
            if (selectedRow != null || dropDownStyle == UltraComboStyle.DropDownList) SelectRow(selectedRow, true);
            else
            {
                syncing = true;
                try { box.SelectedIndex = -1; box.Text = text; }
                finally { syncing = false; }
                CheckValueChanged();
            }
        }

        private List<UltraGridColumn> VisibleColumns()
        {
            return DisplayLayout.RootBand.DisplayOrder().Where(c => !c.Hidden).ToList();
        }

        // The list shows the visible columns side by side; the edit part shows the display text.
        private void OnDrawItem(object sender, DrawItemEventArgs e)
        {
            e.DrawBackground();
            if (e.Index < 0 || e.Index >= box.Items.Count) return;
            var item = (Item)box.Items[e.Index];
            var color = (e.State & DrawItemState.Selected) != 0 ? SystemColors.HighlightText : box.ForeColor;
            var cols = VisibleColumns();
            // The list draws the visible columns side by side without column headers, while the
            // real drop-down shows them as a grid with headers.
            if ((e.State & DrawItemState.ComboBoxEdit) != 0 || cols.Count <= 1)
            {
                TextRenderer.DrawText(e.Graphics, item.Text, box.Font, e.Bounds, color, TextFormatFlags.VerticalCenter | TextFormatFlags.Left | TextFormatFlags.EndEllipsis);
                return;
            }
            int x = e.Bounds.X;
            for (int i = 0; i < cols.Count; i++)
            {
                int w = i == cols.Count - 1 ? Math.Max(cols[i].Width, e.Bounds.Right - x) : cols[i].Width;
                TextRenderer.DrawText(e.Graphics, item.Row.Cells.Get(cols[i]).Text, box.Font, new Rectangle(x, e.Bounds.Y, w, e.Bounds.Height), color,
                    TextFormatFlags.VerticalCenter | TextFormatFlags.Left | TextFormatFlags.EndEllipsis);
                x += w;
            }
        }

        protected override void OnBindingContextChanged(EventArgs e)
        {
            base.OnBindingContextChanged(e);
            HookCurrency();
            if (currency != null && selectedRow == null && !IsUpdating)
            {
                var row = RowOfCurrency();
                if (row != null) SelectRow(row, true);
            }
        }

        private void HookCurrency()
        {
            if (currency != null) currency.PositionChanged -= OnCurrencyPositionChanged;
            currency = null;
            if (!SyncWithCurrencyManager || Table == null || BindingContext == null) return;
            currency = (CurrencyManager)BindingContext[DataSource is DataSet ? (object)Table : DataSource];
            currency.PositionChanged += OnCurrencyPositionChanged;
        }

        private void OnCurrencyPositionChanged(object sender, EventArgs e)
        {
            if (syncing) return;
            var row = RowOfCurrency();
            if (row != null && row != selectedRow) SelectRow(row, true);
        }

        private UltraGridRow RowOfCurrency()
        {
            if (currency == null || currency.Position < 0 || currency.Position >= currency.Count) return null;
            var drv = currency.Current as DataRowView;
            return drv == null ? null : RowList.FirstOrDefault(r => r.DataRow == drv.Row);
        }

        private void MoveCurrency(UltraGridRow row)
        {
            if (currency == null) HookCurrency();
            if (currency == null) return;
            for (int i = 0; i < currency.Count; i++)
            {
                var drv = currency.List[i] as DataRowView;
                if (drv != null && drv.Row == row.DataRow)
                {
                    if (currency.Position != i)
                    {
                        bool was = syncing;
                        syncing = true;
                        try { currency.Position = i; }
                        finally { syncing = was; }
                    }
                    return;
                }
            }
        }
    }
}

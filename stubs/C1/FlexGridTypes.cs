// Replacement of ComponentOne's WinForms FlexGrid over System.Windows.Forms (not the vendor's code):
// the grid's helper types (rows, columns, cell ranges, styles, events and enums), written from the
// program's use of them. The control itself is in FlexGrid.cs.
using System;
using System.Collections;
using System.Collections.Generic;
using System.Drawing;
using System.Drawing.Printing;
using System.Globalization;
using System.Text;
using System.Windows.Forms;

namespace C1.Win.C1FlexGrid
{
    #region Enums

    public enum AggregateEnum { None, Clear, Sum }
    /// <summary>
    /// This stub declares only None, while ComponentOne's AllowDraggingEnum also has Columns, Rows
    /// and Both.
    /// </summary>
    public enum AllowDraggingEnum { None }
    /// <summary>
    /// This stub has no None member, so the value 0 names no member here. ComponentOne's
    /// AllowMergingEnum has None, which is the default of AllowMerging, and also RestrictCols,
    /// RestrictRows and RestrictAll, which this stub leaves out.
    /// </summary>
    public enum AllowMergingEnum { Free = 1, FixedOnly, Spill, Nodes, Custom }
    public enum AllowFreezingEnum { None, Columns, Rows, Both }
    /// <summary>
    /// This stub declares only None and Columns, while ComponentOne's AllowResizingEnum also has
    /// Rows and Both.
    /// </summary>
    public enum AllowResizingEnum { None, Columns }
    public enum AllowSortingEnum { None, SingleColumn, MultiColumn, Free }
    public enum AutoSearchEnum { None, FromTop }
    [Flags] public enum AutoSizeFlags { None = 0 }
    public enum BorderStyleEnum { None, Flat }
    public enum CellStyleEnum { Normal, Alternate, Fixed, Highlight, Frozen, EmptyArea, GrandTotal, Subtotal0, Subtotal1 }
    /// <summary>
    /// This stub lacks the tri-state members TSChecked, TSUnchecked and TSGrayed that
    /// ComponentOne's CheckEnum has.
    /// </summary>
    public enum CheckEnum { None, Checked, Unchecked }
    /// <summary>
    /// Only All is declared here. In ComponentOne's ClearFlags, All combines the separate Content,
    /// Style and UserData flags, which this stub does not declare.
    /// </summary>
    [Flags] public enum ClearFlags { All = 7 }
    /// <summary>0 (the default): text and images; None: nothing; Stack: text under the image.</summary>
    public enum DisplayEnum { None = 1, Stack }
    [Flags] public enum EditFlags { AutoSearch = 1 }
    [Flags] public enum FileFlags { IncludeFixedCells = 1, VisibleOnly = 2, AsDisplayed = 4, SaveMergedRanges = 8, LoadMergedRanges = 16 }
    /// <summary>
    /// This stub declares only None and Light, while ComponentOne's FocusRectEnum also has Heavy,
    /// Solid, Inset and Raised.
    /// </summary>
    public enum FocusRectEnum { None, Light }
    public enum HighLightEnum { Never, Always, WithFocus }
    public enum HitTestTypeEnum { None, Cell, ColumnHeader, RowHeader }
    public enum ImageAlignEnum { LeftCenter, CenterCenter, Stretch }
    public enum KeyActionEnum { None, MoveDown, MoveAcross, MoveAcrossOut }
    [Flags] public enum PrintGridFlags { ShowPreviewDialog = 1 }
    /// <summary>
    /// ComponentOne's SelectionModeEnum also has Column and ColumnRange, which this stub leaves
    /// out.
    /// </summary>
    public enum SelectionModeEnum { Default, Cell, CellRange, Row, RowRange, ListBox }
    public enum ShowButtonsEnum { WhenEditing, Always }
    public enum ShowSortPositionEnum { None, Above, Float, Superscript, Trailing, Both }
    [Flags] public enum SortFlags { Ascending = 1, Descending = 2 }
    public enum SubtotalPositionEnum { AboveData, BelowData }
    public enum TextAlignEnum
    {
        /// <summary>
        /// This stub has GeneralCenter but not the GeneralTop and GeneralBottom members that
        /// ComponentOne's TextAlignEnum also has.
        /// </summary>
        LeftTop, LeftCenter, LeftBottom, CenterTop, CenterCenter, CenterBottom, RightTop, RightCenter, RightBottom, GeneralCenter
    }

    #endregion

    #region Events

    public delegate void RowColEventHandler(object sender, RowColEventArgs e);
    public delegate void RangeEventHandler(object sender, RangeEventArgs e);
    public delegate void SortColEventHandler(object sender, SortColEventArgs e);
    public delegate void ValidateEditEventHandler(object sender, ValidateEditEventArgs e);
    public delegate void BeforeMouseDownEventHandler(object sender, BeforeMouseDownEventArgs e);
    public delegate void KeyEditEventHandler(object sender, KeyEditEventArgs e);
    public delegate void KeyPressEditEventHandler(object sender, KeyPressEditEventArgs e);

    public class RowColEventArgs : EventArgs
    {
        public RowColEventArgs(int row, int col)
        {
            Row = row;
            Col = col;
        }

        public int Row { get; }
        public int Col { get; }
        public bool Cancel { get; set; }
    }

    public class ValidateEditEventArgs : RowColEventArgs
    {
        public ValidateEditEventArgs(int row, int col) : base(row, col) { }
    }

    public class RangeEventArgs : EventArgs
    {
        public RangeEventArgs(CellRange oldRange, CellRange newRange)
        {
            OldRange = oldRange;
            NewRange = newRange;
        }

        public CellRange OldRange { get; }
        public CellRange NewRange { get; }
        public bool Cancel { get; set; }
    }

    public class SortColEventArgs : EventArgs
    {
        public SortColEventArgs(int col, SortFlags order)
        {
            Col = col;
            Order = order;
        }

        public int Col { get; }
        public SortFlags Order { get; set; }
        public bool Cancel { get; set; }
        public bool Handled { get; set; }
    }

    public class BeforeMouseDownEventArgs : MouseEventArgs
    {
        public BeforeMouseDownEventArgs(MouseEventArgs e) : base(e.Button, e.Clicks, e.X, e.Y, e.Delta) { }

        public bool Cancel { get; set; }
    }

    public class KeyEditEventArgs : KeyEventArgs
    {
        public KeyEditEventArgs(int row, int col, Keys keyData) : base(keyData)
        {
            Row = row;
            Col = col;
        }

        public int Row { get; }
        public int Col { get; }
    }

    public class KeyPressEditEventArgs : KeyPressEventArgs
    {
        public KeyPressEditEventArgs(int row, int col, char keyChar) : base(keyChar)
        {
            Row = row;
            Col = col;
        }

        public int Row { get; }
        public int Col { get; }
    }

    #endregion

    #region Styles

    public class CellBorder
    {
        private readonly CellStyle mobjOwner;
        private BorderStyleEnum? menmStyle;
        private Color? mclrColor;

        internal CellBorder(CellStyle objOwner)
        {
            mobjOwner = objOwner;
        }

        public BorderStyleEnum Style
        {
            get => menmStyle ?? mobjOwner.Parent?.Border.Style ?? BorderStyleEnum.Flat;
            set { menmStyle = value; mobjOwner.Changed(); }
        }

        public Color Color
        {
            get => mclrColor ?? mobjOwner.Parent?.Border.Color ?? SystemColors.ControlDark;
            set { mclrColor = value; mobjOwner.Changed(); }
        }

        internal void CopyFrom(CellBorder objOther)
        {
            menmStyle = objOther.menmStyle;
            mclrColor = objOther.mclrColor;
        }
    }

    /// <summary>
    /// A named set of display settings. A setting left unset is read from the grid's Normal style.
    /// </summary>
    public class CellStyle
    {
        private Color? mclrBack, mclrFore;
        private Font mobjFont;
        private string mstrFormat;
        private TextAlignEnum? menmTextAlign;
        private Type mobjDataType;
        private bool mblnDataTypeSet;
        private bool? mblnWordWrap;
        private Margins mobjMargins;
        private IDictionary mobjDataMap;
        private string mstrEditMask;
        private DisplayEnum? menmDisplay;
        private ImageAlignEnum? menmImageAlign;
        private StringTrimming? menmTrimming;

        internal CellStyle(CellStyleCollection objOwner, string strName)
        {
            Owner = objOwner;
            Name = strName;
            Border = new CellBorder(this);
        }

        internal CellStyleCollection Owner { get; set; }

        internal CellStyle Parent
        {
            get
            {
                if (Owner == null) return null;
                CellStyle objNormal = Owner[CellStyleEnum.Normal];
                return ReferenceEquals(objNormal, this) ? null : objNormal;
            }
        }

        internal void Changed() => Owner?.Grid?.Invalidate();

        public string Name { get; set; }

        public Color BackColor
        {
            get => mclrBack ?? Parent?.BackColor ?? SystemColors.Window;
            set { mclrBack = value; Changed(); }
        }

        internal bool HasBackColor => mclrBack.HasValue;

        public Color ForeColor
        {
            get => mclrFore ?? Parent?.ForeColor ?? SystemColors.WindowText;
            set { mclrFore = value; Changed(); }
        }

        internal bool HasForeColor => mclrFore.HasValue;

        public Font Font
        {
            get => mobjFont ?? Parent?.Font ?? Owner?.Grid?.Font ?? Control.DefaultFont;
            set { mobjFont = value; Changed(); }
        }

        internal bool HasFont => mobjFont != null;

        public string Format
        {
            get => mstrFormat ?? Parent?.Format ?? string.Empty;
            set { mstrFormat = value; Changed(); }
        }

        internal bool HasFormat => mstrFormat != null;

        public TextAlignEnum TextAlign
        {
            get => menmTextAlign ?? Parent?.TextAlign ?? TextAlignEnum.GeneralCenter;
            set { menmTextAlign = value; Changed(); }
        }

        internal bool HasTextAlign => menmTextAlign.HasValue;

        public Type DataType
        {
            get => mblnDataTypeSet ? mobjDataType : Parent?.DataType;
            set { mobjDataType = value; mblnDataTypeSet = true; }
        }

        internal bool HasDataType => mblnDataTypeSet;

        public bool WordWrap
        {
            get => mblnWordWrap ?? Parent?.WordWrap ?? false;
            set { mblnWordWrap = value; Changed(); }
        }

        public Margins Margins
        {
            get => mobjMargins ?? Parent?.Margins ?? new Margins(2, 2, 1, 1);
            set { mobjMargins = value; Changed(); }
        }

        public IDictionary DataMap
        {
            get => mobjDataMap ?? Parent?.DataMap;
            set { mobjDataMap = value; Changed(); }
        }

        public string EditMask
        {
            get => mstrEditMask ?? Parent?.EditMask ?? string.Empty;
            set => mstrEditMask = value;
        }

        public DisplayEnum Display
        {
            get => menmDisplay ?? Parent?.Display ?? 0;
            set { menmDisplay = value; Changed(); }
        }

        public ImageAlignEnum ImageAlign
        {
            get => menmImageAlign ?? Parent?.ImageAlign ?? ImageAlignEnum.LeftCenter;
            set { menmImageAlign = value; Changed(); }
        }

        public StringTrimming Trimming
        {
            get => menmTrimming ?? Parent?.Trimming ?? StringTrimming.None;
            set { menmTrimming = value; Changed(); }
        }

        public CellBorder Border { get; private set; }

        internal CellStyle CopyTo(CellStyleCollection objOwner)
        {
            var objCopy = (CellStyle)MemberwiseClone();
            objCopy.Owner = objOwner;
            objCopy.Border = new CellBorder(objCopy);
            objCopy.Border.CopyFrom(Border);
            return objCopy;
        }

        /// <summary>The settings this style sets itself, as "Key:Value;" pairs (the StyleInfo form).</summary>
        internal string ToInfo()
        {
            var sb = new StringBuilder();
            if (mclrBack.HasValue) sb.Append("BackColor:").Append(ColorText(mclrBack.Value)).Append(';');
            if (mclrFore.HasValue) sb.Append("ForeColor:").Append(ColorText(mclrFore.Value)).Append(';');
            if (mobjFont != null) sb.Append("Font:").Append(new FontConverter().ConvertToInvariantString(mobjFont)).Append(';');
            if (menmTextAlign.HasValue) sb.Append("TextAlign:").Append(menmTextAlign.Value).Append(';');
            if (mstrFormat != null) sb.Append("Format:").Append(mstrFormat).Append(';');
            if (mblnWordWrap.HasValue) sb.Append("WordWrap:").Append(mblnWordWrap.Value).Append(';');
            return sb.ToString();
        }

        internal void ParseInfo(string strInfo)
        {
            foreach (string strPair in strInfo.Split(new[] { ';' }, StringSplitOptions.RemoveEmptyEntries))
            {
                int intColon = strPair.IndexOf(':');
                if (intColon < 0) continue;
                string strKey = strPair.Substring(0, intColon).Trim();
                string strValue = strPair.Substring(intColon + 1).Trim();
                switch (strKey)
                {
                    case "BackColor": mclrBack = ParseColor(strValue); break;
                    case "ForeColor": mclrFore = ParseColor(strValue); break;
                    case "Font": mobjFont = (Font)new FontConverter().ConvertFromInvariantString(strValue); break;
                    case "TextAlign": menmTextAlign = (TextAlignEnum)Enum.Parse(typeof(TextAlignEnum), strValue); break;
                    case "Format": mstrFormat = strValue; break;
                    case "WordWrap": mblnWordWrap = bool.Parse(strValue); break;
                }
            }
        }

        private static string ColorText(Color clr) =>
            clr.IsNamedColor ? clr.Name : string.Format(CultureInfo.InvariantCulture, "{0}, {1}, {2}", clr.R, clr.G, clr.B);

        private static Color ParseColor(string strValue)
        {
            string[] arrParts = strValue.Split(',');
            if (arrParts.Length == 3)
                return Color.FromArgb(int.Parse(arrParts[0].Trim(), CultureInfo.InvariantCulture),
                    int.Parse(arrParts[1].Trim(), CultureInfo.InvariantCulture), int.Parse(arrParts[2].Trim(), CultureInfo.InvariantCulture));
            return Color.FromName(strValue);
        }
    }

    public class CellStyleCollection
    {
        private readonly List<CellStyle> mlstStyles = new List<CellStyle>();

        internal CellStyleCollection(C1FlexGridBase objGrid)
        {
            Grid = objGrid;
            foreach (CellStyleEnum enm in Enum.GetValues(typeof(CellStyleEnum)))
                mlstStyles.Add(new CellStyle(this, enm.ToString()));

            this[CellStyleEnum.Fixed].BackColor = SystemColors.Control;
            this[CellStyleEnum.Fixed].ForeColor = SystemColors.ControlText;
            this[CellStyleEnum.Highlight].BackColor = SystemColors.Highlight;
            this[CellStyleEnum.Highlight].ForeColor = SystemColors.HighlightText;
            this[CellStyleEnum.EmptyArea].BackColor = SystemColors.AppWorkspace;
        }

        internal C1FlexGridBase Grid { get; set; }

        public CellStyle this[string strName]
        {
            get
            {
                foreach (CellStyle objStyle in mlstStyles)
                    if (string.Equals(objStyle.Name, strName, StringComparison.OrdinalIgnoreCase)) return objStyle;
                return null;
            }
        }

        public CellStyle this[CellStyleEnum enmStyle] => this[enmStyle.ToString()];

        public CellStyle Fixed => this[CellStyleEnum.Fixed];

        public bool Contains(string strName) => this[strName] != null;

        /// <summary>Adds a style of that name; a name already there gets its style back.</summary>
        public CellStyle Add(string strName)
        {
            CellStyle objStyle = this[strName];
            if (objStyle != null) return objStyle;
            objStyle = new CellStyle(this, strName);
            mlstStyles.Add(objStyle);
            return objStyle;
        }

        internal CellStyleCollection CopyTo(C1FlexGridBase objGrid)
        {
            var objCopy = new CellStyleCollection(objGrid);
            objCopy.mlstStyles.Clear();
            foreach (CellStyle objStyle in mlstStyles) objCopy.mlstStyles.Add(objStyle.CopyTo(objCopy));
            return objCopy;
        }

        /// <summary>StyleInfo form: one "Name{Key:Value;...}" a style, separated by tabs.</summary>
        internal string ToInfo()
        {
            var sb = new StringBuilder();
            foreach (CellStyle objStyle in mlstStyles)
                sb.Append(objStyle.Name).Append('{').Append(objStyle.ToInfo()).Append("}\t");
            return sb.ToString();
        }

        internal void ParseInfo(string strInfo)
        {
            if (string.IsNullOrEmpty(strInfo)) return;
            int intPos = 0;
            while (intPos < strInfo.Length)
            {
                int intOpen = strInfo.IndexOf('{', intPos);
                if (intOpen < 0) break;
                int intClose = strInfo.IndexOf('}', intOpen);
                if (intClose < 0) break;
                string strName = strInfo.Substring(intPos, intOpen - intPos).Trim();
                if (strName.Length > 0) Add(strName).ParseInfo(strInfo.Substring(intOpen + 1, intClose - intOpen - 1));
                intPos = intClose + 1;
            }
        }
    }

    #endregion

    #region Rows and columns

    /// <summary>What rows and columns share.</summary>
    public abstract class RowCol
    {
        private CellStyle mobjStyle;
        private IDictionary mobjDataMap;
        private string mstrFormat;
        private TextAlignEnum? menmTextAlign;
        private Type mobjDataType;
        private bool mblnVisible = true;
        private string mstrCaption;

        internal RowCol(C1FlexGridBase objGrid)
        {
            Grid = objGrid;
        }

        internal C1FlexGridBase Grid { get; set; }

        public abstract int Index { get; }

        public CellStyle Style
        {
            get => mobjStyle;
            set { mobjStyle = value; Grid.Invalidate(); }
        }

        internal CellStyle OwnStyle => mobjStyle;

        public bool AllowEditing { get; set; } = true;

        public object UserData { get; set; }

        public string ComboList { get; set; }

        public bool Visible
        {
            get => mblnVisible;
            set { mblnVisible = value; Grid.LayoutChanged(); }
        }

        public IDictionary DataMap
        {
            get => mobjDataMap;
            set { mobjDataMap = value; Grid.Invalidate(); }
        }

        public string Format
        {
            get => mstrFormat ?? string.Empty;
            set { mstrFormat = value; Grid.Invalidate(); }
        }

        internal string OwnFormat => mstrFormat;

        public TextAlignEnum TextAlign
        {
            get => menmTextAlign ?? TextAlignEnum.GeneralCenter;
            set { menmTextAlign = value; Grid.Invalidate(); }
        }

        internal TextAlignEnum? OwnTextAlign => menmTextAlign;

        public Type DataType
        {
            get => mobjDataType;
            set => mobjDataType = value;
        }

        /// <summary>For a column: the text of its first fixed row; for a row: of its first fixed column.</summary>
        public string Caption
        {
            get
            {
                object obj = CaptionCell;
                return obj != null ? Convert.ToString(obj, CultureInfo.CurrentCulture) : mstrCaption;
            }
            set
            {
                mstrCaption = value;
                SetCaptionCell(value);
            }
        }

        internal abstract object CaptionCell { get; }
        internal abstract void SetCaptionCell(string strValue);

        /// <summary>A cell of this row (by column) or of this column (by row).</summary>
        public abstract object this[int intIndex] { get; set; }

        internal void CopyFrom(RowCol objOther)
        {
            mobjStyle = objOther.mobjStyle == null ? null : Grid.Styles[objOther.mobjStyle.Name] ?? objOther.mobjStyle;
            mobjDataMap = objOther.mobjDataMap;
            mstrFormat = objOther.mstrFormat;
            menmTextAlign = objOther.menmTextAlign;
            mobjDataType = objOther.mobjDataType;
            mblnVisible = objOther.mblnVisible;
            mstrCaption = objOther.mstrCaption;
            AllowEditing = objOther.AllowEditing;
            UserData = objOther.UserData;
            ComboList = objOther.ComboList;
        }
    }

    internal class Cell
    {
        public object Data;
        public CheckEnum Check;
        public CellStyle Style;
        public object UserData;
        public Image Image;

        public Cell Copy() => (Cell)MemberwiseClone();
    }

    public class Row : RowCol
    {
        private int mintHeight = -1;
        internal readonly Dictionary<Column, Cell> Cells = new Dictionary<Column, Cell>();

        internal Row(C1FlexGridBase objGrid) : base(objGrid) { }

        public override int Index => Grid.Rows.IndexOf(this);

        /// <summary>-1 means the default height (Rows.DefaultSize).</summary>
        public int Height
        {
            get => mintHeight;
            set { mintHeight = value; Grid.LayoutChanged(); }
        }

        /// <summary>The height as shown: 0 when hidden, the default height when Height is -1.</summary>
        public int HeightDisplay
        {
            get => !Visible ? 0 : mintHeight < 0 ? Grid.Rows.DefaultSize : mintHeight;
            set { mintHeight = value; Grid.LayoutChanged(); }
        }

        public bool AllowMerging { get; set; }

        /// <summary>True for the subtotal rows that Subtotal inserts.</summary>
        public bool IsNode { get; internal set; }

        internal string NodeKey;
        internal bool Selected;

        internal override object CaptionCell => Grid.Cols.Fixed > 0 ? this[0] : null;
        internal override void SetCaptionCell(string strValue)
        {
            if (Grid.Cols.Fixed > 0) this[0] = strValue;
        }

        public override object this[int intCol]
        {
            get => Grid[Index, intCol];
            set => Grid[Index, intCol] = value;
        }

        internal Cell GetCell(Column objCol, bool blnCreate)
        {
            if (!Cells.TryGetValue(objCol, out Cell objCell) && blnCreate)
            {
                objCell = new Cell();
                Cells[objCol] = objCell;
            }
            return objCell;
        }
    }

    public class Column : RowCol
    {
        private int mintWidth = -1;

        internal Column(C1FlexGridBase objGrid) : base(objGrid) { }

        public bool AllowMerging { get; set; }

        public override int Index => Grid.Cols.IndexOf(this);

        /// <summary>-1 means the default width (Cols.DefaultSize).</summary>
        public int Width
        {
            get => mintWidth;
            set { mintWidth = value; Grid.LayoutChanged(); }
        }

        /// <summary>The width as shown: 0 when hidden, the default width when Width is -1.</summary>
        public int WidthDisplay
        {
            get => !Visible ? 0 : mintWidth < 0 ? Grid.Cols.DefaultSize : mintWidth;
            set { mintWidth = value; Grid.LayoutChanged(); }
        }

        /// <summary>Cell value to image; the cell shows the image its value maps to.</summary>
        public IDictionary ImageMap { get; set; }

        public ImageAlignEnum ImageAlign { get; set; } = ImageAlignEnum.LeftCenter;

        public bool ImageAndText { get; set; } = true;

        internal override object CaptionCell => Grid.Rows.Fixed > 0 ? this[0] : null;
        internal override void SetCaptionCell(string strValue)
        {
            if (Grid.Rows.Fixed > 0) this[0] = strValue;
        }

        public override object this[int intRow]
        {
            get => Grid[intRow, Index];
            set => Grid[intRow, Index] = value;
        }

        internal void CopyFrom(Column objOther)
        {
            base.CopyFrom(objOther);
            mintWidth = objOther.mintWidth;
            ImageMap = objOther.ImageMap;
            ImageAlign = objOther.ImageAlign;
            ImageAndText = objOther.ImageAndText;
        }
    }

    public abstract class RowColCollection : IEnumerable
    {
        private int mintFixed;
        private int mintFrozen;
        private int mintDefaultSize;

        internal RowColCollection(C1FlexGridBase objGrid, int intDefaultSize)
        {
            Grid = objGrid;
            mintDefaultSize = intDefaultSize;
        }

        internal C1FlexGridBase Grid { get; }

        internal abstract IList Items { get; }

        public int Count
        {
            get => Items.Count;
            set
            {
                if (value < 0) throw new ArgumentOutOfRangeException(nameof(value));
                Grid.FinishEditing(true);
                while (Items.Count < value) Items.Add(NewItem());
                while (Items.Count > value) RemoveAt(Items.Count - 1);
                if (mintFixed > value) mintFixed = value;
                Grid.LayoutChanged();
            }
        }

        /// <summary>Header rows or columns at the start, which do not scroll.</summary>
        public int Fixed
        {
            get => mintFixed;
            set
            {
                if (value < 0) throw new ArgumentOutOfRangeException(nameof(value));
                if (Items.Count < value) Count = value;
                mintFixed = value;
                Grid.LayoutChanged();
            }
        }

        /// <summary>Rows or columns after the fixed ones that do not scroll either.</summary>
        public int Frozen
        {
            get => mintFrozen;
            set { mintFrozen = value; Grid.LayoutChanged(); }
        }

        public int DefaultSize
        {
            get => mintDefaultSize;
            set { mintDefaultSize = value; Grid.LayoutChanged(); }
        }

        public void Remove(int intIndex)
        {
            Grid.FinishEditing(true);
            RemoveAt(intIndex);
            Grid.LayoutChanged();
        }

        public void RemoveRange(int intIndex, int intCount)
        {
            Grid.FinishEditing(true);
            for (int i = 0; i < intCount; i++) RemoveAt(intIndex);
            Grid.LayoutChanged();
        }

        internal abstract object NewItem();

        internal virtual void RemoveAt(int intIndex)
        {
            Items.RemoveAt(intIndex);
            if (intIndex < mintFixed) mintFixed--;
        }

        internal int IndexOf(object obj) => Items.IndexOf(obj);

        public IEnumerator GetEnumerator() => Items.GetEnumerator();
    }

    public class RowCollection : RowColCollection
    {
        internal readonly List<Row> List = new List<Row>();

        internal RowCollection(C1FlexGridBase objGrid) : base(objGrid, 18) { }

        internal override IList Items => List;

        internal override object NewItem() => new Row(Grid);

        public Row this[int intIndex] => List[intIndex];

        public void Remove(Row objRow)
        {
            int intIndex = List.IndexOf(objRow);
            if (intIndex >= 0) Remove(intIndex);
        }

        public Row Add()
        {
            var objRow = new Row(Grid);
            List.Add(objRow);
            Grid.LayoutChanged();
            return objRow;
        }

        public Row Insert(int intIndex)
        {
            var objRow = new Row(Grid);
            List.Insert(intIndex, objRow);
            if (intIndex < Fixed) Fixed++;
            Grid.LayoutChanged();
            return objRow;
        }

        /// <summary>The selected data rows: the ones picked in ListBox mode, else those in the selection.</summary>
        public RowCollection Selected
        {
            get
            {
                var objResult = new RowCollection(Grid);
                if (Grid.SelectionMode == SelectionModeEnum.ListBox)
                {
                    foreach (Row objRow in List)
                        if (objRow.Selected) objResult.List.Add(objRow);
                }
                else if (Grid.Row >= Fixed && Grid.Row < List.Count)
                {
                    int intFrom = Math.Min(Grid.Row, Grid.RowSel), intTo = Math.Max(Grid.Row, Grid.RowSel);
                    for (int i = Math.Max(intFrom, Fixed); i <= intTo && i < List.Count; i++) objResult.List.Add(List[i]);
                }
                return objResult;
            }
        }
    }

    public class ColumnCollection : RowColCollection
    {
        internal readonly List<Column> List = new List<Column>();

        internal ColumnCollection(C1FlexGridBase objGrid) : base(objGrid, 75) { }

        internal override IList Items => List;

        internal override object NewItem() => new Column(Grid);

        public Column this[int intIndex] => List[intIndex];

        public Column Add()
        {
            var objCol = new Column(Grid);
            List.Add(objCol);
            Grid.LayoutChanged();
            return objCol;
        }

        internal override void RemoveAt(int intIndex)
        {
            Column objCol = List[intIndex];
            foreach (Row objRow in Grid.Rows.List) objRow.Cells.Remove(objCol);
            base.RemoveAt(intIndex);
        }
    }

    #endregion

    #region Ranges, hit tests, printing

    public class CellRange
    {
        private readonly C1FlexGridBase mobjGrid;

        internal CellRange(C1FlexGridBase objGrid, int row1, int col1, int row2, int col2)
        {
            mobjGrid = objGrid;
            r1 = Math.Min(row1, row2);
            r2 = Math.Max(row1, row2);
            c1 = Math.Min(col1, col2);
            c2 = Math.Max(col1, col2);
        }

        public int r1;
        public int c1;
        public int r2;
        public int c2;

        internal bool Contains(int intRow, int intCol) => intRow >= r1 && intRow <= r2 && intCol >= c1 && intCol <= c2;

        /// <summary>The style of the top-left cell itself (Nothing when none); set applies it to every cell.</summary>
        public CellStyle Style
        {
            get => mobjGrid.GetCellStyle(r1, c1);
            set
            {
                for (int r = r1; r <= r2; r++)
                    for (int c = c1; c <= c2; c++) mobjGrid.SetCellStyle(r, c, value);
            }
        }

        /// <summary>The style the top-left cell is shown with: its own, else its row's, column's or the grid's.</summary>
        public CellStyle StyleDisplay => mobjGrid.DisplayStyle(r1, c1);

        public object Data
        {
            get => mobjGrid[r1, c1];
            set
            {
                for (int r = r1; r <= r2; r++)
                    for (int c = c1; c <= c2; c++) mobjGrid[r, c] = value;
            }
        }

        public object UserData
        {
            get => mobjGrid.GetUserData(r1, c1);
            set
            {
                for (int r = r1; r <= r2; r++)
                    for (int c = c1; c <= c2; c++) mobjGrid.SetUserData(r, c, value);
            }
        }
    }

    public class HitTestInfo
    {
        public HitTestInfo() : this(-1, -1, HitTestTypeEnum.None) { }

        internal HitTestInfo(int intRow, int intCol, HitTestTypeEnum enmType)
        {
            Row = intRow;
            Column = intCol;
            Type = enmType;
        }

        public int Row { get; }
        public int Column { get; }
        public HitTestTypeEnum Type { get; }
    }

    public class GridTree
    {
        internal GridTree(C1FlexGridBase objGrid)
        {
            Grid = objGrid;
        }

        internal C1FlexGridBase Grid { get; }

        /// <summary>The column that shows node captions; -1 for none.</summary>
        public int Column
        {
            get => mintColumn;
            set { mintColumn = value; Grid.Invalidate(); }
        }

        private int mintColumn = -1;
    }

    /// <summary>Printing of the grid: PrintDocument draws its visible cells, page by page.</summary>
    public class GridPrinter
    {
        private readonly C1FlexGridBase mobjGrid;
        private int mintNextRow;

        internal GridPrinter(C1FlexGridBase objGrid)
        {
            mobjGrid = objGrid;
            PrintDocument = new PrintDocument();
            PrintDocument.BeginPrint += (s, e) => mintNextRow = mobjGrid.Rows.Fixed;
            PrintDocument.PrintPage += PrintPage;
        }

        public PrintDocument PrintDocument { get; }
        public Font HeaderFont { get; set; } = new Font("Arial", 12, FontStyle.Bold);
        public Font FooterFont { get; set; } = new Font("Arial", 8);
        internal string Header { get; set; } = string.Empty;
        internal string Footer { get; set; } = string.Empty;
        internal int Page;

        private void PrintPage(object sender, PrintPageEventArgs e)
        {
            Graphics g = e.Graphics;
            Rectangle rcBounds = e.MarginBounds;
            float y = rcBounds.Top;
            if (mintNextRow == mobjGrid.Rows.Fixed) Page = 0;
            Page++;

            if (!string.IsNullOrEmpty(Header))
            {
                g.DrawString(Header, HeaderFont, Brushes.Black, rcBounds.Left, y);
                y += HeaderFont.GetHeight(g) + 4;
            }

            float fltFooterTop = rcBounds.Bottom - FooterFont.GetHeight(g);
            for (int r = 0; r < mobjGrid.Rows.Fixed; r++) y += mobjGrid.PrintRow(g, r, rcBounds.Left, y, rcBounds.Width);

            while (mintNextRow < mobjGrid.Rows.Count)
            {
                int intHeight = mobjGrid.Rows[mintNextRow].HeightDisplay;
                if (y + intHeight > fltFooterTop && intHeight > 0) break;
                y += mobjGrid.PrintRow(g, mintNextRow, rcBounds.Left, y, rcBounds.Width);
                mintNextRow++;
            }

            string strFooter = string.IsNullOrEmpty(Footer) ? Page.ToString(CultureInfo.CurrentCulture) : Footer.Replace("{0}", Page.ToString(CultureInfo.CurrentCulture));
            g.DrawString(strFooter, FooterFont, Brushes.Black, rcBounds.Left, fltFooterTop);

            e.HasMorePages = mintNextRow < mobjGrid.Rows.Count;
            if (!e.HasMorePages) mintNextRow = mobjGrid.Rows.Fixed;
        }
    }

    #endregion
}

namespace C1.Win.C1FlexGrid.Util.BaseControls
{
    public enum BorderStyleEnum { None, FixedSingle, Light3D }
}

// Replacement of ComponentOne's WinForms FlexGrid over System.Windows.Forms (not the vendor's code):
// a custom-drawn, scrolling grid control that holds its cells, fixed (header) and frozen rows and
// columns, named styles, check marks, sorting, subtotals, an in-place editor and the selection
// events that the program's agxFlexGrid* classes and screens use. Written from those callers only.
using System;
using System.Collections;
using System.Collections.Generic;
using System.ComponentModel;
using System.Drawing;
using System.Globalization;
using System.IO;
using System.Linq;
using System.Text;
using System.Windows.Forms;
using System.Xml;

namespace C1.Win.C1FlexGrid
{
    public class C1FlexGrid : C1FlexGridBase
    {
        /// <summary>A copy of the grid's rows, columns, cells and styles (not shown anywhere).</summary>
        public C1FlexGrid Clone()
        {
            var objClone = new C1FlexGrid();
            CopyTo(objClone);
            return objClone;
        }
    }

    public class C1FlexGridBase : ScrollableControl, ISupportInitialize
    {
        private const int mcintCheckSize = 13;
        private const int mcintResizeZone = 3;

        private int mintRow = -1, mintCol = -1, mintRowSel = -1, mintColSel = -1;
        private bool mblnCursorMoved;
        private int mintUpdating;
        private Control mctlEditor;
        private bool mblnEditing;
        private Point? mobjBoxClicked;
        private bool mblnInStartEdit;
        private int mintEditRow = -1, mintEditCol = -1;
        private int mintScrollY;
        private int mintSortCol = -1;
        private SortFlags menmSortOrder;
        private int mintHoverRow = -1, mintHoverCol = -1;
        private int mintResizeCol = -1, mintResizeStartX, mintResizeStartWidth;
        private string mstrSearch = string.Empty;
        private DateTime mdtmLastSearchKey;
        private Util.BaseControls.BorderStyleEnum menmBorderStyle = Util.BaseControls.BorderStyleEnum.FixedSingle;
        private ScrollBars menmScrollBars = System.Windows.Forms.ScrollBars.Both;
        private readonly TextBox mtxtDefaultEditor = new TextBox { BorderStyle = System.Windows.Forms.BorderStyle.None };
        /// <summary>
        /// DropDownList lets the user only pick from the list. That holds even for a ComboList that
        /// begins with '|' followed by items, which in C1FlexGrid gives a drop-down the user can
        /// also type in.
        /// </summary>
        private readonly ComboBox mcboDefaultEditor = new ComboBox { DropDownStyle = ComboBoxStyle.DropDownList };

        public C1FlexGridBase()
        {
            SetStyle(ControlStyles.AllPaintingInWmPaint | ControlStyles.OptimizedDoubleBuffer | ControlStyles.UserPaint |
                     ControlStyles.ResizeRedraw | ControlStyles.Selectable, true);
            BackColor = SystemColors.Window;
            Styles = new CellStyleCollection(this);
            Rows = new RowCollection(this);
            Cols = new ColumnCollection(this);
            Tree = new GridTree(this);
            PrintParameters = new GridPrinter(this);
            Rows.Count = 50;
            Rows.Fixed = 1;
            Cols.Count = 10;
            Cols.Fixed = 1;
            AutoScroll = true;
            HookEditor(mtxtDefaultEditor);
            HookEditor(mcboDefaultEditor);
        }

        #region Structure and settings

        public RowCollection Rows { get; }
        public ColumnCollection Cols { get; }
        public CellStyleCollection Styles { get; private set; }
        public GridTree Tree { get; }
        public GridPrinter PrintParameters { get; }

        public bool AllowEditing { get; set; } = true;
        /// <summary>
        /// AllowDragging, AllowMerging, AllowMergingFixed and AllowFreezing are only stored in this
        /// stub. Columns are never dragged, equal cells are never merged, and nothing is frozen by
        /// the mouse here, unlike C1FlexGrid, where these settings turn those features on.
        /// </summary>
        public AllowDraggingEnum AllowDragging { get; set; }
        public AllowResizingEnum AllowResizing { get; set; } = AllowResizingEnum.Columns;
        public AllowMergingEnum AllowMerging { get; set; }
        public AllowMergingEnum AllowMergingFixed { get; set; }
        public AllowFreezingEnum AllowFreezing { get; set; }
        public AllowSortingEnum AllowSorting { get; set; } = AllowSortingEnum.SingleColumn;
        public AutoSearchEnum AutoSearch { get; set; } = AutoSearchEnum.None;
        public bool AutoResize { get; set; }
        public EditFlags EditOptions { get; set; } = EditFlags.AutoSearch;
        public FocusRectEnum FocusRect { get; set; } = FocusRectEnum.Light;
        public HighLightEnum HighLight { get; set; } = HighLightEnum.Always;
        public KeyActionEnum KeyActionEnter { get; set; } = KeyActionEnum.MoveDown;
        public KeyActionEnum KeyActionTab { get; set; } = KeyActionEnum.None;
        public ShowButtonsEnum ShowButtons { get; set; } = ShowButtonsEnum.WhenEditing;
        public SubtotalPositionEnum SubtotalPosition { get; set; } = SubtotalPositionEnum.BelowData;

        private SelectionModeEnum menmSelectionMode = SelectionModeEnum.Default;
        public SelectionModeEnum SelectionMode
        {
            get => menmSelectionMode;
            set { menmSelectionMode = value; Invalidate(); }
        }

        private ShowSortPositionEnum menmShowSortPosition = ShowSortPositionEnum.Both;
        public ShowSortPositionEnum ShowSortPosition
        {
            get => menmShowSortPosition;
            set { menmShowSortPosition = value; Invalidate(); }
        }

        private bool mblnExtendLastCol;
        public bool ExtendLastCol
        {
            get => mblnExtendLastCol;
            set { mblnExtendLastCol = value; LayoutChanged(); }
        }

        public new Util.BaseControls.BorderStyleEnum BorderStyle
        {
            get => menmBorderStyle;
            set { menmBorderStyle = value; Invalidate(); }
        }

        public ScrollBars ScrollBars
        {
            get => menmScrollBars;
            set { menmScrollBars = value; LayoutChanged(); }
        }

        /// <summary>How far the grid is scrolled: offsets of 0 or less, as AutoScrollPosition gives them.</summary>
        public Point ScrollPosition
        {
            get => ScrollOffset;
            set
            {
                ScrollOffset = new Point(-value.X, -value.Y);
                Invalidate();
            }
        }

        /// <summary>Column layout: "count,fixed,0,0,0,scale,Columns:index{Width:w;Caption:c;Visible:v;}\t...".</summary>
        public string ColumnInfo
        {
            get
            {
                var sb = new StringBuilder();
                sb.Append(Cols.Count).Append(',').Append(Cols.Fixed).Append(",0,0,0,100,Columns:");
                for (int c = 0; c < Cols.Count; c++)
                {
                    Column objCol = Cols[c];
                    var sbCol = new StringBuilder();
                    if (objCol.Width >= 0) sbCol.Append("Width:").Append(objCol.Width).Append(';');
                    if (!objCol.Visible) sbCol.Append("Visible:False;");
                    if (sbCol.Length > 0) sb.Append(c).Append('{').Append(sbCol).Append("}\t");
                }
                return sb.ToString();
            }
            set
            {
                if (string.IsNullOrEmpty(value)) return;
                int intColumns = value.IndexOf("Columns:", StringComparison.Ordinal);
                string strHead = intColumns >= 0 ? value.Substring(0, intColumns) : value;
                string[] arrHead = strHead.Split(new[] { ',' }, StringSplitOptions.RemoveEmptyEntries);
                if (arrHead.Length >= 2)
                {
                    Cols.Count = int.Parse(arrHead[0], CultureInfo.InvariantCulture);
                    Cols.Fixed = int.Parse(arrHead[1], CultureInfo.InvariantCulture);
                }
                if (intColumns < 0) return;
                foreach (string strItem in value.Substring(intColumns + 8).Split(new[] { '\t' }, StringSplitOptions.RemoveEmptyEntries))
                {
                    int intOpen = strItem.IndexOf('{');
                    int intClose = strItem.LastIndexOf('}');
                    if (intOpen < 0 || intClose < intOpen) continue;
                    if (!int.TryParse(strItem.Substring(0, intOpen), NumberStyles.Integer, CultureInfo.InvariantCulture, out int intIndex)) continue;
                    if (intIndex < 0 || intIndex >= Cols.Count) continue;
                    foreach (string strPair in strItem.Substring(intOpen + 1, intClose - intOpen - 1).Split(new[] { ';' }, StringSplitOptions.RemoveEmptyEntries))
                    {
                        int intColon = strPair.IndexOf(':');
                        if (intColon < 0) continue;
                        string strKey = strPair.Substring(0, intColon), strValue = strPair.Substring(intColon + 1);
                        switch (strKey)
                        {
                            case "Width": Cols[intIndex].Width = int.Parse(strValue, CultureInfo.InvariantCulture); break;
                            case "Visible": Cols[intIndex].Visible = bool.Parse(strValue); break;
                            case "Caption": Cols[intIndex].Caption = strValue; break;
                        }
                    }
                }
            }
        }

        /// <summary>The styles as "Name{Key:Value;...}" items separated by tabs.</summary>
        public string StyleInfo
        {
            get => Styles.ToInfo();
            set => Styles.ParseInfo(value);
        }

        public void BeginInit() => mintUpdating++;

        public void EndInit()
        {
            if (mintUpdating > 0) mintUpdating--;
            LayoutChanged();
        }

        public void BeginUpdate() => mintUpdating++;

        public void EndUpdate()
        {
            if (mintUpdating > 0) mintUpdating--;
            LayoutChanged();
        }

        internal void LayoutChanged()
        {
            if (Rows == null || Cols == null) return;
            // Until it is moved, and when its cells are gone, the cursor sits on the first scrollable cell there is;
            // removing rows leaves its column where it was.
            if (mintRow >= Rows.Count || mintCol >= Cols.Count || mintRowSel >= Rows.Count || mintColSel >= Cols.Count) mblnCursorMoved = false;
            if (!mblnCursorMoved)
            {
                bool blnCells = Rows.Count > Rows.Fixed && Cols.Count > Cols.Fixed;
                mintRow = mintRowSel = blnCells ? Rows.Fixed : -1;
                if (mintCol < Cols.Fixed || mintCol >= Cols.Count) mintCol = blnCells ? Cols.Fixed : -1;
                mintColSel = mintCol;
            }
            if (mintUpdating > 0) return;
            int intWidth = 0, intHeight = 0;
            foreach (Column objCol in Cols.List) intWidth += objCol.WidthDisplay;
            foreach (Row objRow in Rows.List) intHeight += objRow.HeightDisplay;
            bool blnH = menmScrollBars == System.Windows.Forms.ScrollBars.Both || menmScrollBars == System.Windows.Forms.ScrollBars.Horizontal;
            bool blnV = menmScrollBars == System.Windows.Forms.ScrollBars.Both || menmScrollBars == System.Windows.Forms.ScrollBars.Vertical;
            AutoScrollMinSize = new Size(blnH ? intWidth : 0, blnV ? intHeight : 0);
            if (!VScroll) ScrollOffset = new Point(-AutoScrollPosition.X, mintScrollY);
            if (mblnEditing) PlaceEditor();
            Invalidate();
        }

        internal new void Invalidate()
        {
            if (mintUpdating == 0) base.Invalidate();
        }

        #endregion

        #region Cells

        private Row RowAt(int intRow) => Rows.List[intRow];
        private Column ColAt(int intCol) => Cols.List[intCol];

        private Cell GetCell(int intRow, int intCol, bool blnCreate) => RowAt(intRow).GetCell(ColAt(intCol), blnCreate);

        /// <summary>The cell's value.</summary>
        public object this[int intRow, int intCol]
        {
            get => GetCell(intRow, intCol, false)?.Data;
            set
            {
                Cell objCell = GetCell(intRow, intCol, true);
                object objNew = Coerce(value, DataTypeOf(intRow, intCol));
                if (Equals(objCell.Data, objNew)) return;
                objCell.Data = objNew;
                Invalidate();
                OnCellChanged(new RowColEventArgs(intRow, intCol));
            }
        }

        public object GetData(int intRow, int intCol) => this[intRow, intCol];

        public bool SetData(int intRow, int intCol, object objValue)
        {
            this[intRow, intCol] = objValue;
            // This stub returns True even when Coerce could not convert the value to the cell's
            // data type and stored it unchanged. C1FlexGrid returns False when the conversion
            // fails.
            return true;
        }

        public object GetUserData(int intRow, int intCol) => GetCell(intRow, intCol, false)?.UserData;

        public void SetUserData(int intRow, int intCol, object objValue) => GetCell(intRow, intCol, true).UserData = objValue;

        public void SetCellImage(int intRow, int intCol, Image objImage)
        {
            GetCell(intRow, intCol, true).Image = objImage;
            Invalidate();
        }

        /// <summary>The style set on the cell itself, or Nothing.</summary>
        public CellStyle GetCellStyle(int intRow, int intCol) => GetCell(intRow, intCol, false)?.Style;

        public void SetCellStyle(int intRow, int intCol, CellStyle objStyle)
        {
            GetCell(intRow, intCol, true).Style = objStyle;
            Invalidate();
        }

        /// <summary>Sets the named style on the cell; an empty or unknown name clears it.</summary>
        public void SetCellStyle(int intRow, int intCol, string strStyle) =>
            SetCellStyle(intRow, intCol, string.IsNullOrEmpty(strStyle) ? null : Styles[strStyle]);

        /// <summary>A Boolean cell's check is its value; any other cell keeps its own check mark.</summary>
        public CheckEnum GetCellCheck(int intRow, int intCol)
        {
            Cell objCell = GetCell(intRow, intCol, false);
            if (DataTypeOf(intRow, intCol) == typeof(bool) || objCell?.Data is bool)
            {
                if (objCell?.Data is bool bln) return bln ? CheckEnum.Checked : CheckEnum.Unchecked;
                return objCell == null || objCell.Data == null ? CheckEnum.Unchecked : objCell.Check;
            }
            return objCell?.Check ?? CheckEnum.None;
        }

        public virtual void SetCellCheck(int intRow, int intCol, CheckEnum enmCheck)
        {
            if (DataTypeOf(intRow, intCol) == typeof(bool) || this[intRow, intCol] is bool)
            {
                if (enmCheck != CheckEnum.None) this[intRow, intCol] = enmCheck == CheckEnum.Checked;
                else GetCell(intRow, intCol, true).Check = CheckEnum.None;
            }
            else
            {
                GetCell(intRow, intCol, true).Check = enmCheck;
            }
            Invalidate();
        }

        public CellRange GetCellRange(int intRow, int intCol) => new CellRange(this, intRow, intCol, intRow, intCol);

        public CellRange GetCellRange(int intRow1, int intCol1, int intRow2, int intCol2) =>
            new CellRange(this, intRow1, intCol1, intRow2, intCol2);

        internal Type DataTypeOf(int intRow, int intCol)
        {
            Cell objCell = GetCell(intRow, intCol, false);
            if (objCell?.Style != null && objCell.Style.HasDataType) return objCell.Style.DataType;
            if (intRow < Rows.Fixed || intCol < Cols.Fixed || RowAt(intRow).IsNode) return null;
            Row objRow = RowAt(intRow);
            Column objCol = ColAt(intCol);
            if (objRow.DataType != null) return objRow.DataType;
            if (objRow.OwnStyle != null && objRow.OwnStyle.HasDataType) return objRow.OwnStyle.DataType;
            if (objCol.DataType != null) return objCol.DataType;
            return objCol.OwnStyle?.DataType;
        }

        private static object Coerce(object objValue, Type objType)
        {
            if (objValue == null || objValue is DBNull || objType == null || objType == typeof(object) || objType.IsInstanceOfType(objValue))
                return objValue;
            try
            {
                if (objValue is string str)
                {
                    if (str.Length == 0) return objType == typeof(string) ? str : null;
                    if (objType == typeof(decimal)) return decimal.Parse(str, NumberStyles.Any, CultureInfo.CurrentCulture);
                    if (objType == typeof(double)) return double.Parse(str, NumberStyles.Any, CultureInfo.CurrentCulture);
                    if (objType == typeof(DateTime)) return DateTime.Parse(str, CultureInfo.CurrentCulture);
                    if (objType == typeof(bool) && (str == "0" || str == "1" || str == "-1")) return str != "0";
                }
                if (objType == typeof(string)) return Convert.ToString(objValue, CultureInfo.CurrentCulture);
                if (objValue is IConvertible && typeof(IConvertible).IsAssignableFrom(objType))
                    return Convert.ChangeType(objValue, objType, CultureInfo.CurrentCulture);
            }
            catch (FormatException) { }
            catch (InvalidCastException) { }
            catch (OverflowException) { }
            return objValue;
        }

        /// <summary>Clears the cells' contents, styles and user data as the flags say.</summary>
        public void Clear(ClearFlags enmFlags)
        {
            foreach (Row objRow in Rows.List)
            {
                foreach (Cell objCell in objRow.Cells.Values)
                {
                    // Any flag within ClearFlags.All clears every part of each existing cell here:
                    // data, check, image, style and user data. In C1FlexGrid, Content, Style and
                    // UserData each clear only their own part.
                    if ((enmFlags & ClearFlags.All) == 0) continue;
                    objCell.Data = null;
                    objCell.Check = CheckEnum.None;
                    objCell.Image = null;
                    objCell.Style = null;
                    objCell.UserData = null;
                }
            }
            Invalidate();
        }

        /// <summary>Adds a row at the end, filled from column 0 with the tab-separated values.</summary>
        public Row AddItem(string strItem)
        {
            Row objRow = Rows.Add();
            SetRowText(objRow.Index, 0, strItem ?? string.Empty);
            return objRow;
        }

        public void RemoveItem(int intRow) => Rows.Remove(intRow);

        public void RemoveItem() => Rows.Remove(Rows.Count - 1);

        private void SetRowText(int intRow, int intCol, string strLine)
        {
            string[] arrValues = strLine.Split('\t');
            for (int i = 0; i < arrValues.Length && intCol + i < Cols.Count; i++) this[intRow, intCol + i] = arrValues[i];
        }

        /// <summary>The selection's text, tabs between cells and line breaks between rows; set fills from its top-left cell.</summary>
        public string Clip
        {
            get
            {
                CellRange objRange = Selection;
                if (objRange.r1 < 0 || objRange.c1 < 0) return string.Empty;
                var sb = new StringBuilder();
                for (int r = objRange.r1; r <= objRange.r2; r++)
                {
                    if (r > objRange.r1) sb.Append("\r\n");
                    for (int c = objRange.c1; c <= objRange.c2; c++)
                    {
                        if (c > objRange.c1) sb.Append('\t');
                        sb.Append(Convert.ToString(this[r, c], CultureInfo.CurrentCulture));
                    }
                }
                return sb.ToString();
            }
            set
            {
                CellRange objRange = Selection;
                int intRow = Math.Max(objRange.r1, 0), intCol = Math.Max(objRange.c1, 0);
                string[] arrLines = (value ?? string.Empty).Replace("\r\n", "\n").Split('\n');
                for (int i = 0; i < arrLines.Length && intRow + i < Rows.Count; i++) SetRowText(intRow + i, intCol, arrLines[i]);
            }
        }

        internal void CopyTo(C1FlexGridBase objOther)
        {
            objOther.BeginUpdate();
            objOther.Styles = Styles.CopyTo(objOther);
            objOther.Cols.Count = 0;
            objOther.Rows.Count = 0;
            var dicCols = new Dictionary<Column, Column>();
            foreach (Column objCol in Cols.List)
            {
                Column objNew = objOther.Cols.Add();
                objNew.CopyFrom(objCol);
                dicCols[objCol] = objNew;
            }
            foreach (Row objRow in Rows.List)
            {
                Row objNew = objOther.Rows.Add();
                objNew.CopyFrom(objRow);
                objNew.Height = objRow.Height;
                objNew.AllowMerging = objRow.AllowMerging;
                objNew.IsNode = objRow.IsNode;
                foreach (KeyValuePair<Column, Cell> kvp in objRow.Cells)
                {
                    Cell objCell = kvp.Value.Copy();
                    if (objCell.Style != null) objCell.Style = objOther.Styles[objCell.Style.Name] ?? objCell.Style;
                    objNew.Cells[dicCols[kvp.Key]] = objCell;
                }
            }
            objOther.Rows.Fixed = Rows.Fixed;
            objOther.Rows.Frozen = Rows.Frozen;
            objOther.Rows.DefaultSize = Rows.DefaultSize;
            objOther.Cols.Fixed = Cols.Fixed;
            objOther.Cols.Frozen = Cols.Frozen;
            objOther.Cols.DefaultSize = Cols.DefaultSize;
            objOther.Font = Font;
            objOther.EndUpdate();
        }

        #endregion

        #region Display

        /// <summary>The style a cell is shown with: its own, else its row's or column's, else the grid's.</summary>
        internal CellStyle DisplayStyle(int intRow, int intCol)
        {
            Cell objCell = GetCell(intRow, intCol, false);
            if (objCell?.Style != null) return objCell.Style;
            Row objRow = RowAt(intRow);
            if (intRow < Rows.Fixed || intCol < Cols.Fixed) return Styles[CellStyleEnum.Fixed];
            if (objRow.IsNode) return objRow.Style ?? Styles[objRow.NodeKey != null && objRow.NodeKey.StartsWith("-1", StringComparison.Ordinal) ? CellStyleEnum.GrandTotal : CellStyleEnum.Subtotal0];
            if (objRow.Style != null) return objRow.Style;
            Column objCol = ColAt(intCol);
            if (objCol.Style != null) return objCol.Style;
            if (intCol < Cols.Fixed + Cols.Frozen || intRow < Rows.Fixed + Rows.Frozen) return Styles[CellStyleEnum.Frozen];
            if ((intRow - Rows.Fixed) % 2 == 1 && Styles[CellStyleEnum.Alternate].HasBackColor) return Styles[CellStyleEnum.Alternate];
            return Styles[CellStyleEnum.Normal];
        }

        private IDictionary DataMapOf(int intRow, int intCol)
        {
            if (intRow < Rows.Fixed) return null;
            return RowAt(intRow).DataMap ?? ColAt(intCol).DataMap ?? DisplayStyle(intRow, intCol).DataMap;
        }

        /// <summary>The text a cell shows: mapped through DataMap, formatted by the row's, column's or style's Format.</summary>
        internal string DisplayText(int intRow, int intCol)
        {
            object objValue = this[intRow, intCol];
            if (objValue == null || objValue is DBNull) return string.Empty;
            IDictionary objMap = DataMapOf(intRow, intCol);
            if (objMap != null && objMap.Contains(objValue)) return Convert.ToString(objMap[objValue], CultureInfo.CurrentCulture);
            if (intRow < Rows.Fixed) return Convert.ToString(objValue, CultureInfo.CurrentCulture);
            CellStyle objStyle = DisplayStyle(intRow, intCol);
            CellStyle objCellStyle = GetCell(intRow, intCol, false)?.Style;
            Column objCol = ColAt(intCol);
            string strFormat = RowAt(intRow).OwnFormat ?? (objCellStyle != null && objCellStyle.HasFormat ? objCellStyle.Format : null)
                ?? objCol.OwnFormat ?? (objCol.Style != null && objCol.Style.HasFormat ? objCol.Style.Format : null) ?? objStyle.Format;
            if (!string.IsNullOrEmpty(strFormat) && objValue is IFormattable objFormattable)
            {
                try { return objFormattable.ToString(strFormat, CultureInfo.CurrentCulture); }
                catch (FormatException) { }
            }
            return Convert.ToString(objValue, CultureInfo.CurrentCulture);
        }

        private TextAlignEnum AlignOf(int intRow, int intCol, CellStyle objStyle)
        {
            Column objCol = ColAt(intCol);
            TextAlignEnum enmAlign = RowAt(intRow).OwnTextAlign ?? (objStyle.HasTextAlign || intRow < Rows.Fixed ? objStyle.TextAlign
                : objCol.OwnTextAlign ?? (objCol.Style != null && objCol.Style.HasTextAlign ? objCol.Style.TextAlign : objStyle.TextAlign));
            if (enmAlign != TextAlignEnum.GeneralCenter) return enmAlign;
            object objValue = this[intRow, intCol];
            bool blnNumber = objValue is decimal || objValue is double || objValue is int || objValue is long || objValue is float || objValue is short;
            return blnNumber && intRow >= Rows.Fixed ? TextAlignEnum.RightCenter : TextAlignEnum.LeftCenter;
        }

        private Image ImageOf(int intRow, int intCol, out ImageAlignEnum enmAlign, out bool blnText)
        {
            Column objCol = ColAt(intCol);
            enmAlign = objCol.ImageAlign;
            blnText = true;
            Cell objCell = GetCell(intRow, intCol, false);
            if (objCell?.Image != null) return objCell.Image;
            if (objCol.ImageMap == null || intRow < Rows.Fixed) return null;
            blnText = objCol.ImageAndText;
            object objValue = objCell?.Data;
            if (objValue == null) return null;
            if (objCol.ImageMap.Contains(objValue)) return objCol.ImageMap[objValue] as Image;
            if (objValue is IConvertible && !(objValue is string))
            {
                long lngValue = Convert.ToInt64(objValue, CultureInfo.InvariantCulture);
                foreach (DictionaryEntry de in objCol.ImageMap)
                    if (de.Key is IConvertible && !(de.Key is string) && Convert.ToInt64(de.Key, CultureInfo.InvariantCulture) == lngValue) return de.Value as Image;
            }
            return null;
        }

        private int ColLeft(int intCol)
        {
            int x = 0;
            for (int c = 0; c < intCol; c++) x += Cols.List[c].WidthDisplay;
            return intCol >= Cols.Fixed + Cols.Frozen ? x + AutoScrollPosition.X : x;
        }

        private int RowTop(int intRow)
        {
            int y = 0;
            for (int r = 0; r < intRow; r++) y += Rows.List[r].HeightDisplay;
            return intRow >= Rows.Fixed + Rows.Frozen ? y + ScrollOffset.Y : y;
        }

        private int ColWidthShown(int intCol)
        {
            int intWidth = ColAt(intCol).WidthDisplay;
            if (mblnExtendLastCol && intWidth > 0 && intCol == LastVisibleCol())
            {
                int intRight = ColLeft(intCol) + intWidth;
                if (intRight < ClientSize.Width) intWidth += ClientSize.Width - intRight;
            }
            return intWidth;
        }

        private int LastVisibleCol()
        {
            for (int c = Cols.Count - 1; c >= 0; c--) if (Cols.List[c].WidthDisplay > 0) return c;
            return -1;
        }

        private int FixedWidth()
        {
            int x = 0;
            for (int c = 0; c < Math.Min(Cols.Fixed + Cols.Frozen, Cols.Count); c++) x += Cols.List[c].WidthDisplay;
            return x;
        }

        private int FixedHeight()
        {
            int y = 0;
            for (int r = 0; r < Math.Min(Rows.Fixed + Rows.Frozen, Rows.Count); r++) y += Rows.List[r].HeightDisplay;
            return y;
        }

        internal Rectangle CellRect(int intRow, int intCol) =>
            new Rectangle(ColLeft(intCol), RowTop(intRow), ColWidthShown(intCol), RowAt(intRow).HeightDisplay);

        private bool IsSelected(int intRow, int intCol)
        {
            if (intRow < Rows.Fixed || intCol < Cols.Fixed || mintRow < 0) return false;
            switch (menmSelectionMode)
            {
                case SelectionModeEnum.ListBox:
                    return RowAt(intRow).Selected;
                case SelectionModeEnum.Row:
                    return intRow == mintRow;
                case SelectionModeEnum.RowRange:
                    return intRow >= Math.Min(mintRow, mintRowSel) && intRow <= Math.Max(mintRow, mintRowSel);
                case SelectionModeEnum.Cell:
                    return intRow == mintRow && intCol == mintCol;
                // Any mode not handled above highlights the rectangle from the cursor to
                // RowSel/ColSel. In C1FlexGrid, the column selection modes select whole columns
                // instead.
                default:
                    return Selection.Contains(intRow, intCol);
            }
        }

        protected override void OnPaint(PaintEventArgs e)
        {
            Graphics g = e.Graphics;
            using (var brEmpty = new SolidBrush(Styles[CellStyleEnum.EmptyArea].BackColor)) g.FillRectangle(brEmpty, ClientRectangle);

            int intFixedW = FixedWidth(), intFixedH = FixedHeight();
            // Scrolling cells first, then frozen rows and columns over them, then the corner.
            PaintArea(g, false, false, new Rectangle(intFixedW, intFixedH, ClientSize.Width - intFixedW, ClientSize.Height - intFixedH));
            PaintArea(g, true, false, new Rectangle(intFixedW, 0, ClientSize.Width - intFixedW, intFixedH));
            PaintArea(g, false, true, new Rectangle(0, intFixedH, intFixedW, ClientSize.Height - intFixedH));
            PaintArea(g, true, true, new Rectangle(0, 0, intFixedW, intFixedH));

            switch (menmBorderStyle)
            {
                case Util.BaseControls.BorderStyleEnum.FixedSingle:
                    ControlPaint.DrawBorder(g, ClientRectangle, SystemColors.WindowFrame, ButtonBorderStyle.Solid);
                    break;
                case Util.BaseControls.BorderStyleEnum.Light3D:
                    ControlPaint.DrawBorder3D(g, ClientRectangle, Border3DStyle.SunkenOuter);
                    break;
            }
            base.OnPaint(e);
        }

        private void PaintArea(Graphics g, bool blnFrozenRows, bool blnFrozenCols, Rectangle rcClip)
        {
            if (rcClip.Width <= 0 || rcClip.Height <= 0) return;
            g.SetClip(rcClip);
            int intRowFrom = blnFrozenRows ? 0 : Rows.Fixed + Rows.Frozen, intRowTo = blnFrozenRows ? Math.Min(Rows.Fixed + Rows.Frozen, Rows.Count) : Rows.Count;
            int intColFrom = blnFrozenCols ? 0 : Cols.Fixed + Cols.Frozen, intColTo = blnFrozenCols ? Math.Min(Cols.Fixed + Cols.Frozen, Cols.Count) : Cols.Count;
            int y = RowTop(intRowFrom);
            for (int r = intRowFrom; r < intRowTo && y < rcClip.Bottom; r++)
            {
                int h = Rows.List[r].HeightDisplay;
                if (h > 0 && y + h > rcClip.Top)
                {
                    int x = ColLeft(intColFrom);
                    for (int c = intColFrom; c < intColTo && x < rcClip.Right; c++)
                    {
                        int w = ColWidthShown(c);
                        if (w > 0 && x + w > rcClip.Left) PaintCell(g, r, c, new Rectangle(x, y, w, h));
                        x += w;
                    }
                }
                y += h;
            }
            g.ResetClip();
        }

        private static Rectangle ContentRect(CellStyle objStyle, Rectangle rc)
        {
            System.Drawing.Printing.Margins objMargins = objStyle.Margins;
            return new Rectangle(rc.Left + objMargins.Left, rc.Top + objMargins.Top,
                Math.Max(0, rc.Width - objMargins.Left - objMargins.Right - 1), Math.Max(0, rc.Height - objMargins.Top - objMargins.Bottom - 1));
        }

        private static Rectangle CheckRect(CellStyle objStyle, Rectangle rcContent)
        {
            int cx = objStyle.ImageAlign == ImageAlignEnum.LeftCenter ? rcContent.Left : rcContent.Left + (rcContent.Width - mcintCheckSize) / 2;
            return new Rectangle(cx, rcContent.Top + (rcContent.Height - mcintCheckSize) / 2, mcintCheckSize, mcintCheckSize);
        }

        private void PaintCell(Graphics g, int intRow, int intCol, Rectangle rc)
        {
            CellStyle objStyle = DisplayStyle(intRow, intCol);
            bool blnFixed = intRow < Rows.Fixed || intCol < Cols.Fixed;
            bool blnSelected = HighLight == HighLightEnum.Always || (HighLight == HighLightEnum.WithFocus && ContainsFocus) ? IsSelected(intRow, intCol) : false;
            CellStyle objHighlight = Styles[CellStyleEnum.Highlight];
            Color clrBack = blnSelected ? objHighlight.BackColor : objStyle.BackColor;
            Color clrFore = blnSelected ? objHighlight.ForeColor : objStyle.ForeColor;

            if (clrBack.A > 0) using (var br = new SolidBrush(clrBack)) g.FillRectangle(br, rc);
            if (objStyle.Border.Style != BorderStyleEnum.None)
            using (var pen = new Pen(blnFixed ? SystemColors.ControlDark : objStyle.Border.Color))
            {
                g.DrawLine(pen, rc.Right - 1, rc.Top, rc.Right - 1, rc.Bottom - 1);
                g.DrawLine(pen, rc.Left, rc.Bottom - 1, rc.Right - 1, rc.Bottom - 1);
            }

            var rcContent = ContentRect(objStyle, rc);

            CheckEnum enmCheck = blnFixed ? CheckEnum.None : GetCellCheck(intRow, intCol);
            Image objImage = ImageOf(intRow, intCol, out ImageAlignEnum enmImageAlign, out bool blnText);
            if (objStyle.Display == DisplayEnum.None) return;

            if (enmCheck != CheckEnum.None)
            {
                var rcCheck = CheckRect(objStyle, rcContent);
                ControlPaint.DrawCheckBox(g, rcCheck, ButtonState.Flat | (enmCheck == CheckEnum.Checked ? ButtonState.Checked : ButtonState.Normal));
                if (DataTypeOf(intRow, intCol) == typeof(bool) || this[intRow, intCol] is bool) return;
                rcContent = new Rectangle(rcCheck.Right + 2, rcContent.Top, Math.Max(0, rcContent.Right - rcCheck.Right - 2), rcContent.Height);
            }

            if (objImage != null)
            {
                Rectangle rcImage;
                if (enmImageAlign == ImageAlignEnum.Stretch) rcImage = rcContent;
                else
                {
                    int iw = Math.Min(objImage.Width, rcContent.Width), ih = Math.Min(objImage.Height, rcContent.Height);
                    int ix = enmImageAlign == ImageAlignEnum.LeftCenter ? rcContent.Left : rcContent.Left + (rcContent.Width - iw) / 2;
                    rcImage = new Rectangle(ix, rcContent.Top + (rcContent.Height - ih) / 2, iw, ih);
                }
                g.DrawImage(objImage, rcImage);
                if (!blnText) return;
                if (enmImageAlign == ImageAlignEnum.LeftCenter) rcContent = new Rectangle(rcImage.Right + 2, rcContent.Top, Math.Max(0, rcContent.Right - rcImage.Right - 2), rcContent.Height);
            }

            string strText = DisplayText(intRow, intCol);
            if (strText.Length > 0)
            {
                TextFormatFlags enmFlags = TextFormatFlags.NoPrefix | ToFlags(AlignOf(intRow, intCol, objStyle));
                enmFlags |= objStyle.WordWrap ? TextFormatFlags.WordBreak : TextFormatFlags.SingleLine;
                if (objStyle.Trimming == StringTrimming.EllipsisPath) enmFlags |= TextFormatFlags.PathEllipsis;
                else if (objStyle.Trimming != StringTrimming.None) enmFlags |= TextFormatFlags.EndEllipsis;
                TextRenderer.DrawText(g, strText, objStyle.Font, rcContent, clrFore, enmFlags);
            }

            if (intRow < Rows.Fixed && intCol == mintSortCol && intRow == Rows.Fixed - 1 && menmShowSortPosition != ShowSortPositionEnum.None && menmSortOrder != 0)
            {
                int gx = rc.Right - 12, gy = rc.Top + rc.Height / 2;
                Point[] arrGlyph = (menmSortOrder & SortFlags.Descending) != 0
                    ? new[] { new Point(gx, gy - 2), new Point(gx + 8, gy - 2), new Point(gx + 4, gy + 3) }
                    : new[] { new Point(gx, gy + 3), new Point(gx + 8, gy + 3), new Point(gx + 4, gy - 2) };
                g.FillPolygon(SystemBrushes.ControlDarkDark, arrGlyph);
            }

            // This stub draws the same dotted focus rectangle for every FocusRect value except
            // None, while C1FlexGrid draws a different frame for each of its styles.
            if (FocusRect != FocusRectEnum.None && intRow == mintRow && intCol == mintCol && Focused && !mblnEditing)
                ControlPaint.DrawFocusRectangle(g, new Rectangle(rc.Left + 1, rc.Top + 1, rc.Width - 3, rc.Height - 3));
        }

        private static TextFormatFlags ToFlags(TextAlignEnum enmAlign)
        {
            switch (enmAlign)
            {
                case TextAlignEnum.LeftTop: return TextFormatFlags.Left | TextFormatFlags.Top;
                case TextAlignEnum.LeftBottom: return TextFormatFlags.Left | TextFormatFlags.Bottom;
                case TextAlignEnum.CenterTop: return TextFormatFlags.HorizontalCenter | TextFormatFlags.Top;
                case TextAlignEnum.CenterCenter: return TextFormatFlags.HorizontalCenter | TextFormatFlags.VerticalCenter;
                case TextAlignEnum.CenterBottom: return TextFormatFlags.HorizontalCenter | TextFormatFlags.Bottom;
                case TextAlignEnum.RightTop: return TextFormatFlags.Right | TextFormatFlags.Top;
                case TextAlignEnum.RightCenter: return TextFormatFlags.Right | TextFormatFlags.VerticalCenter;
                case TextAlignEnum.RightBottom: return TextFormatFlags.Right | TextFormatFlags.Bottom;
                default: return TextFormatFlags.Left | TextFormatFlags.VerticalCenter;
            }
        }

        /// <summary>Draws one row for printing and returns its height.</summary>
        internal float PrintRow(Graphics g, int intRow, float x, float y, float fltWidth)
        {
            int h = RowAt(intRow).HeightDisplay;
            if (h == 0) return 0;
            for (int c = 0; c < Cols.Count && x < fltWidth + x; c++)
            {
                int w = ColAt(c).WidthDisplay;
                if (w == 0) continue;
                var rc = new Rectangle((int)x, (int)y, w, h);
                CellStyle objStyle = DisplayStyle(intRow, c);
                g.DrawRectangle(Pens.Gray, rc);
                string strText = GetCellCheck(intRow, c) == CheckEnum.Checked ? "X" : DisplayText(intRow, c);
                TextRenderer.DrawText(g, strText, objStyle.Font, Rectangle.Inflate(rc, -2, 0), Color.Black,
                    TextFormatFlags.NoPrefix | TextFormatFlags.SingleLine | TextFormatFlags.EndEllipsis | ToFlags(AlignOf(intRow, c, objStyle)));
                x += w;
            }
            return h;
        }

        protected override void OnScroll(ScrollEventArgs se)
        {
            base.OnScroll(se);
            base.Invalidate();
            if (mblnEditing) PlaceEditor();
            OnAfterScroll();
        }

        protected override void OnMouseWheel(MouseEventArgs e)
        {
            base.OnMouseWheel(e);
            base.Invalidate();
            if (mblnEditing) PlaceEditor();
            OnAfterScroll();
        }

        private void OnAfterScroll()
        {
            CellRange objRange = GetCellRange(TopRow, 0);
            AfterScroll?.Invoke(this, new RangeEventArgs(objRange, objRange));
        }

        protected override void OnResize(EventArgs e)
        {
            base.OnResize(e);
            LayoutChanged();
        }

        /// <summary>The first data row at the top of the scrolling area; set scrolls to it.</summary>
        public int TopRow
        {
            get
            {
                int intTop = FixedHeight();
                for (int r = Rows.Fixed + Rows.Frozen; r < Rows.Count; r++)
                {
                    Rectangle rc = CellRect(r, 0);
                    if (rc.Height > 0 && rc.Bottom > intTop) return r;
                }
                return Rows.Fixed + Rows.Frozen < Rows.Count ? Rows.Fixed + Rows.Frozen : -1;
            }
            set
            {
                if (value < 0 || value >= Rows.Count) return;
                int y = 0;
                for (int r = Rows.Fixed + Rows.Frozen; r < value; r++) y += Rows.List[r].HeightDisplay;
                ScrollOffset = new Point(-AutoScrollPosition.X, y);
                base.Invalidate();
            }
        }

        /// <summary>Scrolls so the cell can be seen.</summary>
        public void ShowCell(int intRow, int intCol)
        {
            if (intRow < 0 || intRow >= Rows.Count || intCol < 0 || intCol >= Cols.Count) return;
            int intX = -AutoScrollPosition.X, intY = -ScrollOffset.Y;
            Rectangle rc = CellRect(intRow, intCol);
            int intFixedW = FixedWidth(), intFixedH = FixedHeight();
            if (intRow >= Rows.Fixed + Rows.Frozen)
            {
                if (rc.Top < intFixedH) intY -= intFixedH - rc.Top;
                else if (rc.Bottom > ViewHeight) intY += Math.Min(rc.Bottom - ViewHeight, rc.Top - intFixedH);
            }
            if (intCol >= Cols.Fixed + Cols.Frozen)
            {
                if (rc.Left < intFixedW) intX -= intFixedW - rc.Left;
                else if (rc.Right > ClientSize.Width) intX += Math.Min(rc.Right - ClientSize.Width, rc.Left - intFixedW);
            }
            ScrollOffset = new Point(Math.Max(0, intX), Math.Max(0, intY));
            base.Invalidate();
        }

        /// <summary>AutoScrollPosition, but with no vertical scroll bar shown the grid keeps the vertical offset itself, so it still scrolls to the rows it is sent to.</summary>
        private Point ScrollOffset
        {
            get => VScroll ? AutoScrollPosition : new Point(AutoScrollPosition.X, -mintScrollY);
            set
            {
                AutoScrollPosition = value;
                int intHeight = -ViewHeight;
                foreach (Row objRow in Rows.List) intHeight += objRow.HeightDisplay;
                mintScrollY = Math.Max(0, Math.Min(value.Y, intHeight));
            }
        }

        /// <summary>The client height less the horizontal scroll bar shown over it.</summary>
        private int ViewHeight => ClientSize.Height - (HScroll ? SystemInformation.HorizontalScrollBarHeight : 0);

        /// <summary>Sets each column's width to fit its widest text.</summary>
        public void AutoSizeCols()
        {
            for (int c = 0; c < Cols.Count; c++) AutoSizeCol(c);
        }

        /// <summary>Fits columns intCol1 to intCol2, each intExtraSpace pixels wider than its text.</summary>
        public void AutoSizeCols(int intCol1, int intCol2, int intExtraSpace)
        {
            for (int c = Math.Max(0, intCol1); c <= intCol2 && c < Cols.Count; c++) AutoSizeCol(c, intExtraSpace);
        }

        public void AutoSizeCol(int intCol) => AutoSizeCol(intCol, 0);

        public void AutoSizeCol(int intCol, int intExtraSpace)
        {
            if (!ColAt(intCol).Visible) return;
            int intWidth = 0;
            for (int r = 0; r < Rows.Count; r++)
            {
                if (RowAt(r).HeightDisplay == 0) continue;
                CellStyle objStyle = DisplayStyle(r, intCol);
                int w = TextRenderer.MeasureText(DisplayText(r, intCol), objStyle.Font).Width + objStyle.Margins.Left + objStyle.Margins.Right + 4;
                if (GetCellCheck(r, intCol) != CheckEnum.None) w += mcintCheckSize + 2;
                if (r < Rows.Fixed && intCol == mintSortCol) w += 12;
                intWidth = Math.Max(intWidth, w);
            }
            ColAt(intCol).Width = intWidth + intExtraSpace;
        }

        /// <summary>Sets the row's height to fit its tallest (wrapped) text.</summary>
        public void AutoSizeRow(int intRow) => AutoSizeRow(intRow, 0, Cols.Count - 1, 0);

        private void AutoSizeRow(int intRow, int intCol1, int intCol2, int intExtraSpace)
        {
            if (!RowAt(intRow).Visible) return;
            int intHeight = 0;
            for (int c = Math.Max(0, intCol1); c <= intCol2 && c < Cols.Count; c++)
            {
                int w = ColAt(c).WidthDisplay;
                if (w == 0) continue;
                CellStyle objStyle = DisplayStyle(intRow, c);
                TextFormatFlags enmFlags = TextFormatFlags.NoPrefix | (objStyle.WordWrap ? TextFormatFlags.WordBreak : TextFormatFlags.SingleLine);
                string strText = DisplayText(intRow, c);
                int h = TextRenderer.MeasureText(strText.Length == 0 ? " " : strText, objStyle.Font, new Size(w - objStyle.Margins.Left - objStyle.Margins.Right, int.MaxValue), enmFlags).Height
                        + objStyle.Margins.Top + objStyle.Margins.Bottom + 2;
                intHeight = Math.Max(intHeight, h);
            }
            RowAt(intRow).Height = Math.Max(intHeight + intExtraSpace, Rows.DefaultSize);
        }

        public void AutoSizeRows()
        {
            BeginUpdate();
            for (int r = 0; r < Rows.Count; r++) AutoSizeRow(r);
            EndUpdate();
        }

        /// <summary>Fits rows intRow1 to intRow2 to the text of columns intCol1 to intCol2, plus intExtraSpace pixels.</summary>
        public void AutoSizeRows(int intRow1, int intCol1, int intRow2, int intCol2, int intExtraSpace, AutoSizeFlags enmFlags)
        {
            // The AutoSizeFlags argument is ignored here, so hidden and merged cells are measured
            // like any other and each row gets its own height. C1FlexGrid applies those flags.
            BeginUpdate();
            for (int r = Math.Max(0, intRow1); r <= intRow2 && r < Rows.Count; r++) AutoSizeRow(r, intCol1, intCol2, intExtraSpace);
            EndUpdate();
        }

        #endregion

        #region Hit testing and selection

        public HitTestInfo HitTest() => HitTest(PointToClient(MousePosition));

        public HitTestInfo HitTest(int x, int y) => HitTest(new Point(x, y));

        private HitTestInfo HitTest(Point pt)
        {
            int intRow = -1, intCol = -1;
            int intFixedW = FixedWidth(), intFixedH = FixedHeight();
            for (int r = 0; r < Rows.Count; r++)
            {
                bool blnFrozen = r < Rows.Fixed + Rows.Frozen;
                if (!blnFrozen && pt.Y < intFixedH) continue;
                Rectangle rc = new Rectangle(0, RowTop(r), 1, RowAt(r).HeightDisplay);
                if (rc.Height > 0 && pt.Y >= rc.Top && pt.Y < rc.Bottom) { intRow = r; break; }
            }
            for (int c = 0; c < Cols.Count; c++)
            {
                bool blnFrozen = c < Cols.Fixed + Cols.Frozen;
                if (!blnFrozen && pt.X < intFixedW) continue;
                int x = ColLeft(c), w = ColWidthShown(c);
                if (w > 0 && pt.X >= x && pt.X < x + w) { intCol = c; break; }
            }
            // Only None, ColumnHeader, RowHeader and Cell come back from this stub, even over a
            // column border or a check box. C1FlexGrid reports its own resize and check-box hit
            // types there.
            if (intRow < 0 || intCol < 0) return new HitTestInfo(intRow, intCol, HitTestTypeEnum.None);
            if (intRow < Rows.Fixed) return new HitTestInfo(intRow, intCol, HitTestTypeEnum.ColumnHeader);
            if (intCol < Cols.Fixed) return new HitTestInfo(intRow, intCol, HitTestTypeEnum.RowHeader);
            return new HitTestInfo(intRow, intCol, HitTestTypeEnum.Cell);
        }

        /// <summary>The row under the mouse pointer, or -1.</summary>
        public int MouseRow => HitTest().Row;

        /// <summary>The column under the mouse pointer, or -1.</summary>
        public int MouseCol => HitTest().Column;

        /// <summary>The cursor row; -1 when nothing is selected.</summary>
        public int Row
        {
            get => mintRow;
            set => Select(value, mintCol < 0 && value >= 0 ? Math.Min(Cols.Fixed, Cols.Count - 1) : mintCol);
        }

        public int Col
        {
            get => mintCol;
            set => Select(mintRow < 0 && value >= 0 ? Math.Min(Rows.Fixed, Rows.Count - 1) : mintRow, value);
        }

        public int RowSel
        {
            get => mintRowSel;
            set => Select(mintRow, mintCol, value, mintColSel, false);
        }

        public int ColSel
        {
            get => mintColSel;
            set => Select(mintRow, mintCol, mintRowSel, value, false);
        }

        public CellRange Selection => GetCellRange(mintRow, mintCol, mintRowSel, mintColSel);

        public void Select(int intRow, int intCol) => Select(intRow, intCol, true);

        public void Select(int intRow, int intCol, bool blnShow) => Select(intRow, intCol, intRow, intCol, blnShow);

        /// <summary>Selects the range from the cursor cell (intRow, intCol) to (intRowSel, intColSel).</summary>
        public void Select(int intRow, int intCol, int intRowSel, int intColSel) => Select(intRow, intCol, intRowSel, intColSel, true);

        public void Select(int intRow, int intCol, int intRowSel, int intColSel, bool blnShow)
        {
            if (intRow >= Rows.Count || intCol >= Cols.Count) return;
            if (intRow < 0 || intCol < 0) intRow = intCol = intRowSel = intColSel = -1;
            mblnCursorMoved = true;
            if (intRow == mintRow && intCol == mintCol && intRowSel == mintRowSel && intColSel == mintColSel)
            {
                if (blnShow) ShowCell(intRow, intCol);
                return;
            }
            if (mblnEditing && !FinishEditing(false)) return;

            CellRange objOld = Selection;
            CellRange objNew = GetCellRange(intRow, intCol, intRowSel, intColSel);
            bool blnCursorMoves = intRow != mintRow || intCol != mintCol;
            if (blnCursorMoves)
            {
                var objArgs = new RangeEventArgs(objOld, objNew);
                BeforeRowColChange?.Invoke(this, objArgs);
                if (objArgs.Cancel) return;
            }
            var objSelArgs = new RangeEventArgs(objOld, objNew);
            BeforeSelChange?.Invoke(this, objSelArgs);
            if (objSelArgs.Cancel) return;

            mintRow = intRow; mintCol = intCol; mintRowSel = intRowSel; mintColSel = intColSel;
            if (blnShow) ShowCell(intRow, intCol);
            base.Invalidate();

            if (blnCursorMoves)
            {
                AfterRowColChange?.Invoke(this, new RangeEventArgs(objOld, objNew));
                RowColChange?.Invoke(this, EventArgs.Empty);
                EnterCell?.Invoke(this, EventArgs.Empty);
            }
            AfterSelChange?.Invoke(this, new RangeEventArgs(objOld, objNew));
            SelChange?.Invoke(this, EventArgs.Empty);
        }

        #endregion

        #region Sorting and subtotals

        public void Sort(SortFlags enmOrder, int intCol) => Sort(enmOrder, intCol, intCol);

        /// <summary>Sorts the data rows on columns intCol1 to intCol2; rows that compare equal keep their order.</summary>
        public void Sort(SortFlags enmOrder, int intCol1, int intCol2)
        {
            if (Rows.Count <= Rows.Fixed || intCol1 < 0 || intCol2 >= Cols.Count) return;
            // Neither order (flags 0, as a grid not yet sorted by the user passes) leaves the rows as they are.
            if ((enmOrder & (SortFlags.Ascending | SortFlags.Descending)) == 0) return;
            FinishEditing(false);
            Row objCurrent = mintRow >= Rows.Fixed && mintRow < Rows.Count ? RowAt(mintRow) : null;
            List<Row> lstData = Rows.List.GetRange(Rows.Fixed, Rows.Count - Rows.Fixed);
            int intSign = (enmOrder & SortFlags.Descending) != 0 ? -1 : 1;
            var lstCols = new List<Column>();
            for (int c = Math.Min(intCol1, intCol2); c <= Math.Max(intCol1, intCol2); c++) lstCols.Add(ColAt(c));
            var lstIndexed = lstData.Select((r, i) => new KeyValuePair<Row, int>(r, i)).ToList();
            lstIndexed.Sort((a, b) =>
            {
                foreach (Column objCol in lstCols)
                {
                    int intResult = CompareValues(a.Key.GetCell(objCol, false)?.Data, b.Key.GetCell(objCol, false)?.Data);
                    if (intResult != 0) return intResult * intSign;
                }
                return a.Value.CompareTo(b.Value);
            });
            List<Row> lstSorted = lstIndexed.Select(x => x.Key).ToList();
            Rows.List.RemoveRange(Rows.Fixed, lstSorted.Count);
            Rows.List.InsertRange(Rows.Fixed, lstSorted);
            if (objCurrent != null) { int intNew = objCurrent.Index; mintRowSel = intNew; mintRow = intNew; }
            LayoutChanged();
        }

        private static int CompareValues(object a, object b)
        {
            bool blnNullA = a == null || a is DBNull || (a is string sa && sa.Length == 0);
            bool blnNullB = b == null || b is DBNull || (b is string sb && sb.Length == 0);
            if (blnNullA || blnNullB) return blnNullA == blnNullB ? 0 : blnNullA ? -1 : 1;
            if (a.GetType() == b.GetType() && a is IComparable ca) return ca.CompareTo(b);
            if (IsNumber(a) && IsNumber(b)) return Convert.ToDecimal(a, CultureInfo.InvariantCulture).CompareTo(Convert.ToDecimal(b, CultureInfo.InvariantCulture));
            return string.Compare(Convert.ToString(a, CultureInfo.CurrentCulture), Convert.ToString(b, CultureInfo.CurrentCulture), StringComparison.CurrentCultureIgnoreCase);
        }

        private static bool IsNumber(object obj) =>
            obj is decimal || obj is double || obj is float || obj is int || obj is long || obj is short || obj is byte;

        /// <summary>Shows the sort mark on a column's header without sorting.</summary>
        public void ShowSortAt(SortFlags enmOrder, int intCol)
        {
            mintSortCol = intCol;
            menmSortOrder = enmOrder;
            base.Invalidate();
        }

        /// <summary>AggregateEnum.Clear removes the subtotal rows.</summary>
        public void Subtotal(AggregateEnum enmFunction)
        {
            if (enmFunction != AggregateEnum.Clear) return;
            for (int r = Rows.Count - 1; r >= Rows.Fixed; r--)
                if (RowAt(r).IsNode) Rows.List.RemoveAt(r);
            LayoutChanged();
        }

        /// <summary>A total of column intTotalOn at each change of column intGroupOn (-1: one for all data rows).</summary>
        public void Subtotal(AggregateEnum enmFunction, int intLevel, int intGroupOn, int intTotalOn) =>
            Subtotal(enmFunction, intLevel, intGroupOn, intGroupOn, intTotalOn, null);

        /// <summary>
        /// Adds a node row at each change of the values in columns intGroupFrom to intGroupTo (one for
        /// all data rows when intGroupFrom is -1), above or below its group as SubtotalPosition says. The
        /// node shows strCaption ({0}: the group's value) and, for Sum, the total of column intTotalOn. A
        /// later call with the same level and group columns fills the same node rows.
        /// </summary>
        public void Subtotal(AggregateEnum enmFunction, int intLevel, int intGroupFrom, int intGroupTo, int intTotalOn, string strCaption)
        {
            if (enmFunction == AggregateEnum.Clear) { Subtotal(enmFunction); return; }
            string strKey = intGroupFrom < 0 ? "-1" : intLevel + ":" + intGroupFrom + ":" + intGroupTo;
            bool blnAbove = SubtotalPosition == SubtotalPositionEnum.AboveData;

            // Groups of consecutive data rows.
            var lstGroups = new List<List<Row>>();
            List<Row> lstCurrent = null;
            string strLast = null;
            foreach (Row objRow in Rows.List.Skip(Rows.Fixed))
            {
                if (objRow.IsNode) continue;
                string strGroup = intGroupFrom < 0 ? string.Empty : string.Join("\t",
                    Enumerable.Range(intGroupFrom, Math.Max(intGroupTo, intGroupFrom) - intGroupFrom + 1).Select(c => Convert.ToString(objRow.GetCell(ColAt(c), false)?.Data, CultureInfo.CurrentCulture)));
                if (lstCurrent == null || strGroup != strLast)
                {
                    lstCurrent = new List<Row>();
                    lstGroups.Add(lstCurrent);
                    strLast = strGroup;
                }
                lstCurrent.Add(objRow);
            }
            if (intGroupFrom < 0 && lstGroups.Count == 0) lstGroups.Add(new List<Row>());

            BeginUpdate();
            foreach (List<Row> lstGroup in lstGroups)
            {
                Row objNode = FindNode(lstGroup, strKey, blnAbove);
                if (objNode == null)
                {
                    int intAt;
                    if (lstGroup.Count == 0) intAt = blnAbove ? Rows.Fixed : Rows.Count;
                    else if (blnAbove)
                    {
                        intAt = lstGroup[0].Index;
                        while (intAt > Rows.Fixed && RowAt(intAt - 1).IsNode && RowAt(intAt - 1).NodeKey != strKey) intAt--;
                    }
                    else
                    {
                        intAt = lstGroup[lstGroup.Count - 1].Index + 1;
                        while (intAt < Rows.Count && RowAt(intAt).IsNode && RowAt(intAt).NodeKey != strKey) intAt++;
                    }
                    objNode = new Row(this) { IsNode = true, NodeKey = strKey };
                    Rows.List.Insert(intAt, objNode);
                    if (strCaption != null)
                    {
                        object objGroupValue = intGroupFrom >= 0 && lstGroup.Count > 0 ? lstGroup[0].GetCell(ColAt(intGroupFrom), false)?.Data : null;
                        int intCaptionCol = Tree.Column >= 0 ? Tree.Column : Math.Max(intGroupFrom, 0);
                        if (intCaptionCol < Cols.Count) objNode.GetCell(ColAt(intCaptionCol), true).Data = string.Format(CultureInfo.CurrentCulture, strCaption, objGroupValue);
                    }
                    else if (intGroupFrom >= 0 && lstGroup.Count > 0)
                    {
                        // Without a caption the node keeps its group's value in the group column.
                        objNode.GetCell(ColAt(intGroupFrom), true).Data = lstGroup[0].GetCell(ColAt(intGroupFrom), false)?.Data;
                    }
                }
                // Only Sum computes a value in this stub. A node row for any other aggregate is
                // added or found but gets no total, unlike C1FlexGrid, which also computes counts,
                // averages, maxima, minima and the rest.
                if (enmFunction == AggregateEnum.Sum && intTotalOn >= 0 && intTotalOn < Cols.Count)
                {
                    decimal decTotal = 0;
                    foreach (Row objRow in lstGroup)
                    {
                        object objValue = objRow.GetCell(ColAt(intTotalOn), false)?.Data;
                        if (IsNumber(objValue)) decTotal += Convert.ToDecimal(objValue, CultureInfo.InvariantCulture);
                        else if (objValue is string str && decimal.TryParse(str, NumberStyles.Any, CultureInfo.CurrentCulture, out decimal dec)) decTotal += dec;
                    }
                    objNode.GetCell(ColAt(intTotalOn), true).Data = decTotal;
                }
            }
            EndUpdate();
        }

        private Row FindNode(List<Row> lstGroup, string strKey, bool blnAbove)
        {
            if (lstGroup.Count == 0)
                return Rows.List.Skip(Rows.Fixed).FirstOrDefault(r => r.IsNode && r.NodeKey == strKey);
            int intIndex = blnAbove ? lstGroup[0].Index - 1 : lstGroup[lstGroup.Count - 1].Index + 1;
            int intStep = blnAbove ? -1 : 1;
            while (intIndex >= Rows.Fixed && intIndex < Rows.Count && RowAt(intIndex).IsNode)
            {
                if (RowAt(intIndex).NodeKey == strKey) return RowAt(intIndex);
                intIndex += intStep;
            }
            return null;
        }

        #endregion

        #region Editing

        /// <summary>The control editing the current cell, or Nothing. Set it in StartEdit to use another editor.</summary>
        public Control Editor
        {
            get => mblnEditing || mblnInStartEdit ? mctlEditor : null;
            set
            {
                if (mblnEditing && !ReferenceEquals(value, mctlEditor)) return;
                mctlEditor = value;
                if (value != null) HookEditor(value);
            }
        }

        private readonly HashSet<Control> mhshHooked = new HashSet<Control>();

        private void HookEditor(Control ctl)
        {
            if (!mhshHooked.Add(ctl)) return;
            ctl.KeyDown += Editor_KeyDown;
            ctl.KeyPress += Editor_KeyPress;
            ctl.Leave += Editor_Leave;
            ctl.PreviewKeyDown += (s, e) =>
            {
                if (e.KeyCode == Keys.Tab || e.KeyCode == Keys.Enter || e.KeyCode == Keys.Escape) e.IsInputKey = true;
            };
        }

        private bool CanEdit(int intRow, int intCol)
        {
            if (!AllowEditing || intRow < Rows.Fixed || intCol < Cols.Fixed || intRow >= Rows.Count || intCol >= Cols.Count) return false;
            return RowAt(intRow).AllowEditing && ColAt(intCol).AllowEditing && !RowAt(intRow).IsNode;
        }

        public bool StartEditing() => StartEditing(mintRow, mintCol, null);

        private bool StartEditing(int intRow, int intCol, char? chrFirst)
        {
            if (mblnEditing) return true;
            if (!CanEdit(intRow, intCol)) return false;
            if (intRow != mintRow || intCol != mintCol) Select(intRow, intCol);

            if (DataTypeOf(intRow, intCol) == typeof(bool) || GetCellCheck(intRow, intCol) != CheckEnum.None)
            {
                ToggleCheck(intRow, intCol);
                return false;
            }

            var objArgs = new RowColEventArgs(intRow, intCol);
            BeforeEdit?.Invoke(this, objArgs);
            if (objArgs.Cancel) return false;

            IDictionary objMap = DataMapOf(intRow, intCol);
            string strCombo = ColAt(intCol).ComboList;
            // "..." and "|..." (the same button on a cell that takes typing) edit as text; other lists drop down.
            mctlEditor = objMap != null || (!string.IsNullOrEmpty(strCombo) && strCombo.TrimStart('|') != "...") ? (Control)mcboDefaultEditor : mtxtDefaultEditor;
            mblnInStartEdit = true;
            try
            {
                objArgs = new RowColEventArgs(intRow, intCol);
                StartEdit?.Invoke(this, objArgs);
            }
            finally
            {
                mblnInStartEdit = false;
            }
            if (objArgs.Cancel || mctlEditor == null) return false;

            mintEditRow = intRow;
            mintEditCol = intCol;
            // Added before it takes the cell's text or the key typed: an editor may reset its value when first added (InitLayout).
            if (mctlEditor.Parent != this) Controls.Add(mctlEditor);
            object objValue = this[intRow, intCol];
            CellStyle objStyle = DisplayStyle(intRow, intCol);
            mctlEditor.Font = objStyle.Font;
            if (mctlEditor is ComboBox cbo)
            {
                cbo.Items.Clear();
                if (objMap != null) foreach (DictionaryEntry de in objMap) cbo.Items.Add(new MapItem(de.Key, Convert.ToString(de.Value, CultureInfo.CurrentCulture)));
                else foreach (string strItem in strCombo.Split('|')) cbo.Items.Add(new MapItem(strItem, strItem));
                foreach (MapItem objItem in cbo.Items)
                    if (Equals(objItem.Key, objValue) || (objValue != null && objItem.Key?.ToString() == objValue.ToString())) cbo.SelectedItem = objItem;
            }
            else
            {
                mctlEditor.Text = chrFirst.HasValue ? chrFirst.Value.ToString() : EditText(objValue);
            }

            mblnEditing = true;
            PlaceEditor();
            mctlEditor.Visible = true;
            SetupEditor?.Invoke(this, new RowColEventArgs(intRow, intCol));
            mblnFocusingEditor = true;
            try { mctlEditor.Focus(); } finally { mblnFocusingEditor = false; }
            if (mctlEditor is TextBoxBase txt)
            {
                if (chrFirst.HasValue) txt.SelectionStart = txt.TextLength;
                else txt.SelectAll();
            }
            // A DataMap cell edits with the map's values dropped down.
            else if (objMap != null && mctlEditor is ComboBox cboMap) cboMap.DroppedDown = true;
            return true;
        }

        private static string EditText(object objValue)
        {
            if (objValue == null || objValue is DBNull) return string.Empty;
            // Date cells are edited in the plain text box as short-date text in this stub, while
            // C1FlexGrid edits DateTime cells with a date picker.
            if (objValue is DateTime dtm) return dtm.ToString("d", CultureInfo.CurrentCulture);
            return Convert.ToString(objValue, CultureInfo.CurrentCulture);
        }

        private void PlaceEditor()
        {
            if (mctlEditor == null || mintEditRow < 0 || mintEditRow >= Rows.Count || mintEditCol >= Cols.Count) return;
            Rectangle rc = CellRect(mintEditRow, mintEditCol);
            mctlEditor.Bounds = new Rectangle(rc.Left + 1, rc.Top + 1, Math.Max(0, rc.Width - 2), Math.Max(0, rc.Height - 2));
        }

        /// <summary>Ends editing and stores the editor's value; False when ValidateEdit cancels.</summary>
        public bool FinishEditing() => FinishEditing(false);

        internal bool FinishEditing(bool blnCancel)
        {
            if (!mblnEditing) return true;
            int intRow = mintEditRow, intCol = mintEditCol;
            Control ctl = mctlEditor;
            if (!blnCancel)
            {
                var objArgs = new ValidateEditEventArgs(intRow, intCol);
                ValidateEdit?.Invoke(this, objArgs);
                if (objArgs.Cancel) return false;
            }

            mblnEditing = false;
            if (!blnCancel)
            {
                object objNew;
                if (ctl is ComboBox cbo && cbo.SelectedItem is MapItem objItem) objNew = objItem.Key;
                else objNew = Coerce(ctl.Text, DataTypeOf(intRow, intCol));
                if (intRow < Rows.Count && intCol < Cols.Count) this[intRow, intCol] = objNew;
            }
            ctl.Visible = false;
            mintEditRow = mintEditCol = -1;
            if (ContainsFocus) Focus();
            base.Invalidate();
            if (!blnCancel) AfterEdit?.Invoke(this, new RowColEventArgs(intRow, intCol));
            return true;
        }

        private sealed class MapItem
        {
            public MapItem(object objKey, string strText)
            {
                Key = objKey;
                Text = strText;
            }

            public object Key { get; }
            public string Text { get; }
            public override string ToString() => Text;
        }

        private void Editor_KeyDown(object sender, KeyEventArgs e)
        {
            if (!mblnEditing) return;
            var objArgs = new KeyEditEventArgs(mintEditRow, mintEditCol, e.KeyData);
            KeyDownEdit?.Invoke(this, objArgs);
            if (objArgs.Handled) { e.Handled = true; return; }
            switch (e.KeyCode)
            {
                case Keys.Escape:
                    FinishEditing(true);
                    e.Handled = true;
                    break;
                case Keys.Enter:
                    e.Handled = e.SuppressKeyPress = true;
                    if (FinishEditing(false)) DoKeyAction(EnterAction, false);
                    break;
                case Keys.Tab:
                    e.Handled = e.SuppressKeyPress = true;
                    if (FinishEditing(false)) DoKeyAction(KeyActionTab == KeyActionEnum.None ? KeyActionEnum.MoveAcross : KeyActionTab, e.Shift);
                    break;
                case Keys.Up:
                case Keys.Down:
                    if (sender is ComboBox) break;
                    e.Handled = true;
                    if (FinishEditing(false)) MoveCursor(e.KeyCode == Keys.Up ? -1 : 1, 0);
                    break;
            }
        }

        private void Editor_KeyPress(object sender, KeyPressEventArgs e)
        {
            if (!mblnEditing) return;
            var objArgs = new KeyPressEditEventArgs(mintEditRow, mintEditCol, e.KeyChar);
            KeyPressEdit?.Invoke(this, objArgs);
            e.Handled = objArgs.Handled;
        }

        private void Editor_Leave(object sender, EventArgs e)
        {
            if (mblnEditing && ReferenceEquals(sender, mctlEditor) && !FocusKept()) FinishEditing(false);
        }

        private void ToggleCheck(int intRow, int intCol)
        {
            CheckEnum enmOld = GetCellCheck(intRow, intCol);
            SetCellCheck(intRow, intCol, enmOld == CheckEnum.Checked ? CheckEnum.Unchecked : CheckEnum.Checked);
            CellChecked?.Invoke(this, new RowColEventArgs(intRow, intCol));
        }

        #endregion

        #region Keyboard and mouse

        protected override bool IsInputKey(Keys keyData)
        {
            switch (keyData & Keys.KeyCode)
            {
                case Keys.Up:
                case Keys.Down:
                case Keys.Left:
                case Keys.Right:
                case Keys.PageUp:
                case Keys.PageDown:
                case Keys.Home:
                case Keys.End:
                case Keys.Enter:
                    return true;
                case Keys.Tab:
                    return KeyActionTab != KeyActionEnum.None;
            }
            return base.IsInputKey(keyData);
        }

        protected override void OnKeyDown(KeyEventArgs e)
        {
            base.OnKeyDown(e);
            if (e.Handled || mblnEditing) return;
            int intPage = Math.Max(1, ClientSize.Height / Math.Max(1, Rows.DefaultSize) - 1);
            switch (e.KeyCode)
            {
                case Keys.Up: MoveCursor(-1, 0, e.Shift); break;
                case Keys.Down: MoveCursor(1, 0, e.Shift); break;
                case Keys.Left: MoveCursor(0, -1, e.Shift); break;
                case Keys.Right: MoveCursor(0, 1, e.Shift); break;
                case Keys.PageUp: MoveCursor(-intPage, 0, e.Shift); break;
                case Keys.PageDown: MoveCursor(intPage, 0, e.Shift); break;
                case Keys.Home:
                    if (e.Control) MoveCursor(-Rows.Count, 0, e.Shift);
                    else MoveCursor(0, -Cols.Count, e.Shift);
                    break;
                case Keys.End:
                    if (e.Control) MoveCursor(Rows.Count, 0, e.Shift);
                    else MoveCursor(0, Cols.Count, e.Shift);
                    break;
                case Keys.Enter:
                    if (KeyActionEnter == KeyActionEnum.None) StartEditing();
                    else DoKeyAction(EnterAction, false);
                    break;
                case Keys.Tab:
                    DoKeyAction(KeyActionTab, e.Shift);
                    break;
                case Keys.F2:
                case Keys.F4:
                    StartEditing();
                    break;
                case Keys.Space:
                    if (mintRow >= 0 && CanEdit(mintRow, mintCol) && (DataTypeOf(mintRow, mintCol) == typeof(bool) || GetCellCheck(mintRow, mintCol) != CheckEnum.None))
                    {
                        ToggleCheck(mintRow, mintCol);
                        e.Handled = true;
                    }
                    break;
                default:
                    return;
            }
            e.Handled = true;
        }

        protected override void OnKeyPress(KeyPressEventArgs e)
        {
            base.OnKeyPress(e);
            if (e.Handled || mblnEditing || mintRow < 0 || char.IsControl(e.KeyChar)) return;
            if (CanEdit(mintRow, mintCol) && e.KeyChar != ' ')
            {
                e.Handled = StartEditing(mintRow, mintCol, e.KeyChar);
            }
            else if (AutoSearch != AutoSearchEnum.None && !CanEdit(mintRow, mintCol))
            {
                if ((DateTime.Now - mdtmLastSearchKey).TotalSeconds > 1) mstrSearch = string.Empty;
                mdtmLastSearchKey = DateTime.Now;
                mstrSearch += e.KeyChar;
                for (int r = Rows.Fixed; r < Rows.Count; r++)
                {
                    if (RowAt(r).HeightDisplay > 0 && DisplayText(r, mintCol).StartsWith(mstrSearch, StringComparison.CurrentCultureIgnoreCase))
                    {
                        Select(r, mintCol);
                        break;
                    }
                }
                e.Handled = true;
            }
        }

        private void MoveCursor(int intRows, int intCols, bool blnExtend = false)
        {
            if (Rows.Count <= Rows.Fixed || Cols.Count <= Cols.Fixed) return;
            int intRow = mintRow < 0 ? Rows.Fixed : mintRow, intCol = mintCol < 0 ? Cols.Fixed : mintCol;
            intRow = NextVisible(intRow, intRows, true);
            intCol = NextVisible(intCol, intCols, false);
            if (blnExtend && menmSelectionMode != SelectionModeEnum.Cell && menmSelectionMode != SelectionModeEnum.Row)
            {
                int intRowSel = NextVisible(mintRowSel < 0 ? intRow : mintRowSel, intRows, true);
                int intColSel = NextVisible(mintColSel < 0 ? intCol : mintColSel, intCols, false);
                Select(mintRow, mintCol, intRowSel, intColSel, true);
            }
            else Select(intRow, intCol);
        }

        private int NextVisible(int intFrom, int intDelta, bool blnRows)
        {
            int intFirst = blnRows ? Rows.Fixed : Cols.Fixed, intCount = blnRows ? Rows.Count : Cols.Count;
            int intStep = Math.Sign(intDelta), intResult = intFrom;
            for (int i = intFrom + intStep, intMoved = 0; i >= intFirst && i < intCount && intMoved < Math.Abs(intDelta); i += intStep)
            {
                bool blnShown = blnRows ? RowAt(i).HeightDisplay > 0 : ColAt(i).WidthDisplay > 0;
                if (!blnShown) continue;
                intResult = i;
                intMoved++;
            }
            return intResult;
        }

        /// <summary>Enter's key action: MoveAcrossOut leaves the grid on Tab alone; on Enter it moves across.</summary>
        private KeyActionEnum EnterAction => KeyActionEnter == KeyActionEnum.MoveAcrossOut ? KeyActionEnum.MoveAcross : KeyActionEnter;

        private void DoKeyAction(KeyActionEnum enmAction, bool blnBack)
        {
            switch (enmAction)
            {
                case KeyActionEnum.MoveDown:
                    MoveCursor(blnBack ? -1 : 1, 0);
                    break;
                case KeyActionEnum.MoveAcross:
                case KeyActionEnum.MoveAcrossOut:
                    int intRow = mintRow, intCol = mintCol;
                    int intNextCol = NextVisible(intCol, blnBack ? -1 : 1, false);
                    if (intNextCol != intCol) { Select(intRow, intNextCol); return; }
                    int intNextRow = NextVisible(intRow, blnBack ? -1 : 1, true);
                    if (intNextRow != intRow)
                    {
                        Select(intNextRow, NextVisible(blnBack ? Cols.Count : Cols.Fixed - 1, blnBack ? -1 : 1, false));
                        return;
                    }
                    if (enmAction == KeyActionEnum.MoveAcrossOut) FindForm()?.SelectNextControl(this, !blnBack, true, true, true);
                    break;
            }
        }

        protected override void OnMouseDown(MouseEventArgs e)
        {
            var objArgs = new BeforeMouseDownEventArgs(e);
            BeforeMouseDown?.Invoke(this, objArgs);
            if (objArgs.Cancel) return;
            if (!Focused && !ContainsFocus) Focus();
            int intResizeCol = ResizeColAt(e.Location);
            HitTestInfo objHit = HitTest(e.X, e.Y);
            // A left click on a cell raises MouseDown once that cell is current: its handlers read Row and Col as the cell clicked.
            bool blnCellClick = e.Button == MouseButtons.Left && intResizeCol < 0 && (objHit.Type == HitTestTypeEnum.Cell || objHit.Type == HitTestTypeEnum.RowHeader);
            if (!blnCellClick) base.OnMouseDown(e);
            if (e.Button != MouseButtons.Left) return;

            if (intResizeCol >= 0)
            {
                mintResizeCol = intResizeCol;
                mintResizeStartX = e.X;
                mintResizeStartWidth = ColAt(intResizeCol).WidthDisplay;
                return;
            }

            if (objHit.Type == HitTestTypeEnum.ColumnHeader)
            {
                if (AllowSorting != AllowSortingEnum.None && objHit.Column >= Cols.Fixed) SortFromHeader(objHit.Column);
                return;
            }
            if (objHit.Type != HitTestTypeEnum.Cell && objHit.Type != HitTestTypeEnum.RowHeader) return;

            int intCol = objHit.Type == HitTestTypeEnum.RowHeader ? Math.Min(Cols.Fixed, Cols.Count - 1) : objHit.Column;
            bool blnWasCurrent = objHit.Row == mintRow && intCol == mintCol;
            if (menmSelectionMode == SelectionModeEnum.ListBox)
            {
                if ((ModifierKeys & Keys.Control) == 0) foreach (Row objRow in Rows.List) objRow.Selected = false;
                RowAt(objHit.Row).Selected = !RowAt(objHit.Row).Selected || (ModifierKeys & Keys.Control) == 0;
            }
            if ((ModifierKeys & Keys.Shift) != 0 && mintRow >= 0 && menmSelectionMode != SelectionModeEnum.Cell && menmSelectionMode != SelectionModeEnum.Row)
                Select(mintRow, mintCol, objHit.Row, intCol, false);
            else
                Select(objHit.Row, intCol);
            base.OnMouseDown(e);
            if (mintRow != objHit.Row || mintCol != intCol || objHit.Type != HitTestTypeEnum.Cell) return;

            // No button is drawn in this stub. A left click in the cell's rightmost 16 pixels
            // stands in for it, whereas C1FlexGrid draws an ellipsis button the user clicks.
            if (ColAt(intCol).ComboList?.TrimStart('|') == "..." && (ShowButtons == ShowButtonsEnum.Always || blnWasCurrent))
            {
                Rectangle rc = CellRect(objHit.Row, intCol);
                if (e.X >= rc.Right - 16)
                {
                    CellButtonClick?.Invoke(this, new RowColEventArgs(objHit.Row, intCol));
                    return;
                }
            }
            // A bool cell toggles anywhere; a check beside text only on its box, and after the Click
            // handlers (OnClick), unless they toggled it themselves, as the program's pickers do on any click.
            if (!CanEdit(objHit.Row, intCol)) return;
            if (DataTypeOf(objHit.Row, intCol) == typeof(bool))
                ToggleCheck(objHit.Row, intCol);
            else if (GetCellCheck(objHit.Row, intCol) != CheckEnum.None)
            {
                CellStyle objStyle = DisplayStyle(objHit.Row, intCol);
                if (CheckRect(objStyle, ContentRect(objStyle, CellRect(objHit.Row, intCol))).Contains(e.Location))
                    mobjBoxClicked = new Point(intCol, objHit.Row);
            }
            else if (blnWasCurrent)
                StartEditing();
        }

        private void SortFromHeader(int intCol)
        {
            SortFlags enmOrder = intCol == mintSortCol && (menmSortOrder & SortFlags.Ascending) != 0 ? SortFlags.Descending : SortFlags.Ascending;
            var objArgs = new SortColEventArgs(intCol, enmOrder);
            BeforeSort?.Invoke(this, objArgs);
            if (objArgs.Cancel) return;
            if (!objArgs.Handled) Sort(objArgs.Order, intCol);
            ShowSortAt(objArgs.Order, intCol);
            AfterSort?.Invoke(this, new SortColEventArgs(intCol, objArgs.Order));
        }

        private int ResizeColAt(Point pt)
        {
            // Only the exact value Columns lets header borders be dragged here, so Both allows no
            // resizing at all and rows are never resized. In C1FlexGrid, Both and Rows also let
            // the user resize rows.
            if (AllowResizing != AllowResizingEnum.Columns) return -1;
            if (pt.Y >= FixedHeight() - RowsFrozenHeight()) return -1;
            for (int c = 0; c < Cols.Count; c++)
            {
                int w = ColWidthShown(c);
                if (w == 0) continue;
                int intRight = ColLeft(c) + w;
                if (Math.Abs(pt.X - intRight) <= mcintResizeZone) return c;
            }
            return -1;
        }

        private int RowsFrozenHeight()
        {
            int y = 0;
            for (int r = Rows.Fixed; r < Math.Min(Rows.Fixed + Rows.Frozen, Rows.Count); r++) y += Rows.List[r].HeightDisplay;
            return y;
        }

        protected override void OnMouseMove(MouseEventArgs e)
        {
            if (mintResizeCol >= 0 && e.Button == MouseButtons.Left)
            {
                ColAt(mintResizeCol).Width = Math.Max(4, mintResizeStartWidth + e.X - mintResizeStartX);
                base.OnMouseMove(e);
                return;
            }
            Cursor = ResizeColAt(e.Location) >= 0 ? Cursors.VSplit : Cursors.Default;

            HitTestInfo objHit = HitTest(e.X, e.Y);
            if (objHit.Row != mintHoverRow || objHit.Column != mintHoverCol)
            {
                LeaveHoverCell();
                mintHoverRow = objHit.Row;
                mintHoverCol = objHit.Column;
                if (mintHoverRow >= 0 && mintHoverCol >= 0) MouseEnterCell?.Invoke(this, new RowColEventArgs(mintHoverRow, mintHoverCol));
            }
            base.OnMouseMove(e);
        }

        protected override void OnClick(EventArgs e)
        {
            Point? objBox = mobjBoxClicked;
            mobjBoxClicked = null;
            CheckEnum enmBefore = objBox.HasValue ? GetCellCheck(objBox.Value.Y, objBox.Value.X) : CheckEnum.None;
            base.OnClick(e);
            if (objBox.HasValue && objBox.Value.Y < Rows.Count && objBox.Value.X < Cols.Count
                && GetCellCheck(objBox.Value.Y, objBox.Value.X) == enmBefore) ToggleCheck(objBox.Value.Y, objBox.Value.X);
        }

        protected override void OnMouseUp(MouseEventArgs e)
        {
            mintResizeCol = -1;
            base.OnMouseUp(e);
        }

        /// <summary>MouseLeaveCell for the cell the mouse was over, if that cell is still in the grid (a delete may have removed its row).</summary>
        private void LeaveHoverCell()
        {
            if (mintHoverRow >= 0 && mintHoverCol >= 0 && mintHoverRow < Rows.Count && mintHoverCol < Cols.Count)
                MouseLeaveCell?.Invoke(this, new RowColEventArgs(mintHoverRow, mintHoverCol));
        }

        protected override void OnMouseLeave(EventArgs e)
        {
            LeaveHoverCell();
            mintHoverRow = mintHoverCol = -1;
            base.OnMouseLeave(e);
        }

        private bool mblnFocusingEditor;

        /// <summary>Focus passing from the grid to its own editor is no entry into the grid (Mono raised Enter for it,
        /// and the journal's Enter handler sent each newly edited cell back to the account column).</summary>
        protected override void OnEnter(EventArgs e)
        {
            if (!mblnFocusingEditor) base.OnEnter(e);
        }

        /// <summary>Mono's Leave on re-activation (see C1Input.MonoLeave): the focus stays in the grid or its editor.</summary>
        private bool FocusKept() => C1Input.MonoLeave.FocusKept(this, mctlEditor);

        protected override void OnLeave(EventArgs e)
        {
            if (!FocusKept()) base.OnLeave(e);
        }

        protected override void OnGotFocus(EventArgs e)
        {
            base.OnGotFocus(e);
            base.Invalidate();
        }

        protected override void OnLostFocus(EventArgs e)
        {
            base.OnLostFocus(e);
            base.Invalidate();
        }

        #endregion

        #region Output

        /// <summary>Saves the cells as an Excel (SpreadsheetML) workbook.</summary>
        public void SaveExcel(string strFileName, FileFlags enmFlags)
        {
            bool blnFixed = (enmFlags & FileFlags.IncludeFixedCells) != 0;
            bool blnVisibleOnly = (enmFlags & FileFlags.VisibleOnly) != 0;
            bool blnDisplayed = (enmFlags & FileFlags.AsDisplayed) != 0;
            var objSettings = new XmlWriterSettings { Indent = true };
            // The cells are written as an XML spreadsheet (SpreadsheetML) document whatever the
            // file name's extension, without cell styles. C1FlexGrid writes a native Excel
            // workbook.
            using (XmlWriter w = XmlWriter.Create(strFileName, objSettings))
            {
                const string ss = "urn:schemas-microsoft-com:office:spreadsheet";
                w.WriteProcessingInstruction("mso-application", "progid=\"Excel.Sheet\"");
                w.WriteStartElement("Workbook", ss);
                w.WriteAttributeString("xmlns", "ss", null, ss);
                w.WriteStartElement("Worksheet", ss);
                w.WriteAttributeString("Name", ss, "Sheet1");
                w.WriteStartElement("Table", ss);
                for (int c = blnFixed ? 0 : Cols.Fixed; c < Cols.Count; c++)
                {
                    if (blnVisibleOnly && ColAt(c).WidthDisplay == 0) continue;
                    w.WriteStartElement("Column", ss);
                    w.WriteAttributeString("Width", ss, (ColAt(c).WidthDisplay * 0.75).ToString(CultureInfo.InvariantCulture));
                    w.WriteEndElement();
                }
                for (int r = blnFixed ? 0 : Rows.Fixed; r < Rows.Count; r++)
                {
                    if (blnVisibleOnly && RowAt(r).HeightDisplay == 0) continue;
                    w.WriteStartElement("Row", ss);
                    for (int c = blnFixed ? 0 : Cols.Fixed; c < Cols.Count; c++)
                    {
                        if (blnVisibleOnly && ColAt(c).WidthDisplay == 0) continue;
                        object objValue = this[r, c];
                        w.WriteStartElement("Cell", ss);
                        w.WriteStartElement("Data", ss);
                        if (IsNumber(objValue) && !blnDisplayed)
                        {
                            w.WriteAttributeString("Type", ss, "Number");
                            w.WriteString(Convert.ToString(objValue, CultureInfo.InvariantCulture));
                        }
                        else
                        {
                            w.WriteAttributeString("Type", ss, "String");
                            string strText = GetCellCheck(r, c) == CheckEnum.Checked && r >= Rows.Fixed && c >= Cols.Fixed && (objValue is bool) ? "X"
                                : objValue is bool ? string.Empty : blnDisplayed ? DisplayText(r, c) : Convert.ToString(objValue, CultureInfo.InvariantCulture);
                            w.WriteString(strText ?? string.Empty);
                        }
                        w.WriteEndElement();
                        w.WriteEndElement();
                    }
                    w.WriteEndElement();
                }
                w.WriteEndElement();
                w.WriteEndElement();
                w.WriteEndElement();
            }
        }

        /// <summary>Prints the grid, through a preview dialog when the flags ask for one.</summary>
        public bool PrintGrid(string strDocName, PrintGridFlags enmFlags, string strHeader, string strFooter)
        {
            PrintParameters.PrintDocument.DocumentName = strDocName ?? string.Empty;
            PrintParameters.Header = strHeader ?? string.Empty;
            PrintParameters.Footer = strFooter ?? string.Empty;
            if ((enmFlags & PrintGridFlags.ShowPreviewDialog) != 0)
            {
                using (var dlg = new PrintPreviewDialog { Document = PrintParameters.PrintDocument })
                    dlg.ShowDialog(FindForm());
            }
            else
            {
                PrintParameters.PrintDocument.Print();
            }
            return true;
        }

        #endregion

        #region Events

        public event RowColEventHandler AfterEdit;
        public event RowColEventHandler BeforeEdit;
        public event RowColEventHandler StartEdit;
        public event RowColEventHandler SetupEditor;
        public event RowColEventHandler CellChanged;
        public event RowColEventHandler CellChecked;
        public event RowColEventHandler CellButtonClick;
        public event RowColEventHandler MouseEnterCell;
        public event RowColEventHandler MouseLeaveCell;
        public event ValidateEditEventHandler ValidateEdit;
        public event SortColEventHandler BeforeSort;
        public event SortColEventHandler AfterSort;
        public event RangeEventHandler BeforeRowColChange;
        public event RangeEventHandler AfterRowColChange;
        public event RangeEventHandler BeforeSelChange;
        public event RangeEventHandler AfterSelChange;
        public event RangeEventHandler AfterScroll;
        public event BeforeMouseDownEventHandler BeforeMouseDown;
        public event KeyEditEventHandler KeyDownEdit;
        public event KeyPressEditEventHandler KeyPressEdit;
        public event EventHandler RowColChange;
        public event EventHandler SelChange;
        public event EventHandler EnterCell;

        protected virtual void OnCellChanged(RowColEventArgs e) => CellChanged?.Invoke(this, e);

        #endregion
    }
}

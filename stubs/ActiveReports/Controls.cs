// A replacement of the ActiveReports section-report engine: the report controls (text boxes,
// labels, lines, pictures, subreports ...) as the program's report designers and code use them.
// Written from the program's calls only. Positions and sizes are in inches.
using System;
using System.ComponentModel;
using System.Drawing;
using System.IO;

namespace GrapeCity.ActiveReports
{
    public enum BorderLineStyle { None, Solid, Double, ExtraThickSolid }

    /// <summary>Inner spacing of a text control, in points.</summary>
    public struct PaddingEx
    {
        public PaddingEx(int left, int top, int right, int bottom)
        {
            Left = left; Top = top; Right = right; Bottom = bottom;
        }
        public int Left { get; }
        public int Top { get; }
        public int Right { get; }
        public int Bottom { get; }
    }
}

namespace GrapeCity.ActiveReports.Controls
{
    public struct CornersRadius
    {
        public CornersRadius(float radius) { Radius = radius; }
        /// <summary>The designer's form: a default radius, then per-corner radii (the stand-in draws the default).</summary>
        public CornersRadius(float radius, float? topLeft, float? topRight, float? bottomLeft, float? bottomRight) { Radius = radius; }
        internal float Radius { get; }
    }
}

namespace GrapeCity.ActiveReports.SectionReportModel
{
    using GrapeCity.ActiveReports.Document.Section;

    public enum SummaryType { None, SubTotal, GrandTotal, PageCount }
    public enum SummaryRunning { None, Group, All }
    public enum SummaryFunc { Sum, Avg, Max }
    public enum SizeModes { Clip, Stretch, Zoom }
    public enum PictureAlignment { TopLeft, TopRight, Center }
    public enum LineStyle { Solid, Transparent }

    public class Border
    {
        public BorderLineStyle TopStyle { get; set; }
        public BorderLineStyle BottomStyle { get; set; }
        public BorderLineStyle LeftStyle { get; set; }
        public BorderLineStyle RightStyle { get; set; }
        public Color TopColor { get; set; } = Color.Black;
        public Color BottomColor { get; set; } = Color.Black;
        public Color LeftColor { get; set; } = Color.Black;
        public Color RightColor { get; set; } = Color.Black;

        internal bool Any => TopStyle != BorderLineStyle.None || BottomStyle != BorderLineStyle.None
                             || LeftStyle != BorderLineStyle.None || RightStyle != BorderLineStyle.None;
    }

    /// <summary>Base of every control placed in a report section. The look of text controls
    /// (style, font, colours, alignment) is kept here for the engine; each control shows the
    /// part it has.</summary>
    public abstract class ARControl : ISupportInitialize
    {
        // A control made in code without a name (a hidden data field) gets one of its own, as the
        // report keys its controls by name (utlInvoice.SetSizes).
        private static int snUnnamed;
        private string mName;
        public string Name { get => mName ?? (mName = GetType().Name + System.Threading.Interlocked.Increment(ref snUnnamed)); set => mName = value; }
        public virtual float Left { get; set; }
        public virtual float Top { get; set; }
        public virtual float Width { get; set; }
        public virtual float Height { get; set; }
        public bool Visible { get; set; } = true;
        public object Tag { get; set; }
        public string DataField { get; set; } = string.Empty;
        public Border Border { get; } = new Border();

        public PointF Location
        {
            get => new PointF(Left, Top);
            set { Left = value.X; Top = value.Y; }
        }

        public SizeF Size
        {
            get => new SizeF(Width, Height);
            set { Width = value.Width; Height = value.Height; }
        }

        public void BeginInit() { }
        public void EndInit() { }

        internal string mStyle = string.Empty;
        internal Font mFont;
        internal TextAlignment? mAlignment;
        internal Color mBackColor = Color.Transparent;
        internal Color? mForeColor;
        internal string mHyperLink;
        internal PaddingEx mPadding;

        internal Font LookFont => mFont ?? ReportStyle.FontOf(mStyle);
        internal TextAlignment LookAlignment => mAlignment ?? ReportStyle.AlignmentOf(mStyle);

        /// <summary>Puts a value read from the data (or a computed total) into the control.</summary>
        internal virtual void SetBoundValue(object value) { }
        /// <summary>The text the control prints, or null when it prints none.</summary>
        internal virtual string ShownText => null;
        internal virtual bool GrowsWithText => false;
    }

    public class TextBox : ARControl
    {
        private object mobjValue;
        private string mstrText = string.Empty;

        public string Text
        {
            get => mstrText;
            set => mstrText = value ?? string.Empty;
        }

        /// <summary>The raw value: the field's own CLR value, or a total. Setting it also sets Text
        /// through OutputFormat.</summary>
        public object Value
        {
            get => mobjValue;
            set
            {
                mobjValue = value;
                mstrText = ReportStyle.FormatValue(value, OutputFormat);
            }
        }

        public string Style { get => mStyle; set => mStyle = value ?? string.Empty; }
        public Font Font { get => LookFont; set => mFont = value; }
        public Color BackColor { get => mBackColor; set => mBackColor = value; }
        public TextAlignment Alignment { get => LookAlignment; set => mAlignment = value; }
        public string HyperLink { get => mHyperLink; set => mHyperLink = value; }
        public PaddingEx Padding { get => mPadding; set => mPadding = value; }
        public bool ShrinkToFit { get; set; }
        public string OutputFormat { get; set; } = string.Empty;
        public bool CanGrow { get; set; } = true;
        public bool CanShrink { get; set; }
        public bool MultiLine { get; set; } = true;
        public float LineSpacing { get; set; }
        public string DistinctField { get; set; } = string.Empty;
        public SummaryType SummaryType { get; set; }
        public SummaryRunning SummaryRunning { get; set; }
        public string SummaryGroup { get; set; } = string.Empty;
        public SummaryFunc SummaryFunc { get; set; }

        internal override void SetBoundValue(object value) => Value = value;
        internal override string ShownText => mstrText;
        internal override bool GrowsWithText => CanGrow;
    }

    public class Label : ARControl
    {
        private object mobjValue;
        private string mstrText = string.Empty;

        public string Text
        {
            get => mstrText;
            set => mstrText = value ?? string.Empty;
        }

        public object Value
        {
            get => mobjValue;
            set
            {
                mobjValue = value;
                mstrText = ReportStyle.FormatValue(value, null);
            }
        }

        public string Style { get => mStyle; set => mStyle = value ?? string.Empty; }
        public Font Font { get => LookFont; set => mFont = value; }
        public Color BackColor { get => mBackColor; set => mBackColor = value; }
        public Color ForeColor { get => mForeColor ?? ReportStyle.ColorOf(mStyle); set => mForeColor = value; }
        public TextAlignment Alignment { get => LookAlignment; set => mAlignment = value; }
        public string HyperLink { get => mHyperLink; set => mHyperLink = value; }
        public PaddingEx Padding { get => mPadding; set => mPadding = value; }
        public bool ShrinkToFit { get; set; }

        internal override void SetBoundValue(object value) => Value = value;
        internal override string ShownText => mstrText;
    }

    /// <summary>Page number and page count, from FormatString ("Page {PageNumber} of {PageCount}").</summary>
    public class ReportInfo : ARControl
    {
        public string FormatString { get; set; } = string.Empty;
        public string Style { get => mStyle; set => mStyle = value ?? string.Empty; }
        public Font Font { get => LookFont; set => mFont = value; }
        public bool CanShrink { get; set; }
        /// <summary>The text last printed (set by the engine when the page is laid out).</summary>
        public string Text { get; set; } = string.Empty;
        internal override string ShownText => Text;
    }

    /// <summary>Rich text; it is laid out as its plain text.</summary>
    public class RichTextBox : ARControl
    {
        public string RTF { get; set; } = string.Empty;
        public bool AutoReplaceFields { get; set; }
        public Font Font { get; set; } = new Font("Arial", 10f);
    }

    public class Line : ARControl
    {
        public float X1 { get; set; }
        public float Y1 { get; set; }
        public float X2 { get; set; }
        public float Y2 { get; set; }
        public float LineWeight { get; set; } = 1f;
        public Color LineColor { get; set; } = Color.Black;

        // The box of a line is the one its ends span; moving the box moves the ends.
        public override float Left
        {
            get => Math.Min(X1, X2);
            set { float d = value - Left; X1 += d; X2 += d; }
        }
        public override float Top
        {
            get => Math.Min(Y1, Y2);
            set { float d = value - Top; Y1 += d; Y2 += d; }
        }
        public override float Width
        {
            get => Math.Abs(X2 - X1);
            set { if (X2 >= X1) X2 = X1 + value; else X1 = X2 + value; }
        }
        public override float Height
        {
            get => Math.Abs(Y2 - Y1);
            set { if (Y2 >= Y1) Y2 = Y1 + value; else Y1 = Y2 + value; }
        }
    }

    public class Shape : ARControl
    {
        public Controls.CornersRadius RoundingRadius { get; set; }
        public Color BackColor { get; set; } = Color.Transparent;
        public Color LineColor { get; set; } = Color.Black;
        public LineStyle LineStyle { get; set; }
        public float LineWeight { get; set; } = 1f;
    }

    public class Picture : ARControl
    {
        private Image mimg;

        public Image Image
        {
            get => mimg;
            set => mimg = value;
        }

        /// <summary>The picture as a stream (as the designers keep it); it is read at once.</summary>
        public Stream ImageData
        {
            get
            {
                if (mimg == null) return null;
                var ms = new MemoryStream();
                mimg.Save(ms, System.Drawing.Imaging.ImageFormat.Png);
                ms.Position = 0;
                return ms;
            }
            set => mimg = value == null ? null : Image.FromStream(value);
        }

        public SizeModes SizeMode { get; set; }
        public PictureAlignment PictureAlignment { get; set; }
        public Color LineColor { get; set; } = Color.Black;
        public Color BackColor { get; set; } = Color.Transparent;
        public string HyperLink { get; set; }
        public float LineWeight { get; set; } = 1f;
    }

    public class SubReport : ARControl
    {
        public SectionReport Report { get; set; }
        public string ReportName { get; set; }
        public bool CloseBorder { get; set; }
        public bool CanShrink { get; set; }
    }

    /// <summary>Starts a new page at its Top within the section.</summary>
    public class PageBreak : ARControl { }

    /// <summary>A line from a group header down to its footer; Bottom is its end within the footer.</summary>
    public class CrossSectionLine : ARControl
    {
        public float Bottom { get; set; }
        public float LineWeight { get; set; } = 1f;
    }

    public class CrossSectionBox : ARControl
    {
        public float Bottom { get; set; }
        public float Right { get; set; }
        public float LineWeight { get; set; } = 1f;
    }
}

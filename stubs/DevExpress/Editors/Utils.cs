// Replacement of the DevExpress WinForms suite over System.Windows.Forms (not the vendor's code):
// DevExpress.Utils - appearances, text options, formats, shared enums and drawing helpers.
using System;
using System.ComponentModel;
using System.Drawing;
using System.Windows.Forms;

namespace DevExpress.Utils
{
    public enum DefaultBoolean { True, False, Default }
    public enum HorzAlignment { Default, Near, Center, Far }
    public enum VertAlignment { Default, Top, Center, Bottom }
    public enum WordWrap { Default, Wrap, NoWrap }
    public enum Trimming { Default, None, Character, Word, EllipsisCharacter, EllipsisWord, EllipsisPath }
    public enum FormatType { None, Numeric, DateTime, Custom }

    /// <summary>Which appearance values are taken from the object rather than from the defaults.</summary>
    public class AppearanceOptions
    {
        internal event EventHandler Changed;
        bool mUseForeColor, mUseBackColor, mUseFont, mUseBorderColor, mUseTextOptions;
        public bool UseForeColor { get => mUseForeColor; set { mUseForeColor = value; Changed?.Invoke(this, EventArgs.Empty); } }
        public bool UseBackColor { get => mUseBackColor; set { mUseBackColor = value; Changed?.Invoke(this, EventArgs.Empty); } }
        public bool UseFont { get => mUseFont; set { mUseFont = value; Changed?.Invoke(this, EventArgs.Empty); } }
        public bool UseBorderColor { get => mUseBorderColor; set { mUseBorderColor = value; Changed?.Invoke(this, EventArgs.Empty); } }
        public bool UseTextOptions { get => mUseTextOptions; set { mUseTextOptions = value; Changed?.Invoke(this, EventArgs.Empty); } }
        internal void Assign(AppearanceOptions o)
        {
            mUseForeColor = o.mUseForeColor; mUseBackColor = o.mUseBackColor; mUseFont = o.mUseFont;
            mUseBorderColor = o.mUseBorderColor; mUseTextOptions = o.mUseTextOptions;
        }
    }

    /// <summary>Text layout of an appearance.</summary>
    public class TextOptions
    {
        internal event EventHandler Changed;
        HorzAlignment mH; VertAlignment mV; WordWrap mWrap; Trimming mTrim;
        public TextOptions() { }
        public TextOptions(HorzAlignment hAlignment, VertAlignment vAlignment, WordWrap wordWrap, Trimming trimming)
        { mH = hAlignment; mV = vAlignment; mWrap = wordWrap; mTrim = trimming; }
        public HorzAlignment HAlignment { get => mH; set { mH = value; Changed?.Invoke(this, EventArgs.Empty); } }
        public VertAlignment VAlignment { get => mV; set { mV = value; Changed?.Invoke(this, EventArgs.Empty); } }
        public WordWrap WordWrap { get => mWrap; set { mWrap = value; Changed?.Invoke(this, EventArgs.Empty); } }
        public Trimming Trimming { get => mTrim; set { mTrim = value; Changed?.Invoke(this, EventArgs.Empty); } }
        internal void Assign(TextOptions o) { mH = o.mH; mV = o.mV; mWrap = o.mWrap; mTrim = o.mTrim; }

        internal ContentAlignment ToContentAlignment()
        {
            int col = mH == HorzAlignment.Center ? 1 : mH == HorzAlignment.Far ? 2 : 0;
            int row = mV == VertAlignment.Top ? 0 : mV == VertAlignment.Bottom ? 2 : 1;
            return (ContentAlignment)(1 << (row * 4 + col));
        }
        internal HorizontalAlignment ToHorizontalAlignment() =>
            mH == HorzAlignment.Center ? HorizontalAlignment.Center : mH == HorzAlignment.Far ? HorizontalAlignment.Right : HorizontalAlignment.Left;
        internal TextFormatFlags ToFlags(bool wrapByDefault)
        {
            var f = TextFormatFlags.NoPrefix;
            f |= mH == HorzAlignment.Center ? TextFormatFlags.HorizontalCenter : mH == HorzAlignment.Far ? TextFormatFlags.Right : TextFormatFlags.Left;
            f |= mV == VertAlignment.Top ? TextFormatFlags.Top : mV == VertAlignment.Bottom ? TextFormatFlags.Bottom : TextFormatFlags.VerticalCenter;
            bool wrap = mWrap == WordWrap.Wrap || (mWrap == WordWrap.Default && wrapByDefault);
            f |= wrap ? TextFormatFlags.WordBreak : TextFormatFlags.SingleLine;
            if (mTrim == Trimming.EllipsisPath) f |= TextFormatFlags.PathEllipsis;
            else if (mTrim == Trimming.EllipsisCharacter) f |= TextFormatFlags.EndEllipsis;
            else if (mTrim == Trimming.EllipsisWord) f |= TextFormatFlags.WordEllipsis;
            return f;
        }
    }

    /// <summary>Colours, font and text layout of a visual element. Setting a value turns its Use* option on.</summary>
    public class AppearanceObject
    {
        static Font sDefaultFont = Control.DefaultFont;
        public static Font DefaultFont { get => sDefaultFont; set => sDefaultFont = value ?? Control.DefaultFont; }

        Color mForeColor = Color.Empty, mBackColor = Color.Empty, mBackColor2 = Color.Empty, mBorderColor = Color.Empty;
        Font mFont;
        readonly AppearanceOptions mOptions = new AppearanceOptions();
        readonly TextOptions mTextOptions = new TextOptions();
        /// <summary>Raised when any value changes; owners repaint or re-apply.</summary>
        public event EventHandler Changed;

        public AppearanceObject()
        {
            mOptions.Changed += (s, e) => OnChanged();
            mTextOptions.Changed += (s, e) => OnChanged();
        }
        private protected virtual void OnChanged() => Changed?.Invoke(this, EventArgs.Empty);

        public AppearanceOptions Options => mOptions;
        public TextOptions TextOptions => mTextOptions;
        public Color ForeColor { get => mForeColor; set { mForeColor = value; mOptions.UseForeColor = !value.IsEmpty; } }
        public Color BackColor { get => mBackColor; set { mBackColor = value; mOptions.UseBackColor = !value.IsEmpty; } }
        public Color BackColor2 { get => mBackColor2; set { mBackColor2 = value; OnChanged(); } }
        public Color BorderColor { get => mBorderColor; set { mBorderColor = value; mOptions.UseBorderColor = !value.IsEmpty; } }
        public Font Font { get => mFont ?? DefaultFont; set { mFont = value; mOptions.UseFont = value != null; } }

        /// <summary>Style added to the font in use (bold, italic...).</summary>
        public FontStyle FontStyleDelta
        {
            get => mFontStyleDelta;
            set { mFontStyleDelta = value; if (value != FontStyle.Regular) Font = new Font(Font, Font.Style | value); }
        }
        FontStyle mFontStyleDelta;
        /// <summary>Points added to the size of the font in use.</summary>
        public int FontSizeDelta
        {
            get => mFontSizeDelta;
            set { var f = Font; Font = new Font(f.FontFamily, Math.Max(1f, f.Size + value - mFontSizeDelta), f.Style); mFontSizeDelta = value; }
        }
        int mFontSizeDelta;

        /// <summary>Copies every value of another appearance.</summary>
        public virtual void Assign(AppearanceObject source)
        {
            if (source == null) return;
            mForeColor = source.mForeColor; mBackColor = source.mBackColor; mBackColor2 = source.mBackColor2;
            mBorderColor = source.mBorderColor; mFont = source.mFont;
            mFontStyleDelta = source.mFontStyleDelta; mFontSizeDelta = source.mFontSizeDelta;
            mOptions.Assign(source.mOptions); mTextOptions.Assign(source.mTextOptions);
            OnChanged();
        }

        public StringFormat GetStringFormat()
        {
            var sf = new StringFormat();
            var h = mTextOptions.HAlignment; var v = mTextOptions.VAlignment;
            sf.Alignment = h == HorzAlignment.Center ? StringAlignment.Center : h == HorzAlignment.Far ? StringAlignment.Far : StringAlignment.Near;
            sf.LineAlignment = v == VertAlignment.Top ? StringAlignment.Near : v == VertAlignment.Bottom ? StringAlignment.Far : StringAlignment.Center;
            if (mTextOptions.WordWrap == WordWrap.NoWrap) sf.FormatFlags |= StringFormatFlags.NoWrap;
            switch (mTextOptions.Trimming)
            {
                case Trimming.EllipsisPath: sf.Trimming = StringTrimming.EllipsisPath; break;
                case Trimming.EllipsisCharacter: sf.Trimming = StringTrimming.EllipsisCharacter; break;
                case Trimming.EllipsisWord: sf.Trimming = StringTrimming.EllipsisWord; break;
                case Trimming.Word: sf.Trimming = StringTrimming.Word; break;
                case Trimming.None: sf.Trimming = StringTrimming.None; break;
                default: sf.Trimming = StringTrimming.Character; break;
            }
            return sf;
        }

        public Brush GetForeBrush(GraphicsCache cache) =>
            cache.GetSolidBrush(mForeColor.IsEmpty ? SystemColors.ControlText : mForeColor);

        public void DrawBackground(GraphicsCache cache, Rectangle bounds)
        {
            if (mBackColor.IsEmpty) return;
            // The gradient here always runs at a fixed 90 degrees, from BackColor at the top to
            // BackColor2 at the bottom. In DevExpress, the direction comes from the appearance's
            // GradientMode property, which this stub does not have.
            if (!mBackColor2.IsEmpty && bounds.Width > 0 && bounds.Height > 0)
                using (var b = new System.Drawing.Drawing2D.LinearGradientBrush(bounds, mBackColor, mBackColor2, 90f))
                    cache.Graphics.FillRectangle(b, bounds);
            else
                cache.Graphics.FillRectangle(cache.GetSolidBrush(mBackColor), bounds);
        }

        /// <summary>Puts the used values on a control.</summary>
        internal void ApplyTo(Control c)
        {
            if (mOptions.UseForeColor && !mForeColor.IsEmpty) c.ForeColor = mForeColor;
            if (mOptions.UseBackColor && !mBackColor.IsEmpty) c.BackColor = mBackColor;
            if (mOptions.UseFont && mFont != null) c.Font = mFont;
        }
    }

    /// <summary>Display format of a value: a .NET format string, or an IFormatProvider.</summary>
    public class FormatInfo
    {
        public FormatInfo() { }
        public string FormatString { get; set; } = "";
        public FormatType FormatType { get; set; }
        public IFormatProvider Format { get; set; }

        /// <summary>Formats a value as this format says.</summary>
        internal string GetDisplayText(object value)
        {
            if (value == null || value is DBNull) return "";
            if (FormatType == FormatType.None || string.IsNullOrEmpty(FormatString))
                return Convert.ToString(value);
            if (Format is ICustomFormatter cf) return cf.Format(FormatString, value, Format);
            if (value is IFormattable f)
            {
                string fs = FormatString.Contains("{") ? null : FormatString;
                if (fs != null) return f.ToString(fs, Format);
            }
            return string.Format(Format, FormatString.Contains("{") ? FormatString : "{0:" + FormatString + "}", value);
        }
    }

    /// <summary>A keyboard shortcut of a button.</summary>
    public class KeyShortcut
    {
        public KeyShortcut(Keys key) { Key = key; }
        public Keys Key { get; }
        public override string ToString() => Key == Keys.None ? "" : new KeysConverter().ConvertToString(Key);
    }

    /// <summary>A click on a link inside a label's HTML text.</summary>
    public class HyperlinkClickEventArgs : EventArgs
    {
        public HyperlinkClickEventArgs(string link, string text) { Link = link; Text = text; }
        public string Link { get; set; }
        public string Text { get; }
    }
    public delegate void HyperlinkClickEventHandler(object sender, HyperlinkClickEventArgs e);
}

namespace DevExpress.Utils
{
    // GraphicsCache, ObjectInfoArgs and ObjectPainter stand in DevExpress.Utils, not in a
    // DevExpress.Utils.Drawing namespace: the code writes Drawing.Color / Drawing.FontStyle
    // (meaning System.Drawing) in files importing DevExpress.Utils, and no code names these types.

    /// <summary>Wraps a Graphics with a cache of solid brushes.</summary>
    public class GraphicsCache : IDisposable
    {
        readonly System.Collections.Generic.Dictionary<Color, SolidBrush> mBrushes = new System.Collections.Generic.Dictionary<Color, SolidBrush>();
        public GraphicsCache(Graphics g) { Graphics = g; }
        public GraphicsCache(PaintEventArgs e) : this(e.Graphics) { }
        public Graphics Graphics { get; }
        internal Brush GetSolidBrush(Color color)
        {
            if (!mBrushes.TryGetValue(color, out var b)) mBrushes[color] = b = new SolidBrush(color);
            return b;
        }
        public void Dispose() { foreach (var b in mBrushes.Values) b.Dispose(); mBrushes.Clear(); }
    }

    /// <summary>What a painter draws: bounds on a cache.</summary>
    public class ObjectInfoArgs
    {
        public ObjectInfoArgs() { }
        public ObjectInfoArgs(GraphicsCache cache) { Cache = cache; }
        public GraphicsCache Cache { get; set; }
        public Graphics Graphics => Cache?.Graphics;
        public Rectangle Bounds { get; set; }
    }

    /// <summary>Draws an element (background and frame) and captions.</summary>
    public class ObjectPainter
    {
        public virtual void DrawObject(ObjectInfoArgs e)
        {
            if (e?.Graphics == null || e.Bounds.Width <= 0 || e.Bounds.Height <= 0) return;
            e.Graphics.FillRectangle(SystemBrushes.Control, e.Bounds);
            ControlPaint.DrawBorder3D(e.Graphics, e.Bounds, Border3DStyle.Etched);
        }
        public virtual void DrawCaption(ObjectInfoArgs e, string text, Font font, Brush foreBrush, Rectangle bounds, StringFormat format)
        {
            if (e?.Graphics == null || string.IsNullOrEmpty(text)) return;
            e.Graphics.DrawString(text, font, foreBrush, bounds, format);
        }
    }
}

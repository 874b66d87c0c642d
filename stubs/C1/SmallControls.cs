// Replacement of ComponentOne's smaller WinForms controls over System.Windows.Forms (not the vendor's
// code): C1SuperTooltip (tooltips that may show images named in their text), C1InputPanel (a panel
// stacking headers, labels, images and buttons) and C1Combo (a combo box). Written from the
// program's use of them only.
using System;
using System.Collections;
using System.Collections.Generic;
using System.ComponentModel;
using System.Drawing;
using System.Text.RegularExpressions;
using System.Windows.Forms;

namespace C1.Win.C1SuperTooltip
{
    public class ImageCollection
    {
        private readonly Dictionary<string, Image> mdic = new Dictionary<string, Image>(StringComparer.OrdinalIgnoreCase);

        public void Add(string strName, Image objImage) => mdic[strName] = objImage;

        internal Image Find(string strName) => strName != null && mdic.TryGetValue(strName, out Image obj) ? obj : null;
    }

    /// <summary>
    /// Tooltips for controls. The text may hold simple markup: &lt;br&gt; or &lt;p&gt; breaks lines,
    /// &lt;img src='res://name'&gt; shows an image from Images, other tags are left out.
    /// </summary>
    public class C1SuperTooltip : Component
    {
        private static readonly Regex mrxImage = new Regex(@"<img[^>]*src\s*=\s*['""]?(?:res://)?([^'"" >]+)['""]?[^>]*>", RegexOptions.IgnoreCase);
        private static readonly Regex mrxBreak = new Regex(@"<\s*(br|/p|/div|/tr)\s*/?>", RegexOptions.IgnoreCase);
        private static readonly Regex mrxTag = new Regex(@"<[^>]+>");
        private readonly ToolTip mobjTip = new ToolTip { OwnerDraw = true };
        private readonly Dictionary<Control, string> mdicTexts = new Dictionary<Control, string>();

        private C1SuperTooltip()
        {
            mobjTip.Popup += Tip_Popup;
            mobjTip.Draw += Tip_Draw;
        }

        public C1SuperTooltip(IContainer objContainer) : this()
        {
            objContainer?.Add(this);
        }

        public ImageCollection Images { get; } = new ImageCollection();
        public Font Font { get; set; } = SystemFonts.StatusFont;
        public Color BackColor { get; set; } = SystemColors.Info;
        public Color BorderColor { get; set; } = SystemColors.WindowFrame;
        public Image BackgroundImage { get; set; }
        public int MaximumWidth { get; set; } = 400;

        public bool IsBalloon
        {
            get => mobjTip.IsBalloon;
            set => mobjTip.IsBalloon = value;
        }

        public int AutomaticDelay
        {
            get => mobjTip.AutomaticDelay;
            set => mobjTip.AutomaticDelay = value;
        }

        public int AutoPopDelay
        {
            get => mobjTip.AutoPopDelay;
            set => mobjTip.AutoPopDelay = value;
        }

        public void SetToolTip(Control ctl, string strText)
        {
            mdicTexts[ctl] = strText ?? string.Empty;
            mobjTip.SetToolTip(ctl, PlainText(strText));
        }

        private static string PlainText(string strText)
        {
            if (string.IsNullOrEmpty(strText)) return string.Empty;
            string str = mrxImage.Replace(strText, string.Empty);
            str = mrxBreak.Replace(str, "\n");
            str = mrxTag.Replace(str, string.Empty);
            return System.Net.WebUtility.HtmlDecode(str).Trim();
        }

        private Image ImageOf(Control ctl)
        {
            if (ctl == null || !mdicTexts.TryGetValue(ctl, out string strText)) return null;
            // Only the first img tag's image is looked up, and it is drawn to the left of the
            // plain text. Other markup, such as bold or tables, is dropped in this stub, unlike
            // C1SuperTooltip, which lays out its HTML text.
            Match m = mrxImage.Match(strText);
            return m.Success ? Images.Find(m.Groups[1].Value) : null;
        }

        private void Tip_Popup(object sender, PopupEventArgs e)
        {
            string strText = mobjTip.GetToolTip(e.AssociatedControl);
            Size sz = TextRenderer.MeasureText(strText, Font, new Size(MaximumWidth, int.MaxValue), TextFormatFlags.WordBreak);
            Image img = ImageOf(e.AssociatedControl);
            int intWidth = sz.Width + 8 + (img != null ? img.Width + 6 : 0);
            int intHeight = Math.Max(sz.Height, img?.Height ?? 0) + 8;
            e.ToolTipSize = new Size(Math.Min(intWidth, MaximumWidth + (img?.Width ?? 0) + 14), intHeight);
        }

        private void Tip_Draw(object sender, DrawToolTipEventArgs e)
        {
            using (var br = new SolidBrush(BackColor)) e.Graphics.FillRectangle(br, e.Bounds);
            if (BackgroundImage != null) e.Graphics.DrawImage(BackgroundImage, e.Bounds);
            using (var pen = new Pen(BorderColor)) e.Graphics.DrawRectangle(pen, 0, 0, e.Bounds.Width - 1, e.Bounds.Height - 1);
            int x = 4;
            Image img = ImageOf(e.AssociatedControl);
            if (img != null)
            {
                e.Graphics.DrawImage(img, x, 4, img.Width, img.Height);
                x += img.Width + 6;
            }
            TextRenderer.DrawText(e.Graphics, e.ToolTipText, Font, new Rectangle(x, 4, e.Bounds.Width - x - 4, e.Bounds.Height - 8), SystemColors.InfoText,
                TextFormatFlags.WordBreak | TextFormatFlags.NoPrefix);
        }

        protected override void Dispose(bool disposing)
        {
            if (disposing) mobjTip.Dispose();
            base.Dispose(disposing);
        }
    }
}

namespace C1.Win.C1InputPanel
{
    public enum VisualStyle { Custom }
    public enum InputImageAlignment { MiddleCenter }

    /// <summary>An item of an input panel; it shows through a WinForms control of its kind.</summary>
    public abstract class InputComponent : Component
    {
        internal abstract Control Control { get; }

        public string Name
        {
            get => Control.Name;
            set => Control.Name = value;
        }

        public string Text
        {
            get => Control.Text;
            set => Control.Text = value;
        }

        public Font Font
        {
            get => Control.Font;
            set => Control.Font = value;
        }

        public int Width
        {
            get => Control.Width;
            set => Control.Width = value;
        }

        public int Height
        {
            get => Control.Height;
            set => Control.Height = value;
        }

        public Padding Padding
        {
            get => Control.Padding;
            set => Control.Padding = value;
        }

        public event EventHandler DoubleClick
        {
            add => Control.DoubleClick += value;
            remove => Control.DoubleClick -= value;
        }
    }

    /// <summary>A bold heading line across the panel.</summary>
    public class InputGroupHeader : InputComponent
    {
        private readonly Label mlbl = new Label { AutoSize = false, Height = 20, TextAlign = ContentAlignment.MiddleLeft, BorderStyle = BorderStyle.None };

        public InputGroupHeader()
        {
            mlbl.Paint += (s, e) => e.Graphics.DrawLine(SystemPens.ControlDark, 0, mlbl.Height - 1, mlbl.Width, mlbl.Height - 1);
        }

        internal override Control Control => mlbl;
    }

    public class InputLabel : InputComponent
    {
        private readonly Label mlbl = new Label { AutoSize = false, Height = 20 };

        internal override Control Control => mlbl;
    }

    public class InputButton : InputComponent
    {
        private readonly Button mbtn = new Button();

        internal override Control Control => mbtn;
    }

    public class InputImage : InputComponent
    {
        private readonly PictureBox mpic = new PictureBox { SizeMode = PictureBoxSizeMode.Normal };

        internal override Control Control => mpic;

        public Image Image
        {
            get => mpic.Image;
            set
            {
                mpic.Image = value;
                FitImage();
            }
        }

        public InputImageAlignment ImageAlign
        {
            get => InputImageAlignment.MiddleCenter;
            // This stub ignores the alignment that is set: the getter always gives MiddleCenter
            // and the setter only refits the image. C1InputPanel instead keeps the alignment that
            // is set.
            set => FitImage();
        }

        private void FitImage()
        {
            Image img = mpic.Image;
            bool blnLarger = img != null && (img.Width > mpic.ClientSize.Width || img.Height > mpic.ClientSize.Height);
            mpic.SizeMode = blnLarger ? PictureBoxSizeMode.Zoom : PictureBoxSizeMode.CenterImage;
        }
    }

    public class InputComponentCollection : IEnumerable
    {
        private readonly C1InputPanel mobjPanel;
        private readonly List<InputComponent> mlst = new List<InputComponent>();

        internal InputComponentCollection(C1InputPanel objPanel)
        {
            mobjPanel = objPanel;
        }

        public int Add(InputComponent objItem)
        {
            mlst.Add(objItem);
            if (objItem is InputGroupHeader) objItem.Width = mobjPanel.ClientSize.Width - 8;
            mobjPanel.Controls.Add(objItem.Control);
            mobjPanel.SetFlowBreak(objItem.Control, true);
            return mlst.Count - 1;
        }

        public IEnumerator GetEnumerator() => mlst.GetEnumerator();
    }

    /// <summary>A panel that shows its items one under another.</summary>
    public class C1InputPanel : FlowLayoutPanel, ISupportInitialize
    {
        private int mintBorderThickness;

        public C1InputPanel()
        {
            Items = new InputComponentCollection(this);
            FlowDirection = FlowDirection.TopDown;
            WrapContents = false;
            AutoScroll = true;
        }

        public InputComponentCollection Items { get; }

        /// <summary>
        /// This value is only stored and changes nothing drawn in this stub, unlike C1InputPanel,
        /// where the visual style sets the panel's look.
        /// </summary>
        public VisualStyle VisualStyle { get; set; } = VisualStyle.Custom;

        public int BorderThickness
        {
            get => mintBorderThickness;
            set
            {
                mintBorderThickness = value;
                // Any positive thickness gives the same one-pixel single border in this stub,
                // unlike C1InputPanel, which draws the border at the thickness set.
                BorderStyle = value > 0 ? BorderStyle.FixedSingle : BorderStyle.None;
            }
        }

        public void BeginInit() => SuspendLayout();

        public void EndInit() => ResumeLayout();
    }
}

namespace C1.Win.C1List
{
    public enum ComboStyleEnum { Editable = 0, DropdownList = 1 }
    public enum DropdownPositionEnum { }
    public enum FlatModeEnum { }

    /// <summary>A combo box; ComboStyle 0 is editable, others pick from the list only.</summary>
    public class C1Combo : ComboBox
    {
        private bool mblnReadOnly;

        public ComboStyleEnum ComboStyle
        {
            get => DropDownStyle == ComboBoxStyle.DropDownList ? ComboStyleEnum.DropdownList : ComboStyleEnum.Editable;
            set => DropDownStyle = value == ComboStyleEnum.Editable ? ComboBoxStyle.DropDown : ComboBoxStyle.DropDownList;
        }

        /// <summary>Typing completes from the list.</summary>
        public bool AutoCompletion
        {
            get => AutoCompleteMode != AutoCompleteMode.None;
            set
            {
                AutoCompleteMode = value ? AutoCompleteMode.Append : AutoCompleteMode.None;
                AutoCompleteSource = value ? AutoCompleteSource.ListItems : AutoCompleteSource.None;
            }
        }

        /// <summary>The list opens as soon as typing starts.</summary>
        public bool AutoDropDown { get; set; }

        /// <summary>Entering the box selects its text.</summary>
        public bool AutoSelect { get; set; } = true;

        /// <summary>
        /// These settings are only stored and change nothing in this stub, unlike C1Combo, where
        /// they shape the drop-down list and the box's look.
        /// </summary>
        public bool ColumnHeaders { get; set; }
        public DropdownPositionEnum DropdownPosition { get; set; }
        public bool ExtendRightColumn { get; set; }
        public new FlatModeEnum FlatStyle { get; set; }
        public int GapHeight { get; set; }

        public Font EditorFont
        {
            get => Font;
            set => Font = value;
        }

        /// <summary>True: the value cannot be changed.</summary>
        public bool ReadOnly
        {
            get => mblnReadOnly;
            set
            {
                mblnReadOnly = value;
            }
        }

        protected override void OnKeyPress(KeyPressEventArgs e)
        {
            if (mblnReadOnly) { e.Handled = true; return; }
            if (AutoDropDown && !DroppedDown && !char.IsControl(e.KeyChar)) DroppedDown = true;
            base.OnKeyPress(e);
        }

        protected override void OnKeyDown(KeyEventArgs e)
        {
            if (mblnReadOnly && (e.KeyCode == Keys.Up || e.KeyCode == Keys.Down || e.KeyCode == Keys.Delete || e.KeyCode == Keys.Back || e.KeyCode == Keys.F4))
            {
                e.Handled = e.SuppressKeyPress = true;
                return;
            }
            base.OnKeyDown(e);
        }

        protected override void OnDropDown(EventArgs e)
        {
            if (mblnReadOnly)
            {
                BeginInvoke(new Action(() => DroppedDown = false));
                return;
            }
            base.OnDropDown(e);
        }

        protected override void OnEnter(EventArgs e)
        {
            base.OnEnter(e);
            if (AutoSelect && DropDownStyle != ComboBoxStyle.DropDownList) SelectAll();
        }
    }
}

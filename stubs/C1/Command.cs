// Replacement of ComponentOne's WinForms command toolbar (C1Command) over System.Windows.Forms (not
// the vendor's code): commands kept by a command holder, run by their toolbar buttons or their
// shortcut keys on the owner form, and a toolbar (a ToolStrip) that shows one button, or hosted
// control, for each command link. Written from the program's use (agxToolbar, frmReportGrid2,
// frmFairMarketValue).
using System;
using System.Collections;
using System.Collections.Generic;
using System.ComponentModel;
using System.Drawing;
using System.Linq;
using System.Windows.Forms;

namespace C1.Win.C1Command
{
    public enum BorderStyleEnum { None, Flat, Solid }
    [Flags] public enum ButtonLookFlags { Text = 1, Image = 2, TextAndImage = 3 }
    public enum HotFrameEnum { Rectangle = 1 }
    public enum VisualStyle { Office2003, Office2007Blue, Office2010Blue, Office2010Black }

    public delegate void ClickEventHandler(object sender, ClickEventArgs e);

    public class ClickEventArgs : EventArgs
    {
        public ClickEventArgs(C1CommandLink objCallerLink)
        {
            CallerLink = objCallerLink;
        }

        /// <summary>The link (toolbar button) that ran the command; Nothing for a shortcut key.</summary>
        public C1CommandLink CallerLink { get; }
    }

    public class C1Command : Component
    {
        private string mstrText = string.Empty;
        private Image mobjImage;
        private bool mblnVisible = true;

        public string Name { get; set; } = string.Empty;
        public string ShortcutText { get; set; } = string.Empty;
        public Shortcut Shortcut { get; set; } = Shortcut.None;
        public Icon Icon { get; set; }

        public string Text
        {
            get => mstrText;
            set { mstrText = value ?? string.Empty; Changed?.Invoke(this, EventArgs.Empty); }
        }

        public Image Image
        {
            get => mobjImage ?? Icon?.ToBitmap();
            set { mobjImage = value; Changed?.Invoke(this, EventArgs.Empty); }
        }

        public bool Visible
        {
            get => mblnVisible;
            set { mblnVisible = value; Changed?.Invoke(this, EventArgs.Empty); }
        }

        internal event EventHandler Changed;

        public event ClickEventHandler Click;

        internal void Invoke(C1CommandLink objLink) => Click?.Invoke(this, new ClickEventArgs(objLink));
    }

    /// <summary>A command shown as a control (a combo box, a zoom box...) on the toolbar.</summary>
    public class C1CommandControl : C1Command
    {
        private Control mctlControl;

        public Control Control
        {
            get => mctlControl;
            set { mctlControl = value; Text = Text; }
        }

        public HotFrameEnum HotFrame { get; set; }
    }

    public class CommandCollection
    {
        private readonly C1CommandHolder mobjHolder;
        private readonly List<C1Command> mlst = new List<C1Command>();

        internal CommandCollection(C1CommandHolder objHolder)
        {
            mobjHolder = objHolder;
        }

        public int Add(C1Command objCommand)
        {
            mlst.Add(objCommand);
            return mlst.Count - 1;
        }

        internal IEnumerable<C1Command> Items => mlst;
    }

    /// <summary>Keeps the commands of a form and runs them from their shortcut keys.</summary>
    public class C1CommandHolder : Component, ISupportInitialize
    {
        private Control mctlOwner;

        public C1CommandHolder()
        {
            Commands = new CommandCollection(this);
        }

        public CommandCollection Commands { get; }

        public Control Owner
        {
            get => mctlOwner;
            set
            {
                if (mctlOwner != null) mctlOwner.KeyDown -= Owner_KeyDown;
                mctlOwner = value;
                if (mctlOwner == null) return;
                if (mctlOwner is Form frm) frm.KeyPreview = true;
                mctlOwner.KeyDown += Owner_KeyDown;
            }
        }

        private void Owner_KeyDown(object sender, KeyEventArgs e)
        {
            foreach (C1Command cmd in Commands.Items)
            {
                if (cmd.Shortcut == Shortcut.None || !cmd.Visible || (Keys)cmd.Shortcut != e.KeyData) continue;
                cmd.Invoke(null);
                e.Handled = true;
                return;
            }
        }

        public void BeginInit() { }

        public void EndInit() { }
    }

    /// <summary>One place of a command on a toolbar.</summary>
    public class C1CommandLink : Component
    {
        private C1Command mobjCommand;
        private string mstrText;
        private ButtonLookFlags menmButtonLook;
        private int mintSortOrder;
        private string mstrToolTipText = string.Empty;
        private bool mblnDelimiter;
        private ToolStripItem mobjItem;

        internal C1ToolBar Owner { get; set; }

        public C1Command Command
        {
            get => mobjCommand;
            set
            {
                if (mobjCommand != null) mobjCommand.Changed -= Command_Changed;
                mobjCommand = value;
                if (mobjCommand != null) mobjCommand.Changed += Command_Changed;
                mobjItem = null;
                Owner?.Rebuild();
            }
        }

        /// <summary>The link's own text; the command's text when none is set.</summary>
        public string Text
        {
            get => mstrText ?? mobjCommand?.Text ?? string.Empty;
            set { mstrText = value; Update(); }
        }

        public ButtonLookFlags ButtonLook
        {
            get => menmButtonLook;
            set { menmButtonLook = value; Update(); }
        }

        public int SortOrder
        {
            get => mintSortOrder;
            set { mintSortOrder = value; Owner?.Rebuild(); }
        }

        public string ToolTipText
        {
            get => mstrToolTipText;
            set { mstrToolTipText = value ?? string.Empty; Update(); }
        }

        /// <summary>True: a separator comes before this link.</summary>
        public bool Delimiter
        {
            get => mblnDelimiter;
            set { mblnDelimiter = value; Owner?.Rebuild(); }
        }

        private void Command_Changed(object sender, EventArgs e) => Update();

        internal ToolStripItem Item
        {
            get
            {
                if (mobjItem != null || mobjCommand == null) return mobjItem;
                if (mobjCommand is C1CommandControl cmc && cmc.Control != null)
                {
                    // Mono's host disposes its control from the finalizer too, when the display may be gone;
                    // it is disposed with its tool strip instead.
                    mobjItem = new ToolStripControlHost(cmc.Control);
                    GC.SuppressFinalize(mobjItem);
                }
                else
                {
                    var btn = new ToolStripButton();
                    btn.Click += (s, e) => mobjCommand?.Invoke(this);
                    mobjItem = btn;
                }
                Update();
                return mobjItem;
            }
        }

        private void Update()
        {
            if (mobjItem == null || mobjCommand == null) return;
            mobjItem.Visible = mobjCommand.Visible;
            mobjItem.ToolTipText = mstrToolTipText.Length > 0 ? mstrToolTipText : mobjCommand.ShortcutText.Length > 0 ? Text + " (" + mobjCommand.ShortcutText + ")" : Text;
            if (mobjItem is ToolStripButton btn)
            {
                btn.Text = Text;
                btn.Image = mobjCommand.Image;
                ButtonLookFlags enmLook = menmButtonLook == 0 ? (btn.Image != null ? ButtonLookFlags.Image : ButtonLookFlags.Text) : menmButtonLook;
                btn.DisplayStyle = enmLook == ButtonLookFlags.TextAndImage ? ToolStripItemDisplayStyle.ImageAndText
                    : enmLook == ButtonLookFlags.Image ? ToolStripItemDisplayStyle.Image : ToolStripItemDisplayStyle.Text;
            }
        }
    }

    public class CommandLinks
    {
        private readonly C1ToolBar mobjToolBar;
        internal readonly List<C1CommandLink> List = new List<C1CommandLink>();

        internal CommandLinks(C1ToolBar objToolBar)
        {
            mobjToolBar = objToolBar;
        }

        public void AddRange(C1CommandLink[] arrLinks)
        {
            foreach (C1CommandLink objLink in arrLinks)
            {
                objLink.Owner = mobjToolBar;
                List.Add(objLink);
            }
            mobjToolBar.Rebuild();
        }
    }

    public class ToolBarBorder
    {
        private readonly C1ToolBar mobjOwner;
        private BorderStyleEnum menmStyle = BorderStyleEnum.None;

        internal ToolBarBorder(C1ToolBar objOwner)
        {
            mobjOwner = objOwner;
        }

        public BorderStyleEnum Style
        {
            get => menmStyle;
            set { menmStyle = value; mobjOwner.Invalidate(); }
        }

        public int Width { get; set; } = 1;
        public bool LeftEdge { get; set; } = true;
        public bool RightEdge { get; set; } = true;
    }

    /// <summary>A toolbar showing its command links in order (SortOrder, then as added).</summary>
    public class C1ToolBar : ToolStrip
    {
        public C1ToolBar()
        {
            Border = new ToolBarBorder(this);
            CommandLinks = new CommandLinks(this);
            GripStyle = ToolStripGripStyle.Hidden;
        }

        public ToolBarBorder Border { get; }
        public CommandLinks CommandLinks { get; }
        public C1CommandHolder CommandHolder { get; set; }
        /// <summary>
        /// VisualStyle and VisualStyleBase are only stored in this stub, so the bar is drawn as a
        /// plain ToolStrip for every value. A C1ToolBar takes its colours and look from these
        /// settings.
        /// </summary>
        public VisualStyle VisualStyle { get; set; } = VisualStyle.Office2010Blue;
        public VisualStyle VisualStyleBase { get; set; } = VisualStyle.Office2010Blue;

        /// <summary>False: the bar cannot be dragged elsewhere.</summary>
        public bool Movable
        {
            get => GripStyle == ToolStripGripStyle.Visible;
            set => GripStyle = value ? ToolStripGripStyle.Visible : ToolStripGripStyle.Hidden;
        }

        internal void Rebuild()
        {
            SuspendLayout();
            Items.Clear();
            foreach (C1CommandLink objLink in CommandLinks.List.Select((l, i) => new { l, i }).OrderBy(x => x.l.SortOrder).ThenBy(x => x.i).Select(x => x.l))
            {
                ToolStripItem objItem = objLink.Item;
                if (objItem == null) continue;
                if (objLink.Delimiter && Items.Count > 0) Items.Add(new ToolStripSeparator());
                Items.Add(objItem);
            }
            ResumeLayout();
        }

        protected override void OnPaint(PaintEventArgs e)
        {
            base.OnPaint(e);
            if (Border.Style == BorderStyleEnum.None || Border.Width <= 0) return;
            using (var pen = new Pen(SystemColors.ControlDark, Border.Width))
            {
                Rectangle rc = ClientRectangle;
                e.Graphics.DrawLine(pen, rc.Left, rc.Top, rc.Right, rc.Top);
                e.Graphics.DrawLine(pen, rc.Left, rc.Bottom - 1, rc.Right, rc.Bottom - 1);
                if (Border.LeftEdge) e.Graphics.DrawLine(pen, rc.Left, rc.Top, rc.Left, rc.Bottom);
                if (Border.RightEdge) e.Graphics.DrawLine(pen, rc.Right - 1, rc.Top, rc.Right - 1, rc.Bottom);
            }
        }
    }
}

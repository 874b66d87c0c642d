// Replacement of the DevExpress WinForms suite over System.Windows.Forms (not the vendor's code):
// DevExpress.Utils - ToolTipController (over a WinForms ToolTip);
// DevExpress.Utils.Menu - DXPopupMenu and its items (shown as a ContextMenuStrip).
using System;
using System.Collections.Generic;
using System.Collections.ObjectModel;
using System.ComponentModel;
using System.Drawing;
using System.Windows.Forms;

namespace DevExpress.Utils
{
    /// <summary>What a tool tip shows for an object under the mouse.</summary>
    public class ToolTipControlInfo
    {
        public ToolTipControlInfo() { }
        public ToolTipControlInfo(object obj, string text) { Object = obj; Text = text; }
        public object Object { get; set; }
        public string Text { get; set; }
        public string Title { get; set; }
        public Image ToolTipImage { get; set; }
    }

    /// <summary>Asks the handler which tip to show at the mouse position over a client control.</summary>
    public class ToolTipControllerGetActiveObjectInfoEventArgs : EventArgs
    {
        public ToolTipControllerGetActiveObjectInfoEventArgs(Control control, ToolTipControlInfo info)
        {
            SelectedControl = control; Info = info;
        }
        public Control SelectedControl { get; }
        public ToolTipControlInfo Info { get; set; }
    }
    public delegate void ToolTipControllerGetActiveObjectInfoEventHandler(object sender, ToolTipControllerGetActiveObjectInfoEventArgs e);

    /// <summary>Shows tips over its client controls; the tip text comes from GetActiveObjectInfo.</summary>
    public class ToolTipController : Component
    {
        readonly ToolTip mTip = new ToolTip();
        readonly List<Control> mClients = new List<Control>();
        object mShownObject;
        Control mShownOn;

        public ToolTipController() { }
        public ToolTipController(IContainer container) : this() { container?.Add(this); }

        public event ToolTipControllerGetActiveObjectInfoEventHandler GetActiveObjectInfo;

        /// <summary>HTML tags are accepted in tip texts (they are shown as plain text).</summary>
        public bool AllowHtmlText { get; set; }
        public int AutoPopDelay { get => mTip.AutoPopDelay; set => mTip.AutoPopDelay = value; }

        /// <summary>Starts asking for tips over a control (and the controls inside it, reported as it).</summary>
        internal void AddClientControl(Control control)
        {
            if (control == null || mClients.Contains(control)) return;
            mClients.Add(control);
            Hook(control, control);
        }
        internal void RemoveClientControl(Control control)
        {
            if (control == null || !mClients.Remove(control)) return;
            if (mShownOn == control) HideHint();
        }

        void Hook(Control root, Control c)
        {
            c.MouseMove += (s, e) => { if (mClients.Contains(root)) OnClientMouseMove(root); };
            c.MouseLeave += (s, e) => { if (mClients.Contains(root)) HideHint(); };
            c.ControlAdded += (s, e) => Hook(root, e.Control);
            foreach (Control child in c.Controls) Hook(root, child);
        }

        /// <summary>Shows a tip for a control at the mouse position.</summary>
        internal void ShowHint(ToolTipControlInfo info, Control control)
        {
            if (info == null || control == null) { HideHint(); return; }
            mTip.ToolTipTitle = info.Title ?? "";
            mTip.ToolTipIcon = ToolTipIcon.None;
            var p = control.PointToClient(Control.MousePosition);
            mTip.Show(StripHtml(info.Text ?? ""), control, p.X + 12, p.Y + 18, mTip.AutoPopDelay);
            mShownObject = info.Object; mShownOn = control;
        }

        internal void HideHint()
        {
            if (mShownOn != null) mTip.Hide(mShownOn);
            mShownObject = null; mShownOn = null;
        }

        string StripHtml(string s) => AllowHtmlText ? System.Text.RegularExpressions.Regex.Replace(s, "<[^>]+>", "") : s;

        void OnClientMouseMove(Control c)
        {
            var args = new ToolTipControllerGetActiveObjectInfoEventArgs(c, null);
            GetActiveObjectInfo?.Invoke(this, args);
            var info = args.Info;
            if (info == null || string.IsNullOrEmpty(info.Text)) { HideHint(); return; }
            if (mShownOn == c && Equals(mShownObject, info.Object)) return;
            ShowHint(info, c);
        }

        protected override void Dispose(bool disposing)
        {
            if (disposing)
            {
                mClients.Clear();
                mTip.Dispose();
            }
            base.Dispose(disposing);
        }
    }
}

namespace DevExpress.Utils.Menu
{
    /// <summary>A menu command: caption, click handler, Tag.</summary>
    public class DXMenuItem
    {
        public DXMenuItem() { }
        public DXMenuItem(string caption) { Caption = caption; }
        public DXMenuItem(string caption, EventHandler click) : this(caption) { if (click != null) Click += click; }
        public string Caption { get; set; } = "";
        public object Tag { get; set; }
        public bool Visible { get; set; } = true;
        public bool Enabled { get; set; } = true;
        internal bool BeginGroup { get; set; }
        public Image Image { get; set; }
        public event EventHandler Click;
        /// <summary>Runs the item's Click handlers.</summary>
        internal void GenerateClickEvent() => Click?.Invoke(this, EventArgs.Empty);

        internal virtual ToolStripItem ToToolStripItem()
        {
            var t = new ToolStripMenuItem(Caption, Image) { Enabled = Enabled, Visible = Visible, Tag = this };
            t.Click += (s, e) => GenerateClickEvent();
            return t;
        }
    }

    public class DXMenuItemCollection : Collection<DXMenuItem> { }

    /// <summary>A menu item holding sub-items.</summary>
    public class DXSubMenuItem : DXMenuItem
    {
        public DXSubMenuItem() { }
        public DXSubMenuItem(string caption) : base(caption) { }
        public DXMenuItemCollection Items { get; } = new DXMenuItemCollection();

        internal override ToolStripItem ToToolStripItem()
        {
            var t = (ToolStripMenuItem)base.ToToolStripItem();
            AddItems(t.DropDownItems, Items);
            return t;
        }
        internal static void AddItems(ToolStripItemCollection target, DXMenuItemCollection items)
        {
            foreach (var i in items)
            {
                if (i.BeginGroup && target.Count > 0) target.Add(new ToolStripSeparator { Visible = i.Visible });
                target.Add(i.ToToolStripItem());
            }
        }
    }

    /// <summary>A context menu; shown as a ContextMenuStrip built from its items.</summary>
    public class DXPopupMenu : DXSubMenuItem
    {
        public DXPopupMenu() { }

        /// <summary>Shows the menu at a point of a control.</summary>
        internal void ShowPopup(Control control, Point position)
        {
            var strip = new ContextMenuStrip();
            AddItems(strip.Items, Items);
            strip.Closed += (s, e) => { if (control.IsHandleCreated) control.BeginInvoke(new Action(strip.Dispose)); };
            strip.Show(control, position);
        }
    }
}

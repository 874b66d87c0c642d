// Replacement of the DevExpress WinForms suite over System.Windows.Forms (not the vendor's code):
// DevExpress.XtraBars - BarManager with bars, sub-menus and items, built as a MenuStrip (the main
// menu), a StatusStrip (the status bar) or a ToolStrip inside the form's BarDockControls.
using System;
using System.Collections.Generic;
using System.Collections.ObjectModel;
using System.Collections.Specialized;
using System.ComponentModel;
using System.Drawing;
using System.Windows.Forms;
using DevExpress.Utils;

namespace DevExpress.XtraBars
{
    public enum BarDockStyle { None, Left, Top, Right, Bottom, Standalone }
    [Flags] public enum BarCanDockStyle { None = 0, Floating = 1, Left = 2, Top = 4, Right = 8, Bottom = 16, Standalone = 32, All = 63 }
    public enum BarItemVisibility { Always, Never, OnlyInCustomizing, OnlyInRuntime }
    public enum BarItemLinkAlignment { Default, Left, Right }

    /// <summary>A keyboard shortcut of a bar item.</summary>
    public class BarShortcut
    {
        public BarShortcut(Keys key) { Key = key; }
        public Keys Key { get; }
    }

    /// <summary>The looks of an item in its states.</summary>
    public class BarItemAppearances
    {
        /// <summary>
        /// Only Normal is read in this stub (BarItem.ApplyTo, and a change to it refreshes the
        /// links); Hovered, Pressed and Disabled are kept but never applied, whereas DevExpress
        /// draws an item with the appearance of its current state.
        /// </summary>
        public AppearanceObject Normal { get; } = new AppearanceObject();
        public AppearanceObject Hovered { get; } = new AppearanceObject();
        public AppearanceObject Pressed { get; } = new AppearanceObject();
        public AppearanceObject Disabled { get; } = new AppearanceObject();
    }

    public class ItemClickEventArgs : EventArgs
    {
        public ItemClickEventArgs(BarItem item, BarItemLink link) { Item = item; Link = link; }
        public BarItem Item { get; }
        public BarItemLink Link { get; }
    }
    public delegate void ItemClickEventHandler(object sender, ItemClickEventArgs e);

    public class ListItemClickEventArgs : EventArgs
    {
        public ListItemClickEventArgs(BarItem item, int index) { Item = item; Index = index; }
        public BarItem Item { get; }
        /// <summary>Position of the clicked string in Strings.</summary>
        public int Index { get; }
    }
    public delegate void ListItemClickEventHandler(object sender, ListItemClickEventArgs e);

    /// <summary>One place where an item shows (in a bar or a sub-menu).</summary>
    public class BarItemLink
    {
        bool mVisible = true;
        internal BarItemLink(BarItem item, bool beginGroup) { Item = item; BeginGroup = beginGroup; }
        public BarItem Item { get; }
        public bool BeginGroup { get; }
        public bool Visible { get => mVisible; set { mVisible = value; Refresh(); } }
        internal ToolStripItem ToolItem { get; set; }
        internal ToolStripSeparator Separator { get; set; }
        internal bool IsShown => mVisible && Item.Visibility != BarItemVisibility.Never && Item.Visibility != BarItemVisibility.OnlyInCustomizing;
        internal void Refresh()
        {
            if (ToolItem != null) { ToolItem.Visible = IsShown; Item.ApplyTo(ToolItem); }
            if (Separator != null) Separator.Visible = IsShown;
        }
    }

    public class BarItemLinkCollection : ReadOnlyCollection<BarItemLink>
    {
        internal BarItemLinkCollection() : base(new List<BarItemLink>()) { }
        internal void Add(BarItemLink l) => Items.Add(l);
    }

    /// <summary>Designer record of a link: the item and whether a group (separator) starts before it.</summary>
    public class LinkPersistInfo
    {
        public LinkPersistInfo(BarItem item) : this(item, false) { }
        public LinkPersistInfo(BarItem item, bool beginGroup) { Item = item; BeginGroup = beginGroup; }
        public BarItem Item { get; }
        public bool BeginGroup { get; }
    }

    /// <summary>The links of a bar or sub-menu; adding one creates the item's link.</summary>
    public class LinksInfo : Collection<LinkPersistInfo>
    {
        internal readonly List<BarItemLink> Links = new List<BarItemLink>();
        public void AddRange(LinkPersistInfo[] links) { foreach (var l in links) Add(l); }
        protected override void InsertItem(int index, LinkPersistInfo item)
        {
            base.InsertItem(index, item);
            var link = new BarItemLink(item.Item, item.BeginGroup);
            item.Item.Links.Add(link);
            Links.Insert(index, link);
        }
    }

    /// <summary>A command of a bar or menu.</summary>
    [ToolboxItem(false)]
    public abstract class BarItem : Component
    {
        string mCaption = "";
        bool mEnabled = true;
        BarItemVisibility mVisibility;
        Image mGlyph;

        protected BarItem() { ItemAppearance.Normal.Changed += (s, e) => Refresh(); }

        public string Name { get; set; } = "";
        public int Id { get; set; }
        public Guid CategoryGuid { get; set; }
        public string Caption { get => mCaption; set { mCaption = value ?? ""; Refresh(); } }
        public bool Enabled { get => mEnabled; set { mEnabled = value; Refresh(); } }
        public BarItemVisibility Visibility { get => mVisibility; set { mVisibility = value; Refresh(); } }
        public Image Glyph { get => mGlyph; set { mGlyph = value; Refresh(); } }
        public Image LargeGlyph { get; set; }
        /// <summary>
        /// In this stub the shortcut takes effect only on a link shown as a menu item and only when
        /// ToolStripManager.IsValidShortcut accepts the key; links on tool bars or the status bar
        /// get no shortcut, whereas DevExpress's BarManager handles item shortcuts itself.
        /// </summary>
        public BarShortcut ItemShortcut { get; set; }
        public BarItemLinkAlignment Alignment { get; set; }
        public BarItemAppearances ItemAppearance { get; } = new BarItemAppearances();
        public BarItemLinkCollection Links { get; } = new BarItemLinkCollection();
        internal BarManager Manager { get; set; }

        public event ItemClickEventHandler ItemClick;
        internal virtual void OnClick(BarItemLink link) => ItemClick?.Invoke(this, new ItemClickEventArgs(this, link));

        void Refresh() { foreach (var l in Links) l.Refresh(); }

        /// <summary>Puts caption, image, state and font on the tool strip item of a link.</summary>
        internal virtual void ApplyTo(ToolStripItem t)
        {
            t.Text = mCaption;
            t.Enabled = mEnabled;
            t.Image = mGlyph;
            var a = ItemAppearance.Normal;
            if (a.Options.UseFont) t.Font = a.Font;
            if (a.Options.UseForeColor && !a.ForeColor.IsEmpty) t.ForeColor = a.ForeColor;
            if (t is ToolStripMenuItem mi && ItemShortcut != null && ItemShortcut.Key != Keys.None && ToolStripManager.IsValidShortcut(ItemShortcut.Key))
                mi.ShortcutKeys = ItemShortcut.Key;
        }

        /// <summary>Makes the tool strip item shown for a link.</summary>
        internal virtual ToolStripItem CreateToolItem(BarItemLink link, bool inStatusBar)
        {
            ToolStripItem t = inStatusBar ? (ToolStripItem)new ToolStripStatusLabel() : new ToolStripMenuItem();
            t.Click += (s, e) => OnClick(link);
            return t;
        }
    }

    public class BarButtonItem : BarItem { }

    /// <summary>A sub-menu holding the links of LinksPersistInfo.</summary>
    public class BarSubItem : BarItem
    {
        public LinksInfo LinksPersistInfo { get; } = new LinksInfo();

        internal override ToolStripItem CreateToolItem(BarItemLink link, bool inStatusBar)
        {
            var mi = new ToolStripMenuItem();
            BarManager.FillDropDown(mi, LinksPersistInfo.Links);
            return mi;
        }
    }

    /// <summary>A list of strings shown as menu commands in its parent menu; a click raises ListItemClick.</summary>
    public class BarListItem : BarItem
    {
        public StringCollection Strings { get; } = new StringCollection();
        /// <summary>Numbers the commands (&amp;1, &amp;2...).</summary>
        public bool ShowNumbers { get; set; }
        public event ListItemClickEventHandler ListItemClick;

        internal override ToolStripItem CreateToolItem(BarItemLink link, bool inStatusBar) => new ToolStripSeparator { Visible = false };
        internal override void ApplyTo(ToolStripItem t) { }

        /// <summary>The commands to put after the list's place in its menu.</summary>
        internal IEnumerable<ToolStripItem> MakeItems()
        {
            for (int i = 0; i < Strings.Count; i++)
            {
                int index = i;
                var mi = new ToolStripMenuItem((ShowNumbers ? "&" + (i + 1) + " " : "") + Strings[i]) { Enabled = Enabled };
                mi.Click += (s, e) => { ListItemClick?.Invoke(this, new ListItemClickEventArgs(this, index)); };
                yield return mi;
            }
        }
    }

    /// <summary>The open MDI child windows of the manager's form, listed in its parent menu.</summary>
    public class BarMdiChildrenListItem : BarItem
    {
        internal override ToolStripItem CreateToolItem(BarItemLink link, bool inStatusBar) => new ToolStripSeparator { Visible = false };
        internal override void ApplyTo(ToolStripItem t) { }

        internal IEnumerable<ToolStripItem> MakeItems()
        {
            var form = Manager?.Form as Form;
            if (form == null || !form.IsMdiContainer) yield break;
            int n = 0;
            foreach (var child in form.MdiChildren)
            {
                if (!child.Visible) continue;
                var c = child;
                n++;
                var mi = new ToolStripMenuItem("&" + n + " " + c.Text) { Checked = form.ActiveMdiChild == c, Enabled = Enabled };
                mi.Click += (s, e) => c.Activate();
                yield return mi;
            }
        }
    }

    public class BarOptions
    {
        public bool AllowQuickCustomization { get; set; } = true;
        public bool DrawDragBorder { get; set; } = true;
        public bool UseWholeRow { get; set; }
        public bool DisableClose { get; set; }
        public bool DisableCustomization { get; set; }
        public bool DrawSizeGrip { get; set; }
        public bool MultiLine { get; set; }
    }

    /// <summary>A bar (tool bar, main menu or status bar) with links to items.</summary>
    public class Bar
    {
        public Bar() { }
        public string BarName { get; set; } = "";
        public string Text { get; set; } = "";
        /// <summary>
        /// DockCol and DockRow are ignored here: each side's bars stack in the order of Bars,
        /// unlike DevExpress, which places bars by row and column.
        /// </summary>
        public int DockCol { get; set; }
        public int DockRow { get; set; }
        public BarDockStyle DockStyle { get; set; } = BarDockStyle.Top;
        /// <summary>
        /// CanDockStyle is ignored in this stub, as is dragging: bars can neither float nor be
        /// moved by the user, whereas DevExpress lets a bar be dragged to the sides and states this
        /// allows.
        /// </summary>
        public BarCanDockStyle CanDockStyle { get; set; } = BarCanDockStyle.All;
        public BarOptions OptionsBar { get; } = new BarOptions();
        public LinksInfo LinksPersistInfo { get; } = new LinksInfo();
        internal BarManager Manager { get; set; }
        /// <summary>The tool strip showing this bar once the manager has built it.</summary>
        internal ToolStrip Strip { get; set; }
    }

    public class Bars : Collection<Bar>
    {
        readonly BarManager mManager;
        internal Bars(BarManager manager) { mManager = manager; }
        public void AddRange(Bar[] bars) { foreach (var b in bars) Add(b); }
        protected override void InsertItem(int index, Bar item) { base.InsertItem(index, item); item.Manager = mManager; }
    }

    public class BarManagerCategory
    {
        public BarManagerCategory(string name, Guid guid) { Name = name; Guid = guid; }
        public string Name { get; }
        public Guid Guid { get; }
    }

    public class BarManagerCategoryCollection : Collection<BarManagerCategory>
    {
        public void AddRange(BarManagerCategory[] categories) { foreach (var c in categories) Add(c); }
    }

    public class BarItems : Collection<BarItem>
    {
        readonly BarManager mManager;
        internal BarItems(BarManager manager) { mManager = manager; }
        public void AddRange(BarItem[] items) { foreach (var i in items) Add(i); }
        protected override void InsertItem(int index, BarItem item) { base.InsertItem(index, item); item.Manager = mManager; }
    }

    /// <summary>A docked area of the form that holds the bars docked on that side.</summary>
    [ToolboxItem(false)]
    public class BarDockControl : Control
    {
        public BarDockControl() { TabStop = false; }
        internal BarManager Manager { get; set; }
    }

    public class BarDockControls : Collection<BarDockControl>
    {
        readonly BarManager mManager;
        internal BarDockControls(BarManager manager) { mManager = manager; }
        protected override void InsertItem(int index, BarDockControl item) { base.InsertItem(index, item); item.Manager = mManager; }
    }

    /// <summary>Owns the bars and items of a form and builds their tool strips at EndInit.</summary>
    public class BarManager : Component, ISupportInitialize
    {
        Control mForm;
        bool mBuilt;
        int mInit;

        public BarManager()
        {
            Bars = new Bars(this);
            Items = new BarItems(this);
            DockControls = new BarDockControls(this);
        }
        public BarManager(IContainer container) : this() { container?.Add(this); }

        public Bars Bars { get; }
        public BarItems Items { get; }
        public BarDockControls DockControls { get; }
        public BarManagerCategoryCollection Categories { get; } = new BarManagerCategoryCollection();
        public Bar MainMenu { get; set; }
        public Bar StatusBar { get; set; }
        public int MaxItemId { get; set; }
        /// <summary>
        /// Ignored here, as are AllowQuickCustomization and DrawDragBorder: the stub offers no
        /// customization menu or drag handles, unlike DevExpress.
        /// </summary>
        public bool AllowCustomization { get; set; } = true;
        public Control Form
        {
            get => mForm;
            set { mForm = value; if (mInit == 0) Build(); }
        }

        public void BeginInit() => mInit++;
        public void EndInit() { if (mInit > 0 && --mInit == 0) Build(); }

        /// <summary>Makes a tool strip for each bar and puts it in the dock control of its side.</summary>
        void Build()
        {
            // The stub builds the strips once, so bars, items or links added after the build never
            // show, unlike DevExpress, which updates its bars as their links change.
            if (mBuilt || mForm == null || Bars.Count == 0) return;
            mBuilt = true;
            foreach (var bar in Bars)
            {
                bool isStatus = bar == StatusBar;
                ToolStrip strip = bar == MainMenu ? new MenuStrip() : isStatus ? new StatusStrip { SizingGrip = bar.OptionsBar.DrawSizeGrip } : new ToolStrip();
                strip.Text = bar.Text;
                if (bar == MainMenu && bar.OptionsBar.MultiLine) strip.LayoutStyle = ToolStripLayoutStyle.Flow;
                strip.SuspendLayout();
                foreach (var link in bar.LinksPersistInfo.Links)
                {
                    if (link.BeginGroup && strip.Items.Count > 0 && !isStatus)
                        strip.Items.Add(link.Separator = new ToolStripSeparator());
                    var t = link.Item.CreateToolItem(link, isStatus);
                    if (isStatus && link.Item.Alignment == BarItemLinkAlignment.Right)
                        strip.Items.Add(new ToolStripStatusLabel { Spring = true });
                    else if (isStatus && link.BeginGroup && strip.Items.Count > 0)
                        t.Margin = new Padding(12, t.Margin.Top, t.Margin.Right, t.Margin.Bottom);
                    if (link.Item.Alignment == BarItemLinkAlignment.Right) t.Alignment = ToolStripItemAlignment.Right;
                    link.ToolItem = t;
                    link.Refresh();
                    strip.Items.Add(t);
                }
                strip.ResumeLayout();
                bar.Strip = strip;
                Dock(bar, strip);
                if (bar == MainMenu && mForm is Form f && strip is MenuStrip ms) f.MainMenuStrip = ms;
            }
        }

        void Dock(Bar bar, ToolStrip strip)
        {
            DockStyle side = bar.DockStyle == BarDockStyle.Bottom ? DockStyle.Bottom : bar.DockStyle == BarDockStyle.Left ? DockStyle.Left
                           : bar.DockStyle == BarDockStyle.Right ? DockStyle.Right : DockStyle.Top;
            BarDockControl host = null;
            foreach (var d in DockControls) if (d.Dock == side) { host = d; break; }
            if (host == null) { strip.Dock = side; mForm.Controls.Add(strip); return; }
            strip.Dock = side == DockStyle.Bottom ? DockStyle.Bottom : DockStyle.Top;
            host.Controls.Add(strip);
            int h = 0; foreach (Control c in host.Controls) h += c.PreferredSize.Height;
            if (side == DockStyle.Top || side == DockStyle.Bottom) host.Height = h;
            strip.SizeChanged += (s, e) =>
            {
                int hh = 0; foreach (Control c in host.Controls) hh += c.Height;
                if (side == DockStyle.Top || side == DockStyle.Bottom) host.Height = hh;
            };
        }

        /// <summary>Fills a sub-menu's drop-down from its links; lists expand when it opens.</summary>
        internal static void FillDropDown(ToolStripMenuItem menu, List<BarItemLink> links)
        {
            foreach (var link in links)
            {
                if (link.BeginGroup) menu.DropDownItems.Add(link.Separator = new ToolStripSeparator());
                var t = link.Item.CreateToolItem(link, false);
                link.ToolItem = t;
                link.Refresh();
                menu.DropDownItems.Add(t);
            }
            var generated = new List<ToolStripItem>();
            menu.DropDownOpening += (s, e) =>
            {
                foreach (var g in generated) { menu.DropDownItems.Remove(g); g.Dispose(); }
                generated.Clear();
                foreach (var link in links)
                {
                    if (!link.IsShown) continue;
                    IEnumerable<ToolStripItem> made = link.Item is BarListItem li ? li.MakeItems()
                        : link.Item is BarMdiChildrenListItem mdi ? mdi.MakeItems() : null;
                    if (made == null) continue;
                    int at = menu.DropDownItems.IndexOf(link.ToolItem) + 1;
                    foreach (var m in made) { menu.DropDownItems.Insert(at++, m); generated.Add(m); }
                }
            };
        }
    }
}

// Replacement of the DevExpress WinForms suite over System.Windows.Forms (not the vendor's code):
// DevExpress.XtraTab - XtraTabControl over a TabControl, XtraTabPage over a TabPage. A page with
// PageVisible = False leaves the TabControl and comes back at its place when shown again.
using System;
using System.Collections.Generic;
using System.Collections.ObjectModel;
using System.ComponentModel;
using System.Windows.Forms;
using DevExpress.LookAndFeel;
using DevExpress.Utils;

namespace DevExpress.XtraTab
{
    /// <summary>A page about to be selected; Cancel keeps the current one.</summary>
    public class TabPageChangingEventArgs : CancelEventArgs
    {
        public TabPageChangingEventArgs(XtraTabPage page) { Page = page; }
        public XtraTabPage Page { get; }
    }
    public delegate void TabPageChangingEventHandler(object sender, TabPageChangingEventArgs e);

    /// <summary>Looks of a page.</summary>
    public class PageAppearance
    {
        /// <summary>The client area (its BackColor is the page's).</summary>
        public AppearanceObject PageClient { get; } = new AppearanceObject();
    }

    /// <summary>A tab page; PageVisible hides or shows its tab.</summary>
    [ToolboxItem(false)]
    public class XtraTabPage : TabPage
    {
        bool mPageVisible = true;

        public XtraTabPage()
        {
            Appearance.PageClient.Changed += (s, e) =>
            {
                var a = Appearance.PageClient;
                if (a.Options.UseBackColor && !a.BackColor.IsEmpty) { UseVisualStyleBackColor = false; BackColor = a.BackColor; }
                if (a.Options.UseForeColor && !a.ForeColor.IsEmpty) ForeColor = a.ForeColor;
                if (a.Options.UseFont) Font = a.Font;
            };
        }

        public new PageAppearance Appearance { get; } = new PageAppearance();
        internal XtraTabControl Owner { get; set; }

        public bool PageVisible
        {
            get => mPageVisible;
            set { if (mPageVisible == value) return; mPageVisible = value; Owner?.SyncPages(); }
        }
    }

    /// <summary>All pages of a tab control, shown or not, in order.</summary>
    public class XtraTabPageCollection : Collection<XtraTabPage>
    {
        readonly XtraTabControl mOwner;
        internal XtraTabPageCollection(XtraTabControl owner) { mOwner = owner; }
        public void AddRange(XtraTabPage[] pages) { foreach (var p in pages) Items.Add(Attach(p)); mOwner.SyncPages(); }
        XtraTabPage Attach(XtraTabPage p) { p.Owner = mOwner; return p; }
        protected override void InsertItem(int index, XtraTabPage item) { base.InsertItem(index, Attach(item)); mOwner.SyncPages(); }
        protected override void SetItem(int index, XtraTabPage item) { this[index].Owner = null; base.SetItem(index, Attach(item)); mOwner.SyncPages(); }
        protected override void RemoveItem(int index) { this[index].Owner = null; base.RemoveItem(index); mOwner.SyncPages(); }
        protected override void ClearItems() { foreach (var p in this) p.Owner = null; base.ClearItems(); mOwner.SyncPages(); }
    }

    /// <summary>A tab control of XtraTabPages.</summary>
    public class XtraTabControl : TabControl, ISupportInitialize
    {
        readonly XtraTabPageCollection mPages;
        bool mSyncing;
        int mInit;
        XtraTabPage mPendingSelected;

        public XtraTabControl()
        {
            mPages = new XtraTabPageCollection(this);
            Appearance.Changed += (s, e) =>
            {
                if (Appearance.Options.UseFont) Font = Appearance.Font;
                if (Appearance.Options.UseForeColor && !Appearance.ForeColor.IsEmpty) ForeColor = Appearance.ForeColor;
            };
        }

        public new XtraTabPageCollection TabPages => mPages;
        public new AppearanceObject Appearance { get; } = new AppearanceObject();
        /// <summary>
        /// This stub never reads LookAndFeel, so setting a skin or style on it changes nothing on
        /// screen. In DevExpress, LookAndFeel decides how the control is painted.
        /// </summary>
        public UserLookAndFeel LookAndFeel { get; } = new UserLookAndFeel();
        /// <summary>
        /// ShowHeaderFocus is stored but never read in this stub, so the page header's focus frame
        /// follows plain TabControl drawing. In DevExpress, this option turns that frame on or off.
        /// </summary>
        public DefaultBoolean ShowHeaderFocus { get; set; } = DefaultBoolean.Default;

        public event TabPageChangingEventHandler SelectedPageChanging;

        public XtraTabPage SelectedTabPage
        {
            get => SelectedTab as XtraTabPage;
            set
            {
                if (value != null && value.PageVisible && base.TabPages.Contains(value)) SelectedTab = value;
                else mPendingSelected = value;
            }
        }

        /// <summary>Position of the selected page among all pages (hidden ones counted).</summary>
        public int SelectedTabPageIndex
        {
            get => SelectedTabPage == null ? -1 : mPages.IndexOf(SelectedTabPage);
            set { if (value >= 0 && value < mPages.Count) SelectedTabPage = mPages[value]; }
        }

        /// <summary>Puts the visible pages in the TabControl, in collection order.</summary>
        internal void SyncPages()
        {
            if (mInit > 0) return;
            var selected = SelectedTab;
            var shown = new List<XtraTabPage>();
            foreach (var p in mPages) if (p.PageVisible) shown.Add(p);
            bool same = shown.Count == base.TabPages.Count;
            for (int i = 0; same && i < shown.Count; i++) same = base.TabPages[i] == shown[i];
            if (same) { ApplyPendingSelection(); return; }
            mSyncing = true;
            try
            {
                SuspendLayout();
                for (int i = base.TabPages.Count - 1; i >= 0; i--)
                    if (!(base.TabPages[i] is XtraTabPage xp) || !shown.Contains(xp)) base.TabPages.RemoveAt(i);
                for (int i = 0; i < shown.Count; i++)
                {
                    if (i < base.TabPages.Count && base.TabPages[i] == shown[i]) continue;
                    if (base.TabPages.Contains(shown[i])) base.TabPages.Remove(shown[i]);
                    base.TabPages.Insert(i, shown[i]);
                }
                ResumeLayout();
            }
            finally { mSyncing = false; }
            if (selected != null && base.TabPages.Contains(selected) && SelectedTab != selected) SelectedTab = selected;
            ApplyPendingSelection();
        }

        void ApplyPendingSelection()
        {
            var p = mPendingSelected;
            if (p != null && base.TabPages.Contains(p)) { mPendingSelected = null; SelectedTab = p; }
        }

        protected override void OnSelecting(TabControlCancelEventArgs e)
        {
            base.OnSelecting(e);
            if (mSyncing || e.Cancel || e.Action != TabControlAction.Selecting) return;
            var args = new TabPageChangingEventArgs(e.TabPage as XtraTabPage);
            SelectedPageChanging?.Invoke(this, args);
            e.Cancel = args.Cancel;
        }

        public void BeginInit() => mInit++;
        public void EndInit() { if (mInit > 0 && --mInit == 0) SyncPages(); }
    }
}

// Replacement of the DevExpress WinForms suite over System.Windows.Forms (not the vendor's code):
// DevExpress.XtraEditors - CheckEdit (a CheckBox), RadioGroup (RadioButtons), PictureEdit
// (a PictureBox), ZoomTrackBarControl (a TrackBar) and CheckedListBoxControl (a CheckedListBox).
using System;
using System.Collections.Generic;
using System.ComponentModel;
using System.Drawing;
using System.Windows.Forms;
using DevExpress.Utils;
using DevExpress.XtraEditors.Controls;
using DevExpress.XtraEditors.Repository;

namespace DevExpress.XtraEditors
{
    /// <summary>A check box; EditValue is a Boolean (null when indeterminate).</summary>
    public class CheckEdit : BaseEdit
    {
        readonly CheckBox mBox;
        bool mUpdating;

        public CheckEdit()
        {
            SetStyle(ControlStyles.SupportsTransparentBackColor, true);
            mBox = new CheckBox { AutoSize = false, TextAlign = ContentAlignment.MiddleLeft, AutoCheck = true };
            mBox.CheckStateChanged += Box_CheckStateChanged;
            SetInnerControl(mBox);
            base.EditValue = false;
        }

        private protected override RepositoryItem CreateRepositoryItem() => new RepositoryItemCheckEdit();
        [DesignerSerializationVisibility(DesignerSerializationVisibility.Content)]
        public new RepositoryItemCheckEdit Properties => (RepositoryItemCheckEdit)base.Properties;

        public event EventHandler CheckedChanged;
        public event EventHandler CheckStateChanged;

        void Box_CheckStateChanged(object sender, EventArgs e)
        {
            if (mUpdating) return;
            SetState(mBox.CheckState);
        }

        void SetState(CheckState s)
        {
            bool oldChecked = Checked; var oldState = CheckState;
            object v = s == CheckState.Checked ? true : s == CheckState.Unchecked ? (object)false : null;
            if (!SetEditValueCore(v)) { UpdateDisplay(); return; }
            if (CheckState != oldState) CheckStateChanged?.Invoke(this, EventArgs.Empty);
            if (Checked != oldChecked) CheckedChanged?.Invoke(this, EventArgs.Empty);
        }

        public override object EditValue
        {
            get => base.EditValue;
            set
            {
                bool oldChecked = Checked; var oldState = CheckState;
                if (value is DBNull) value = null;
                if (value != null && !(value is bool)) value = Convert.ToBoolean(value);
                if (!SetEditValueCore(value)) return;
                if (CheckState != oldState) CheckStateChanged?.Invoke(this, EventArgs.Empty);
                if (Checked != oldChecked) CheckedChanged?.Invoke(this, EventArgs.Empty);
            }
        }

        public bool Checked
        {
            get => base.EditValue is bool b && b;
            set => EditValue = value;
        }

        public CheckState CheckState
        {
            get => base.EditValue is bool b ? (b ? CheckState.Checked : CheckState.Unchecked) : CheckState.Indeterminate;
            set => SetState(value);
        }

        private protected override void UpdateDisplay()
        {
            mUpdating = true;
            try { mBox.CheckState = CheckState; } finally { mUpdating = false; }
        }

        internal override void OnPropertiesChanged()
        {
            var rp = Properties;
            mBox.Text = rp.Caption;
            mBox.AutoSize = rp.AutoWidth;
            if (rp.AutoWidth) { mBox.Dock = DockStyle.None; Width = mBox.PreferredSize.Width; mBox.Dock = DockStyle.Fill; }
            var t = rp.Appearance.TextOptions;
            if (t.HAlignment != HorzAlignment.Default || t.VAlignment != VertAlignment.Default)
                mBox.TextAlign = t.ToContentAlignment();
            base.OnPropertiesChanged();
        }

        /// <summary>The caption (Properties.Caption).</summary>
        public override string Text
        {
            get => Properties.Caption;
            set { Properties.Caption = value; base.Text = value; }
        }
    }

    /// <summary>A group of radio buttons from Properties.Items; EditValue is the chosen item's value.</summary>
    public class RadioGroup : BaseEdit
    {
        readonly TableLayoutPanel mPanel;
        readonly List<RadioButton> mButtons = new List<RadioButton>();
        bool mUpdating;

        public RadioGroup()
        {
            mPanel = new TableLayoutPanel { Margin = Padding.Empty, Padding = new Padding(2) };
            SetInnerControl(mPanel);
        }

        private protected override RepositoryItem CreateRepositoryItem() => new RepositoryItemRadioGroup();
        [DesignerSerializationVisibility(DesignerSerializationVisibility.Content)]
        public new RepositoryItemRadioGroup Properties => (RepositoryItemRadioGroup)base.Properties;

        public event EventHandler SelectedIndexChanged;

        public int SelectedIndex
        {
            get => Properties.Items.GetItemIndexByValue(EditValue);
            set => EditValue = value >= 0 && value < Properties.Items.Count ? Properties.Items[value].Value : null;
        }

        private protected override void OnEditValueChanged()
        {
            base.OnEditValueChanged();
            SelectedIndexChanged?.Invoke(this, EventArgs.Empty);
        }

        internal override void OnPropertiesChanged()
        {
            RebuildButtons();
            base.OnPropertiesChanged();
        }

        void RebuildButtons()
        {
            if (mPanel == null) return;
            mPanel.SuspendLayout();
            foreach (var b in mButtons) b.Dispose();
            mButtons.Clear();
            mPanel.Controls.Clear();
            var items = Properties.Items;
            mPanel.ColumnStyles.Clear(); mPanel.RowStyles.Clear();
            mPanel.RowCount = 1; mPanel.ColumnCount = Math.Max(1, items.Count);
            mPanel.RowStyles.Add(new RowStyle(SizeType.Percent, 100));
            for (int i = 0; i < items.Count; i++)
            {
                mPanel.ColumnStyles.Add(new ColumnStyle(SizeType.Percent, 100f / items.Count));
                var rb = new RadioButton { Text = items[i].Description, Tag = i, Enabled = items[i].Enabled, Dock = DockStyle.Fill, AutoSize = false, TabStop = TabStop };
                rb.CheckedChanged += Radio_CheckedChanged;
                HookChild(rb);
                mButtons.Add(rb);
                mPanel.Controls.Add(rb, i, 0);
            }
            mPanel.ResumeLayout();
        }

        void Radio_CheckedChanged(object sender, EventArgs e)
        {
            var rb = (RadioButton)sender;
            if (mUpdating || !rb.Checked) return;
            EditValue = Properties.Items[(int)rb.Tag].Value;
        }

        private protected override void UpdateDisplay()
        {
            int sel = SelectedIndex;
            mUpdating = true;
            try { for (int i = 0; i < mButtons.Count; i++) mButtons[i].Checked = i == sel; }
            finally { mUpdating = false; }
        }

        protected override void OnGotFocus(EventArgs e)
        {
            int sel = Math.Max(0, SelectedIndex);
            if (sel < mButtons.Count) mButtons[sel].Focus();
            else base.OnGotFocus(e);
        }
    }

    /// <summary>Shows an image; EditValue is the Image (or its bytes).</summary>
    public class PictureEdit : BaseEdit
    {
        readonly PictureBox mPicture;

        public PictureEdit()
        {
            mPicture = new PictureBox { SizeMode = PictureBoxSizeMode.Zoom };
            SetInnerControl(mPicture);
        }

        private protected override RepositoryItem CreateRepositoryItem() => new RepositoryItemPictureEdit();
        [DesignerSerializationVisibility(DesignerSerializationVisibility.Content)]
        public new RepositoryItemPictureEdit Properties => (RepositoryItemPictureEdit)base.Properties;

        public Image Image
        {
            get => EditValue as Image;
            set => EditValue = value;
        }

        private protected override void UpdateDisplay()
        {
            var v = EditValue;
            if (v is byte[] bytes && bytes.Length > 0)
            {
                try { using (var ms = new System.IO.MemoryStream(bytes)) mPicture.Image = new Bitmap(ms); }
                catch (ArgumentException) { mPicture.Image = null; }
            }
            else mPicture.Image = v as Image;
        }

        internal override void OnPropertiesChanged()
        {
            mPicture.BorderStyle = Properties.BorderStyle == BorderStyles.NoBorder ? System.Windows.Forms.BorderStyle.None
                : Properties.BorderStyle == BorderStyles.Style3D ? System.Windows.Forms.BorderStyle.Fixed3D : System.Windows.Forms.BorderStyle.FixedSingle;
            base.OnPropertiesChanged();
        }
    }

    /// <summary>A track bar from 0 to twice Properties.Middle; EditValue and Value are the position.</summary>
    public class ZoomTrackBarControl : BaseEdit, ISupportInitialize
    {
        readonly TrackBar mTrack;
        bool mUpdating;

        public ZoomTrackBarControl()
        {
            SetStyle(ControlStyles.SupportsTransparentBackColor, true);
            mTrack = new TrackBar { TickStyle = TickStyle.None, AutoSize = false, Minimum = 0, Maximum = 10, Value = 5 };
            mTrack.ValueChanged += (s, e) => { if (!mUpdating) { EditValue = mTrack.Value; } };
            SetInnerControl(mTrack);
        }

        private protected override RepositoryItem CreateRepositoryItem() => new RepositoryItemZoomTrackBar();
        [DesignerSerializationVisibility(DesignerSerializationVisibility.Content)]
        public new RepositoryItemZoomTrackBar Properties => (RepositoryItemZoomTrackBar)base.Properties;

        public int Value
        {
            get => EditValue == null || EditValue is DBNull ? Properties.Middle : Convert.ToInt32(EditValue);
            set => EditValue = value;
        }

        private protected override void UpdateDisplay()
        {
            mUpdating = true;
            try { mTrack.Value = Math.Max(mTrack.Minimum, Math.Min(mTrack.Maximum, Value)); }
            finally { mUpdating = false; }
        }

        internal override void OnPropertiesChanged()
        {
            mUpdating = true;
            // Here the track bar always spans 0 to twice Properties.Middle, with a floor of 1, so
            // Middle 5 gives 0 to 10. The DevExpress control instead takes its range from the
            // Properties.Minimum and Properties.Maximum of its track bar repository item.
            try { mTrack.Maximum = Math.Max(1, Properties.Middle * 2); } finally { mUpdating = false; }
            base.OnPropertiesChanged();
        }

        /// <summary>
        /// BeginInit has an empty body in this stub, so nothing is held back while a designer sets
        /// properties, and EndInit only reapplies Properties. DevExpress editors defer property
        /// updates between BeginInit and EndInit.
        /// </summary>
        public void BeginInit() { }
        public void EndInit() => OnPropertiesChanged();
    }

    public enum SortOrder { None, Ascending, Descending }

    /// <summary>A checked list of CheckedListBoxItems over a CheckedListBox.</summary>
    public class CheckedListBoxControl : CheckedListBox, ISupportInitialize
    {
        readonly CheckedListBoxItemCollection mItems = new CheckedListBoxItemCollection();
        bool mSyncing;

        public CheckedListBoxControl()
        {
            mItems.Changed += (s, e) => { if (!mSyncing) Rebuild(); };
            IntegralHeight = false;
        }

        public new CheckedListBoxItemCollection Items => mItems;
        /// <summary>Clicks cycle unchecked, checked, grayed.</summary>
        public bool AllowGrayed { get; set; }
        public new SortOrder SortOrder { get; set; }
        public int ItemCount => mItems.Count;
        public int CheckedItemsCount { get { int n = 0; foreach (var i in mItems) if (i.CheckState == CheckState.Checked) n++; return n; } }
        /// <summary>The values of the checked items.</summary>
        public new List<object> CheckedItems { get { var l = new List<object>(); foreach (var i in mItems) if (i.CheckState == CheckState.Checked) l.Add(i.Value); return l; } }

        public void CheckAll() => SetAll(CheckState.Checked);
        public void UnCheckAll() => SetAll(CheckState.Unchecked);
        void SetAll(CheckState s) { foreach (var i in mItems) i.CheckState = s; }

        void Rebuild()
        {
            mSyncing = true;
            try
            {
                var list = new List<CheckedListBoxItem>(mItems);
                if (SortOrder == SortOrder.Ascending) list.Sort((a, b) => string.Compare(a.ToString(), b.ToString(), StringComparison.CurrentCulture));
                else if (SortOrder == SortOrder.Descending) list.Sort((a, b) => string.Compare(b.ToString(), a.ToString(), StringComparison.CurrentCulture));
                int sel = SelectedIndex;
                BeginUpdate();
                base.Items.Clear();
                foreach (var i in list) base.Items.Add(i, i.CheckState);
                EndUpdate();
                if (sel < base.Items.Count) SelectedIndex = sel;
            }
            finally { mSyncing = false; }
        }

        protected override void OnItemCheck(ItemCheckEventArgs ice)
        {
            if (mSyncing) { base.OnItemCheck(ice); return; }
            if (AllowGrayed)
            {
                if (ice.CurrentValue == CheckState.Checked) ice.NewValue = CheckState.Indeterminate;
                else if (ice.CurrentValue == CheckState.Indeterminate) ice.NewValue = CheckState.Unchecked;
            }
            base.OnItemCheck(ice);
            var item = (CheckedListBoxItem)base.Items[ice.Index];
            mSyncing = true;
            try { item.CheckState = ice.NewValue; } finally { mSyncing = false; }
        }

        public void BeginInit() { }
        public void EndInit() => Rebuild();
    }
}

namespace DevExpress.XtraEditors
{
    public enum FormatCondition { None, Equal, NotEqual, Between, NotBetween, Less, Greater, GreaterOrEqual, LessOrEqual, Expression }

    /// <summary>A format rule met when a cell value compares with Value1 (and Value2) as Condition says;
    /// PredefinedName names the look given ("Bold Text"...).</summary>
    public class FormatConditionRuleValue
    {
        public FormatCondition Condition { get; set; }
        public object Value1 { get; set; }
        public object Value2 { get; set; }
        public string PredefinedName { get; set; } = "";
    }
}

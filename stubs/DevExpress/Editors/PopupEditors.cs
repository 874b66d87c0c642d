// Replacement of the DevExpress WinForms suite over System.Windows.Forms (not the vendor's code):
// DevExpress.XtraEditors - the drop-down editors: LookUpEdit (rows of a data source in a ListView),
// ComboBoxEdit and FontEdit (a ListBox), CheckedComboBoxEdit (a CheckedListBox), DateEdit
// (a MonthCalendar) and ColorEdit (the system colour dialog).
using System;
using System.Collections;
using System.Collections.Generic;
using System.ComponentModel;
using System.Drawing;
using System.Globalization;
using System.Windows.Forms;
using DevExpress.Utils;
using DevExpress.XtraEditors.Controls;
using DevExpress.XtraEditors.Repository;

namespace DevExpress.XtraEditors
{
    /// <summary>Picks one row of Properties.DataSource; EditValue is the row's ValueMember field.</summary>
    public class LookUpEdit : PopupBaseEdit
    {
        bool mTyping;

        public LookUpEdit()
        {
            Properties.ListChanged += (s, e) => OnListChanged(e);
        }

        private protected override RepositoryItem CreateRepositoryItem() => new RepositoryItemLookUpEdit();
        [DesignerSerializationVisibility(DesignerSerializationVisibility.Content)]
        public new RepositoryItemLookUpEdit Properties => (RepositoryItemLookUpEdit)base.Properties;

        /// <summary>Raised when the rows of the data source change.</summary>
        public event ListChangedEventHandler ListChanged;
        private protected virtual void OnListChanged(ListChangedEventArgs e) => ListChanged?.Invoke(this, e);

        /// <summary>The data source row of the current value, or null.</summary>
        public object GetSelectedDataRow()
        {
            int i = Properties.GetIndexByKeyValue(EditValue);
            return i < 0 ? null : Properties.GetList()[i];
        }

        private protected override void UpdateDisplay()
        {
            if (mTyping) return;
            base.UpdateDisplay();
        }

        /// <summary>Typing selects the first row whose display text starts with the text.</summary>
        private protected override void ParseTextToValue(string text)
        {
            var list = Properties.GetList();
            if (list == null || Properties.SearchMode == SearchMode.OnlyInPopup) return;
            if (text == "") { SetValueTyping(null); return; }
            for (int i = 0; i < list.Count; i++)
            {
                string d = Convert.ToString(Properties.GetFieldValue(list[i], Properties.DisplayMember));
                if (d.StartsWith(text, StringComparison.CurrentCultureIgnoreCase))
                {
                    SetValueTyping(Properties.GetFieldValue(list[i], Properties.ValueMember));
                    if (d.Length > text.Length && TextBox.Focused)
                    {
                        BeginInvokeSafe(() =>
                        {
                            int start = TextBox.SelectionStart;
                            TextBox.Text = d; // raises TextChanged with the same row
                            TextBox.Select(Math.Min(start, d.Length), Math.Max(0, d.Length - start));
                        });
                    }
                    return;
                }
            }
        }

        /// <summary>The display text; setting it selects the row showing that text (none when no row does).</summary>
        public override string Text
        {
            get => base.Text;
            set
            {
                var list = Properties.GetList();
                object v = null;
                if (list != null && !string.IsNullOrEmpty(value))
                    foreach (var row in list)
                        if (string.Equals(Convert.ToString(Properties.GetFieldValue(row, Properties.DisplayMember)), value, StringComparison.CurrentCultureIgnoreCase))
                        { v = Properties.GetFieldValue(row, Properties.ValueMember); break; }
                EditValue = v;
            }
        }

        void SetValueTyping(object v)
        {
            mTyping = true;
            try { EditValue = v; } finally { mTyping = false; }
        }

        void BeginInvokeSafe(Action a)
        {
            if (IsHandleCreated) BeginInvoke(a); else a();
        }

        private protected override Control CreatePopupControl()
        {
            var lv = new ListView
            {
                View = View.Details,
                FullRowSelect = true,
                MultiSelect = false,
                HideSelection = false,
                BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle,
            };
            lv.ItemActivate += (s, e) => PickFromList(lv);
            lv.MouseClick += (s, e) => PickFromList(lv);
            lv.KeyDown += (s, e) =>
            {
                if (e.KeyCode == Keys.Enter) { PickFromList(lv); e.Handled = true; }
                else if (e.KeyCode == Keys.Escape) { ClosePopup(); e.Handled = true; }
            };
            // With no value no row is current: the first Down or Up makes the first row current (Mono's own moved on from it).
            lv.PreviewKeyDown += (s, e) =>
            {
                if ((e.KeyCode == Keys.Down || e.KeyCode == Keys.Up) && lv.SelectedIndices.Count == 0 && lv.Items.Count > 0)
                { lv.Items[0].Selected = lv.Items[0].Focused = true; e.IsInputKey = true; }
            };
            // When the list's width changes (the program widens it as it opens), its columns share it anew.
            lv.SizeChanged += (s, e) => FitColumns(lv);
            return lv;
        }

        /// <summary>Shares the list's width among its columns in the proportion of their set widths (Tag).</summary>
        static void FitColumns(ListView lv)
        {
            int total = 0;
            foreach (ColumnHeader h in lv.Columns) total += (int)h.Tag;
            foreach (ColumnHeader h in lv.Columns) h.Width = Math.Max(20, Math.Max(lv.Width - 20, 40) * (int)h.Tag / total);
        }

        void PickFromList(ListView lv)
        {
            if (lv.SelectedItems.Count == 0) return;
            object row = lv.SelectedItems[0].Tag;
            ClosePopup();
            EditValue = Properties.GetFieldValue(row, Properties.ValueMember);
        }

        private protected override void PreparePopup(Control content)
        {
            var lv = (ListView)content;
            var rp = Properties;
            lv.BeginUpdate();
            lv.Items.Clear(); lv.Columns.Clear();
            lv.HeaderStyle = rp.ShowHeader ? ColumnHeaderStyle.Nonclickable : ColumnHeaderStyle.None;
            var cols = new List<LookUpColumnInfo>();
            foreach (var c in rp.Columns) if (c.Visible) cols.Add(c);
            if (cols.Count == 0) cols.Add(new LookUpColumnInfo(rp.DisplayMember, Math.Max(Width - 4, 40)));
            foreach (var c in cols)
            {
                var h = lv.Columns.Add(c.Caption ?? c.FieldName);
                h.Tag = Math.Max(c.Width, 1);
                h.TextAlign = c.Alignment == HorzAlignment.Far ? HorizontalAlignment.Right : c.Alignment == HorzAlignment.Center ? HorizontalAlignment.Center : HorizontalAlignment.Left;
            }
            FitColumns(lv);
            var list = rp.GetList();
            int sel = rp.GetIndexByKeyValue(EditValue);
            if (list != null)
                for (int i = 0; i < list.Count; i++)
                {
                    object row = list[i];
                    var item = new ListViewItem(CellText(row, cols[0])) { Tag = row };
                    for (int c = 1; c < cols.Count; c++) item.SubItems.Add(CellText(row, cols[c]));
                    lv.Items.Add(item);
                    if (i == sel) { item.Selected = true; item.Focused = true; }
                }
            lv.EndUpdate();
            if (sel >= 0 && sel < lv.Items.Count) lv.EnsureVisible(sel);
        }

        string CellText(object row, LookUpColumnInfo c)
        {
            object v = Properties.GetFieldValue(row, c.FieldName);
            if (v == null || v is DBNull) return "";
            if (c.FormatType != FormatType.None && !string.IsNullOrEmpty(c.FormatString))
                return new FormatInfo { FormatType = c.FormatType, FormatString = c.FormatString }.GetDisplayText(v);
            return Convert.ToString(v);
        }

        private protected override Size GetPopupSize(Control content)
        {
            var lv = (ListView)content;
            var rp = Properties;
            int rowH = Math.Max(lv.Font.Height + 4, 16);
            int rows = rp.DropDownRows > 0 ? rp.DropDownRows : 7;
            if (rp.UseDropDownRowsAsMaxCount) rows = Math.Max(1, Math.Min(rows, lv.Items.Count));
            int h = rows * rowH + (rp.ShowHeader ? rowH + 4 : 0) + 6;
            int w = rp.PopupWidth > 0 ? rp.PopupWidth : Width;
            return new Size(w, h);
        }
    }

    /// <summary>Text with a list of Properties.Items; EditValue is the chosen item or the typed text.</summary>
    public class ComboBoxEdit : PopupBaseEdit
    {
        private protected override RepositoryItem CreateRepositoryItem() => new RepositoryItemComboBox();
        [DesignerSerializationVisibility(DesignerSerializationVisibility.Content)]
        public new RepositoryItemComboBox Properties => (RepositoryItemComboBox)base.Properties;

        public event EventHandler SelectedValueChanged;
        public event EventHandler SelectedIndexChanged;

        public int SelectedIndex
        {
            get => Properties.Items.IndexOf(EditValue);
            set => EditValue = value >= 0 && value < Properties.Items.Count ? Properties.Items[value] : null;
        }
        public object SelectedItem { get => SelectedIndex >= 0 ? EditValue : null; set => EditValue = value; }

        /// <summary>
        /// Both events fire here on every value change, even when the index stays the same, such as
        /// typed text that matches no item; in DevExpress, SelectedIndexChanged fires only when the
        /// selected index changes.
        /// </summary>
        private protected override void OnEditValueChanged()
        {
            base.OnEditValueChanged();
            SelectedIndexChanged?.Invoke(this, EventArgs.Empty);
            SelectedValueChanged?.Invoke(this, EventArgs.Empty);
        }

        private protected override Control CreatePopupControl()
        {
            var lb = new ListBox { BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle, IntegralHeight = false };
            lb.MouseClick += (s, e) => Pick(lb);
            lb.KeyDown += (s, e) =>
            {
                if (e.KeyCode == Keys.Enter) { Pick(lb); e.Handled = true; }
                else if (e.KeyCode == Keys.Escape) { ClosePopup(); e.Handled = true; }
            };
            return lb;
        }

        void Pick(ListBox lb)
        {
            if (lb.SelectedIndex < 0) return;
            object item = lb.SelectedItem;
            ClosePopup();
            EditValue = item;
        }

        private protected override void PreparePopup(Control content)
        {
            var lb = (ListBox)content;
            lb.BeginUpdate();
            lb.Items.Clear();
            foreach (var i in Properties.Items) lb.Items.Add(i);
            lb.EndUpdate();
            int sel = Properties.Items.IndexOf(EditValue);
            if (sel < 0 && EditValue != null)
                for (int i = 0; i < Properties.Items.Count; i++)
                    if (Convert.ToString(Properties.Items[i]) == Convert.ToString(EditValue)) { sel = i; break; }
            lb.SelectedIndex = sel;
        }

        private protected override Size GetPopupSize(Control content)
        {
            var lb = (ListBox)content;
            int rows = Math.Max(1, Math.Min(Properties.DropDownRows > 0 ? Properties.DropDownRows : 7, Math.Max(1, lb.Items.Count)));
            return new Size(Width, rows * lb.ItemHeight + 6);
        }
    }

    /// <summary>A combo box listing the installed font names; EditValue is the name.</summary>
    public class FontEdit : ComboBoxEdit
    {
        private protected override RepositoryItem CreateRepositoryItem() => new RepositoryItemFontEdit();
        [DesignerSerializationVisibility(DesignerSerializationVisibility.Content)]
        public new RepositoryItemFontEdit Properties => (RepositoryItemFontEdit)base.Properties;

        private protected override void PreparePopup(Control content)
        {
            if (Properties.Items.Count == 0)
            {
                var names = new List<object>();
                foreach (var f in FontFamily.Families) names.Add(f.Name);
                Properties.Items.AddRange(names.ToArray());
            }
            base.PreparePopup(content);
        }
    }

    /// <summary>A list of check boxes in a drop-down; EditValue joins the checked values with ", ".</summary>
    public class CheckedComboBoxEdit : PopupBaseEdit
    {
        bool mSyncing;

        public CheckedComboBoxEdit()
        {
            Properties.Items.Changed += (s, e) => { if (!mSyncing) ValueFromItems(); };
        }

        private protected override RepositoryItem CreateRepositoryItem() => new RepositoryItemCheckedComboBoxEdit();
        [DesignerSerializationVisibility(DesignerSerializationVisibility.Content)]
        public new RepositoryItemCheckedComboBoxEdit Properties => (RepositoryItemCheckedComboBoxEdit)base.Properties;

        private protected override bool IsTextReadOnly => true;

        /// <summary>Checks every item.</summary>
        public void CheckAll()
        {
            mSyncing = true;
            try { foreach (var i in Properties.Items) i.CheckState = CheckState.Checked; }
            finally { mSyncing = false; }
            ValueFromItems();
        }

        /// <summary>Sets the value and checks the items it names.</summary>
        public void SetEditValue(object value)
        {
            EditValue = value;
        }

        void ValueFromItems()
        {
            var vals = new List<string>();
            foreach (var i in Properties.Items) if (i.CheckState == CheckState.Checked) vals.Add(Convert.ToString(i.Value));
            object v = vals.Count == 0 ? null : string.Join(Properties.SeparatorChar + " ", vals);
            mSyncing = true;
            try { EditValue = v; } finally { mSyncing = false; }
        }

        void ItemsFromValue()
        {
            var set = new HashSet<string>();
            if (EditValue != null && !(EditValue is DBNull))
                foreach (var p in Convert.ToString(EditValue).Split(Properties.SeparatorChar)) set.Add(p.Trim());
            mSyncing = true;
            try
            {
                foreach (var i in Properties.Items)
                    i.CheckState = set.Contains(Convert.ToString(i.Value)) ? CheckState.Checked : CheckState.Unchecked;
            }
            finally { mSyncing = false; }
        }

        private protected override void OnEditValueChanged()
        {
            if (!mSyncing) ItemsFromValue();
            base.OnEditValueChanged();
        }

        private protected override Control CreatePopupControl()
        {
            var cl = new CheckedListBox { CheckOnClick = true, BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle, IntegralHeight = false };
            cl.ItemCheck += (s, e) =>
            {
                if (mSyncing) return;
                var item = (CheckedListBoxItem)cl.Items[e.Index];
                mSyncing = true;
                try { item.CheckState = e.NewValue; } finally { mSyncing = false; }
                ValueFromItems();
            };
            cl.KeyDown += (s, e) => { if (e.KeyCode == Keys.Escape || e.KeyCode == Keys.Enter) { ClosePopup(); e.Handled = true; } };
            return cl;
        }

        private protected override void PreparePopup(Control content)
        {
            var cl = (CheckedListBox)content;
            mSyncing = true;
            try
            {
                cl.BeginUpdate();
                cl.Items.Clear();
                foreach (var i in Properties.Items) cl.Items.Add(i, i.CheckState);
                cl.EndUpdate();
            }
            finally { mSyncing = false; }
        }

        private protected override Size GetPopupSize(Control content)
        {
            var cl = (CheckedListBox)content;
            int rows = Math.Max(1, Math.Min(Properties.DropDownRows > 0 ? Properties.DropDownRows : 7, Math.Max(1, cl.Items.Count)));
            return new Size(Width, rows * cl.ItemHeight + 8);
        }
    }

    /// <summary>A date editor: typed text or a MonthCalendar drop-down; EditValue is a DateTime or null.</summary>
    public class DateEdit : PopupBaseEdit
    {
        private protected override RepositoryItem CreateRepositoryItem() => new RepositoryItemDateEdit();
        [DesignerSerializationVisibility(DesignerSerializationVisibility.Content)]
        public new RepositoryItemDateEdit Properties => (RepositoryItemDateEdit)base.Properties;

        public DateEdit()
        {
            TextBox.KeyDown += (s, e) => { if (e.KeyCode == Keys.Enter) CommitTypedText(); };
            TextBox.KeyPress += (s, e) => { if (mAllSelected && !char.IsControl(e.KeyChar)) TextBox.SelectAll(); };
        }

        bool mAllSelected;

        /// <summary>A key typed over the whole highlighted date replaces all of it, as in a text box, though a PreviewKeyDown handler narrows the selection to a part.</summary>
        protected override void OnPreviewKeyDown(PreviewKeyDownEventArgs e)
        {
            mAllSelected = TextBox.SelectionLength > 0 && TextBox.SelectionLength == TextBox.TextLength;
            base.OnPreviewKeyDown(e);
        }

        private protected override void OnEditorLeave() => CommitTypedText();

        /// <summary>The date held; DateTime.MinValue when none.</summary>
        public DateTime DateTime
        {
            get => EditValue is DateTime d ? d : DateTime.MinValue;
            set => EditValue = value;
        }

        public override object EditValue
        {
            get => base.EditValue;
            set
            {
                if (value is string s)
                    value = DateTime.TryParse(s, CultureInfo.CurrentCulture, DateTimeStyles.None, out var d) ? (object)d : null;
                base.EditValue = value;
            }
        }

        /// <summary>While typing, the value waits until the editor is left or Enter is pressed.</summary>
        private protected override void ParseTextToValue(string text) { }

        void CommitTypedText()
        {
            string t = TextBox.Text.Trim();
            if (t == "")
            {
                if (Properties.AllowNullInput != DefaultBoolean.False) EditValue = null;
            }
            else if (DateTime.TryParse(t, CultureInfo.CurrentCulture, DateTimeStyles.None, out var d))
            {
                if (Properties.MaxValue > Properties.MinValue && d < Properties.MinValue) d = Properties.MinValue;
                if (Properties.MaxValue > Properties.MinValue && d > Properties.MaxValue) d = Properties.MaxValue;
                EditValue = d;
            }
            UpdateDisplay();
        }

        private protected override Control CreatePopupControl()
        {
            var panel = new Panel { BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle };
            var cal = new MonthCalendar { MaxSelectionCount = 1, Location = new Point(0, 0) };
            var clear = new Button { Text = "Clear", Height = 22, Dock = DockStyle.Bottom, TabStop = false };
            cal.DateSelected += (s, e) => { ClosePopup(); EditValue = e.Start.Date; };
            cal.KeyDown += (s, e) =>
            {
                if (e.KeyCode == Keys.Enter) { ClosePopup(); EditValue = cal.SelectionStart.Date; e.Handled = true; }
                else if (e.KeyCode == Keys.Escape) { ClosePopup(); e.Handled = true; }
            };
            clear.Click += (s, e) => { ClosePopup(); EditValue = null; };
            panel.Controls.Add(cal);
            panel.Controls.Add(clear);
            return panel;
        }

        private protected override void PreparePopup(Control content)
        {
            var cal = (MonthCalendar)content.Controls[0];
            var clear = content.Controls[1];
            cal.ShowToday = Properties.ShowToday;
            if (Properties.MinValue > cal.MinDate) cal.MinDate = Properties.MinValue;
            if (Properties.MaxValue < cal.MaxDate && Properties.MaxValue > Properties.MinValue) cal.MaxDate = Properties.MaxValue;
            var d = EditValue is DateTime x ? x : DateTime.Today;
            if (d >= cal.MinDate && d <= cal.MaxDate) cal.SetDate(d);
            clear.Visible = Properties.ShowClear && Properties.AllowNullInput != DefaultBoolean.False;
        }

        private protected override Size GetPopupSize(Control content)
        {
            var cal = (MonthCalendar)content.Controls[0];
            var clear = content.Controls[1];
            var s = cal.Size;
            return new Size(s.Width + 4, s.Height + (clear.Visible ? clear.Height : 0) + 4);
        }
    }

    /// <summary>A colour editor: the drop-down button opens the colour dialog; EditValue is a Color.</summary>
    public class ColorEdit : PopupBaseEdit
    {
        private protected override RepositoryItem CreateRepositoryItem() => new RepositoryItemColorEdit();
        [DesignerSerializationVisibility(DesignerSerializationVisibility.Content)]
        public new RepositoryItemColorEdit Properties => (RepositoryItemColorEdit)base.Properties;

        private protected override bool IsTextReadOnly => true;

        public Color Color
        {
            get => EditValue is Color c ? c : Color.Empty;
            set => EditValue = value;
        }

        protected override string GetDisplayText()
        {
            if (!(EditValue is Color c) || c.IsEmpty) return "";
            return c.IsNamedColor ? c.Name : c.R + ", " + c.G + ", " + c.B;
        }

        private protected override void UpdateDisplay()
        {
            base.UpdateDisplay();
            if (EditValue is Color c && !c.IsEmpty) { TextBox.BackColor = c; TextBox.ForeColor = c.GetBrightness() < 0.5f ? Color.White : Color.Black; }
        }

        private protected override Control CreatePopupControl() => new Panel();

        public override void ShowPopup()
        {
            if (!Enabled || Properties.ReadOnly) return;
            using (var dlg = new ColorDialog { Color = Color, FullOpen = Properties.ShowCustomColors, AllowFullOpen = Properties.ShowCustomColors })
            {
                if (dlg.ShowDialog(FindForm()) == DialogResult.OK) { EditValue = dlg.Color; }
            }
        }
    }
}

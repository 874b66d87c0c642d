// Replacement of the DevExpress WinForms suite over System.Windows.Forms (not the vendor's code):
// DevExpress.XtraEditors.Repository - the settings ("Properties") of each editor. An editor keeps
// one; a grid or tree column may share one among its cells (ColumnEdit).
using System;
using System.Collections;
using System.Collections.ObjectModel;
using System.ComponentModel;
using System.Drawing;
using System.Windows.Forms;
using DevExpress.Utils;
using DevExpress.XtraEditors.Controls;
using DevExpress.XtraEditors.Mask;

namespace DevExpress.XtraEditors.Repository
{
    public enum ScrollThumbStyle { Rectangle, ArrowDownRight }

    /// <summary>Settings of an editor. Changes are handed on to the editor that owns it.</summary>
    [ToolboxItem(false)]
    public class RepositoryItem : Component, ISupportInitialize
    {
        readonly AppearanceObject mAppearance = new AppearanceObject();
        readonly AppearanceObject mAppearanceDisabled = new AppearanceObject();
        readonly AppearanceObject mAppearanceFocused = new AppearanceObject();
        readonly AppearanceObject mAppearanceReadOnly = new AppearanceObject();
        int mInit;
        bool mReadOnly;
        BorderStyles mBorderStyle = BorderStyles.Default;

        public RepositoryItem()
        {
            EventHandler h = (s, e) => OnPropertiesChanged();
            mAppearance.Changed += h; mAppearanceDisabled.Changed += h;
            mAppearanceFocused.Changed += h; mAppearanceReadOnly.Changed += h;
        }

        /// <summary>The editor that owns these settings (null for a shared column editor).</summary>
        internal BaseEdit OwnerEdit { get; private set; }
        internal void SetOwner(BaseEdit edit) => OwnerEdit = edit;

        public string Name { get; set; } = "";
        public AppearanceObject Appearance => mAppearance;
        public AppearanceObject AppearanceDisabled => mAppearanceDisabled;
        public AppearanceObject AppearanceFocused => mAppearanceFocused;
        public AppearanceObject AppearanceReadOnly => mAppearanceReadOnly;
        public bool ReadOnly { get => mReadOnly; set { mReadOnly = value; OnPropertiesChanged(); } }
        public BorderStyles BorderStyle { get => mBorderStyle; set { mBorderStyle = value; OnPropertiesChanged(); } }
        public bool AutoHeight { get; set; } = true;

        /// <summary>Raised by any editor using these settings when its value changes.</summary>
        public event EventHandler EditValueChanged;
        public event ChangingEventHandler EditValueChanging;
        internal void RaiseEditValueChanged(object sender, EventArgs e) => EditValueChanged?.Invoke(sender, e);
        internal void RaiseEditValueChanging(object sender, ChangingEventArgs e) => EditValueChanging?.Invoke(sender, e);

        public void BeginInit() { mInit++; OnBeginInit(); }
        private protected virtual void OnBeginInit() { }
        public void EndInit() { if (mInit > 0 && --mInit == 0) OnPropertiesChanged(); }

        /// <summary>Tells the owning editor to re-apply the settings.</summary>
        internal virtual void OnPropertiesChanged()
        {
            if (mInit == 0) OwnerEdit?.OnPropertiesChanged();
        }

        /// <summary>The text shown for a value with these settings.</summary>
        protected internal virtual string GetDisplayText(object editValue)
        {
            if (editValue == null || editValue is DBNull) return "";
            return Convert.ToString(editValue);
        }

        /// <summary>A new editor of the kind these settings are for, using a copy of them.</summary>
        protected internal virtual BaseEdit CreateEditor() => null;
    }

    public class RepositoryItemTextEdit : RepositoryItem
    {
        readonly MaskProperties mMask = new MaskProperties();
        readonly FormatInfo mDisplayFormat = new FormatInfo();
        int mMaxLength;
        string mNullText = "", mNullValuePrompt = "";

        public RepositoryItemTextEdit() { mMask.Changed += (s, e) => OnPropertiesChanged(); }
        public MaskProperties Mask => mMask;
        public FormatInfo DisplayFormat => mDisplayFormat;
        public int MaxLength { get => mMaxLength; set { mMaxLength = value; OnPropertiesChanged(); } }
        public string NullText { get => mNullText; set { mNullText = value ?? ""; OnPropertiesChanged(); } }
        public string NullValuePrompt { get => mNullValuePrompt; set { mNullValuePrompt = value ?? ""; OnPropertiesChanged(); } }
        public bool NullValuePromptShowForEmptyValue { get; set; }
        public bool ShowNullValuePromptWhenFocused { get; set; }

        protected internal override string GetDisplayText(object editValue)
        {
            if (editValue == null || editValue is DBNull) return NullText;
            return mDisplayFormat.GetDisplayText(editValue);
        }
        protected internal override BaseEdit CreateEditor() { var e = new TextEdit(); e.Properties.Assign(this); e.SourceItem = this; return e; }

        /// <summary>Copies the settings of another item.</summary>
        public virtual void Assign(RepositoryItem item)
        {
            BeginInit();
            Appearance.Assign(item.Appearance);
            ReadOnly = item.ReadOnly;
            if (item is RepositoryItemTextEdit t)
            {
                mMask.MaskType = t.Mask.MaskType; mMask.EditMask = t.Mask.EditMask;
                mDisplayFormat.FormatType = t.DisplayFormat.FormatType; mDisplayFormat.FormatString = t.DisplayFormat.FormatString;
                mDisplayFormat.Format = t.DisplayFormat.Format;
                MaxLength = t.MaxLength; NullText = t.NullText; NullValuePrompt = t.NullValuePrompt;
            }
            EndInit();
        }
    }

    public class RepositoryItemButtonEdit : RepositoryItemTextEdit
    {
        readonly EditorButtonCollection mButtons = new EditorButtonCollection();
        TextEditStyles mStyle;
        // A new item starts with one default button, as code that makes one reads Buttons(0) at once;
        // the designer lists every button itself, so BeginInit takes the untouched default away.
        readonly EditorButton mDefaultButton;
        public RepositoryItemButtonEdit()
        {
            mDefaultButton = this is RepositoryItemPopupBase ? new EditorButton(ButtonPredefines.Combo) : new EditorButton();
            mButtons.Add(mDefaultButton);
            mButtons.Changed += (s, e) => OnPropertiesChanged();
        }
        private protected override void OnBeginInit()
        {
            if (mButtons.Count == 1 && mButtons[0] == mDefaultButton) mButtons.Clear();
        }
        public EditorButtonCollection Buttons => mButtons;
        public TextEditStyles TextEditStyle { get => mStyle; set { mStyle = value; OnPropertiesChanged(); } }
        public event ButtonPressedEventHandler ButtonClick;
        public event ButtonPressedEventHandler ButtonPressed;
        internal void RaiseButtonClick(object sender, ButtonPressedEventArgs e) => ButtonClick?.Invoke(sender, e);
        internal void RaiseButtonPressed(object sender, ButtonPressedEventArgs e) => ButtonPressed?.Invoke(sender, e);
        protected internal override BaseEdit CreateEditor() { var e = new ButtonEdit(); e.Properties.Assign(this); e.SourceItem = this; return e; }
        public override void Assign(RepositoryItem item)
        {
            base.Assign(item);
            if (item is RepositoryItemButtonEdit b)
            {
                mButtons.Clear();
                foreach (var x in b.Buttons)
                    mButtons.Add(new EditorButton(x.Kind, x.Caption, x.Width, x.Enabled, x.Visible, x.IsLeft, x.ImageLocation, x.Image) { IsDefaultButton = x.IsDefaultButton });
                TextEditStyle = b.TextEditStyle;
            }
        }
    }

    public class RepositoryItemHyperLinkEdit : RepositoryItemButtonEdit
    {
        public bool SingleClick { get; set; }
        public bool StartLinkOnClickingEmptySpace { get; set; } = true;
        public event OpenLinkEventHandler OpenLink;
        /// <summary>Raises OpenLink, then starts the link unless a handler took it.</summary>
        protected internal virtual void RaiseOpenLink(object sender, OpenLinkEventArgs e)
        {
            OpenLink?.Invoke(sender, e);
            if (!e.Handled && e.EditValue != null && Convert.ToString(e.EditValue) != "")
                try { System.Diagnostics.Process.Start(Convert.ToString(e.EditValue)); } catch (Exception) { }
        }
    }

    /// <summary>Settings of an editor with a drop-down.</summary>
    public class RepositoryItemPopupBase : RepositoryItemButtonEdit
    {
        readonly AppearanceObject mAppearanceDropDown = new AppearanceObject();
        public AppearanceObject AppearanceDropDown => mAppearanceDropDown;
        public Size PopupFormMinSize { get; set; }
        public bool PopupSizeable { get; set; } = true;
        public DefaultBoolean AllowDropDownWhenReadOnly { get; set; } = DefaultBoolean.Default;
        public bool ShowPopupCloseButton { get; set; } = true;
        public override void Assign(RepositoryItem item)
        {
            base.Assign(item);
            if (item is RepositoryItemPopupBase p)
            {
                mAppearanceDropDown.Assign(p.AppearanceDropDown); PopupFormMinSize = p.PopupFormMinSize;
                AllowDropDownWhenReadOnly = p.AllowDropDownWhenReadOnly;
            }
        }
    }

    public class RepositoryItemPopupContainerEdit : RepositoryItemPopupBase { }

    /// <summary>Settings of a lookup: rows of DataSource, shown by DisplayMember, valued by ValueMember.</summary>
    public class RepositoryItemLookUpEditBase : RepositoryItemPopupBase
    {
        object mDataSource; string mDisplayMember = "", mValueMember = "";
        public object DataSource { get => mDataSource; set { mDataSource = value; OnDataSourceChanged(); } }
        public string DisplayMember { get => mDisplayMember; set { mDisplayMember = value ?? ""; OnPropertiesChanged(); } }
        public string ValueMember { get => mValueMember; set { mValueMember = value ?? ""; OnPropertiesChanged(); } }

        /// <summary>Raised when the rows of the data source change.</summary>
        public event ListChangedEventHandler ListChanged;
        IBindingList mBound;
        private protected virtual void OnDataSourceChanged()
        {
            if (mBound != null) mBound.ListChanged -= Bound_ListChanged;
            mBound = GetList() as IBindingList;
            if (mBound != null) mBound.ListChanged += Bound_ListChanged;
            OnPropertiesChanged();
            ListChanged?.Invoke(this, new ListChangedEventArgs(ListChangedType.Reset, -1));
        }
        void Bound_ListChanged(object sender, ListChangedEventArgs e)
        {
            OnPropertiesChanged();
            ListChanged?.Invoke(this, e);
        }

        /// <summary>The rows of the data source.</summary>
        internal IList GetList()
        {
            if (mDataSource == null) return null;
            return ListBindingHelper.GetList(mDataSource, null) as IList;
        }
        /// <summary>Value of a named field of a row (the row itself when the name is empty).</summary>
        internal object GetFieldValue(object row, string field)
        {
            if (row == null) return null;
            if (string.IsNullOrEmpty(field)) return row;
            var props = row is ICustomTypeDescriptor ? TypeDescriptor.GetProperties(row) : TypeDescriptor.GetProperties(row.GetType());
            var p = props.Find(field, true);
            return p?.GetValue(row);
        }
        /// <summary>Index of the row whose value member equals the value, or -1.</summary>
        internal int GetIndexByKeyValue(object value)
        {
            var list = GetList();
            if (list == null || value == null || value is DBNull) return -1;
            for (int i = 0; i < list.Count; i++)
                if (ValuesEqual(GetFieldValue(list[i], mValueMember), value)) return i;
            return -1;
        }
        internal static bool ValuesEqual(object a, object b)
        {
            if (Equals(a, b)) return true;
            if (a == null || b == null || a is DBNull || b is DBNull) return false;
            try
            {
                if (a is IConvertible && b is IConvertible && a.GetType() != b.GetType())
                    return Equals(a, Convert.ChangeType(b, a.GetType(), System.Globalization.CultureInfo.InvariantCulture));
            }
            catch (Exception) { }
            return false;
        }
        protected internal override string GetDisplayText(object editValue)
        {
            int i = GetIndexByKeyValue(editValue);
            if (i < 0) return editValue == null || editValue is DBNull ? NullText : (GetList() == null ? Convert.ToString(editValue) : NullText);
            return Convert.ToString(GetFieldValue(GetList()[i], mDisplayMember));
        }
        public override void Assign(RepositoryItem item)
        {
            base.Assign(item);
            if (item is RepositoryItemLookUpEditBase l)
            {
                DisplayMember = l.DisplayMember; ValueMember = l.ValueMember; DataSource = l.DataSource;
            }
        }
    }

    public class RepositoryItemLookUpEdit : RepositoryItemLookUpEditBase
    {
        readonly LookUpColumnInfoCollection mColumns = new LookUpColumnInfoCollection();
        public LookUpColumnInfoCollection Columns => mColumns;
        public bool ShowHeader { get; set; } = true;
        public bool ShowFooter { get; set; } = true;
        public int DropDownRows { get; set; } = 7;
        public bool UseDropDownRowsAsMaxCount { get; set; }
        public int PopupWidth { get; set; }
        public BestFitMode BestFitMode { get; set; }
        public SearchMode SearchMode { get; set; } = SearchMode.AutoComplete;
        protected internal override BaseEdit CreateEditor() { var e = new LookUpEdit(); e.Properties.Assign(this); e.SourceItem = this; return e; }
        public override void Assign(RepositoryItem item)
        {
            base.Assign(item);
            if (item is RepositoryItemLookUpEdit l)
            {
                mColumns.Clear();
                foreach (var c in l.Columns) mColumns.Add(new LookUpColumnInfo(c.FieldName, c.Caption, c.Width, c.FormatType, c.FormatString, c.Visible, c.Alignment));
                ShowHeader = l.ShowHeader; ShowFooter = l.ShowFooter; DropDownRows = l.DropDownRows;
                UseDropDownRowsAsMaxCount = l.UseDropDownRowsAsMaxCount; PopupWidth = l.PopupWidth; SearchMode = l.SearchMode;
            }
        }
    }

    public class RepositoryItemComboBox : RepositoryItemPopupBase
    {
        readonly ComboBoxItemCollection mItems = new ComboBoxItemCollection();
        public RepositoryItemComboBox() { mItems.Changed += (s, e) => OnPropertiesChanged(); }
        public ComboBoxItemCollection Items => mItems;
        public int DropDownRows { get; set; } = 7;
        protected internal override BaseEdit CreateEditor() { var e = new ComboBoxEdit(); e.Properties.Assign(this); e.SourceItem = this; return e; }
        public override void Assign(RepositoryItem item)
        {
            base.Assign(item);
            if (item is RepositoryItemComboBox c)
            {
                mItems.Clear(); mItems.AddRange(new System.Collections.Generic.List<object>(c.Items).ToArray());
                DropDownRows = c.DropDownRows;
            }
        }
    }

    public class RepositoryItemFontEdit : RepositoryItemComboBox { }

    public class RepositoryItemImageComboBox : RepositoryItemComboBox
    {
        readonly ImageComboBoxItemCollection mItems = new ImageComboBoxItemCollection();
        public new ImageComboBoxItemCollection Items => mItems;
        public HorzAlignment GlyphAlignment { get; set; }
        public object SmallImages { get; set; }
        protected internal override string GetDisplayText(object editValue)
        {
            var i = mItems.GetItem(editValue);
            return i != null ? i.Description : base.GetDisplayText(editValue);
        }
        public override void Assign(RepositoryItem item)
        {
            base.Assign(item);
            if (item is RepositoryItemImageComboBox c)
            {
                mItems.Clear(); foreach (var i in c.Items) mItems.Add(i);
                GlyphAlignment = c.GlyphAlignment; SmallImages = c.SmallImages;
            }
        }
    }

    /// <summary>Settings of a checked drop-down list; the edit value joins the checked values with commas.</summary>
    public class RepositoryItemCheckedComboBoxEdit : RepositoryItemPopupContainerEdit
    {
        readonly CheckedListBoxItemCollection mItems = new CheckedListBoxItemCollection();
        object mDataSource; string mDisplayMember = "", mValueMember = "";
        public RepositoryItemCheckedComboBoxEdit() { mItems.Changed += (s, e) => OnPropertiesChanged(); }
        public CheckedListBoxItemCollection Items => mItems;
        public int DropDownRows { get; set; } = 7;
        /// <summary>
        /// The separator is fixed to a comma and cannot be set here; in DevExpress, SeparatorChar
        /// is a public settable property of this class.
        /// </summary>
        internal char SeparatorChar { get; } = ',';
        public object DataSource { get => mDataSource; set { mDataSource = value; FillFromDataSource(); } }
        public string DisplayMember { get => mDisplayMember; set { mDisplayMember = value ?? ""; FillFromDataSource(); } }
        public string ValueMember { get => mValueMember; set { mValueMember = value ?? ""; FillFromDataSource(); } }

        /// <summary>Rebuilds the items from the data source rows.</summary>
        void FillFromDataSource()
        {
            if (mDataSource == null) return;
            var list = ListBindingHelper.GetList(mDataSource, null) as IList;
            if (list == null) return;
            var items = new System.Collections.Generic.List<CheckedListBoxItem>();
            foreach (var row in list)
            {
                object v = Field(row, mValueMember), d = Field(row, mDisplayMember);
                items.Add(new CheckedListBoxItem(v, Convert.ToString(d)));
            }
            mItems.ReplaceAll(items);
        }
        static object Field(object row, string name)
        {
            if (row == null || string.IsNullOrEmpty(name)) return row;
            var p = TypeDescriptor.GetProperties(row).Find(name, true);
            return p?.GetValue(row);
        }
        protected internal override string GetDisplayText(object editValue)
        {
            if (editValue == null || editValue is DBNull || Convert.ToString(editValue) == "") return NullText;
            var parts = Convert.ToString(editValue).Split(SeparatorChar);
            var texts = new System.Collections.Generic.List<string>();
            foreach (var p in parts)
            {
                string s = p.Trim(); string t = s;
                foreach (var i in mItems) if (Convert.ToString(i.Value) == s) { t = i.ToString(); break; }
                texts.Add(t);
            }
            return string.Join(SeparatorChar + " ", texts);
        }
        /// <summary>
        /// This class has no Assign override here, so the copy made for a new editor carries only
        /// the popup-base settings and none of the items, data source or members; in DevExpress,
        /// Assign copies these as well.
        /// </summary>
        protected internal override BaseEdit CreateEditor() { var e = new CheckedComboBoxEdit(); e.Properties.Assign(this); e.SourceItem = this; return e; }
    }

    public class RepositoryItemTimeEdit : RepositoryItemButtonEdit { }

    public class RepositoryItemDateEdit : RepositoryItemPopupBase
    {
        readonly RepositoryItemTimeEdit mCalendarTime = new RepositoryItemTimeEdit();
        DateTime mMin = DateTime.MinValue, mMax = DateTime.MaxValue;
        /// <summary>Settings of the time part of the calendar.</summary>
        public RepositoryItemTimeEdit CalendarTimeProperties => mCalendarTime;
        public DateTime MinValue { get => mMin; set { mMin = value; KeepInRange(); OnPropertiesChanged(); } }
        public DateTime MaxValue { get => mMax; set { mMax = value; KeepInRange(); OnPropertiesChanged(); } }
        /// <summary>A date the editor holds outside a newly set range moves to the range's nearer end (its callers read it as a date of the range).</summary>
        void KeepInRange()
        {
            if (OwnerEdit is DateEdit e && e.EditValue is DateTime d && mMax > mMin && (d < mMin || d > mMax)) e.EditValue = d < mMin ? mMin : mMax;
        }
        public bool ShowToday { get; set; } = true;
        public bool ShowClear { get; set; } = true;
        public DefaultBoolean AllowNullInput { get; set; } = DefaultBoolean.Default;
        protected internal override string GetDisplayText(object editValue)
        {
            if (editValue is DateTime d)
                return string.IsNullOrEmpty(DisplayFormat.FormatString) ? d.ToShortDateString() : d.ToString(DisplayFormat.FormatString);
            return base.GetDisplayText(editValue);
        }
        protected internal override BaseEdit CreateEditor() { var e = new DateEdit(); e.Properties.Assign(this); e.SourceItem = this; return e; }
        public override void Assign(RepositoryItem item)
        {
            base.Assign(item);
            if (item is RepositoryItemDateEdit d) { MinValue = d.MinValue; MaxValue = d.MaxValue; AllowNullInput = d.AllowNullInput; }
        }
    }

    public class RepositoryItemColorEdit : RepositoryItemPopupBase
    {
        public bool ShowCustomColors { get; set; } = true;
        /// <summary>
        /// Nothing here reads ShowSystemColors, because ColorEdit opens the system colour dialog,
        /// and only ShowCustomColors reaches it; in DevExpress, this setting shows or hides the
        /// System tab of the colour popup.
        /// </summary>
        public bool ShowSystemColors { get; set; } = true;
    }

    public class RepositoryItemCheckEdit : RepositoryItem
    {
        string mCaption = "";
        bool mAutoWidth;
        public string Caption { get => mCaption; set { mCaption = value ?? ""; OnPropertiesChanged(); } }
        public bool AutoWidth { get => mAutoWidth; set { mAutoWidth = value; OnPropertiesChanged(); } }
        public bool FullFocusRect { get; set; }
        public bool AllowFocused { get; set; } = true;
        protected internal override string GetDisplayText(object editValue) => editValue is bool b ? (b ? "Checked" : "Unchecked") : base.GetDisplayText(editValue);
        protected internal override BaseEdit CreateEditor() { var e = new CheckEdit(); e.Properties.Caption = Caption; e.Properties.Appearance.Assign(Appearance); return e; }
    }

    public class RepositoryItemRadioGroup : RepositoryItem
    {
        readonly RadioGroupItemCollection mItems = new RadioGroupItemCollection();
        public RepositoryItemRadioGroup() { mItems.Changed += (s, e) => OnPropertiesChanged(); }
        public RadioGroupItemCollection Items => mItems;
        protected internal override string GetDisplayText(object editValue)
        {
            int i = mItems.GetItemIndexByValue(editValue);
            return i >= 0 ? mItems[i].Description : base.GetDisplayText(editValue);
        }
    }

    public class RepositoryItemPictureEdit : RepositoryItem
    {
        public CameraMenuItemVisibility ShowCameraMenuItem { get; set; }
    }

    public class RepositoryItemZoomTrackBar : RepositoryItem
    {
        int mMiddle = 5;
        /// <summary>Value at the middle of the track (the track runs from 0 to twice this).</summary>
        public int Middle { get => mMiddle; set { mMiddle = value; OnPropertiesChanged(); } }
        public ScrollThumbStyle ScrollThumbStyle { get; set; }
    }

    /// <summary>Editors kept by a grid or tree for its columns and cells.</summary>
    public class RepositoryItemCollection : Collection<RepositoryItem>
    {
        public void AddRange(RepositoryItem[] items) { foreach (var i in items) Add(i); }
        public RepositoryItem this[string name]
        {
            get { foreach (var i in this) if (i.Name == name) return i; return null; }
        }
    }
}

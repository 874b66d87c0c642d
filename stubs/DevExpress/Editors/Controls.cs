// Replacement of the DevExpress WinForms suite over System.Windows.Forms (not the vendor's code):
// DevExpress.XtraEditors.Controls - editor buttons, list items, event arguments and enums;
// DevExpress.XtraEditors.Mask - the edit mask settings.
using System;
using System.Collections.Generic;
using System.Collections.ObjectModel;
using System.ComponentModel;
using System.Drawing;
using System.Windows.Forms;
using DevExpress.Utils;
using DevExpress.XtraEditors;

namespace DevExpress.XtraEditors.Controls
{
    /// <summary>
    /// Editor buttons, list items and their collections, event arguments and mask settings for the
    /// editors, built on plain .NET collections. Most button setters, a checked item's state
    /// change, mask setters and each insert, set, remove or clear in most collections raise an
    /// internal Changed event. The button and checked-item collections subscribe to their items'
    /// events and unsubscribe on removal, so an edit to any held item is reported as a change of
    /// the collection. The image combo box and lookup column collections raise no such event.
    /// </summary>
    public enum ButtonPredefines { Glyph, Close, Right, Up, DropDown, Ellipsis, Combo }
    public enum BorderStyles { NoBorder, Simple, Flat, HotFlat, UltraFlat, Style3D, Office2003, Default }
    public enum TextEditStyles { Standard, DisableTextEditor, HideTextEditor }
    public enum SearchMode { OnlyInPopup, AutoComplete, AutoFilter }
    public enum BestFitMode { None, BestFit, BestFitResizePopup }
    public enum CameraMenuItemVisibility { Auto, Always, Never }

    /// <summary>A button shown at the side of a ButtonEdit.</summary>
    public class EditorButton
    {
        ButtonPredefines mKind;
        string mCaption = "";
        int mWidth = -1;
        bool mEnabled = true, mVisible = true, mIsDefault, mIsLeft;
        Image mImage;
        ImageLocation mImageLocation;
        KeyShortcut mShortcut = new KeyShortcut(Keys.None);
        internal event EventHandler Changed;

        public EditorButton() : this(ButtonPredefines.Ellipsis) { }
        public EditorButton(ButtonPredefines kind) { mKind = kind; }
        public EditorButton(ButtonPredefines kind, string caption, int width, bool enabled, bool visible, bool isLeft, ImageLocation imageLocation, Image image)
        {
            mKind = kind; mCaption = caption ?? ""; mWidth = width; mEnabled = enabled; mVisible = visible;
            mIsLeft = isLeft; mImageLocation = imageLocation; mImage = image;
        }
        /// <summary>
        /// The image alignment argument is ignored in this stub and the image location is always
        /// MiddleCenter, whereas DevExpress uses the alignment to place the image.
        /// </summary>
        public EditorButton(ButtonPredefines kind, string caption, int width, bool enabled, bool visible, bool isLeft, HorzAlignment imageAlignment, Image image)
            : this(kind, caption, width, enabled, visible, isLeft, ImageLocation.MiddleCenter, image) { }

        void Change() => Changed?.Invoke(this, EventArgs.Empty);
        public ButtonPredefines Kind { get => mKind; set { mKind = value; Change(); } }
        public string Caption { get => mCaption; set { mCaption = value ?? ""; Change(); } }
        public int Width { get => mWidth; set { mWidth = value; Change(); } }
        public bool Enabled { get => mEnabled; set { mEnabled = value; Change(); } }
        public bool Visible { get => mVisible; set { mVisible = value; Change(); } }
        internal bool IsLeft => mIsLeft;
        public bool IsDefaultButton { get => mIsDefault; set { mIsDefault = value; Change(); } }
        public Image Image { get => mImage; set { mImage = value; Change(); } }
        public ImageLocation ImageLocation { get => mImageLocation; set { mImageLocation = value; Change(); } }
        public KeyShortcut Shortcut { get => mShortcut; set { mShortcut = value ?? new KeyShortcut(Keys.None); Change(); } }
        public object Tag { get; set; }
        /// <summary>Position in the owning collection (-1 when not in one).</summary>
        public int Index => Collection?.IndexOf(this) ?? -1;
        internal EditorButtonCollection Collection { get; set; }
    }

    /// <summary>The buttons of a ButtonEdit.</summary>
    public class EditorButtonCollection : Collection<EditorButton>
    {
        internal event EventHandler Changed;
        void Change() => Changed?.Invoke(this, EventArgs.Empty);
        void Button_Changed(object sender, EventArgs e) => Change();

        public void AddRange(EditorButton[] buttons) { foreach (var b in buttons) Add(b); }
        protected override void InsertItem(int index, EditorButton item)
        {
            base.InsertItem(index, item); item.Collection = this; item.Changed += Button_Changed; Change();
        }
        protected override void SetItem(int index, EditorButton item)
        {
            Detach(this[index]); base.SetItem(index, item); item.Collection = this; item.Changed += Button_Changed; Change();
        }
        protected override void RemoveItem(int index) { Detach(this[index]); base.RemoveItem(index); Change(); }
        protected override void ClearItems() { foreach (var b in this) Detach(b); base.ClearItems(); Change(); }
        void Detach(EditorButton b) { b.Collection = null; b.Changed -= Button_Changed; }
    }

    public class ButtonPressedEventArgs : EventArgs
    {
        public ButtonPressedEventArgs(EditorButton button) { Button = button; }
        public EditorButton Button { get; }
    }
    public delegate void ButtonPressedEventHandler(object sender, ButtonPressedEventArgs e);

    /// <summary>An edit value about to change; Cancel keeps the old one.</summary>
    public class ChangingEventArgs : CancelEventArgs
    {
        public ChangingEventArgs(object oldValue, object newValue) { OldValue = oldValue; NewValue = newValue; }
        public object OldValue { get; }
        public object NewValue { get; set; }
    }
    public delegate void ChangingEventHandler(object sender, ChangingEventArgs e);

    /// <summary>An item of a checked list: value, caption and check state.</summary>
    public class CheckedListBoxItem
    {
        CheckState mState;
        internal event EventHandler Changed;
        public CheckedListBoxItem() { }
        public CheckedListBoxItem(object value) { Value = value; }
        public CheckedListBoxItem(object value, string description) { Value = value; Description = description; }
        public CheckedListBoxItem(object value, string description, CheckState checkState) : this(value, description) { mState = checkState; }
        public object Value { get; set; }
        public string Description { get; set; }
        public CheckState CheckState { get => mState; set { if (mState != value) { mState = value; Changed?.Invoke(this, EventArgs.Empty); } } }
        public override string ToString() => Description ?? Convert.ToString(Value);
    }

    public class CheckedListBoxItemCollection : Collection<CheckedListBoxItem>
    {
        internal event EventHandler Changed;
        void Change() => Changed?.Invoke(this, EventArgs.Empty);
        void Item_Changed(object s, EventArgs e) => Change();
        public int Add(object value) { var i = value as CheckedListBoxItem ?? new CheckedListBoxItem(value); base.Add(i); return Count - 1; }
        protected override void InsertItem(int index, CheckedListBoxItem item) { base.InsertItem(index, item); item.Changed += Item_Changed; Change(); }
        protected override void SetItem(int index, CheckedListBoxItem item) { this[index].Changed -= Item_Changed; base.SetItem(index, item); item.Changed += Item_Changed; Change(); }
        protected override void RemoveItem(int index) { this[index].Changed -= Item_Changed; base.RemoveItem(index); Change(); }
        protected override void ClearItems() { foreach (var i in this) i.Changed -= Item_Changed; base.ClearItems(); Change(); }
        internal void ReplaceAll(IEnumerable<CheckedListBoxItem> items)
        {
            foreach (var i in this) i.Changed -= Item_Changed;
            Items.Clear();
            foreach (var i in items) { Items.Add(i); i.Changed += Item_Changed; }
            Change();
        }
    }

    /// <summary>The items of a combo box.</summary>
    public class ComboBoxItemCollection : Collection<object>
    {
        internal event EventHandler Changed;
        /// <summary>Adds each element of an array or list.</summary>
        public void AddRange(System.Collections.ICollection items) { foreach (var i in items) Items.Add(i); Changed?.Invoke(this, EventArgs.Empty); }
        protected override void InsertItem(int index, object item) { base.InsertItem(index, item); Changed?.Invoke(this, EventArgs.Empty); }
        protected override void SetItem(int index, object item) { base.SetItem(index, item); Changed?.Invoke(this, EventArgs.Empty); }
        protected override void RemoveItem(int index) { base.RemoveItem(index); Changed?.Invoke(this, EventArgs.Empty); }
        protected override void ClearItems() { base.ClearItems(); Changed?.Invoke(this, EventArgs.Empty); }
    }

    /// <summary>An item of an image combo box: caption, value and image index.</summary>
    public class ImageComboBoxItem
    {
        public ImageComboBoxItem(string description, object value, int imageIndex) { Description = description; Value = value; ImageIndex = imageIndex; }
        public string Description { get; set; }
        public object Value { get; set; }
        public int ImageIndex { get; set; }
        public override string ToString() => Description;
    }

    public class ImageComboBoxItemCollection : Collection<ImageComboBoxItem>
    {
        /// <summary>The item holding a value, or null.</summary>
        internal ImageComboBoxItem GetItem(object value)
        {
            foreach (var i in this) if (Equals(i.Value, value) || (value != null && i.Value != null && value.GetType() != i.Value.GetType() && Equals(Convert.ToString(i.Value), Convert.ToString(value)))) return i;
            return null;
        }
    }

    /// <summary>A column of a lookup's drop-down list.</summary>
    public class LookUpColumnInfo
    {
        public LookUpColumnInfo() { }
        public LookUpColumnInfo(string fieldName) { FieldName = fieldName; Caption = fieldName; }
        public LookUpColumnInfo(string fieldName, int width) : this(fieldName) { Width = width; }
        public LookUpColumnInfo(string fieldName, string caption) : this(fieldName) { Caption = caption; }
        public LookUpColumnInfo(string fieldName, string caption, int width, FormatType formatType, string formatString, bool visible, HorzAlignment alignment)
        {
            FieldName = fieldName; Caption = caption; Width = width; FormatType = formatType;
            FormatString = formatString; Visible = visible; Alignment = alignment;
        }
        public string FieldName { get; set; }
        public string Caption { get; set; }
        public int Width { get; set; } = 20;
        public FormatType FormatType { get; set; }
        public string FormatString { get; set; } = "";
        public bool Visible { get; set; } = true;
        public HorzAlignment Alignment { get; set; }
    }

    public class LookUpColumnInfoCollection : Collection<LookUpColumnInfo>
    {
        public LookUpColumnInfo this[string fieldName]
        {
            get { foreach (var c in this) if (string.Equals(c.FieldName, fieldName, StringComparison.OrdinalIgnoreCase)) return c; return null; }
        }
    }

    /// <summary>An option of a radio group: value and caption.</summary>
    public class RadioGroupItem
    {
        public RadioGroupItem() { }
        public RadioGroupItem(object value, string description) { Value = value; Description = description; }
        public object Value { get; set; }
        public string Description { get; set; }
        public bool Enabled { get; set; } = true;
    }

    public class RadioGroupItemCollection : Collection<RadioGroupItem>
    {
        internal event EventHandler Changed;
        public void AddRange(RadioGroupItem[] items) { foreach (var i in items) Items.Add(i); Changed?.Invoke(this, EventArgs.Empty); }
        protected override void InsertItem(int index, RadioGroupItem item) { base.InsertItem(index, item); Changed?.Invoke(this, EventArgs.Empty); }
        protected override void SetItem(int index, RadioGroupItem item) { base.SetItem(index, item); Changed?.Invoke(this, EventArgs.Empty); }
        protected override void RemoveItem(int index) { base.RemoveItem(index); Changed?.Invoke(this, EventArgs.Empty); }
        protected override void ClearItems() { base.ClearItems(); Changed?.Invoke(this, EventArgs.Empty); }
        /// <summary>Index of the item holding a value, or -1.</summary>
        internal int GetItemIndexByValue(object value)
        {
            for (int i = 0; i < Count; i++) if (Equals(this[i].Value, value)) return i;
            return -1;
        }
    }

    /// <summary>A hyperlink about to be opened; Handled stops the default start of the link.</summary>
    public class OpenLinkEventArgs : EventArgs
    {
        public OpenLinkEventArgs(object editValue) { EditValue = editValue; }
        public object EditValue { get; set; }
        public bool Handled { get; set; }
    }
    public delegate void OpenLinkEventHandler(object sender, OpenLinkEventArgs e);
}

namespace DevExpress.XtraEditors.Mask
{
    public enum MaskType { None, Numeric, DateTime, DateTimeAdvancingCaret, RegEx, Simple, Regular, Custom }

    /// <summary>Mask of a text editor. Numeric masks turn the text into a decimal edit value.</summary>
    public class MaskProperties
    {
        internal event EventHandler Changed;
        MaskType mType; string mEditMask = "";
        public MaskType MaskType { get => mType; set { mType = value; Changed?.Invoke(this, EventArgs.Empty); } }
        public string EditMask { get => mEditMask; set { mEditMask = value ?? ""; Changed?.Invoke(this, EventArgs.Empty); } }
    }
}

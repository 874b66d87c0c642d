// Replacement of the DevExpress WinForms suite over System.Windows.Forms (not the vendor's code):
// DevExpress.XtraEditors - the editor base (BaseEdit), TextEdit, ButtonEdit and the drop-down base.
// An editor is a Control hosting one native control (TextBox, CheckBox...) and, for button edits,
// a strip of small buttons; it keeps an EditValue and raises EditValueChanging/EditValueChanged.
using System;
using System.ComponentModel;
using System.Drawing;
using System.Globalization;
using System.Windows.Forms;
using DevExpress.Utils;
using DevExpress.XtraEditors.Controls;
using DevExpress.XtraEditors.Mask;
using DevExpress.XtraEditors.Repository;

namespace DevExpress.XtraEditors
{
    public enum ImageLocation { Default, TopLeft, TopCenter, TopRight, MiddleLeft, MiddleCenter, MiddleRight, BottomLeft, BottomCenter, BottomRight }

    /// <summary>Base of every editor: Properties, EditValue and its events, Enter to the next control.</summary>
    [ToolboxItem(false)]
    public abstract class BaseEdit : Control
    {
        readonly RepositoryItem mProperties;
        object mEditValue;
        Control mInner;
        bool mEnterMoveNext;

        protected BaseEdit()
        {
            mProperties = CreateRepositoryItem();
            mProperties.SetOwner(this);
            SetStyle(ControlStyles.Selectable, false);
        }

        /// <summary>Makes the settings object of this editor kind.</summary>
        private protected virtual RepositoryItem CreateRepositoryItem() => new RepositoryItem();

        [DesignerSerializationVisibility(DesignerSerializationVisibility.Content)]
        public RepositoryItem Properties => mProperties;

        public event ChangingEventHandler EditValueChanging;
        public event EventHandler EditValueChanged;

        /// <summary>The value being edited.</summary>
        public virtual object EditValue
        {
            get => mEditValue;
            set => SetEditValueCore(value);
        }

        /// <summary>Sets the value, unless an EditValueChanging handler cancels; true when it changed.</summary>
        private protected bool SetEditValueCore(object value)
        {
            if (Equals(mEditValue, value)) { UpdateDisplay(); return false; }
            var e = new ChangingEventArgs(mEditValue, value);
            OnEditValueChanging(e);
            if (e.Cancel) { UpdateDisplay(); return false; }
            mEditValue = e.NewValue;
            OnEditValueChanged();
            return true;
        }

        /// <summary>The shared column settings this in-place editor was made from; its handlers hear this editor too.</summary>
        internal RepositoryItem SourceItem { get; set; }

        private protected virtual void OnEditValueChanging(ChangingEventArgs e)
        {
            mProperties.RaiseEditValueChanging(this, e);
            SourceItem?.RaiseEditValueChanging(this, e);
            EditValueChanging?.Invoke(this, e);
        }

        private protected virtual void OnEditValueChanged()
        {
            UpdateDisplay();
            mProperties.RaiseEditValueChanged(this, EventArgs.Empty);
            SourceItem?.RaiseEditValueChanged(this, EventArgs.Empty);
            EditValueChanged?.Invoke(this, EventArgs.Empty);
        }

        /// <summary>Shows the current value in the hosted control.</summary>
        private protected virtual void UpdateDisplay() { }

        /// <summary>Called by Properties when a setting changes.</summary>
        internal virtual void OnPropertiesChanged()
        {
            ApplyAppearance();
            UpdateDisplay();
        }

        /// <summary>Puts the Appearance of Properties on this control and the hosted one.</summary>
        private protected virtual void ApplyAppearance()
        {
            var a = !Enabled && HasValues(mProperties.AppearanceDisabled) ? mProperties.AppearanceDisabled
                  : mProperties.ReadOnly && HasValues(mProperties.AppearanceReadOnly) ? mProperties.AppearanceReadOnly
                  : mProperties.Appearance;
            if (a.Options.UseFont) Font = a.Font;
            if (a.Options.UseForeColor && !a.ForeColor.IsEmpty) ForeColor = a.ForeColor;
            if (mInner != null)
            {
                if (a.Options.UseForeColor && !a.ForeColor.IsEmpty) mInner.ForeColor = a.ForeColor;
                if (a.Options.UseBackColor && !a.BackColor.IsEmpty) mInner.BackColor = a.BackColor;
            }
            if (a.Options.UseBackColor && !a.BackColor.IsEmpty) BackColor = a.BackColor;
        }
        static bool HasValues(AppearanceObject a) => a.Options.UseForeColor || a.Options.UseBackColor || a.Options.UseFont;

        protected override void OnEnabledChanged(EventArgs e)
        {
            base.OnEnabledChanged(e);
            ApplyAppearance();
        }

        /// <summary>Enter moves the focus to the next control, unless a KeyDown handler takes it.</summary>
        public bool EnterMoveNextControl { get => mEnterMoveNext; set => mEnterMoveNext = value; }

        protected override bool ProcessDialogKey(Keys keyData)
        {
            if (mEnterMoveNext && keyData == Keys.Enter)
            {
                var e = new KeyEventArgs(keyData);
                OnKeyDown(e);
                if (!e.Handled) MoveToNextControl();
                return true;
            }
            return base.ProcessDialogKey(keyData);
        }

        void MoveToNextControl()
        {
            Control root = FindForm() ?? TopLevelControl ?? Parent;
            if (root == null) return;
            Control next = this;
            for (int guard = 0; guard < 10000; guard++)
            {
                next = root.GetNextControl(next, true);
                if (next == null) next = root.GetNextControl(null, true);
                if (next == null || next == this) return;
                if (Contains(next)) continue;
                if (next.CanSelect && next.TabStop) { next.Select(); return; }
            }
        }

        /// <summary>The native control that shows and edits the value.</summary>
        private protected Control InnerControl => mInner;

        /// <summary>Hosts a native control filling the editor and hands its input events on.</summary>
        private protected void SetInnerControl(Control c)
        {
            mInner = c;
            c.Dock = DockStyle.Fill;
            c.TabStop = TabStop;
            HookChild(c);
            Controls.Add(c);
            c.BringToFront();
        }

        /// <summary>Raises the editor's own input events from a hosted control.</summary>
        private protected void HookChild(Control c)
        {
            c.KeyDown += (s, e) => OnKeyDown(e);
            c.KeyUp += (s, e) => OnKeyUp(e);
            c.KeyPress += (s, e) => OnKeyPress(e);
            c.PreviewKeyDown += (s, e) => OnPreviewKeyDown(e);
            c.Click += (s, e) => OnClick(e);
            c.DoubleClick += (s, e) => OnDoubleClick(e);
            c.MouseDown += (s, e) => OnMouseDown(Translate(c, e));
            c.MouseUp += (s, e) => OnMouseUp(Translate(c, e));
            c.MouseMove += (s, e) => OnMouseMove(Translate(c, e));
            c.MouseEnter += (s, e) => OnMouseEnter(e);
            c.MouseLeave += (s, e) => OnMouseLeave(e);
        }
        MouseEventArgs Translate(Control c, MouseEventArgs e)
        {
            var p = PointToClient(c.PointToScreen(e.Location));
            return new MouseEventArgs(e.Button, e.Clicks, p.X, p.Y, e.Delta);
        }

        protected override void OnTabStopChanged(EventArgs e)
        {
            base.OnTabStopChanged(e);
            if (mInner != null) mInner.TabStop = TabStop;
        }

        protected override void OnGotFocus(EventArgs e)
        {
            base.OnGotFocus(e);
            if (mInner != null && mInner.CanFocus) mInner.Focus();
        }

        protected override void Select(bool directed, bool forward)
        {
            if (mInner != null && mInner.CanSelect) mInner.Select();
            else base.Select(directed, forward);
        }

        protected override Size DefaultSize => new Size(100, 20);

        protected override void Dispose(bool disposing)
        {
            if (disposing) mProperties.Dispose();
            base.Dispose(disposing);
        }
    }

    /// <summary>A one-line text editor over a TextBox. The edit value follows the typed text.</summary>
    public class TextEdit : BaseEdit
    {
        readonly TextBox mTextBox;
        readonly Label mPrompt;
        bool mUpdating;

        public TextEdit()
        {
            mTextBox = new TextBox { BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle };
            mTextBox.TextChanged += TextBox_TextChanged;
            mTextBox.Enter += (s, e) => { UpdateDisplay(); ShowPrompt(); };
            mTextBox.Leave += (s, e) => ShowPrompt();
            mPrompt = new Label { Dock = DockStyle.Fill, ForeColor = SystemColors.GrayText, BackColor = SystemColors.Window, Visible = false, AutoSize = false, TextAlign = ContentAlignment.MiddleLeft, UseMnemonic = false };
            mPrompt.Click += (s, e) => mTextBox.Focus();
            mTextBox.Controls.Add(mPrompt);
            mTextBox.Leave += (s, e) => OnEditorLeave();
            SetInnerControl(mTextBox);
        }

        private protected override RepositoryItem CreateRepositoryItem() => new RepositoryItemTextEdit();
        [DesignerSerializationVisibility(DesignerSerializationVisibility.Content)]
        public new RepositoryItemTextEdit Properties => (RepositoryItemTextEdit)base.Properties;

        /// <summary>The hosted text box.</summary>
        private protected TextBox TextBox => mTextBox;

        void TextBox_TextChanged(object sender, EventArgs e)
        {
            if (mUpdating) return;
            ParseTextToValue(mTextBox.Text);
            ShowPrompt();
            base.OnTextChanged(e);
        }

        /// <summary>The text box lost the focus: show the value formatted again.</summary>
        private protected virtual void OnEditorLeave() => UpdateDisplay();

        /// <summary>Turns typed text into the edit value.</summary>
        private protected virtual void ParseTextToValue(string text)
        {
            var rp = Properties;
            object v = text;
            if (rp.Mask.MaskType == MaskType.Numeric)
            {
                if (text.Trim() == "") v = null;
                else if (decimal.TryParse(text, NumberStyles.Any, CultureInfo.CurrentCulture, out var d)) v = d;
                else return;
            }
            mUpdating = true;
            try { SetEditValueCore(v); } finally { mUpdating = false; }
        }

        /// <summary>The text shown for the value: formatted, unless the user is typing in it.</summary>
        protected virtual string GetDisplayText()
        {
            var v = EditValue;
            if (mTextBox.Focused && Properties.Mask.MaskType == MaskType.Numeric && v != null && !(v is DBNull))
                return Convert.ToString(v);
            return Properties.GetDisplayText(v);
        }

        private protected override void UpdateDisplay()
        {
            if (mUpdating) return;
            string t = GetDisplayText();
            if (mTextBox.Text == t) return;
            mUpdating = true;
            try { mTextBox.Text = t; } finally { mUpdating = false; }
            ShowPrompt();
            base.OnTextChanged(EventArgs.Empty);
        }

        /// <summary>Shows Properties.NullValuePrompt in grey while the editor holds no value.</summary>
        void ShowPrompt()
        {
            if (mPrompt == null) return;
            var rp = Properties;
            var v = EditValue;
            bool empty = v == null || v is DBNull || (rp.NullValuePromptShowForEmptyValue && Convert.ToString(v) == "");
            bool show = rp.NullValuePrompt != "" && empty && mTextBox.Text == "" && (!mTextBox.Focused || rp.ShowNullValuePromptWhenFocused);
            mPrompt.Text = rp.NullValuePrompt;
            mPrompt.BackColor = mTextBox.BackColor;
            mPrompt.Visible = show;
        }

        internal override void OnPropertiesChanged()
        {
            var rp = Properties;
            mTextBox.MaxLength = rp.MaxLength > 0 ? rp.MaxLength : 32767;
            mTextBox.ReadOnly = rp.ReadOnly || IsTextReadOnly;
            if (rp.Appearance.Options.UseTextOptions || rp.Appearance.TextOptions.HAlignment != HorzAlignment.Default)
                mTextBox.TextAlign = rp.Appearance.TextOptions.ToHorizontalAlignment();
            base.OnPropertiesChanged();
            ShowPrompt();
        }

        /// <summary>True when typing is not allowed by the editor style.</summary>
        private protected virtual bool IsTextReadOnly => false;

        public override string Text
        {
            get => mTextBox.Text;
            set { EditValue = value; }
        }

        protected override void OnTextChanged(EventArgs e) { }

        public int SelectionStart { get => mTextBox.SelectionStart; set => mTextBox.SelectionStart = value; }
        public int SelectionLength { get => mTextBox.SelectionLength; set => mTextBox.SelectionLength = value; }
        public string SelectedText { get => mTextBox.SelectedText; set => mTextBox.SelectedText = value; }

        protected override void OnGotFocus(EventArgs e)
        {
            base.OnGotFocus(e);
            UpdateDisplay();
        }
    }

    /// <summary>A text editor with buttons (Properties.Buttons) at its side.</summary>
    public class ButtonEdit : TextEdit
    {
        readonly Panel mRight = new Panel { Dock = DockStyle.Right, Width = 0 };
        readonly Panel mLeft = new Panel { Dock = DockStyle.Left, Width = 0 };

        public ButtonEdit()
        {
            Controls.Add(mRight);
            Controls.Add(mLeft);
            TextBox.BringToFront();
        }

        private protected override RepositoryItem CreateRepositoryItem() => new RepositoryItemButtonEdit();
        [DesignerSerializationVisibility(DesignerSerializationVisibility.Content)]
        public new RepositoryItemButtonEdit Properties => (RepositoryItemButtonEdit)base.Properties;

        public event ButtonPressedEventHandler ButtonClick;
        public event ButtonPressedEventHandler ButtonPressed;

        private protected override bool IsTextReadOnly => Properties.TextEditStyle != TextEditStyles.Standard;

        internal override void OnPropertiesChanged()
        {
            RebuildButtons();
            base.OnPropertiesChanged();
        }

        string mButtonsShown;

        void RebuildButtons()
        {
            var sig = new System.Text.StringBuilder();
            foreach (var b in Properties.Buttons)
                sig.Append(b.Kind).Append('|').Append(b.Caption).Append('|').Append(b.Width).Append('|').Append(b.Enabled).Append(b.Visible)
                   .Append(b.IsLeft).Append('|').Append(b.Image?.GetHashCode()).Append(';');
            if (sig.ToString() == mButtonsShown) return;
            mButtonsShown = sig.ToString();
            mRight.SuspendLayout(); mLeft.SuspendLayout();
            foreach (Control c in mRight.Controls) c.Dispose();
            foreach (Control c in mLeft.Controls) c.Dispose();
            mRight.Controls.Clear(); mLeft.Controls.Clear();
            int wr = 0, wl = 0;
            foreach (var b in Properties.Buttons)
            {
                if (!b.Visible) continue;
                var btn = new Button
                {
                    Dock = b.IsLeft ? DockStyle.Left : DockStyle.Right,
                    Width = b.Width > 0 ? b.Width : 18,
                    TabStop = false,
                    Enabled = b.Enabled,
                    FlatStyle = FlatStyle.Flat,
                    Margin = Padding.Empty,
                    Padding = Padding.Empty,
                    Tag = b,
                    Image = b.Kind == ButtonPredefines.Glyph ? b.Image : null,
                    Text = ButtonText(b),
                    Font = new Font(FontFamily.GenericSansSerif, 7f),
                };
                btn.FlatAppearance.BorderSize = 1;
                btn.MouseDown += (s, e) => { if (e.Button == MouseButtons.Left) OnButtonPressed(new ButtonPressedEventArgs((EditorButton)((Control)s).Tag)); };
                btn.Click += (s, e) => PerformClick((EditorButton)((Control)s).Tag);
                if (b.IsLeft) { mLeft.Controls.Add(btn); btn.BringToFront(); wl += btn.Width; }
                else { mRight.Controls.Add(btn); btn.SendToBack(); wr += btn.Width; }
            }
            mRight.Width = wr; mLeft.Width = wl;
            mRight.ResumeLayout(); mLeft.ResumeLayout();
        }

        static string ButtonText(EditorButton b)
        {
            switch (b.Kind)
            {
                case ButtonPredefines.Combo: case ButtonPredefines.DropDown: return "\u25BC";
                case ButtonPredefines.Ellipsis: return "...";
                case ButtonPredefines.Close: return "\u00D7";
                case ButtonPredefines.Right: return "\u25BA";
                case ButtonPredefines.Up: return "\u25B2";
                default: return b.Image != null ? "" : b.Caption;
            }
        }

        /// <summary>Acts as if a button were clicked.</summary>
        public void PerformClick(EditorButton button)
        {
            if (button == null || !button.Enabled) return;
            OnClickButton(new ButtonPressedEventArgs(button));
        }

        private protected virtual void OnButtonPressed(ButtonPressedEventArgs e)
        {
            Properties.RaiseButtonPressed(this, e);
            (SourceItem as RepositoryItemButtonEdit)?.RaiseButtonPressed(this, e);
            ButtonPressed?.Invoke(this, e);
        }

        private protected virtual void OnClickButton(ButtonPressedEventArgs e)
        {
            Properties.RaiseButtonClick(this, e);
            (SourceItem as RepositoryItemButtonEdit)?.RaiseButtonClick(this, e);
            ButtonClick?.Invoke(this, e);
        }

        protected override bool ProcessCmdKey(ref Message msg, Keys keyData)
        {
            foreach (var b in Properties.Buttons)
                if (b.Visible && b.Enabled && b.Shortcut.Key != Keys.None && b.Shortcut.Key == keyData)
                {
                    PerformClick(b);
                    return true;
                }
            if (keyData == (Keys.Control | Keys.Enter))
            {
                foreach (var b in Properties.Buttons)
                    if (b.IsDefaultButton && b.Visible) { PerformClick(b); return true; }
            }
            return base.ProcessCmdKey(ref msg, keyData);
        }
    }
}

namespace DevExpress.XtraEditors.Popup
{
    /// <summary>The drop-down window of a popup editor, hosting one control.</summary>
    [ToolboxItem(false)]
    public class PopupBaseForm : ToolStripDropDown
    {
        readonly ToolStripControlHost mHost;
        public PopupBaseForm(Control content)
        {
            AutoSize = false;
            Padding = Padding.Empty;
            Margin = Padding.Empty;
            DropShadowEnabled = false;
            content.Margin = Padding.Empty;
            // The list at the host's top left: Mono's default centres it on each resize against the host's old size, and each opening resizes it twice, so each second one showed it shifted.
            mHost = new ToolStripControlHost(content) { Margin = Padding.Empty, Padding = Padding.Empty, AutoSize = false, ControlAlign = ContentAlignment.TopLeft };
            // As the C1 tool bar's host: disposed with this drop-down, not from Mono's finalizer.
            GC.SuppressFinalize(mHost);
            Items.Add(mHost);
        }
        /// <summary>The hosted control.</summary>
        public Control Content => mHost.Control;
        /// <summary>Takes only Escape (which closes it), leaving the rest to the hosted control: Mono's drop-down moved among its own items on Up and Down and took Return.</summary>
        protected override bool ProcessDialogKey(Keys keyData) => keyData == Keys.Escape && base.ProcessDialogKey(keyData);
        /// <summary>The editor keeps the focus while the list is open; its keys come to this drop-down, which holds the keyboard while open (Mono's), and each but Escape goes on to the list as if typed there.</summary>
        protected override bool ProcessCmdKey(ref Message msg, Keys keyData)
        {
            if (msg.HWnd != Handle || keyData == Keys.Escape) return base.ProcessCmdKey(ref msg, keyData);
            msg.HWnd = Content.Handle;
            if (Content.PreProcessControlMessage(ref msg) != PreProcessControlState.MessageProcessed) Content.WindowTarget.OnMessage(ref msg);
            return true;
        }
        /// <summary>Closed, it hands the keyboard back: Mono's drop-down keeps it after Close, so typed keys went to it and the next click reached it disposed.</summary>
        protected override void OnClosed(ToolStripDropDownClosedEventArgs e)
        {
            typeof(ToolStrip).GetProperty("KeyboardActive", System.Reflection.BindingFlags.Instance | System.Reflection.BindingFlags.NonPublic)?.SetValue(this, false);
            base.OnClosed(e);
        }
        protected override void OnSizeChanged(EventArgs e)
        {
            base.OnSizeChanged(e);
            if (mHost == null) return;
            mHost.Size = new Size(Math.Max(0, ClientSize.Width - 2), Math.Max(0, ClientSize.Height - 2));
        }
    }
}

namespace DevExpress.XtraEditors
{
    using DevExpress.XtraEditors.Popup;

    /// <summary>A button editor with a drop-down shown by its Combo/DropDown button (or F4, Alt+Down).</summary>
    public abstract class PopupBaseEdit : ButtonEdit
    {
        PopupBaseForm mPopup;

        private protected override RepositoryItem CreateRepositoryItem() => new RepositoryItemPopupBase();
        [DesignerSerializationVisibility(DesignerSerializationVisibility.Content)]
        public new RepositoryItemPopupBase Properties => (RepositoryItemPopupBase)base.Properties;

        /// <summary>Raised after the drop-down has been shown.</summary>
        public event EventHandler Popup;
        /// <summary>Raised after the drop-down has closed.</summary>
        public event EventHandler Closed;

        /// <summary>The drop-down window (created on first use).</summary>
        public PopupBaseForm PopupForm
        {
            get
            {
                if (mPopup == null)
                {
                    mPopup = new PopupBaseForm(CreatePopupControl());
                    mPopup.Closed += (s, e) => { OnPopupClosed(); Closed?.Invoke(this, EventArgs.Empty); };
                }
                return mPopup;
            }
        }

        internal bool IsPopupOpen => mPopup != null && mPopup.Visible;

        /// <summary>Makes the control shown in the drop-down.</summary>
        private protected abstract Control CreatePopupControl();
        /// <summary>Fills the drop-down from the current settings and value before it shows.</summary>
        private protected virtual void PreparePopup(Control content) { }
        /// <summary>Preferred size of the drop-down.</summary>
        private protected virtual Size GetPopupSize(Control content) => new Size(Math.Max(Width, 120), 150);
        private protected virtual void OnPopupClosed() { }

        public virtual void ShowPopup()
        {
            if (IsPopupOpen || !Enabled) return;
            if (Properties.ReadOnly && Properties.AllowDropDownWhenReadOnly != DefaultBoolean.True) return;
            var f = PopupForm;
            PreparePopup(f.Content);
            var a = Properties.AppearanceDropDown;
            f.Content.Font = a.Options.UseFont ? a.Font : Font;
            var sz = GetPopupSize(f.Content);
            var min = Properties.PopupFormMinSize;
            sz = new Size(Math.Max(sz.Width, min.Width), Math.Max(sz.Height, min.Height));
            f.Size = sz;
            f.Show(this, new Point(0, Height));
            Popup?.Invoke(this, EventArgs.Empty);
        }

        public virtual void ClosePopup()
        {
            if (IsPopupOpen) mPopup.Close(ToolStripDropDownCloseReason.CloseCalled);
        }

        /// <summary>Opens the drop-down when closed, closes it when open.</summary>
        public void SwitchPopupState()
        {
            if (IsPopupOpen) ClosePopup(); else ShowPopup();
        }

        private protected override void OnClickButton(ButtonPressedEventArgs e)
        {
            if (e.Button.Kind == ButtonPredefines.Combo || e.Button.Kind == ButtonPredefines.DropDown)
                SwitchPopupState();
            base.OnClickButton(e);
        }

        protected override void OnMouseUp(MouseEventArgs e)
        {
            base.OnMouseUp(e);
            if (e.Button == MouseButtons.Left && Properties.TextEditStyle != TextEditStyles.Standard && InnerControl.Bounds.Contains(e.Location))
                SwitchPopupState();
        }

        protected override bool ProcessCmdKey(ref Message msg, Keys keyData)
        {
            if (keyData == Keys.F4 || keyData == (Keys.Alt | Keys.Down))
            {
                SwitchPopupState();
                return true;
            }
            return base.ProcessCmdKey(ref msg, keyData);
        }

        protected override void Dispose(bool disposing)
        {
            if (disposing && mPopup != null) { mPopup.Dispose(); mPopup = null; }
            base.Dispose(disposing);
        }
    }
}

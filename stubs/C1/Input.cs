// Replacement of ComponentOne's WinForms input controls over System.Windows.Forms (not the vendor's
// code): C1TextBox (a TextBox with a typed Value, formats, an edit mask, null handling and range
// checks), C1NumericEdit (its numeric form) and C1Button (a Button). Written from the program's use
// of them (agxTextBox*, agxTextBoxNumeric, agxButtonText, utlC1 and the screens).
using System;
using System.Collections;
using System.Collections.Generic;
using System.ComponentModel;
using System.Diagnostics;
using System.Globalization;
using System.Media;
using System.Windows.Forms;

namespace C1.Win.C1Input
{
    public enum DropDownControlButtonFlags { None = 0 }
    /// <summary>0: the text goes back to the last good value; 2: the value becomes ErrorInfo.ValueOnError.</summary>
    public enum ErrorActionEnum { }
    [Flags] public enum FormatInfoInheritFlags { None = 0 }
    /// <summary>CustomFormat: the value is shown through the box's CustomFormat.</summary>
    public enum FormatTypeEnum { CustomFormat = 2 }
    public enum InitialSelectionEnum { SelectAll, CaretAtStart }
    public enum VerticalAlignEnum { Top, Center, Middle, Bottom }
    public enum VisualStyle { Control, Office2007Black }

    public delegate void ValidationErrorEventHandler(object sender, ValidationErrorEventArgs e);
    public delegate void PostValidationEventHandler(object sender, PostValidationEventArgs e);

    public class ValidationErrorEventArgs : EventArgs
    {
        public ValidationErrorEventArgs(ErrorInfo objErrorInfo, string strText)
        {
            ErrorInfo = objErrorInfo;
            Text = strText;
        }

        public ErrorInfo ErrorInfo { get; }
        internal string Text { get; }
    }

    public class PostValidationEventArgs : EventArgs
    {
        public PostValidationEventArgs(object objValue)
        {
            Value = objValue;
        }

        internal object Value { get; }
    }

    /// <summary>A value that fails its checks.</summary>
    public class ValidationException : ApplicationException
    {
        public ValidationException(string strMessage) : base(strMessage) { }
    }

    /// <summary>What the box does with a value that fails its checks.</summary>
    public class ErrorInfo
    {
        public bool BeepOnError { get; set; }
        public bool ShowErrorMessage { get; set; } = true;
        public string ErrorMessage { get; set; } = string.Empty;
        public string ErrorMessageCaption { get; set; } = string.Empty;
        public ErrorActionEnum ErrorAction { get; set; }
        public object ValueOnError { get; set; }
    }

    public class MaskInfo
    {
        public char PromptChar { get; set; } = '_';
        public bool SkipOptional { get; set; } = true;
        /// <summary>True: the value keeps the mask's literal characters; False: only what was typed.</summary>
        public bool SaveLiterals { get; set; } = true;
        /// <summary>Stored in the value for a position left empty.</summary>
        public string StoredEmptyChar { get; set; } = string.Empty;
    }

    public class FormatInfo
    {
        public string CustomFormat { get; set; } = string.Empty;
        public FormatInfoInheritFlags Inherit { get; set; }
    }

    /// <summary>A range of accepted values.</summary>
    public class ValueInterval
    {
        public ValueInterval(object objMinValue, object objMaxValue, bool blnIncludeMin, bool blnIncludeMax)
        {
            MinValue = objMinValue;
            MaxValue = objMaxValue;
            IncludeMin = blnIncludeMin;
            IncludeMax = blnIncludeMax;
        }

        internal object MinValue { get; }
        public object MaxValue { get; }
        internal bool IncludeMin { get; }
        internal bool IncludeMax { get; }

        internal bool Contains(object objValue)
        {
            var cmp = Comparer.DefaultInvariant;
            int intMin = cmp.Compare(objValue, Convert.ChangeType(MinValue, objValue.GetType(), CultureInfo.InvariantCulture));
            int intMax = cmp.Compare(objValue, Convert.ChangeType(MaxValue, objValue.GetType(), CultureInfo.InvariantCulture));
            return (IncludeMin ? intMin >= 0 : intMin > 0) && (IncludeMax ? intMax <= 0 : intMax < 0);
        }
    }

    public class ValueIntervalCollection
    {
        private readonly List<ValueInterval> mlst = new List<ValueInterval>();

        public ValueInterval this[int intIndex] => mlst[intIndex];

        public int Add(ValueInterval objInterval)
        {
            mlst.Add(objInterval);
            return mlst.Count - 1;
        }

        internal int Count => mlst.Count;

        internal IEnumerable<ValueInterval> Items => mlst;
    }

    public class PostValidation
    {
        public ValueIntervalCollection Intervals { get; } = new ValueIntervalCollection();
    }

    /// <summary>Mono raises Leave on the focused control of an MDI child when the main window is activated again after a modal
    /// dialog (Form.WmActivate or Form.Activate, MdiClient.SendFocusToActiveChild), though the focus stays there.</summary>
    internal static class MonoLeave
    {
        /// <summary>Raised while the MDI parent sends the focus back to its active child, every container up to ctl's form still
        /// having ctl, a control holding it, or ctl's editor as its active control (a real leave first makes another control active).</summary>
        internal static bool FocusKept(Control ctl, Control ctlEditor)
        {
            for (Control ctn = ctl.Parent; ctn != null; ctn = ctn is Form ? null : ctn.Parent)
                if (ctn is ContainerControl objContainer && objContainer.ActiveControl != ctl && (objContainer.ActiveControl == null || objContainer.ActiveControl != ctlEditor && !objContainer.ActiveControl.Contains(ctl))) return false;
            return Array.Exists(new StackTrace().GetFrames(), f => f.GetMethod().Name == "SendFocusToActiveChild" && f.GetMethod().DeclaringType == typeof(MdiClient));
        }
    }

    /// <summary>
    /// A text box with a typed Value. Text is parsed into Value (as DataType) by
    /// UpdateValueWithCurrentText, and on leaving the box with its text edited unless TextDetached. Value is shown through
    /// CustomFormat while editing and DisplayFormat otherwise; a null value shows NullText.
    /// </summary>
    public class C1TextBox : TextBox, ISupportInitialize
    {
        private const int mcintSetValueOnError = 2;
        private const int mcintWmLButtonDown = 0x201;
        private object mobjValue = DBNull.Value;
        private bool mblnSettingText;
        private string mstrEditMask = string.Empty;

        public C1TextBox()
        {
            ErrorInfo = new ErrorInfo();
            MaskInfo = new MaskInfo();
            DisplayFormat = new FormatInfo();
            PostValidation = new PostValidation();
        }

        public ErrorInfo ErrorInfo { get; }
        public MaskInfo MaskInfo { get; }
        public FormatInfo DisplayFormat { get; }
        public PostValidation PostValidation { get; }

        public Type DataType { get; set; } = typeof(string);
        public string CustomFormat { get; set; } = string.Empty;
        public FormatTypeEnum FormatType { get; set; }
        public bool EmptyAsNull { get; set; }
        public bool TextDetached { get; set; }
        public bool AcceptsEscape { get; set; } = true;
        public bool NumericInput { get; set; }
        public VerticalAlignEnum VerticalAlign { get; set; } = VerticalAlignEnum.Top;
        public InitialSelectionEnum InitialSelection { get; set; } = InitialSelectionEnum.SelectAll;

        /// <summary>The culture (by LCID) values are parsed and shown in.</summary>
        public int Culture { get; set; } = CultureInfo.CurrentCulture.LCID;

        private CultureInfo CultureInfo => CultureInfo.GetCultureInfo(Culture);

        private string mstrNullText = string.Empty;
        public string NullText
        {
            get => mstrNullText;
            set
            {
                mstrNullText = value ?? string.Empty;
                if (ValueIsDbNull && !Focused) ShowValue();
            }
        }

        /// <summary>Input mask: 0 a digit, 9 an optional digit, L a letter, ? an optional letter, others literal.</summary>
        public string EditMask
        {
            get => mstrEditMask;
            set
            {
                mstrEditMask = value ?? string.Empty;
                ShowValue();
            }
        }

        /// <summary>True while the box has the focus and its text is being edited (no longer while it is left: the
        /// program's ValueChanged handlers skip changes made in edit mode, and Mono still reports the focus then).</summary>
        public bool EditMode => Focused && !mblnLeaving;
        private bool mblnLeaving;
        private bool mblnFocusKept;
        private bool mblnPosting;
        private bool mblnPressEntered;
        private string mstrEnteredText;

        public object Value
        {
            get => mobjValue;
            set
            {
                object objNew = value ?? DBNull.Value;
                if (!(objNew is DBNull) && DataType != null && DataType != typeof(object) && !DataType.IsInstanceOfType(objNew))
                    objNew = Convert.ChangeType(objNew, DataType, CultureInfo);
                if (objNew is string str && str.Length == 0 && EmptyAsNull) objNew = DBNull.Value;
                bool blnChanged = !Equals(mobjValue, objNew);
                mobjValue = objNew;
                ShowValue();
                if (blnChanged && !mblnPosting) OnValueChanged(EventArgs.Empty);
            }
        }

        public bool ValueIsDbNull
        {
            get => mobjValue == null || mobjValue is DBNull;
            set
            {
                if (value) Value = DBNull.Value;
            }
        }

        public event EventHandler ValueChanged;
        public event ValidationErrorEventHandler ValidationError;
        public event PostValidationEventHandler PostValidated;

        protected virtual void OnValueChanged(EventArgs e) => ValueChanged?.Invoke(this, e);

        public void BeginInit() { }

        /// <summary>After the designer's settings, the text shows the value in them.</summary>
        public void EndInit() => ShowValue();

        /// <summary>Parses the text into Value and checks it; False when it is not accepted.</summary>
        public bool UpdateValueWithCurrentText()
        {
            object objNew;
            string strText = Text;
            try
            {
                objNew = Parse(strText);
            }
            catch (Exception ex) when (ex is FormatException || ex is OverflowException || ex is InvalidCastException)
            {
                return Fail(strText);
            }

            if (!(objNew is DBNull) && PostValidation.Intervals.Count > 0)
            {
                bool blnInside = false;
                foreach (ValueInterval objInterval in PostValidation.Intervals.Items)
                    if (objInterval.Contains(objNew)) { blnInside = true; break; }
                if (!blnInside) return Fail(strText);
            }

            // The checked value is posted before its change is raised, so the program's PostValidated
            // handlers run ahead of its ValueChanged handlers.
            object objOld = mobjValue;
            mblnPosting = true;
            try { Value = objNew; } finally { mblnPosting = false; }
            PostValidated?.Invoke(this, new PostValidationEventArgs(objNew));
            if (!Equals(objOld, mobjValue)) OnValueChanged(EventArgs.Empty);
            return true;
        }

        private bool Fail(string strText)
        {
            if (ErrorInfo.BeepOnError) SystemSounds.Beep.Play();
            ValidationError?.Invoke(this, new ValidationErrorEventArgs(ErrorInfo, strText));
            if (ErrorInfo.ShowErrorMessage)
                MessageBox.Show(this, ErrorInfo.ErrorMessage, ErrorInfo.ErrorMessageCaption, MessageBoxButtons.OK, MessageBoxIcon.Exclamation);
            if ((int)ErrorInfo.ErrorAction == mcintSetValueOnError) Value = ErrorInfo.ValueOnError;
            else ShowValue();
            return false;
        }

        private object Parse(string strText)
        {
            if (mstrEditMask.Length > 0) strText = Unmask(strText);
            if (strText.Trim().Length == 0)
                return EmptyAsNull || (DataType != typeof(string) && DataType != null) ? (object)DBNull.Value : string.Empty;
            if (DataType == null || DataType == typeof(string) || DataType == typeof(object)) return strText;
            if (DataType == typeof(decimal)) return decimal.Parse(strText, NumberStyles.Number | NumberStyles.AllowParentheses | NumberStyles.AllowCurrencySymbol, CultureInfo);
            if (DataType == typeof(double)) return double.Parse(strText, NumberStyles.Any, CultureInfo);
            if (DataType == typeof(int)) return int.Parse(strText, NumberStyles.Number, CultureInfo);
            if (DataType == typeof(long)) return long.Parse(strText, NumberStyles.Number, CultureInfo);
            if (DataType == typeof(DateTime)) return DateTime.Parse(strText, CultureInfo);
            return Convert.ChangeType(strText, DataType, CultureInfo);
        }

        private MaskedTextProvider NewMask() =>
            new MaskedTextProvider(mstrEditMask, CultureInfo, true, MaskInfo.PromptChar == '\0' ? ' ' : MaskInfo.PromptChar, '\0', false);

        /// <summary>The value of masked text: what was typed, with the literals only when SaveLiterals.</summary>
        private string Unmask(string strText)
        {
            MaskedTextProvider mtp = NewMask();
            if (!mtp.Set(strText))
            {
                mtp.Clear();
                // Text typed without the literals.
                int intPos = 0;
                foreach (char ch in strText)
                {
                    if (ch == mtp.PromptChar) { intPos = mtp.FindEditPositionFrom(intPos, true) + 1; continue; }
                    if (!mtp.InsertAt(ch, intPos, out int intTested, out _)) throw new FormatException("The text does not fit the mask.");
                    intPos = intTested + 1;
                }
            }
            if (mtp.AssignedEditPositionCount == 0) return string.Empty;
            if (MaskInfo.SaveLiterals) return mtp.ToString(false, true);
            var sb = new System.Text.StringBuilder();
            for (int i = 0; i < mtp.Length; i++)
            {
                if (!mtp.IsEditPosition(i)) continue;
                if (mtp.IsAvailablePosition(i)) sb.Append(MaskInfo.StoredEmptyChar);
                else sb.Append(mtp[i]);
            }
            return sb.ToString().TrimEnd();
        }

        private string Mask(string strValue)
        {
            MaskedTextProvider mtp = NewMask();
            if (MaskInfo.SaveLiterals && mtp.Set(strValue)) return mtp.ToString(true, true);
            mtp.Clear();
            int intPos = 0;
            foreach (char ch in strValue)
            {
                intPos = mtp.FindEditPositionFrom(intPos, true);
                if (intPos < 0) break;
                if (mtp.InsertAt(ch, intPos)) intPos++;
            }
            return mtp.ToString(true, true);
        }

        /// <summary>The text for the current value, in edit or display form.</summary>
        private string ValueText(bool blnEditing)
        {
            if (ValueIsDbNull) return blnEditing ? string.Empty : (mstrEditMask.Length > 0 && NullText.Length == 0 ? string.Empty : NullText);
            if (mstrEditMask.Length > 0) return Mask(Convert.ToString(mobjValue, CultureInfo));
            string strFormat = !blnEditing && !string.IsNullOrEmpty(DisplayFormat.CustomFormat) ? DisplayFormat.CustomFormat : CustomFormat ?? string.Empty;
            if (blnEditing && mobjValue is IFormattable && strFormat.Length > 0)
            {
                // Edit form: no grouping, so the text parses back as typed.
                strFormat = strFormat.Replace(",", string.Empty);
            }
            if (strFormat.Length > 0 && mobjValue is IFormattable objFormattable) return objFormattable.ToString(strFormat, CultureInfo);
            return Convert.ToString(mobjValue, CultureInfo);
        }

        private void ShowValue()
        {
            mblnSettingText = true;
            try
            {
                base.Text = ValueText(EditMode);
            }
            finally
            {
                mblnSettingText = false;
            }
        }

        protected override void OnEnter(EventArgs e)
        {
            if (!TextDetached) ShowValue();
            base.OnEnter(e);
            mstrEnteredText = Text;
            SelectInitial();
        }

        private void SelectInitial()
        {
            if (InitialSelection == InitialSelectionEnum.CaretAtStart) Select(0, 0);
            else SelectAll();
        }

        /// <summary>Mono's left press moves the focus (Enter) before the box's own press handling puts the caret at the pressed
        /// point; a press that gives the box the focus ends, when it dragged no selection, with InitialSelection as Tab leaves it.</summary>
        protected override void WndProc(ref Message m)
        {
            bool blnEntering = m.Msg == mcintWmLButtonDown && !Focused;
            base.WndProc(ref m);
            if (m.Msg == mcintWmLButtonDown) mblnPressEntered = blnEntering && Focused;
        }

        protected override void OnMouseUp(MouseEventArgs e)
        {
            base.OnMouseUp(e);
            if (mblnPressEntered && SelectionLength == 0) SelectInitial();
            mblnPressEntered = false;
        }

        /// <summary>Mono's Leave on re-activation is not raised (MonoLeave).</summary>
        protected override void OnLeave(EventArgs e)
        {
            mblnFocusKept = MonoLeave.FocusKept(this, null);
            if (mblnFocusKept) return;
            mblnLeaving = true;
            try
            {
                if (!TextDetached)
                {
                    if (Text != mstrEnteredText) UpdateValueWithCurrentText();
                    ShowValue();
                }
            }
            finally
            {
                mblnLeaving = false;
            }
            base.OnLeave(e);
        }

        /// <summary>After that Leave Mono clears the active control of a user control holding the box, which would then send the
        /// focus on to its first control; once the box is validated it is made that control's active control again.</summary>
        protected override void OnValidated(EventArgs e)
        {
            base.OnValidated(e);
            if (mblnFocusKept && GetContainerControl() is ContainerControl objContainer && objContainer.ActiveControl == null) objContainer.ActiveControl = this;
        }

        protected override void OnKeyDown(KeyEventArgs e)
        {
            if (e.KeyCode == Keys.Escape && AcceptsEscape && !TextDetached)
            {
                ShowValue();
                e.Handled = true;
            }
            base.OnKeyDown(e);
        }

        protected override void OnKeyPress(KeyPressEventArgs e)
        {
            if (NumericInput && !char.IsControl(e.KeyChar) && !char.IsDigit(e.KeyChar)
                && CultureInfo.NumberFormat.NumberDecimalSeparator.IndexOf(e.KeyChar) < 0
                && CultureInfo.NumberFormat.NegativeSign.IndexOf(e.KeyChar) < 0)
            {
                e.Handled = true;
            }
            base.OnKeyPress(e);
        }

        protected override void OnTextChanged(EventArgs e)
        {
            base.OnTextChanged(e);
            if (mblnSettingText || TextDetached || Focused) return;
            // Text set in code while the box is not being edited becomes the value at once.
            try
            {
                object objNew = Parse(Text);
                if (!Equals(objNew, mobjValue))
                {
                    mobjValue = objNew;
                    OnValueChanged(EventArgs.Empty);
                }
            }
            catch (Exception ex) when (ex is FormatException || ex is OverflowException || ex is InvalidCastException) { }
        }
    }

    /// <summary>A C1TextBox for numbers (Decimal by default), right aligned.</summary>
    public class C1NumericEdit : C1TextBox
    {
        public C1NumericEdit()
        {
            DataType = typeof(decimal);
            TextAlign = HorizontalAlignment.Right;
        }

        public DropDownControlButtonFlags VisibleButtons { get; set; } = DropDownControlButtonFlags.None;

        public FlatStyle CalculatorButtonStyle { get; set; } = FlatStyle.Standard;
    }

    public class C1Button : Button
    {
        public bool VisualStyleBaseStyle { get; set; }

        public VisualStyle VisualStyle { get; set; } = VisualStyle.Control;
    }
}

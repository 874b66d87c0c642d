' Provides C1-based text and numeric input controls that share the IAEInputControl contract. Each
' raises agxMadeDirty when its text or value changes and moves pending text into its value when
' agxCommitChange is called. agxTextBox also catches paste messages in its window procedure, so a
' handler can see the clipboard text and cancel the paste. agxTextBoxNumeric is configured through
' the agxNumberFmt family, all of which go through NumberFmtStandard for the edit and display
' masks and, in some cases, NumberFmtInterval for a range check. The decimals count saved there is
' later used by agxCommitChange to compare text with value.
Option Strict On

Imports C1.Win.C1Input
Imports System.Runtime.InteropServices
Imports System.ComponentModel

Friend Class agxTextBox
    Inherits C1TextBox
    Implements IAEInputControl

    Public Sub New()
        MyBase.New()
        InitializeComponent()
    End Sub

    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        components = New System.ComponentModel.Container
    End Sub

    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    <ComponentModel.DefaultValue("")>
    Public Shadows Property agxText() As String
        Get
            agxText = Text
        End Get
        Set(ByVal Value As String)
            Text = Value
        End Set
    End Property

    <ComponentModel.DefaultValue(True)>
    Public Shadows Property agxEnabled() As Boolean
        Get
            agxEnabled = [Enabled]
        End Get
        Set(ByVal Value As Boolean)
            [Enabled] = Value
            ' Enabled is passed through, and BackColor is set back to white on every assignment,
            ' whether the control is being enabled or disabled.
            BackColor = Color.White
        End Set
    End Property

    Public Shadows Property agxMaxLength() As Integer
        Get
            agxMaxLength = MaxLength
        End Get
        Set(ByVal Value As Integer)
            MaxLength = Value
        End Set
    End Property

    ''' <summary>
    ''' Counts characters after surrounding white space is trimmed, so "  ab " gives 2 and an
    ''' all-blank box gives 0.
    ''' </summary>
    Public ReadOnly Property agxLength() As Integer
        Get
            agxLength = Text.Trim.Length
        End Get
    End Property

    Public Event agxMadeDirty() Implements IAEInputControl.agxMadeDirty

    Public Event agxTextChanged As agxTextChangedEventHandler

    Public Event agxTextPasted As agxTextPastedEventHandler

    ''' <summary>
    ''' Each TextChanged raises agxTextChanged with the original sender first and agxMadeDirty
    ''' second, so handlers of the first run before handlers of the second.
    ''' </summary>
    Private Sub agxTextBox_TextChanged(
            ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.TextChanged
        RaiseEvent agxTextChanged(sender, e)
        RaiseEvent agxMadeDirty()
    End Sub

    Public Function agxCommitChange() As Boolean Implements IAEInputControl.agxCommitChange
        ' Returns the result of UpdateValueWithCurrentText unchanged.
        agxCommitChange = UpdateValueWithCurrentText()
    End Function

    ''' <summary>
    ''' Applies the fixed 20-pixel Tahoma look, clears Text and sets TextDetached before the base
    ''' InitLayout runs. AutoSize is off so that the Height assignment holds.
    ''' </summary>
    Protected Overrides Sub InitLayout()
        AutoSize = False
        BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Font = New System.Drawing.Font("Tahoma", 8.0!, System.Drawing.FontStyle.Regular)
        Height = 20
        Text = ""
        TextDetached = True
        MyBase.InitLayout()
    End Sub

    ''' <summary>
    ''' 770 is the value of the Windows WM_PASTE message, the only message WndProc inspects.
    ''' </summary>
    Private Const WM_PASTE As Integer = 770

    ''' <summary>
    ''' When a paste arrives and the clipboard holds text, agxTextPasted receives that text first.
    ''' If a handler sets Handled, the message never reaches the base procedure and nothing is
    ''' pasted. If the clipboard holds no text, or Handled stays False, the paste goes ahead
    ''' normally.
    ''' </summary>
    Protected Overrides Sub WndProc(ByRef m As Message)

        Select Case m.Msg
            Case WM_PASTE
                If Clipboard.ContainsText() Then
                    'Capture that text has been pasted
                    Dim pe As New agxTextPastedEventArgs(Clipboard.GetText())
                    RaiseEvent agxTextPasted(Me, pe)
                    'Check if we want to intercept the pasting
                    If (pe.Handled = True) Then
                        Return
                    End If
                End If
        End Select
        MyBase.WndProc(m)
    End Sub

    Public Delegate Sub agxTextChangedEventHandler(
        sender As Object, e As EventArgs)

    Public Delegate Sub agxTextPastedEventHandler(
        sender As Object, e As agxTextPastedEventArgs)

    ''' <summary>
    ''' HandledEventArgs supplies the Handled flag that WndProc checks; Text is fixed at
    ''' construction to the clipboard contents.
    ''' </summary>
    Friend Class agxTextPastedEventArgs
        Inherits HandledEventArgs

        Dim mstrText As String
        Public ReadOnly Property Text() As String
            Get
                Text = mstrText
            End Get
        End Property

        Public Sub New(strText As String)
            mstrText = strText
        End Sub

    End Class
End Class

Friend Class agxTextBoxNumeric
    Inherits C1.Win.C1Input.C1NumericEdit
    Implements IAEInputControl

    Public Sub New()
        MyBase.New()
        InitializeComponent()
    End Sub

    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        components = New System.ComponentModel.Container
    End Sub

    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer
    ''' <summary>
    ''' Null text used by every format overload when the caller passes none.
    ''' </summary>
    Private Const mcstrNullText As String = "0"

    Private mdcMinimum As Decimal
    ''' <summary>
    ''' Decimal places from the most recent NumberFmtStandard call; agxCommitChange passes it to
    ''' utlCmn.Round before comparing. It stays zero until a format method runs.
    ''' </summary>
    Private mintDec As Integer

    <ComponentModel.DefaultValue("")>
    Public Shadows Property agxText() As String
        Get
            agxText = Text
        End Get
        Set(ByVal Value As String)
            Text = Value
        End Set
    End Property

    <ComponentModel.DefaultValue(True)>
    Public Shadows Property agxEnabled() As Boolean
        Get
            agxEnabled = [Enabled]
        End Get
        Set(ByVal Value As Boolean)
            [Enabled] = Value
            ' As in agxTextBox, BackColor goes back to white on every assignment.
            BackColor = System.Drawing.Color.White
        End Set
    End Property

    Public Shadows Property agxValue() As Decimal
        Get
            ' A null value reads as 0 instead of DBNull, so callers always get a Decimal; the
            ' setter stores the Decimal directly.
            If (ValueIsDbNull) Then
                Return 0.0D
            Else
                Return CType(Value, Decimal)
            End If
        End Get
        Set(ByVal Value As Decimal)
            Me.Value = Value
        End Set
    End Property

    Public ReadOnly Property agxValueInteger() As Integer
        Get
            ' Convert.ToInt32 rounds to the nearest integer and sends halves to the even neighbor,
            ' so 2.5 gives 2 and 3.5 gives 4. Values outside the Int32 range throw
            ' OverflowException.
            Return System.Convert.ToInt32(agxValue)
        End Get
    End Property

    ''' <summary>
    ''' New instances start at 50 by 21; InitLayout later sets the height to 20.
    ''' </summary>
    Protected Overrides ReadOnly Property DefaultSize() As Size
        Get
            Return New Size(50, 21)
        End Get
    End Property

    Public Event agxMadeDirty() Implements IAEInputControl.agxMadeDirty

    Public Event agxTextChanged(sender As Object, e As EventArgs)


    Private Sub agxTextBoxNumeric_ValidationError(
        ByVal sender As Object,
        ByVal e As C1.Win.C1Input.ValidationErrorEventArgs) _
            Handles MyBase.ValidationError
        ' NumberFmtInterval turns off the control's built-in message, so range failures are
        ' reported here through utlMsg.ShowErrorMessage, using the message stored in ErrorInfo.
        utlMsg.ShowErrorMessage(e.ErrorInfo.ErrorMessage)
    End Sub

    Private Sub agxTextBoxSIN_ValueChanged(
            ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.ValueChanged
        ' Driven by ValueChanged rather than TextChanged, it raises agxTextChanged and then
        ' agxMadeDirty.
        RaiseEvent agxTextChanged(sender, e)
        RaiseEvent agxMadeDirty()
    End Sub

    Public Function agxCommitChange() As Boolean Implements IAEInputControl.agxCommitChange

        ' Text is moved into Value only when it differs from the stored value after utlCmn.Round
        ' with mintDec; otherwise no update is made.
        Try
            If (Text = String.Empty) Then
                ' Empty text over a nonzero value means the box was cleared. Empty text over zero
                ' needs no update, because a null value already reads as 0.
                If (utlCmn.Round(agxValue, mintDec) <> Decimal.Zero) Then
                    ' We are changing from value to null
                    UpdateValueWithCurrentText()
                End If
            ElseIf (Decimal.Parse(Text) <> utlCmn.Round(CType(Value, Decimal), mintDec)) Then
                ' Decimal.Parse throws on text it cannot read, and CType throws when Value is null
                ' while text is present; both go to the Catch.
                UpdateValueWithCurrentText()
            End If
        Catch excError As System.Exception
            ' Failures are recorded through glbError with -1 and empty strings and reported as
            ' False. Any path that does not throw returns True, whatever
            ' UpdateValueWithCurrentText returned.
            glbError.SetError(excError, -1, "", "", "")
            agxCommitChange = False
            Exit Function
        End Try

        agxCommitChange = True

    End Function

    Protected Overrides Sub InitLayout()
        AutoSize = False
        BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Font = New System.Drawing.Font("Tahoma", 8.0!, System.Drawing.FontStyle.Regular)
        Height = 20
        TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        ' Value starts at mdcMinimum and no drop-down buttons are shown; all of this is done
        ' before the base InitLayout.
        Value = mdcMinimum
        VisibleButtons = CType(0, C1.Win.C1Input.DropDownControlButtonFlags)
        MyBase.InitLayout()
    End Sub

    ' *********************************************************************************
    '   Description: This function attaches a series of properties to the control to
    '       set the display string of the text box. (C1 implementation)
    '    Parameters: 1) iWidth; control display width
    '                2) iDec; number of decimals
    '                3) strNullText: Default null text property to zeros, however, 
    '                   another string may be passed as an optional parameter
    '       Returns: None
    Public Sub agxNumberFmt(ByVal iWidth As Integer, ByVal iDec As Integer, Optional ByVal strNullText As String = mcstrNullText)
        ' *********************************************************************************
        NumberFmtStandard(iWidth, iDec, strNullText)
    End Sub

    ' *********************************************************************************
    '   Description: This function attaches a series of properties to the control to
    '       set the display string of the text box. (C1 implementation)
    '    Parameters: 1) iWidth; control display width
    '                2) iDec; number of decimals
    '                3) dLowerBound; interval lower bound
    '                4) dUpperBound; interval upper bound
    '                5) strNullText: Default null text property to zeros, however, 
    '                   another string may be passed as an optional parameter
    '       Returns: None
    Public Sub agxNumberFmt(ByVal iWidth As Integer,
            ByVal iDec As Integer, ByVal dLowerBound As Decimal, ByVal dUpperBound As Decimal,
            Optional ByVal strNullText As String = mcstrNullText)
        ' *********************************************************************************

        NumberFmtStandard(iWidth, iDec, strNullText)
        ' The range check gets its message from utlMsg.GetString, filled with the two bounds as
        ' text; the message is shown only through the ValidationError handler.
        NumberFmtInterval(dLowerBound, dUpperBound,
            utlMsg.GetString(1614547174, dLowerBound.ToString(),
            dUpperBound.ToString(), ""))
    End Sub

    ''' <summary>
    ''' Builds an integer-only format: zero decimals, a range check, '0' placeholders changed to
    ''' '#', then commas removed. With width 5 the edit mask is "#####", and the display mask
    ''' "###,###,###,###" becomes "############", so codes show without separators.
    ''' </summary>
    Public Sub agxNumberFmtCode(
            ByVal iWidth As Integer, ByVal dLowerBound As Decimal, ByVal dUpperBound As Decimal,
            Optional ByVal strNullText As String = mcstrNullText)

        agxNumberFmt(iWidth, 0, strNullText)
        NumberFmtInterval(dLowerBound, dUpperBound,
            utlMsg.GetString(1614547174, dLowerBound.ToString(),
            dUpperBound.ToString(), ""))
        agxTrimDecimal()

        CustomFormat = CustomFormat.Replace(",", "")
        DisplayFormat.CustomFormat = DisplayFormat.CustomFormat.Replace(",", "")

    End Sub

    ''' <summary>
    ''' With width 6 and 2 decimals, the edit mask "######.00" becomes "######.##" and the display
    ''' mask becomes "###,###,###,###.##", which makes the decimal digits optional placeholders.
    ''' </summary>
    Public Sub agxNumberFmtTrimDecimal(
            ByVal iWidth As Integer, ByVal iDec As Integer,
            Optional ByVal strNullText As String = mcstrNullText)

        agxNumberFmt(iWidth, iDec, strNullText)
        agxTrimDecimal()

    End Sub

    Public Sub agxNumberFmtTrimDecimal(
            ByVal iWidth As Integer, ByVal iDec As Integer, ByVal dLowerBound As Decimal,
            ByVal dUpperBound As Decimal, Optional ByVal strNullText As String = mcstrNullText)

        ' The masks are built and trimmed first, and the interval is added afterward.
        agxNumberFmtTrimDecimal(iWidth, iDec, strNullText)
        NumberFmtInterval(dLowerBound, dUpperBound, utlMsg.GetString(1614547174,
            dLowerBound.ToString(),
            dUpperBound.ToString(), ""))

    End Sub

    ''' <summary>
    ''' Removes thousands separators after trimming, so 2 decimals give the display mask
    ''' "############.##".
    ''' </summary>
    Public Sub agxNumberFmtTrimDecimalNoThousands(
            ByVal iWidth As Integer, ByVal iDec As Integer,
            ByVal dLowerBound As Decimal, ByVal dUpperBound As Decimal,
            Optional ByVal strNullText As String = mcstrNullText)

        agxNumberFmtTrimDecimal(iWidth, iDec, strNullText)
        agxNoThousands()
        NumberFmtInterval(dLowerBound, dUpperBound, utlMsg.GetString(1614547174,
            dLowerBound.ToString(),
            dUpperBound.ToString(), ""))

    End Sub

    Public Sub agxNumberFmtCurrency(
            Optional ByVal blnTrimDecimal As Boolean = False,
            Optional ByVal strNullText As String = mcstrNullText)

        ' The default range of plus or minus 99,999,999.99 has eight integer digits, so the edit
        ' mask becomes "########.00".
        agxNumberFmtCurrency(-99999999.99D, 99999999.99D,
            blnTrimDecimal, strNullText)

    End Sub

    Public Sub agxNumberFmtCurrency(ByVal dLowerBound As Decimal, ByVal dUpperBound As Decimal,
            Optional ByVal blnTrimDecimal As Boolean = False,
            Optional ByVal strNullText As String = mcstrNullText)

        ' Width comes from the wider bound's integer part, and decimals are fixed at 2. Bounds
        ' -500 and 1234.5 give lengths 3 and 4, so the width is 4 and the edit mask is "####.00".
        agxNumberFmt(GetIntegerLength(dLowerBound, dUpperBound), 2, strNullText)
        NumberFmtInterval(dLowerBound, dUpperBound, utlMsg.GetString(1614547174,
            dLowerBound.ToString(),
            dUpperBound.ToString(), ""))

        ' Optional trimming turns the '0' placeholders in both masks into '#', for example
        ' "####.00" into "####.##".
        If (blnTrimDecimal) Then
            Call agxTrimDecimal()
        End If

    End Sub

    ''' <summary>
    ''' Replaces every '0' in both masks. For masks built by this class that affects only the
    ''' decimals, because the integer part is already all '#'.
    ''' </summary>
    Private Sub agxTrimDecimal()
        CustomFormat = CustomFormat.Replace("0", "#")
        DisplayFormat.CustomFormat = DisplayFormat.CustomFormat.Replace("0", "#")
    End Sub

    ''' <summary>
    ''' Strips the comma group separators. Edit masks built here never contain commas, so in
    ''' practice only the display mask changes.
    ''' </summary>
    Private Sub agxNoThousands()
        CustomFormat = CustomFormat.Replace(",", "")
        DisplayFormat.CustomFormat = DisplayFormat.CustomFormat.Replace(",", "")
    End Sub

    Private Function GetIntegerLength(ByVal decLowerBound As Decimal, ByVal decUpperBound As Decimal) As Integer

        ' Abs removes the sign and Truncate drops the fraction before the digits are counted with
        ' format "0". For example, -99999999.99 gives "99999999", length 8, and a zero bound
        ' counts as 1 digit.
        Dim intLowerLength As Integer = System.Math.Truncate(System.Math.Abs(decLowerBound)).ToString("0").Length
        Dim intUpperLength As Integer = System.Math.Truncate(System.Math.Abs(decUpperBound)).ToString("0").Length

        Return Math.Max(intLowerLength, intUpperLength)

    End Function ' GetIntegerLength

    ''' <summary>
    ''' Every format overload passes through here. It records mintDec, builds both masks, makes the
    ''' value a Decimal with EmptyAsNull on, and puts 0 into a null value so agxValue and
    ''' agxCommitChange start from a number.
    ''' </summary>
    Private Sub NumberFmtStandard(
            ByVal iWidth As Integer, ByVal iDec As Integer, Optional ByVal strNullText As String = mcstrNullText)
    ' *********************************************************************************

        mintDec = iDec
        CalculatorButtonStyle = System.Windows.Forms.FlatStyle.System
        CustomFormat = GetNumberMaskEdit(iWidth, iDec)
        DataType = GetType(Decimal)
        DisplayFormat.CustomFormat = GetNumberMaskDisp(iDec)
        DisplayFormat.Inherit = CType(218, C1.Win.C1Input.FormatInfoInheritFlags)
        EmptyAsNull = True
        FormatType = CType(2, C1.Win.C1Input.FormatTypeEnum)
        NullText = strNullText
        TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        VisibleButtons = CType(0, C1.Win.C1Input.DropDownControlButtonFlags)
        If (ValueIsDbNull) Then
            Value = 0
        End If

    End Sub

    Private Sub NumberFmtInterval(ByVal dLowerBound As Decimal, ByVal dUpperBound As Decimal, ByVal sMessage As String)
    ' *********************************************************************************

        PostValidation.Intervals.Add(
            New C1.Win.C1Input.ValueInterval(dLowerBound, dUpperBound, True, True))
        ' Each call adds another interval with both ends included, and none are removed here, so
        ' formatting the control again adds to the range checks. ValueOnError is the lower bound,
        ' and the built-in message is hidden.
        ErrorInfo.ErrorAction = CType(2, C1.Win.C1Input.ErrorActionEnum)
        ErrorInfo.ErrorMessage = sMessage
        ErrorInfo.ValueOnError = dLowerBound
        ErrorInfo.ShowErrorMessage = False

    End Sub

    ''' <summary>
    ''' Takes iWidth '#' digits from a 12-character string and, when iDec &gt; 0, appends a point
    ''' and iDec zeros, so (8, 2) gives "########.00". An iWidth outside 0 to 12 or an iDec above 10
    ''' makes Substring throw.
    ''' </summary>
    Private Function GetNumberMaskEdit(ByVal iWidth As Integer, ByVal iDec As Integer) As String
    ' *********************************************************************************

        ' ...The substring operator retrieves a subset of the total mask. If you wish 
        '    to expand the mask, add more digits.
        GetNumberMaskEdit = "############".Substring(0, iWidth)
        If (iDec > 0) Then
            GetNumberMaskEdit = GetNumberMaskEdit & "." & "0000000000".Substring(0, iDec)
        End If
    End Function

    ''' <summary>
    ''' The integer part is always the grouped 12-digit pattern, whatever the width. Decimals are
    ''' appended as in the edit mask, so iDec 2 gives "###,###,###,###.00", and an iDec above 10
    ''' throws.
    ''' </summary>
    Private Function GetNumberMaskDisp(ByVal iDec As Integer) As String
        ' *********************************************************************************

        ' ... The substring operator retrieves a subset of the decimal mask. If you wish 
        '     to expand the mask, add more digits.
        GetNumberMaskDisp = "###,###,###,###"
        If (iDec > 0) Then
            GetNumberMaskDisp = GetNumberMaskDisp & "." & "0000000000".Substring(0, iDec)
        End If
    End Function


End Class

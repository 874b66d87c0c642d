' Applies shared ComponentOne formatting to input controls. TextFmtNew gives string text boxes a
' fixed edit mask chosen by eMaskType, and TextFmt only sets a length limit. All numeric methods
' go through NumberFmtStandard, which builds edit and display formats from a width and a decimal
' count. NumberCodeFmt then replaces both formats with plain digit masks, and the bounded
' NumberFmt overload adds an interval check with a message looked up from utlMsg.
Imports C1.Win.C1Input

Friend Class utlC1

#Region "Enumerations"

    Public Enum eMaskType
        iSin
        iPostalCode
        iRL1
        iRPP
        iSerialNumber
        iSerialNumberPrefix
    End Enum

#End Region

#Region "Methods"

    Public Shared Sub TextFmtNew(ByVal ctl As C1TextBox, ByVal iMask As eMaskType)

        ctl.DataType = GetType(String)
        ctl.ErrorInfo.BeepOnError = True
        ctl.ErrorInfo.ShowErrorMessage = False
        ctl.MaskInfo.PromptChar = " "c
        ctl.MaskInfo.SaveLiterals = True
        ctl.MaskInfo.SkipOptional = False
        ' EmptyAsNull makes a blank box give a null value rather than an empty string.
        ctl.EmptyAsNull = True

        Select Case iMask
            Case eMaskType.iPostalCode
                ctl.EditMask = ">?9? 9?9"
            Case eMaskType.iSin
                ctl.EditMask = "999 999 999"
            Case eMaskType.iRL1
                ctl.EditMask = "999999999"
            Case eMaskType.iRPP
                ctl.EditMask = "9999999999"
            Case eMaskType.iSerialNumber
                ctl.EditMask = "99-9999"
            Case eMaskType.iSerialNumberPrefix
                ctl.EditMask = "A999"
        End Select
    End Sub

    Public Shared Sub TextFmt(ByVal ctl As C1TextBox, ByVal iMax As Integer)

        ctl.ErrorInfo.BeepOnError = False
        CType(ctl, TextBox).MaxLength = iMax

    End Sub

    Public Shared Sub NumberFmt(ByVal ctl As C1NumericEdit, ByVal iWidth As Integer, ByVal iDec As Integer)

        NumberFmtStandard(ctl, iWidth, iDec)

    End Sub

    Public Shared Sub NumberCodeFmt(ByVal ctl As C1NumericEdit, ByVal iWidth As Integer)

        NumberFmtStandard(ctl, iWidth, 0)
        ' NumberFmtStandard has already set formats with grouping separators, and these two lines
        ' replace them. A width of 6 gives "######" for both edit and display, with no thousands
        ' separators.
        ctl.CustomFormat = GetNumberCodeMaskEdit(iWidth)
        ctl.DisplayFormat.CustomFormat = GetNumberCodeMaskDisp(iWidth)

    End Sub

    Public Shared Sub NumberFmt(ByVal ctl As C1NumericEdit, ByVal iWidth As Integer, ByVal iDec As Integer, ByVal dLowerBound As Decimal, ByVal dUpperBound As Decimal)

        NumberFmtStandard(ctl, iWidth, iDec)
        ' The out-of-range message is looked up with the lower and upper bounds as its first two
        ' parameters.
        NumberFmtInterval(ctl, dLowerBound, dUpperBound, utlMsg.GetString(827751672, CStr(dLowerBound), CStr(dUpperBound), ""))

    End Sub

    Private Shared Sub NumberFmtStandard(ByVal ctl As C1NumericEdit, ByVal iWidth As Integer, ByVal iDec As Integer)

        With ctl
            .CalculatorButtonStyle = FlatStyle.System
            .CustomFormat = GetNumberMaskEdit(iWidth, iDec)
            .DataType = GetType(Decimal)
            .DisplayFormat.CustomFormat = GetNumberMaskDisp(iDec)
            .DisplayFormat.Inherit = CType(218, FormatInfoInheritFlags)
            .EmptyAsNull = True
            .FormatType = FormatTypeEnum.CustomFormat
            .NullText = "0"
            .TextAlign = HorizontalAlignment.Right
            .VisibleButtons = DropDownControlButtonFlags.None
            If .ValueIsDbNull Then .Value = 0 'in order to initialize the ValueIsDbNull to false (not null)
        End With

    End Sub

    Private Shared Sub NumberFmtInterval(ByVal ctl As C1NumericEdit, ByVal dLowerBound As Decimal, ByVal dUpperBound As Decimal, ByVal sMessage As String)

        With CType(ctl, C1TextBox)
            ' The two True arguments include both bounds, so the bounds themselves are accepted.
            .PostValidation.Intervals.Add(New ValueInterval(dLowerBound, dUpperBound, True, True))
            .ErrorInfo.ErrorAction = CType(2, ErrorActionEnum)
            .ErrorInfo.ErrorMessage = sMessage
            .ErrorInfo.ErrorMessageCaption = utlMsg.GetString(501520436, "", "", "")
            ' A rejected entry is replaced by the lower bound.
            .ErrorInfo.ValueOnError = dLowerBound
            .ErrorInfo.ShowErrorMessage = True
        End With

    End Sub

    Private Shared Function GetNumberMaskEdit(ByVal iWidth As Integer, ByVal iDec As Integer) As String

        ' iWidth and iDec must each be between 0 and 10, because Substring on a ten-character
        ' string throws beyond that. Width 5 with 2 decimals gives "#####.00", and 0 decimals
        ' gives "#####".
        Dim sReturn As String = "##########".Substring(0, iWidth)
        If iDec > 0 Then sReturn = sReturn & "." & "0000000000".Substring(0, iDec)
        Return sReturn

    End Function

    Private Shared Function GetNumberMaskDisp(ByVal iDec As Integer) As String

        ' The display format ignores the width and always groups thousands. For example, 2
        ' decimals gives "#,###,###,###.00".
        Dim sReturn As String = "#,###,###,###"
        If iDec > 0 Then sReturn = sReturn & "." & "0000000000".Substring(0, iDec)
        Return sReturn

    End Function

    Private Shared Function GetNumberCodeMaskEdit(ByVal iWidth As Integer) As String

        ' Left returns the whole string when iWidth exceeds 13, so a wide code gets at most 13
        ' digit places instead of throwing. A width of 4 gives "####".
        Return Left("#############", iWidth)

    End Function

    Private Shared Function GetNumberCodeMaskDisp(ByVal iWidth As Integer) As String

        Return Left("#############", iWidth)

    End Function

#End Region

End Class

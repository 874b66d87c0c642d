''' <summary>
''' Shared helpers that turn raw text columns from an import file into the values stored on contact
''' and employee records. Clean strips one pair of surrounding double quotes and truncates.
''' CleanSin, CleanDate, CleanDecimal and CleanProvince run their input through Clean before
''' converting it. CleanPayPeriod maps pay frequency words to periods per year, and CleanPhone keeps
''' digits only.
''' </summary>
Friend Class mgrQuickbooksCmn

    Public Shared Function CleanSin(ByVal strField As String, Optional ByVal intLength As Integer = -1) As String
        strField = Replace(strField, " ", "")
        Return mgrQuickbooksCmn.Clean(strField, intLength)
    End Function

    ''' <summary>
    ''' Removes at most one leading and one trailing double quote, then cuts the text to intLength
    ''' characters unless intLength is -1. For example, a quoted "Smith" with intLength 3 becomes
    ''' "Smi". An empty field returns empty.
    ''' </summary>
    Public Shared Function Clean(ByVal strField As String, Optional ByVal intLength As Integer = -1) As String
        If strField.Length = 0 Then
            Clean = String.Empty
        Else
            If strField.Substring(0, 1) = Chr(34) Then
                strField = strField.Substring(1, strField.Length - 1)
            End If
            ' The length check covers a field that was a single quote character, which is already
            ' empty after the first strip.
            If strField.Length > 0 AndAlso strField.Substring(strField.Length - 1, 1) = Chr(34) Then
                strField = strField.Substring(0, strField.Length - 1)
            End If

            If intLength <> -1 And strField.Length > intLength Then
                strField = strField.Substring(0, intLength)
            End If
            Clean = strField
        End If

    End Function


    ''' <summary>
    ''' Expects year, month and day joined by hyphens, so "1975-04-09" gives 9 April 1975.
    ''' Truncating to intLength first drops anything after the date, and an empty field yields
    ''' glbConstants.cndtEmptyDate. Text without three numeric parts throws.
    ''' </summary>
    Public Shared Function CleanDate(ByVal strField As String, Optional ByVal intLength As Integer = -1) As Date
        Dim strFields() As String

        strField = mgrQuickbooksCmn.Clean(strField, intLength)

        If strField.Length = 0 Then
            CleanDate = glbConstants.cndtEmptyDate
        Else
            strFields = Split(strField, "-")
            CleanDate = New Date(CInt(strFields(0)), CInt(strFields(1)), CInt(strFields(2)))
        End If

    End Function

    Public Shared Function CleanDecimal(ByVal strField As String) As Decimal
        strField = mgrQuickbooksCmn.Clean(strField)
        If strField.Length = 0 Then
            CleanDecimal = 0
        Else
            ' Commas are removed as thousands separators, so "1,234.50" gives 1234.50. The neutral
            ' culture makes CDec read the period as the decimal point, and Finally restores the
            ' normal culture even when CDec throws on bad text.
            strField = strField.Replace(",", "")
            glbCulture.SetCultureNeutral()
            Try
                CleanDecimal = CDec(strField)
            Finally
                glbCulture.SetCultureNormal()
            End Try
        End If

    End Function

    Public Shared Function CleanProvince(ByVal strField As String) As String
        Dim strId As String = String.Empty

        strField = mgrQuickbooksCmn.Clean(strField)
        ' Falls back to the business's own province when the field is empty, or when mgrGXStatic
        ' has neither the value itself nor an ID for it.
        If strField.Length = 0 Then
            CleanProvince = mgrGXBusinessInformation.Settings.Province
        ElseIf mgrGXStatic.StExists(mgrGXStatic.genmSStatic.Province, strField) = True Then
            CleanProvince = strField
        Else
            strId = mgrGXStatic.StID(mgrGXStatic.genmSStatic.Province, strField)
            If strId.Length > 0 Then
                CleanProvince = strId
            Else
                CleanProvince = mgrGXBusinessInformation.Settings.Province
            End If
        End If

    End Function

    Public Shared Function CleanPayPeriod(ByVal strField As String) As String
        ' Returns pay periods per year as text, matching case-insensitively. Any other value,
        ' including an empty one, gives "26".
        Select Case UCase(strField)
            Case "YEARLY"
                Return "1"
            Case "MONTHLY"
                Return "12"
            Case "SEMIMONTHLY"
                Return "24"
            Case "BIWEEKLY"
                Return "26"
            Case "WEEKLY"
                Return "52"
            Case Else
                'Set the pay period to every other week
                Return "26"

        End Select
    End Function

    Public Shared Function CleanPhone(ByVal strField As String, Optional ByVal intLength As Integer = -1) As String
        Dim intCount As Integer
        Dim strTemp As String = String.Empty

        If strField.Length = 0 Then
            Return String.Empty
        Else

            'Remove all of the non-numeric fields.
            For intCount = 0 To strField.Length - 1
                ' Keeps each character that IsNumeric accepts on its own, so "(306) 555-0123"
                ' leaves "3065550123".
                If IsNumeric(strField.Substring(intCount, 1)) = True Then
                    strTemp = strTemp & strField.Substring(intCount, 1)
                End If
            Next

            'Make sure to change to string.
            strTemp = Format(Val(strTemp), "##########")
            ' Formatting through Val with # placeholders drops leading zeros and turns a field
            ' with no digits into an empty string. The result is then cut to intLength when one is
            ' given.
            If intLength <> -1 And strTemp.Length > intLength Then strTemp = strTemp.Substring(0, intLength)

            Return strTemp

        End If

    End Function

End Class

''' <summary>
''' Shared helpers that turn raw text fields from a comma-separated import into stored values, all
''' using one length rule where -1 means no limit. Clean trims and truncates, and the other field
''' helpers build on it. The name splitters fill first and last names through ByRef parameters.
''' </summary>
Friend Class mgrSimplyCmn
    ''' <summary>
    ''' Adds the cleaned field as a new CRLF line. A blank field leaves strNotes unchanged, and an
    ''' empty strNotes yields just the field, so no leading break appears. The limit applies to the
    ''' field, not the whole note.
    ''' </summary>
    Public Shared Function AppendNotes(ByVal strNotes As String, ByVal strField As String, Optional ByVal intLength As Integer = -1) As String
        strField = Clean(strField, intLength)

        If strField = String.Empty Then Return strNotes
        If strNotes = String.Empty Then Return strField

        strNotes += vbCrLf
        strNotes += strField

        If intLength <> -1 And strField.Length > intLength Then strField = strField.Substring(0, intLength)

        Return strNotes
    End Function

    ''' <summary>
    ''' Trims before truncating, so the limit counts only kept characters: Clean("  abcd ", 2) gives
    ''' "ab".
    ''' </summary>
    Public Shared Function Clean(ByVal strField As String, Optional ByVal intLength As Integer = -1) As String
        If strField.Length = 0 Then Return String.Empty
        strField = Trim(strField)
        If intLength <> -1 And strField.Length > intLength Then strField = strField.Substring(0, intLength)

        Return strField

    End Function

    Public Shared Function CleanDate(ByVal strField As String, Optional ByVal intLength As Integer = -1) As Date
        Dim strData() As String

        strField = mgrSimplyCmn.Clean(strField, intLength)

        If strField.Length = 0 Then Return glbConstants.cndtEmptyDate

        ' Expects month/day/year: part 2 is the year, part 0 the month, part 1 the day. Fewer than
        ' three parts or an impossible date throws to the caller.
        strData = Split(strField, "/")
        Return New DateTime(CInt(strData(2)), CInt(strData(0)), CInt(strData(1)))
    End Function

    Public Shared Function CleanPhone(ByVal strField As String, Optional ByVal intLength As Integer = -1) As String
        Dim strTemp As String = String.Empty
        Dim intIndex As Integer

        If strField.Length = 0 Then Return String.Empty

        For intIndex = 0 To strField.Length - 1
            If IsNumeric(strField.Substring(intIndex, 1)) Then strTemp += strField.Substring(intIndex, 1)
        Next

        ' Val drops leading zeros and # placeholders print no zero. So "(555) 010-1234" becomes
        ' "5550101234", "0123" becomes "123", and text without digits becomes an empty string.
        strTemp = Format(Val(strTemp), "##########")
        If intLength <> -1 And strTemp.Length > intLength Then strTemp = strTemp.Substring(0, intLength)

        Return strTemp
    End Function

    Public Shared Function CleanProvince(ByVal strField As String) As String
        strField = Clean(strField)
        ' A blank province, or one for which the lookup returns an empty string, falls back to the
        ' province in the business settings.
        If strField.Length = 0 Then Return mgrGXBusinessInformation.Settings.Province

        strField = mgrGXStatic.StID(mgrGXStatic.genmSStatic.Province, strField)

        If strField.Length > 0 Then Return strField

        Return mgrGXBusinessInformation.Settings.Province
    End Function

    Public Shared Sub ProcessName(ByVal str As String, ByRef strFirstName As String, ByRef strLastName As String)
        Dim vaName() As String
        Dim intIndex As Integer

        ' Comma form is Last,First, with text after any second comma ignored. Both halves stay
        ' untrimmed, so callers pass them through Clean.
        If InStr(str, ",") > 0 Then
            vaName = Split(str, ",")
            strFirstName = vaName(1)
            strLastName = vaName(0)
            Exit Sub
        End If

        'Assume First and then Last name. If format is different, then adjust logic.
        vaName = Split(str, " ")

        ' The last space-separated word becomes the last name and earlier words form the first
        ' name: "Mary Ann Smith" gives "Mary Ann" and "Smith". The first name is appended to, so
        ' it must arrive empty.
        For intIndex = 0 To UBound(vaName)
            If intIndex = UBound(vaName) Then
                strLastName = vaName(intIndex)
            Else
                If intIndex > 0 Then strFirstName += " "
                strFirstName += vaName(intIndex)
            End If
        Next

    End Sub

    Public Shared Sub ProcessCardName(ByVal str As String, ByRef strFirstName As String, ByRef strLastName As String)

        ' Only the comma form is split. Without a comma both outputs stay as passed in, which
        ' callers use to detect a company name.
        If InStr(str, ",") > 0 Then
            Dim vaName() As String

            vaName = Split(str, ",")
            strFirstName = vaName(1)
            strLastName = vaName(0)
        End If
    End Sub

End Class

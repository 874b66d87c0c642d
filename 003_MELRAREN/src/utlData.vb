' Turns .NET values into literal SQL text: strings are quoted with embedded single quotes doubled,
' numbers and dates are formatted with glbCulture.AppNeutral, and booleans become 1 or 0. The
' typed DbString overloads do the per-type work. DbStringAny picks one of them for a boxed value
' at runtime, and the DbStringList overloads pass each element to it through utlCmn.Join to build
' a comma-separated list.
Option Strict On
Option Explicit On

Friend Class utlData

    Private Const cnsDatabaseDateFormat As String = "yyyy/MM/dd"
    Private Const cnsDatabaseDateTimeFormat As String = "yyyy/MM/dd HH:mm:ss"

    Public Shared Function DbString(ByVal blnValue As Boolean) As String

        DbString = If(blnValue, "1", "0")

    End Function
    Public Shared Function DbString(ByVal strValue As String) As String
        ' Doubling the quotes keeps the literal whole, so O'Brien becomes 'O''Brien'.
        Return "'" & Replace(strValue, "'", "''") & "'"
    End Function
    Public Shared Function DbString(ByVal dtmValue As Date) As String

        ' A Date equal to Nothing is the default DateTime value, so an unset date is written as
        ' Null. The time part is dropped here, unlike in DbStringDateTime.
        DbString = If(dtmValue = Nothing, "Null", "'" & dtmValue.ToString(cnsDatabaseDateFormat, glbCulture.AppNeutral) & "'")

    End Function
    Public Shared Function DbStringDateTime(ByVal dtmValue As Date) As String

        DbStringDateTime = If(dtmValue = Nothing, "Null", "'" & dtmValue.ToString(cnsDatabaseDateTimeFormat, glbCulture.AppNeutral) & "'")

    End Function

    Public Shared Function DbString(ByVal intValue As Integer) As String
        Return intValue.ToString(glbCulture.AppNeutral)
    End Function
    Public Shared Function DbString(ByVal decValue As Decimal) As String
        Return decValue.ToString(glbCulture.AppNeutral)
    End Function
    ''' <summary>
    ''' The FK variants treat an empty string or zero as no reference and write Null, so 0 gives
    ''' Null while 42 gives 42.
    ''' </summary>
    Public Shared Function DbStringFK(ByVal strValue As String) As String
        Return If(strValue = String.Empty, "Null", "'" & Replace(strValue, "'", "''") & "'")
    End Function
    Public Shared Function DbStringFK(ByVal intValue As Integer) As String
        Return If(intValue = 0, "Null", intValue.ToString(glbCulture.AppNeutral))
    End Function

    Private Shared Function DbStringAny(ByVal value As Object) As String
        If TypeOf value Is Decimal Then
            Return DbString(CDec(value))
        ElseIf TypeOf value Is Integer Then
            Return DbString(CInt(value))
        ElseIf TypeOf value Is Date Then
            Return DbString(CDate(value))
        ElseIf TypeOf value Is Boolean Then
            Return DbString(CBool(value))
        ElseIf TypeOf value Is String Then
            Return DbString(CStr(value))
        ElseIf value Is Nothing OrElse value Is DBNull.Value Then
            Return "NULL"
        Else
            Return DbString(value.ToString())
        End If
    End Function

    ' Formats the values into a comma-delimited list, e.g.  "'string 1','string 2','string3'"
    ' The values are formatted using the AppNeutral culture.
    Public Shared Function DbStringList(ByVal col As IEnumerable) As String
        Return utlCmn.Join(",", col, AddressOf DbStringAny)
    End Function
    Public Shared Function DbStringList(ByVal ParamArray values() As Object) As String
        Return utlCmn.Join(Of Object)(",", values, AddressOf DbStringAny)
    End Function
    Public Shared Function DbStringList(ByVal lst As List(Of String)) As String
        ' The cast makes the call resolve to the IEnumerable form of utlCmn.Join, so each string
        ' still passes through DbStringAny.
        Return utlCmn.Join(",", DirectCast(lst, IEnumerable), AddressOf DbStringAny)
    End Function

End Class

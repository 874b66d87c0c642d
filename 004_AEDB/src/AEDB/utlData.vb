' Turns .NET values into SQL literal text for statements built as strings. Every DbString overload
' converts one value type. Dates and numbers are formatted through glbCulture.AppNeutral with
' fixed date patterns. DbStringFK maps an empty or zero key to Null. DbStringAny chooses the
' matching overload by runtime type, and the DbStringList overloads pass it to utlCmn.Join to
' build comma-separated lists.
Option Explicit On
Option Infer Off

Imports System.Data.SqlServerCe


Namespace AEDB

    Friend Class utlData

        Private Const cnsDatabaseDateFormat As String = "yyyy/MM/dd"
        Private Const cnsDatabaseDateTimeFormat As String = "yyyy/MM/dd HH:mm:ss"

#Region " Database Translator functions "

        'Conversion Functions for Database
        Public Shared Function DbString(ByVal blnValue As Boolean) As String
            ' Booleans are written as the numbers 1 and 0.
            If blnValue Then
                Return "1"
            End If
            Return "0"
        End Function

        Public Shared Function DbString(ByVal strValue As String) As String
            ' Wraps the value in single quotes and doubles any embedded quote, so it's becomes
            ' 'it''s'.
            Return "'" & Replace(strValue, "'", "''") & "'"
        End Function

        Public Shared Function DbString(ByVal dtmValue As Date) As String
            ' Date = Nothing is true only for the default Date, so that value is written as the
            ' SQL keyword Null and not as a quoted date.
            If dtmValue = Nothing Then
                Return "Null"
            Else
                Return "'" & dtmValue.ToString(cnsDatabaseDateFormat, glbCulture.AppNeutral) & "'"
            End If
        End Function

        Public Shared Function DbStringDateTime(ByVal dtmValue As Date) As String
            If dtmValue = Nothing Then
                Return "Null"
            Else
                ' Same as the date overload, but HH:mm:ss keeps a 24-hour time after the date.
                Return "'" & dtmValue.ToString(cnsDatabaseDateTimeFormat, glbCulture.AppNeutral) & "'"
            End If
        End Function

        Public Shared Function DbString(ByVal intValue As Integer) As String
            Return intValue.ToString(glbCulture.AppNeutral)
        End Function

        Public Shared Function DbString(ByVal decValue As Decimal) As String
            Return decValue.ToString(glbCulture.AppNeutral)
        End Function

        Public Shared Function DbStringFK(ByVal strValue As String) As String
            ' An empty string means no referenced row and becomes Null. In VB, a Nothing string
            ' also equals String.Empty, so it becomes Null too.
            If strValue = String.Empty Then
                Return "Null"
            Else
                Return "'" & Replace(strValue, "'", "''") & "'"
            End If
        End Function

        Public Shared Function DbStringFK(ByVal intValue As Integer) As String
            ' Zero is treated as "no key" and becomes Null, so a real foreign key of 0 cannot be
            ' written with this overload.
            If intValue = 0 Then
                Return "Null"
            End If
            Return intValue.ToString(glbCulture.AppNeutral)
        End Function

        ''' <summary>
        ''' Dispatches on the runtime type to the typed overloads. Nothing and DBNull give NULL. Any
        ''' other type is converted with ToString and quoted as a string, so a Long 5 gives '5'.
        ''' </summary>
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
                Return DbString(value.ToString)
            End If
        End Function

        Public Shared Function DbStringList(ByVal col As System.Collections.IEnumerable) As String
            Return utlCmn.Join(",", col, New utlCmn.agxFormatter(AddressOf DbStringAny))
        End Function

        Public Shared Function DbStringList(ByVal ParamArray values() As Object) As String
            Return utlCmn.Join(Of Object)(",", values, New utlCmn.agxFormatter(Of Object)(AddressOf DbStringAny))
        End Function

        Public Shared Function DbStringList(ByVal lst As List(Of String)) As String
            ' The cast to IEnumerable selects the non-generic Join overload, so every element goes
            ' through DbStringAny and is quoted as a string.
            Return utlCmn.Join(",", CType(lst, System.Collections.IEnumerable), New utlCmn.agxFormatter(AddressOf DbStringAny))
        End Function

#End Region

    End Class

End Namespace

Imports System
Imports System.Data
Imports System.Runtime.CompilerServices

Namespace Reports
Module DataRowExtensions

    ''' <summary>
    ''' Gets the value of the given field, converting the result to the required "ThisType" type.
    ''' If the value is null, the default value of the target type is returned.
    ''' </summary>
    <Extension()> _
    Public Function GetValue(Of ThisType)(row As DataRow, columnName As String) As ThisType
        Return GetValue(Of ThisType)(row, columnName, Nothing)
    End Function

    ''' <summary>
    ''' Gets the value of the given field, converting the result to the required "ThisType" type.
    ''' If the value is null, the given default value is returned.
    ''' </summary>
    <Extension()> _
    Public Function GetValue(Of ThisType)(row As DataRow, columnName As String, defaultValue As ThisType) As ThisType

        ' A missing row counts as a null field, so a failed lookup also yields the default.
        If row Is Nothing OrElse row.IsNull(columnName) Then Return defaultValue
        ' CType uses Visual Basic conversion rules, so a value that cannot convert to ThisType
        ' throws instead of returning the default.
        Return CType(row(columnName), ThisType)

    End Function

End Module
End Namespace

Imports System.Runtime.CompilerServices
Imports System.Reflection

Namespace AEDB
Friend Module EnumerableExtensions
    ''' <summary>
    ''' Builds a dictionary from a sequence using key and value selectors.
    ''' </summary>
    <Extension()> _
    Public Function ToDictionary(Of TSourceValue, TDestKey, TDestValue) _
    ( _
        ByVal this As IEnumerable(Of TSourceValue), _
        ByVal keySelector As Func(Of TSourceValue, TDestKey), _
        ByVal valueSelector As Func(Of TSourceValue, TDestValue) _
    ) As Dictionary(Of TDestKey, TDestValue)
        Dim result As New Dictionary(Of TDestKey, TDestValue)

        ' Using disposes the enumerator even when a selector throws.
        Using iter As System.Collections.Generic.IEnumerator(Of TSourceValue) = this.GetEnumerator()
            Do While iter.MoveNext()
                ' Dictionary.Add throws on a duplicate or Nothing key, so the first repeated key
                ' stops the build.
                result.Add(keySelector(iter.Current), valueSelector(iter.Current))
            Loop
        End Using

        Return result
    End Function

    ''' <summary>
    ''' Converts a list to a hashset.
    ''' </summary>
    <Extension()> _
    Public Function ToHashSet(Of T)(ByVal this As IEnumerable(Of T)) As HashSet(Of T)
        Dim result As New HashSet(Of T)

        Using iter As System.Collections.Generic.IEnumerator(Of T) = this.GetEnumerator()
            Do While iter.MoveNext()
                ' Repeated items are dropped, because HashSet.Add returns False for them instead
                ' of throwing.
                result.Add(iter.Current)
            Loop
        End Using

        Return result
    End Function

    ''' <summary>
    ''' Converts any generic enumerable sequence to data table (for debugging purposes).
    ''' Especially useful since "debugger visualizer" for the standard data table can be used instead of simply "watching" the collection.
    ''' </summary>
    <Extension(), Obsolete("Uses reflection, so don't use for mission critical code. Use while debugging only.")> _
    Public Function ToDataTable(Of T)(ByVal this As IEnumerable(Of T)) As DataTable
        Dim dt As New DataTable()
        Dim props As New List(Of PropertyInfo)(GetType(T).GetProperties())

        ' Walks backwards so RemoveAt does not shift the indexes still to be checked. Indexed
        ' properties are dropped because they cannot be read without index arguments.
        For x As Integer = props.Count - 1 To 0 Step -1
            If props(x).GetIndexParameters().Length > 0 Then
                props.RemoveAt(x)
            End If
        Next

        For Each prop As PropertyInfo In props
            Dim col As New DataColumn()

            col.ColumnName = prop.Name
            ' DataColumn does not take Nullable(Of T) as its type, so the underlying type is used
            ' instead.
            If prop.PropertyType.IsGenericType AndAlso prop.PropertyType.GetGenericTypeDefinition() Is GetType(Nullable(Of )) Then
                col.DataType = Nullable.GetUnderlyingType(prop.PropertyType)
            Else
                col.DataType = prop.PropertyType
            End If

            dt.Columns.Add(col)
        Next

        For Each item As T In this
            Dim values As New List(Of Object)

            For Each prop As PropertyInfo In props
                values.Add(prop.GetValue(item, Nothing))
            Next

            ' The values line up with the columns because both loops walk the same props list in
            ' the same order.
            dt.Rows.Add(values.ToArray())
        Next

        Return dt
    End Function

End Module

End Namespace

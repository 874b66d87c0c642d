' Builds one string from any sequence by passing each item through a formatter supplied by the
' caller, with the separator placed only between items. The plain version receives items as
' Object; the generic version keeps their type.
Partial Friend Class utlCmn

    Public Shared Function Join(ByVal strSeparator As String, ByVal col As IEnumerable, ByVal func As agxFormatter) As String

        Dim strBuilder As String = String.Empty

        Dim enumerator As IEnumerator = col.GetEnumerator

        If enumerator.MoveNext() Then
            Do
                strBuilder &= func(enumerator.Current)
                ' Checking for a next item before appending the separator leaves no trailing
                ' separator. Example: items 1, 2, 3 with ", " give "1, 2, 3", and an empty
                ' sequence gives an empty string.
                If Not enumerator.MoveNext() Then Exit Do

                strBuilder &= strSeparator
            Loop
        End If

        Return strBuilder

    End Function

    Public Shared Function Join(Of TheType)(ByVal strSeparator As String, ByVal col As IEnumerable(Of TheType), ByVal func As agxFormatter(Of TheType)) As String

        Dim strBuilder As String = String.Empty

        Dim enumerator As IEnumerator(Of TheType) = col.GetEnumerator

        If enumerator.MoveNext() Then
            Do
                strBuilder &= func(enumerator.Current)
                If Not enumerator.MoveNext() Then Exit Do

                strBuilder &= strSeparator
            Loop
        End If

        Return strBuilder

    End Function

    ''' <summary>
    ''' Signature for join functions using basic data
    ''' </summary>
    Public Delegate Function agxFormatter(value As Object) As String

    ''' <summary>
    ''' Signature for join functions using custom types
    ''' </summary>
    Public Delegate Function agxFormatter(Of TheType)(value As TheType) As String

End Class

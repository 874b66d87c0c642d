Partial Friend Class utlCmn

    ''' <summary>
    ''' Assigns the passed value to the variable and returns its value. 
    ''' Useful in expressions where the result of the assignment is needed, e.g. 
    ''' conditional expressions.
    ''' </summary>
    ''' <typeparam name="T"></typeparam>
    ''' <param name="target"></param>
    ''' <param name="value"></param>
    ''' <returns></returns>
    Public Shared Function Assign(Of T)(ByRef target As T, ByVal value As T) As T
        ' Because target is written before the return, the caller's variable changes even when the
        ' result is discarded.
        target = value
        Return target
    End Function

    ''' <summary>
    ''' Exchanges the two variables' contents through a temporary.
    ''' </summary>
    Public Shared Sub Swap(Of T)(ByRef [this] As T, ByRef that As T)
        Dim tmp As T = [this]
        [this] = that
        that = tmp
    End Sub

End Class

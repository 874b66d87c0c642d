Imports System.Runtime.CompilerServices

''' <summary>
''' List helpers called as extensions.
''' </summary>
Friend Module EnumerableExtensions
    ''' <summary>
    ''' Returns whether the index points at an item of the list.
    ''' </summary>
    <Extension()> _
    Public Function IsValidIndex(Of T)(ByVal lst As IList(Of T), ByVal intIndex As Integer) As Boolean
        Return lst IsNot Nothing AndAlso intIndex >= 0 AndAlso intIndex < lst.Count
    End Function
End Module

Imports System.Runtime.CompilerServices

Namespace AEDB
Friend Module ObjectExtensions
    ''' <summary>
    ''' Returns whether a nullable reference type is Nothing.
    ''' </summary>
    <Extension()> _
    Public Function IsNothing(ByVal obj As Object) As Boolean
        ' Extension calls are static, so this works on a Nothing receiver without a
        ' NullReferenceException.
        Return obj Is Nothing
    End Function

    ''' <summary>
    ''' Use if "Me" scoping is needed for LINQ expressions.
    ''' </summary>
    <System.Runtime.CompilerServices.Extension()> _
    Public Function Self(Of T)(ByVal obj As T) As T
        Return obj
    End Function

End Module
End Namespace

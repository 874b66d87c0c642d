Imports System.Runtime.CompilerServices

Namespace Extensions
''' <summary>
''' Object helpers called as extensions (IsNothing and Self copied from AEDB's ObjectExtensions,
''' which is Friend there). They stand in a namespace of their own, imported by the files that
''' call them: visible everywhere, IsNothing(obj) would bind to Me.IsNothing() inside classes.
''' </summary>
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

    ''' <summary>
    ''' Returns whether the type is the given type or derives from it.
    ''' </summary>
    <Extension()> _
    Public Function IsTypeOrSubclassOf(ByVal typThis As Type, ByVal typOther As Type) As Boolean
        Return typThis Is typOther OrElse typThis.IsSubclassOf(typOther)
    End Function

End Module
End Namespace

Imports System.Runtime.CompilerServices

''' <summary>
''' Used to hide "AEF." base class in Analyst type names so that
''' we can access resources properly.
''' </summary>
''' <typeparam name="ThisType">Type in this namespace.</typeparam>
''' <typeparam name="BaseType">Type in base (AEF) namespace.</typeparam>
Friend Class SubstituteBaseProvider(Of ThisType, BaseType)
    Inherits System.ComponentModel.TypeDescriptionProvider

    Public Sub New()
        ' Wraps the base type's provider so every lookup not overridden below answers as for
        ' BaseType.
        MyBase.New(System.ComponentModel.TypeDescriptor.GetProvider(GetType(BaseType)))
    End Sub

    Public Overrides Function GetReflectionType(objectType As Type, instance As Object) As Type
        ' Reporting BaseType here makes resource lookup use the base type's name.
        If objectType Is GetType(ThisType) Then
            Return GetType(BaseType)
        End If
        Return MyBase.GetReflectionType(objectType, instance)
    End Function

    Public Overrides Function CreateInstance(provider As IServiceProvider, _
      objectType As Type, ByVal argTypes() As Type, ByVal args() As Object) As Object
        ' A request to create ThisType produces a BaseType instance instead.
        If objectType Is GetType(ThisType) Then
            objectType = GetType(BaseType)
        End If
        Return MyBase.CreateInstance(provider, objectType, argTypes, args)
    End Function
End Class

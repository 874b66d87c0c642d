' Uses reflection to report whether an object has any readable Decimal or nullable Decimal
' property that currently holds a nonzero value.
Imports System.Runtime.CompilerServices

Namespace Reports
Module ObjectExtensions

    <Extension()> Public Function HasNonZeroDecimalProperties(ByVal obj As Object) As Boolean

        ' A null object has no properties to test, so it counts as having no nonzero amounts.
        If obj Is Nothing Then Return False
        Dim aryPropertyInfo As System.Reflection.PropertyInfo() = obj.GetType().GetProperties()

        Return (From p In aryPropertyInfo Where p.PropertyType = GetType(Decimal) OrElse p.PropertyType = GetType(Decimal?) Where p.CanRead).Any(Function(p)
                                                                                                                                                       Dim objValue As Object = p.GetValue(obj)
                                                                                                                                                       ' A nullable property with no value boxes to Nothing
                                                                                                                                                       ' and is skipped, and Any stops at the first nonzero
                                                                                                                                                       ' value it finds.
                                                                                                                                                       Return objValue IsNot Nothing AndAlso CDec(objValue) <> 0
                                                                                                                                                   End Function)

    End Function

End Module
End Namespace

' Keeps a report display style on a DataColumn in its ExtendedProperties under the "Style" key;
' SetStyle writes it and GetStyle reads it back.
Imports System
Imports System.Data
Imports System.Runtime.CompilerServices

Namespace Reports
Module DataColumnExtensions

    Private Const mcstrStyle As String = "Style"

    <Extension()> Public Function GetStyle(dc As DataColumn) As agxXtraGridRptView.enmStyle

        Dim objStyle As Object = dc.ExtendedProperties(mcstrStyle)
        If objStyle IsNot Nothing Then Return CType(objStyle, agxXtraGridRptView.enmStyle)

        ' Columns never given a style read as iString.
        Return agxXtraGridRptView.enmStyle.iString

    End Function

    <Extension()> Public Sub SetStyle(dc As DataColumn, intStyle As agxXtraGridRptView.enmStyle)
        dc.ExtendedProperties(mcstrStyle) = intStyle
    End Sub

End Module
End Namespace

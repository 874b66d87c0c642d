' Holds a set of box numbers, each with a decimal value, in a dictionary keyed by box number, and
' exposes them as a collection of tuples. Adding drops zero values, and a repeated box number with
' a non-zero value fails. Enumeration sorts the entries on each pass with the nested comparer, and
' CopyTo and Chunk follow that order. Union and Chunk build new instances rather than changing
' this one.
Imports System.Collections.Generic
Imports System.Linq

Public Class clsOptionalBoxes
    Implements ICollection(Of (strBoxNo As String, decBoxValue As Decimal))

    ''' <summary>
    ''' Orders box numbers so that those starting with "RZ-" (any case) come before all others.
    ''' </summary>
    Private Class OptionalBoxComparer
        Implements IComparer(Of String)

        Public Function Compare(x As String, y As String) As Integer Implements IComparer(Of String).Compare
            If x = y Then
                Return 0
            End If

            Dim funIsRzBoxNo = Function(value As String) value.StartsWith("RZ-", StringComparison.InvariantCultureIgnoreCase)

            ' "RZ-9" against "A1" gives -1, so the RZ entry sorts first whatever follows the
            ' prefix.
            If funIsRzBoxNo(x) And Not funIsRzBoxNo(y) Then
                Return -1
            ElseIf Not funIsRzBoxNo(x) And funIsRzBoxNo(y) Then
                Return 1
            ElseIf funIsRzBoxNo(x) And funIsRzBoxNo(y) Then
                ' Two RZ numbers compare only after the three-character prefix, as strings, so
                ' "rz-10" sorts before "RZ-2" because "1" precedes "2".
                Return String.Compare(x.Substring(3), y.Substring(3), StringComparison.InvariantCultureIgnoreCase)
            Else
                Return String.Compare(x, y, StringComparison.InvariantCultureIgnoreCase)
            End If
        End Function
    End Class

    ''' <summary>
    ''' Keys use the dictionary's default case-sensitive comparison, while the sort order ignores
    ''' case.
    ''' </summary>
    Private ReadOnly mdicBoxes As Dictionary(Of String, Decimal) = New Dictionary(Of String, Decimal)

    Public ReadOnly Property Count As Integer Implements ICollection(Of (strBoxNo As String, decBoxValue As Decimal)).Count
        Get
            Return mdicBoxes.Count()
        End Get
    End Property

    Public ReadOnly Property IsReadOnly As Boolean Implements ICollection(Of (strBoxNo As String, decBoxValue As Decimal)).IsReadOnly
        Get
            Return False
        End Get
    End Property

    Public Sub New()

    End Sub

    Public Sub New(lst As IEnumerable(Of (strBoxNo As String, decBoxValue As Decimal)))
        For Each tuple In lst
            Me.Add(tuple)
        Next
    End Sub

    ''' <summary>
    ''' A zero value is skipped, so it can never raise the duplicate-key error that Dictionary.Add
    ''' throws for a box already present.
    ''' </summary>
    Public Sub Add(tuple As (strBoxNo As String, decBoxValue As Decimal)) Implements ICollection(Of (strBoxNo As String, decBoxValue As Decimal)).Add
        If tuple.decBoxValue <> 0 Then
            mdicBoxes.Add(tuple.strBoxNo, tuple.decBoxValue)
        End If
    End Sub

    Public Sub Add(tuple As (strBoxNo As String, decBoxValue As Decimal?))
        ' A missing value becomes 0 and is therefore not stored.
        Me.Add((tuple.strBoxNo, tuple.decBoxValue.GetValueOrDefault()))
    End Sub

    Public Sub AddRange(lst As IEnumerable(Of (strBoxNo As String, decBoxValue As Decimal)))
        ' A Nothing list is ignored here, whereas the constructor enumerates its argument without
        ' a check.
        If (lst IsNot Nothing) Then
            For Each tuple In lst
                Me.Add(tuple)
            Next
        End If
    End Sub

    Public Function Union(lst As IEnumerable(Of (strBoxNo As String, decBoxValue As Decimal))) As clsOptionalBoxes
        ' The copy is filled in sorted order, and this instance is left unchanged.
        Dim objBoxes As New clsOptionalBoxes(Me)

        objBoxes.AddRange(lst)

        Return objBoxes
    End Function

    Public Function HasValueForBox(strBoxNo As String) As Boolean
        Return mdicBoxes.ContainsKey(strBoxNo)
    End Function

    Public Function Value(strBoxNo As String) As Decimal
        ' An absent box number throws KeyNotFoundException, so check HasValueForBox first.
        Return mdicBoxes(strBoxNo)
    End Function

    Public Iterator Function Chunk(intSize As Integer) As IEnumerable(Of clsOptionalBoxes)
        ' Chunks follow the sorted order, and each array of at most intSize entries becomes its
        ' own collection.
        For Each array In Me.AsEnumerable().Chunk(intSize)
            Yield New clsOptionalBoxes(array)
        Next
    End Function

    Public Function IEnumerable_GetEnumerator() As IEnumerator Implements IEnumerable.GetEnumerator
        Return Me.GetEnumerator()
    End Function

    Private Iterator Function GetEnumerator() As IEnumerator(Of (strBoxNo As String, decBoxValue As Decimal)) Implements IEnumerable(Of (strBoxNo As String, decBoxValue As Decimal)).GetEnumerator
        ' The sort runs on every enumeration, so a large set costs a sort each time it is
        ' iterated.
        For Each entry In mdicBoxes.OrderBy(Function(x) x.Key, New OptionalBoxComparer)
            Yield (entry.Key, entry.Value)
        Next
    End Function

    Public Sub Clear() Implements ICollection(Of (strBoxNo As String, decBoxValue As Decimal)).Clear
        mdicBoxes.Clear()
    End Sub

    Public Function Contains(item As (strBoxNo As String, decBoxValue As Decimal)) As Boolean Implements ICollection(Of (strBoxNo As String, decBoxValue As Decimal)).Contains
        ' Matches only when both the box number and its value are equal.
        Return CType(mdicBoxes, ICollection(Of KeyValuePair(Of String, Decimal))).Contains(New KeyValuePair(Of String, Decimal)(item.strBoxNo, item.decBoxValue))
    End Function

    Public Sub CopyTo(array() As (strBoxNo As String, decBoxValue As Decimal), arrayIndex As Integer) Implements ICollection(Of (strBoxNo As String, decBoxValue As Decimal)).CopyTo
        For Each tuple In Me
            array(arrayIndex) = tuple
            arrayIndex += 1
        Next
    End Sub

    Public Function Remove(item As (strBoxNo As String, decBoxValue As Decimal)) As Boolean Implements ICollection(Of (strBoxNo As String, decBoxValue As Decimal)).Remove
        ' AndAlso removes the box only when the stored value also matches the item.
        Return Me.Contains(item) AndAlso mdicBoxes.Remove(item.strBoxNo)
    End Function
End Class

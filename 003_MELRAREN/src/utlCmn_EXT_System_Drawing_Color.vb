Imports System.Drawing

Partial Friend Class utlCmn

    ''' <summary>
    ''' Returns the known color represented by the passed int.  If that int does 
    ''' not correspond to an existing known color, then an empty color is returned.
    ''' </summary>
    '''<remarks>
    ''' This speed the search. Generally, few colors have such a property.
    ''' </remarks>
    Public Shared Function GetKnownColor(ByVal intArgb As Integer) As Color

        ' Built on the first call and kept for every later call.
        Static dctKnownColors As Dictionary(Of Integer, Color)

        If dctKnownColors Is Nothing Then dctKnownColors = GetColorsDictionary()

        ' The key is the full ARGB value, alpha included. Any other value returns Color.Empty.
        If dctKnownColors.ContainsKey(intArgb) Then
            GetKnownColor = dctKnownColors.Item(intArgb)
        Else
            GetKnownColor = Color.Empty
        End If

    End Function

    ''' <summary>
    ''' Initializes and populates the dictionary of known colors.
    ''' </summary>
    Private Shared Function GetColorsDictionary() As Dictionary(Of Integer, Color)

        Dim dct As New Dictionary(Of Integer, Color)()

        Dim coll As KnownColor() = DirectCast([Enum].GetValues(GetType(KnownColor)), KnownColor())

        For Each kc As KnownColor In coll

            Dim c As Color = Color.FromKnownColor(kc)

            ' System colors, Empty and Transparent are skipped. When two names share a value, as
            ' Aqua and Cyan do, the first in KnownColor order is kept.
            If c <> Color.Empty AndAlso c <> Color.Transparent AndAlso Not c.IsSystemColor AndAlso Not dct.ContainsKey(c.ToArgb()) Then
                dct.Add(c.ToArgb(), c)
            End If

        Next

        Return dct

    End Function

End Class

''' <summary>
''' Reads the screens' grids.
''' </summary>
Friend Module GridRows

    ''' <summary>
    ''' The first data row whose column intCol holds strValue; -1 when none does.
    ''' </summary>
    Friend Function RowOf(ByVal flx As C1.Win.C1FlexGrid.C1FlexGrid, ByVal intCol As Integer, ByVal strValue As String) As Integer
        For intRow As Integer = flx.Rows.Fixed To flx.Rows.Count - 1
            If CStr(flx(intRow, intCol)) = strValue Then Return intRow
        Next
        Return -1
    End Function

End Module

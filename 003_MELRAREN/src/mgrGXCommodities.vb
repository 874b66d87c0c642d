''' <summary>
''' The benchmarking commodities (table Commodities) over prvGXCommodities, and the crop-year and
''' commodity lists the commodity screens and benchmarking fill their combos from.
''' </summary>
Friend Class mgrGXCommodities

#Region " Get "

    Public Shared Function GetByKey(ByVal strCommodityID As String) As clsGXCommodities
        Return prvGXCommodities.GetByKey(strCommodityID)
    End Function

    ''' <summary>
    ''' Every commodity, sorted by description.
    ''' </summary>
    Public Shared Function GetListAll() As List(Of clsGXCommodities)
        Return prvGXCommodities.GetListAll()
    End Function

    ''' <summary>
    ''' CommodityID / description pairs, sorted by description.
    ''' </summary>
    Public Shared Function GetCommoditiesAsListItems() As List(Of GARDENIA.AEListItemString)
        Dim lst As New List(Of GARDENIA.AEListItemString)
        For Each obj As clsGXCommodities In prvGXCommodities.GetListAll()
            lst.Add(New GARDENIA.AEListItemString(obj.CommodityID, obj.Description))
        Next
        Return lst
    End Function

    ''' <summary>
    ''' CommodityID to description, for a grid column's DataMap.
    ''' </summary>
    Public Shared Function GetCommoditiesAsListDic() As Specialized.ListDictionary
        Dim dic As New Specialized.ListDictionary
        For Each obj As clsGXCommodities In prvGXCommodities.GetListAll()
            dic.Add(obj.CommodityID, obj.Description)
        Next
        Return dic
    End Function

    ''' <summary>
    ''' The crop years that have expense or production quantities recorded.
    ''' </summary>
    Public Shared Function GetCropYearsAsListItems() As List(Of GARDENIA.AEListItemInteger)
        Return prvGXCommodities.GetUniqueCropYearsAsListItems()
    End Function

    ''' <summary>
    ''' The crop years offered for a fiscal year: the year it ends in, with the one before and the
    ''' one after.
    ''' </summary>
    Public Shared Function GetDefaultCropYearsAsListItem(ByVal strFiscalYearID As String) As List(Of GARDENIA.AEListItemInteger)
        Dim objFiscalYear As clsGXFiscalYears = mgrGXFiscalYears.GetFiscalYears(strFiscalYearID)
        If objFiscalYear Is Nothing Then Return GetDefaultCropYearsAsListItem(Today)
        Return GetCropYearsAround(objFiscalYear.FiscalYearEnd.Year)
    End Function

    ''' <summary>
    ''' The crop years offered for a transaction: its year, with the one before and the one after.
    ''' </summary>
    Public Shared Function GetDefaultCropYearsAsListItem(ByVal dtmTransactionDate As Date) As List(Of GARDENIA.AEListItemInteger)
        Return GetCropYearsAround(dtmTransactionDate.Year)
    End Function

    Private Shared Function GetCropYearsAround(ByVal intYear As Integer) As List(Of GARDENIA.AEListItemInteger)
        Dim lst As New List(Of GARDENIA.AEListItemInteger)
        For intCropYear As Integer = intYear - 1 To intYear + 1
            lst.Add(New GARDENIA.AEListItemInteger(intCropYear, CStr(intCropYear)))
        Next
        Return lst
    End Function

    ''' <summary>
    ''' Descriptions of the inventory accounts, offered as commodity names.
    ''' </summary>
    Public Shared Function GetInventoryAccountDescriptions() As List(Of String)
        Dim lst As New List(Of String)
        For Each obj As clsGXAccounts In mgrGXAccounts.GetAccountsByType("V")
            If Not lst.Contains(obj.Description) Then lst.Add(obj.Description)
        Next
        lst.Sort()
        Return lst
    End Function

    ''' <summary>
    ''' The quantity labels already used by commodities.
    ''' </summary>
    Public Shared Function GetQuantityLabels() As List(Of GARDENIA.AEListItemString)
        Return prvGXCommodities.GetUniqueQuantityLabelsAsListItems()
    End Function

#End Region

#Region " Insert, update, delete and merge "

    Public Shared Function InsertCommodity(ByRef obj As clsGXCommodities) As Boolean
        Try
            Using t As clsDbTransaction = Connection.CreateTransaction()
                If Not obj.IsValidForInsert() Then Return False
                prvGXCommodities.Insert(obj)
                t.Commit()
            End Using
        Catch ex As Exception
            SetError(ex)
            Return False
        End Try
        Return True
    End Function

    Public Shared Function UpdateCommodity(ByRef obj As clsGXCommodities) As Boolean
        Try
            Using t As clsDbTransaction = Connection.CreateTransaction()
                If Not obj.IsValidForUpdate() Then Return False
                prvGXCommodities.Update(obj)
                t.Commit()
            End Using
        Catch ex As Exception
            SetError(ex)
            Return False
        End Try
        Return True
    End Function

    ''' <summary>
    ''' Refused while the commodity is used by expense or production quantities or benchmarking.
    ''' </summary>
    Public Shared Function DeleteCommodity(ByVal strCommodityID As String) As Boolean
        Try
            Using t As clsDbTransaction = Connection.CreateTransaction()
                Dim obj As clsGXCommodities = prvGXCommodities.GetByKey(strCommodityID)
                If obj Is Nothing Then
                    obj = New clsGXCommodities
                    obj.CommodityID = strCommodityID
                End If
                If Not obj.IsValidForDelete() Then Return False
                prvGXCommodities.Delete(obj)
                t.Commit()
            End Using
        Catch ex As Exception
            SetError(ex)
            Return False
        End Try
        Return True
    End Function

    ''' <summary>
    ''' Moves every use of the old commodity to the new one, then deletes the old one. Nothing is
    ''' kept when any step fails.
    ''' </summary>
    Public Shared Function Merge(ByVal strCommodityIDOld As String, ByVal strCommodityIDNew As String) As Boolean
        Try
            Using t As clsDbTransaction = Connection.CreateTransaction()
                If Not prvGXCommodities.Merge(strCommodityIDOld, strCommodityIDNew) Then Return False
                Dim obj As clsGXCommodities = prvGXCommodities.GetByKey(strCommodityIDOld)
                If obj Is Nothing OrElse Not obj.IsValidForDelete() Then Return False
                prvGXCommodities.Delete(obj)
                t.Commit()
            End Using
        Catch ex As Exception
            SetError(ex)
            Return False
        End Try
        Return True
    End Function

#End Region

End Class

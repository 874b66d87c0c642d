Imports System.Data.SqlServerCe

''' <summary>
''' Commodity balances of the expense commodity lines (TransactionCommoditiesExpense), summed per
''' account of the transaction line, crop year and commodity.
''' </summary>
Friend Class prvCommoditiesBalance

    ''' <summary>
    ''' The balances of one crop year, keyed by account ID, crop year and commodity ID joined with
    ''' commas, as the cost of production report looks them up. A reversal's lines carry the
    ''' opposite amounts, so a reversed transaction adds nothing.
    ''' </summary>
    Public Shared Function GetDictionaryExpense(ByVal intCropYear As Integer) As Dictionary(Of String, clsCommoditiesBalance)
        Dim dic As New Dictionary(Of String, clsCommoditiesBalance)
        Dim strSql As String

        strSql = "SELECT "
        strSql &= "    TransactionDetails.AccountID, "
        strSql &= "    TransactionCommoditiesExpense.CropYear, "
        strSql &= "    TransactionCommoditiesExpense.CommodityID, "
        strSql &= "    SUM(TransactionCommoditiesExpense.Amount) "
        strSql &= "FROM "
        strSql &= "    TransactionCommoditiesExpense "
        strSql &= "    JOIN TransactionDetails ON TransactionCommoditiesExpense.TransactionDetailID = TransactionDetails.TransactionDetailID "
        strSql &= "WHERE "
        strSql &= "    TransactionCommoditiesExpense.CropYear = @CropYear "
        strSql &= "GROUP BY "
        strSql &= "    TransactionDetails.AccountID, "
        strSql &= "    TransactionCommoditiesExpense.CropYear, "
        strSql &= "    TransactionCommoditiesExpense.CommodityID"

        Using objCommand As New SqlCeCommand(strSql, glbConnections.Connection.GetInnerConnection())
            objCommand.Parameters.Add("@CropYear", SqlDbType.Int).Value = intCropYear
            Using dr As SqlCeDataReader = objCommand.ExecuteReader()
                While dr.Read
                    Dim obj As New clsCommoditiesBalance
                    obj.AccountID = dr.GetValue(0).ToString
                    obj.CropYear = dr.GetInt32(1)
                    obj.CommodityId = dr.GetValue(2).ToString
                    obj.Balance = If(dr.IsDBNull(3), Decimal.Zero, dr.GetDecimal(3))
                    dic(obj.AccountID & "," & obj.CropYear & "," & obj.CommodityId) = obj
                End While
            End Using
        End Using

        Return dic
    End Function

End Class


''' <summary>
''' Shared calls for the production side of commodity allocation, passing reads to
''' prvTransactionCommoditiesBalance and prvGXTransactionCommoditiesProduction. InsertUpdateTCP
''' keeps one production record per transaction detail: inside a database transaction it checks the
''' quantity, deletes existing records for the detail and inserts the new one, rolling back on any
''' rejection. Failures return False with the reason in glbError.
''' </summary>
Class mgrGXCommoditiesProduction

#Region "Production"

    Public Shared Function GetBalanceDictionaryByTransactionID(strTransactionID As String) As Generic.Dictionary(Of String, clsTransactionCommoditiesBalance)
        Return prvTransactionCommoditiesBalance.GetDictionaryProductionByTransactionID(strTransactionID)
    End Function

    Public Shared Function GetBalanceDictionary(strFiscalYearID As String) As Generic.Dictionary(Of String, clsTransactionCommoditiesBalance)
        Return prvTransactionCommoditiesBalance.GetDictionaryProduction(strFiscalYearID)
    End Function

    Public Shared Function GetCommodityQuantity(strCommodityId As String, intCropYear As Integer) As Decimal
        Return prvGXTransactionCommoditiesProduction.GetCommodityProductionQuantity(strCommodityId, intCropYear)
    End Function


    ''' <summary>
    ''' The quantity check runs before the delete, so a mismatch leaves stored records unchanged; an
    ''' invalid record found after the delete is rolled back with it.
    ''' </summary>
    Public Shared Function InsertUpdateTCP(ByRef objTransactionCommoditiesBalance As clsTransactionCommoditiesBalance, ByRef objTransactionCommoditiesProduction As clsGXTransactionCommoditiesProduction) As Boolean
        Try
            Using mgrDTB As clsDbTransaction = glbConnections.Connection.CreateTransaction

                Dim objTransDet As clsGXTransactionDetails = mgrGXTransactions.GetDetailByKey(objTransactionCommoditiesBalance.TransactionDetailID)
                If CheckCommodities(objTransDet, objTransactionCommoditiesProduction) = False Then
                    mgrDTB.Rollback()
                    Return False
                End If

                Call prvGXTransactionCommoditiesProduction.DeleteByTransactionDetailID(objTransactionCommoditiesBalance.TransactionDetailID)

                ' The record is bound to the loaded detail's ID, overriding whatever it carried.
                objTransactionCommoditiesProduction.TransactionDetailID = objTransDet.TransactionDetailID
                If objTransactionCommoditiesProduction.IsValidForInsert = False Then
                    mgrDTB.Rollback()
                    Return False
                End If
                Call prvGXTransactionCommoditiesProduction.Insert(objTransactionCommoditiesProduction)

                mgrDTB.Commit()
            End Using
        Catch ex As Exception
            glbError.SetError(ex, -1, "", "", "")
            Return False
        End Try
        Return True

    End Function

    ''' <summary>
    ''' Clears the detail's production records in a separate transaction; an exception becomes False
    ''' with glbError set.
    ''' </summary>
    Public Shared Function DeleteTCP(strTransactionDetailID As String) As Boolean
        Try
            Using mgrDTB As clsDbTransaction = glbConnections.Connection.CreateTransaction

                Call prvGXTransactionCommoditiesProduction.DeleteByTransactionDetailID(strTransactionDetailID)

                mgrDTB.Commit()
            End Using
        Catch ex As Exception
            glbError.SetError(ex, -1, "", "", "")
            Return False
        End Try
        Return True

    End Function

    ''' <summary>
    ''' Quantity must equal the detail's signed quantity exactly, with no tolerance: 50 against 50
    ''' passes, 49.5 against 50 fails with the listed code.
    ''' </summary>
    Private Shared Function CheckCommodities(objTransDet As clsGXTransactionDetails, objTransactionCom As clsGXTransactionCommoditiesProduction) As Boolean
        If objTransactionCom.Quantity <> objTransDet.QuantitySigned Then
            glbError.SetError(1677687743, "", "", "")
            Return False
        End If

        Return True
    End Function

#End Region

End Class

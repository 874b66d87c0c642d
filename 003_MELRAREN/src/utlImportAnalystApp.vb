''' <summary>
''' Imports the transactions entered in the mobile app, as AgExpert.Cloud downloads them (one
''' agx.Analyst XML document per string), into the AppTransactions table. From there
''' frmAnalystAppImport turns each into a transaction. The rows are written in one database
''' transaction: a document that cannot be read or a row that fails validation leaves none behind.
''' </summary>
Friend Class utlImportAnalystApp

#Region " Events "

    ''' <summary>
    ''' Raised before the first row with the number of rows to import.
    ''' </summary>
    Public Event StartImport(ByVal intMaxSetting As Integer)
    Public Event UpdateProgress()
    Public Event EndImport()

#End Region

#Region " Variables "

    Private mintImportCount As Integer

#End Region

#Region " Properties "

    ''' <summary>
    ''' The rows added by the last DoImport.
    ''' </summary>
    Public ReadOnly Property ImportCount() As Integer
        Get
            Return mintImportCount
        End Get
    End Property

#End Region

#Region " Import "

    ''' <summary>
    ''' Adds every downloaded transaction. An app row keeps the mobile app's RowID, so one already
    ''' imported (from a download whose cloud copy was not cleared) is not added twice.
    ''' </summary>
    Public Function DoImport(ByVal lstData As List(Of String)) As Boolean

        mintImportCount = 0

        Try
            Dim lstTransactions As New List(Of agx.Transaction)
            For Each strXML As String In lstData
                If String.IsNullOrEmpty(strXML) Then Continue For
                Dim objAnalyst As agx.Analyst = agx.Analyst.Deserialize(strXML)
                If objAnalyst.Transaction IsNot Nothing Then lstTransactions.AddRange(objAnalyst.Transaction)
            Next

            RaiseEvent StartImport(Math.Max(lstTransactions.Count, 1))

            Using objDbTransaction As clsDbTransaction = glbConnections.Connection.CreateTransaction

                For Each objApp As agx.Transaction In lstTransactions
                    Dim obj As clsGXAppTransactions = MapToObject(objApp)
                    If obj.RowID = String.Empty OrElse Not prvGXAppTransactions.ExistsByRowID(obj.RowID) Then
                        If Not mgrGXAppTransactions.InsertAppTransactionNoTransaction(obj) Then Return False
                        mintImportCount += 1
                    End If
                    RaiseEvent UpdateProgress()
                Next

                objDbTransaction.Commit()

            End Using

        Catch ex As Exception
            mintImportCount = 0
            glbError.SetError(ex)
            Return False
        End Try

        RaiseEvent EndImport()
        Return True

    End Function

    Private Shared Function MapToObject(ByVal objApp As agx.Transaction) As clsGXAppTransactions

        Dim obj As New clsGXAppTransactions
        ' Only a GUID can be kept as the row key; anything else gets a new one on insert.
        If objApp.RowID IsNot Nothing AndAlso objApp.RowID.Trim.Length = glbConstants.cintGUIDLength Then obj.RowID = objApp.RowID.Trim
        obj.TransactionDate = objApp.TransactionDate.Date
        If objApp.TransactionType = agx.TransactionTypeEnum.Income Then
            obj.TransactionDetailType = "I"
        Else
            obj.TransactionDetailType = "E"
        End If
        obj.Description = utlCmn.TrimString(If(objApp.Description, String.Empty).Trim, clsGXAppTransactions.mcintDescriptionMaxLength)
        obj.Amount = utlCmn.Round(objApp.Amount, 2)
        obj.InternalNotes = If(objApp.InternalNotes, String.Empty)
        obj.ReceiptImage = objApp.ReceiptImage
        Return obj

    End Function

#End Region

End Class

''' <summary>
''' Provides shared entry points for app transaction records: listing them, inserting or deleting
''' them after the record's own validation, and turning one into a prefilled transaction pack. The
''' insert and the row-ID delete open no database transaction, while DeleteAppTransaction opens and
''' commits its own. CreateTransaction finds the most recent stored transaction with the same
''' description and type and borrows its contact and first main-detail settings. It combines these
''' with the app record's amount, date and notes and with the current business tax settings.
''' </summary>
Friend Class mgrGXAppTransactions

#Region " Public CRUD functions of T225 - AppTransactions "

    '*** General ***

    Public Shared Function GetDictionaryAll() As Dictionary(Of String, clsGXAppTransactions)
        Return prvGXAppTransactions.GetDictionaryAll()
    End Function

    '*** clsAppTransaction functions ***

    Public Shared Function InsertAppTransactionNoTransaction( _
                           ByRef obj As clsGXAppTransactions) As Boolean

        ' A validation failure returns False before anything is written.
        If Not obj.IsValidForInsert Then
            Return False
        End If

        prvGXAppTransactions.Insert(obj)
        Return True

    End Function

    Public Shared Function DeleteAppTransaction(ByRef obj As clsGXAppTransactions) As Boolean

        Try

            ' The transaction is created before validation, so a failed validation or an exception
            ' leaves the Using block without Commit. Any exception, including one from Delete or
            ' Commit, is recorded through glbError and reported as False.
            Using objTransaction As clsDbTransaction = _
                  glbConnections.Connection.CreateTransaction

                If obj.IsValidForDelete = False Then
                    Return False
                End If

                prvGXAppTransactions.Delete(obj)
                objTransaction.Commit()
            End Using

        Catch ex As Exception
            glbError.SetError(ex)
            Return False
        End Try
        Return True

    End Function


    Public Shared Function DeleteAppTransactionByRowIDNoTransaction(ByRef strRowID As String) As Boolean

        ' Looks up the record by row ID and applies the same delete validation as
        ' DeleteAppTransaction, but nothing here opens or commits a transaction.
        Dim objAppTransaction As clsGXAppTransactions = prvGXAppTransactions.GetByRowID(strRowID)

        If objAppTransaction.IsValidForDelete = False Then
            Return False
        End If

        prvGXAppTransactions.Delete(objAppTransaction)
        Return True

    End Function

    Friend Shared Function CreateTransaction(obj As clsGXAppTransactions, blnAsRecPay As Boolean) As mgrGXTransactionPack
        Dim objTransactionPack As New mgrGXTransactionPack
        'temporary objects are identified by objTemp_xxx, use objRealXXX for objects which will be stored in the database
        Dim objTempMemorizedTransaction As New clsGXMemorizedTransactions
        Dim objTempAccount As clsGXAccounts
        Dim objTempMemorizedTransactionDetails As clsGXMemorizedTransactionDetails = Nothing
        Dim colMemorizedTransactionDetails As New Dictionary(Of Integer, clsGXMemorizedTransactionDetails)
        Dim objBusINFO As clsGXBusinessInformation = mgrGXBusinessInformation.Settings
        Dim strDetailType As String = String.Empty
        Select Case obj.TransactionDetailType
            Case "E"
                If blnAsRecPay Then
                    strDetailType = "P"
                Else
                    strDetailType = "W"
                End If
            Case "I"
                If blnAsRecPay Then
                    strDetailType = "R"
                Else
                    strDetailType = "D"
                End If
        End Select
        ' An empty ID means no earlier transaction matched, so the copying below is skipped and
        ' the pack gets a header with no details.
        Dim strLastDepositID As String = mgrGXTransactions.GetLastTransactionIDByDescriptionType(obj.Description, strDetailType)
        Dim objLastTransaction As clsGXTransactions = Nothing
        Dim colLastTransactionDetails As Dictionary(Of String, clsGXTransactionDetails) = Nothing
        If strLastDepositID <> String.Empty Then
            objLastTransaction = mgrGXTransactions.GetByKey(strLastDepositID)
            colLastTransactionDetails = mgrGXTransactions.GetDetailsDictionaryForTransactionID(strLastDepositID)
        End If

        objTempMemorizedTransaction = New clsGXMemorizedTransactions
        With objTempMemorizedTransaction
            ' In receipt/payment mode the header uses the chequing account from preferences and
            ' may later take a contact from the earlier transaction; otherwise the contact is
            ' cleared and no bank account is set.
            If blnAsRecPay Then
                .BankAccountID = mgrGXPreferences.Settings.ChequingAccountID
            Else
                .ContactID = String.Empty
            End If
            .Description = obj.Description
            ' Both header and detail amounts go through utlCmn.Round, so they stay equal.
            .Amount = utlCmn.Round(obj.Amount)
            .TransactionDate = obj.TransactionDate
            If objLastTransaction IsNot Nothing Then
                .PSAContactID = objLastTransaction.PSAContactID
            End If
            .Reference = "0"
            .IsOpeningBalance = False
            .PrintChecked = False
            ' Tax rates and PST settings come from the current business information, not from the
            ' earlier transaction.
            .GSTRate = objBusINFO.GSTRate
            .PSTBasis = objBusINFO.PSTBasis
            .PSTDetail = objBusINFO.PSTDetail
            .PSTRate = objBusINFO.PSTRate
            .ScreenEnteredWith = "EN"
            .TransactionType = strDetailType
            .PrintChecked = False
            .InternalNotes = obj.InternalNotes
            .WasAddedFromApp = True
        End With

        If colLastTransactionDetails IsNot Nothing Then
            For Each objTransactionDetail As clsGXTransactionDetails In colLastTransactionDetails.Values

                ' Only rows of type M are copied. The new detail keeps the current description and
                ' amount but takes the earlier row's account, contact, PST flag, detail type and
                ' tax code, and its GST/PST usage from the account itself.
                If objTransactionDetail.DetailRowType = "M" Then
                    objTempAccount = mgrGXAccounts.GetAccount(objTransactionDetail.AccountID)

                    objTempMemorizedTransactionDetails = New clsGXMemorizedTransactionDetails
                    With objTempMemorizedTransactionDetails
                        .AccountID = objTransactionDetail.AccountID
                        .ContactID = objTransactionDetail.ContactID
                        .AddPST = objTransactionDetail.ScreenPSTChecked
                        .Description = obj.Description
                        .GSTUsed = objTempAccount.GSTUsed
                        .PSTUsed = objTempAccount.PSTUsed
                        .TransactionDetailType = objTransactionDetail.TransactionDetailType
                        .SortOrder = 1
                        .Amount = utlCmn.Round(obj.Amount)
                        .TaxCode = objTransactionDetail.TaxCode
                    End With
                    ' The dictionary is keyed by SortOrder, which is always 1, so a second Add
                    ' would throw. The Exit For below stops after the first M row in the
                    ' dictionary's enumeration order.
                    colMemorizedTransactionDetails.Add(objTempMemorizedTransactionDetails.SortOrder, objTempMemorizedTransactionDetails)

                    'only the first main detail is used
                    If blnAsRecPay = True _
                        And objTransactionDetail.ContactID <> String.Empty _
                        And objTempMemorizedTransaction.ContactID = String.Empty Then

                        'if contact has not been set yet and a valid contact has been found, set it
                        objTempMemorizedTransaction.ContactID = objTransactionDetail.ContactID

                    End If

                    Exit For

                End If

            Next
        End If

        ' The pack is only loaded with the prefilled header and detail; this method inserts
        ' nothing.
        objTransactionPack.LoadPrefilled(objTempMemorizedTransaction, colMemorizedTransactionDetails)

        Return objTransactionPack

    End Function

#End Region

End Class

''' <summary>
''' Wraps prvGXPayTypes for pay type lookups and edits. The read methods pass the provider's
''' collections straight through, except GetAllAsListItems, which builds a list of items from them.
''' Each edit method opens a transaction, checks the object's own validity rule, calls the provider
''' and commits. Any failure comes back as False.
''' </summary>
Friend Class mgrGXPayTypes

    Public Shared Function GetArrayListAll() As ArrayList
        Return prvGXPayTypes.GetArrayListAll
    End Function

    ''' <summary>
    ''' Builds one AEListItemString per pay type, active or not, from PayTypeID and Description, in
    ''' the order GetArrayListAll yields them.
    ''' </summary>
    Public Shared Function GetAllAsListItems() As List(Of GARDENIA.AEListItemString)
        Dim objReturn As New List(Of GARDENIA.AEListItemString)

        For Each X As clsGXPayTypes In prvGXPayTypes.GetArrayListAll
            objReturn.Add(New GARDENIA.AEListItemString(X.PayTypeID, X.Description))
        Next

        Return objReturn
    End Function

    Public Shared Function GetListActive() As List(Of clsGXPayTypes)
        Return prvGXPayTypes.GetListActive
    End Function

    Public Shared Function GetArrayListActive() As ArrayList
        Return prvGXPayTypes.GetArrayListActive
    End Function

    Public Shared Function GetDictionaryAll() As Dictionary(Of String, clsGXPayTypes)
        Return prvGXPayTypes.GetDictionaryAll
    End Function

    Public Shared Function InsertPayType(ByRef obj As clsGXPayTypes) As Boolean
        Try
            ' The validity check runs inside the transaction, and returning False leaves the Using
            ' block before Commit is reached.
            Using con As clsDbTransaction = glbConnections.Connection.CreateTransaction
                If obj.IsValidForInsert = False Then
                    Return False
                End If

                prvGXPayTypes.Insert(obj)

                con.Commit()
            End Using
        Catch ex As Exception
            ' An exception from the provider or from Commit is recorded through glbError and
            ' reported as False rather than rethrown.
            Call glbError.SetError(ex)
            Return False
        End Try

        Return True
    End Function

    Public Shared Function UpdatePayType(ByRef obj As clsGXPayTypes) As Boolean

        Try
            Using con As clsDbTransaction = glbConnections.Connection.CreateTransaction
                ' Same pattern as InsertPayType, with the update validity rule.
                If obj.IsValidForUpdate = False Then
                    Return False
                End If

                prvGXPayTypes.Update(obj)

                con.Commit()
            End Using
        Catch ex As Exception
            Call glbError.SetError(ex)
            Return False
        End Try

        Return True
    End Function

    Public Shared Function DeletePayType(ByRef obj As clsGXPayTypes) As Boolean
        Try
            Using con As clsDbTransaction = glbConnections.Connection.CreateTransaction
                If obj.IsValidForDelete = False Then
                    Return False
                End If

                prvGXPayTypes.Delete(obj)

                con.Commit()
            End Using
        Catch ex As Exception
            Call glbError.SetError(ex)
            Return False
        End Try

        Return True
    End Function

End Class

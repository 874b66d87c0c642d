' Gives shared access to commodity records: each read is passed straight to
' prvGXAgriStabilityCommodities, and each insert, update or delete runs inside its own
' transaction. The record is validated first, then written, then committed. A validation failure
' or any exception makes the method return False, and exceptions are recorded through SetError. No
' state is kept between calls.
Imports MELRAREN.mgrGXStatic

Friend Class mgrGXAgriStabilityCommodities
    Public Shared Function GetListByCommodityType(ByVal intAgriStabilityCommodityType As genmAgriStabilityCommodityType) As List(Of clsGXAgriStabilityCommodities)
        Return prvGXAgriStabilityCommodities.GetListByCommodityType(intAgriStabilityCommodityType)
    End Function

    Public Shared Function GetListAll() As List(Of clsGXAgriStabilityCommodities)
        Return prvGXAgriStabilityCommodities.GetListAll()
    End Function

    ''' <summary>
    ''' This read also passes the province, and goes to GetStaticList instead of a list query keyed
    ''' only by commodity type.
    ''' </summary>
    Public Shared Function GetListBuiltIn(strProvince As String, intAgriStabilityCommodityType As genmAgriStabilityCommodityType) As List(Of clsGXAgriStabilityCommodities)
        Return prvGXAgriStabilityCommodities.GetStaticList(strProvince, intAgriStabilityCommodityType)
    End Function

    Public Shared Function GetByKey(ByVal strAgriStabilityCommodityID As String) As clsGXAgriStabilityCommodities
        Return prvGXAgriStabilityCommodities.GetByKey(strAgriStabilityCommodityID)
    End Function

    ''' <summary>
    ''' The commodity type is a plain Integer here, while the other lookups take the
    ''' genmAgriStabilityCommodityType enum.
    ''' </summary>
    Public Shared Function GetByTypeDescriptionAndCode(ByVal intCommodityType As Integer, ByVal strDescription As String, ByVal strAgriStabilityCode As String) As clsGXAgriStabilityCommodities
        Return prvGXAgriStabilityCommodities.GetByTypeDescriptionAndCode(intCommodityType, strDescription, strAgriStabilityCode)
    End Function

    ''' <summary>
    ''' Returns True only when validation passes, the insert runs without an exception, and the
    ''' transaction commits.
    ''' </summary>
    Public Shared Function InsertAgriStabilityCommodity(ByRef obj As clsGXAgriStabilityCommodities) As Boolean
        Try
            Using t As clsDbTransaction = Connection.CreateTransaction()
                ' The check runs after the transaction has been opened, so returning False leaves
                ' the Using block with nothing written and no Commit.
                If (Not obj.IsValidForInsert()) Then
                    Return False
                End If
                prvGXAgriStabilityCommodities.Insert(obj)
                ' Commit is reached only if Insert did not throw; a thrown exception skips it and
                ' goes to the Catch.
                t.Commit()
            End Using
        Catch ex As Exception
            ' The exception is recorded here, and the caller gets only False.
            SetError(ex)
            Return False
        End Try
        Return True
    End Function

    ''' <summary>
    ''' Follows the same validate, write, commit pattern as the insert above, using
    ''' IsValidForUpdate.
    ''' </summary>
    Public Shared Function UpdateAgriStabilityCommodity(ByRef obj As clsGXAgriStabilityCommodities) As Boolean
        Try
            Using t As clsDbTransaction = Connection.CreateTransaction()
                If (Not obj.IsValidForUpdate()) Then
                    Return False
                End If
                prvGXAgriStabilityCommodities.Update(obj)
                t.Commit()
            End Using
        Catch ex As Exception
            SetError(ex)
            Return False
        End Try
        Return True
    End Function

    ''' <summary>
    ''' Follows the same pattern, using IsValidForDelete, so a record that fails the delete check is
    ''' left untouched.
    ''' </summary>
    Public Shared Function DeleteAgriStabilityCommodity(ByRef obj As clsGXAgriStabilityCommodities) As Boolean
        Try
            Using t As clsDbTransaction = Connection.CreateTransaction()
                If (Not obj.IsValidForDelete()) Then
                    Return False
                End If

                prvGXAgriStabilityCommodities.Delete(obj)
                t.Commit()
            End Using
        Catch ex As Exception
            SetError(ex)
            Return False
        End Try
        Return True
    End Function
End Class

Imports System.Collections.Generic

Namespace AEDB
''' <summary>
''' Thin wrapper over prvGXAgriStabilityCommodities. Reads pass straight through, and writes run
''' inside a database transaction.
''' </summary>
Friend Class mgrGXAgriStabilityCommodities
    Public Shared Function CountAll() As Integer
        Return prvGXAgriStabilityCommodities.CountAll()
    End Function

    Public Shared Function GetListAll() As List(Of clsGXAgriStabilityCommodities)
        Return prvGXAgriStabilityCommodities.GetListAll()
    End Function

    ''' <summary>
    ''' The enum is passed to the provider as its Integer value.
    ''' </summary>
    Public Shared Function GetListByCommodityType(intAgriStabilityCommodityType As mgrGXStatic.genmAgriStabilityCommodityType) As List(Of clsGXAgriStabilityCommodities)
        Return prvGXAgriStabilityCommodities.GetListByCommodityType(
            CInt(intAgriStabilityCommodityType))
    End Function

    ''' <summary>
    ''' The enum goes through the same Integer conversion as in GetListByCommodityType. Which rows
    ''' count as resale is decided inside the provider.
    ''' </summary>
    Public Shared Function GetListByCommodityTypeNotResale(intAgriStabilityCommodityType As mgrGXStatic.genmAgriStabilityCommodityType) As List(Of clsGXAgriStabilityCommodities)
        Return prvGXAgriStabilityCommodities.GetListByCommodityTypeNotResale(
            CInt(intAgriStabilityCommodityType))
    End Function

    ''' <summary>
    ''' Returns the built-in list for one province, not rows stored in the database.
    ''' </summary>
    Public Shared Function GetListBuiltIn(strProvince As String, intAgriStabilityCommodityType As mgrGXStatic.genmAgriStabilityCommodityType) As List(Of clsGXAgriStabilityCommodities)
        Return prvGXAgriStabilityCommodities.GetStaticList(strProvince, CInt(intAgriStabilityCommodityType))
    End Function

    Public Shared Function GetByKey(strAgriStabilityCommodityID As String) As clsGXAgriStabilityCommodities
        Return prvGXAgriStabilityCommodities.GetByKey(strAgriStabilityCommodityID)
    End Function

    ''' <summary>
    ''' Unlike the enum-based lookups, this one takes the commodity type as a plain Integer and
    ''' passes it on unchanged. Callers must supply the same integer the enum values convert to.
    ''' </summary>
    Public Shared Function GetByTypeDescriptionAndCode(
            intCommodityType As Integer,
            strDescription As String,
            strAgriStabilityCode As String) As clsGXAgriStabilityCommodities
        Return prvGXAgriStabilityCommodities.GetByTypeDescriptionAndCode(intCommodityType, strDescription, strAgriStabilityCode)
    End Function

    ''' <summary>
    ''' The selected value is the commodity ID, and each row shows its code and description
    ''' together.
    ''' </summary>
    Public Shared Sub LoadCropCommoditiesList(cbo As System.Windows.Forms.ComboBox)
        Dim lst As List(Of clsGXAgriStabilityCommodities) = GetListByCommodityType(mgrGXStatic.genmAgriStabilityCommodityType.Crops)
        ' The list is bound before the member names are set.
        cbo.DataSource = lst
        ' Both member names are strings resolved against the properties of the list's items.
        ' Renaming those properties on clsGXAgriStabilityCommodities breaks this binding without a
        ' compile error.
        cbo.ValueMember = "AgriStabilityCommodityID"
        cbo.DisplayMember = "CodeDescriptionString"
    End Sub

    ''' <summary>
    ''' Returns True only after the validity check passes and both Insert and Commit finish. Any
    ''' exception, whether from opening the transaction, Insert or Commit, is recorded in glbError
    ''' and reported as False. A failed validity check also returns False but sets nothing in
    ''' glbError.
    ''' </summary>
    Public Shared Function InsertAgriStabilityCommodity(ByRef obj As clsGXAgriStabilityCommodities) As Boolean
        Try
            ' A failed validity check returns False inside the Using, so the transaction is
            ' disposed without Commit.
            Using trans As clsDbTransaction = glbConnections.Connection.CreateTransaction
                If Not obj.IsValidForInsert Then Return False
                prvGXAgriStabilityCommodities.Insert(obj)
                ' Commit is the last step inside the Using block. If Insert throws, Commit is
                ' skipped, the transaction is disposed, and control passes to the Catch.
                trans.Commit()
            End Using
        Catch ex As Exception
            glbError.SetError(ex)
            Return False
        End Try
        ' This line is reached only when the Using block ran through to Commit.
        Return True
    End Function

    ''' <summary>
    ''' Update follows the same pattern as InsertAgriStabilityCommodity, but checks IsValidForUpdate
    ''' instead.
    ''' </summary>
    Public Shared Function UpdateAgriStabilityCommodity(ByRef obj As clsGXAgriStabilityCommodities) As Boolean
        Try
            Using trans As clsDbTransaction = glbConnections.Connection.CreateTransaction
                ' The check runs after the transaction is opened, so a failure still disposes an
                ' uncommitted transaction.
                If Not obj.IsValidForUpdate Then Return False
                prvGXAgriStabilityCommodities.Update(obj)
                trans.Commit()
            End Using
        Catch ex As Exception
            glbError.SetError(ex)
            Return False
        End Try
        Return True
    End Function

    ''' <summary>
    ''' Delete also follows the insert pattern, gated by IsValidForDelete. An exception from Delete
    ''' or Commit becomes a False result with glbError set.
    ''' </summary>
    Public Shared Function DeleteAgriStabilityCommodity(ByRef obj As clsGXAgriStabilityCommodities) As Boolean
        Try
            Using trans As clsDbTransaction = glbConnections.Connection.CreateTransaction
                If Not obj.IsValidForDelete Then Return False
                prvGXAgriStabilityCommodities.Delete(obj)
                trans.Commit()
            End Using
        Catch ex As Exception
            glbError.SetError(ex)
            Return False
        End Try
        Return True
    End Function
End Class
End Namespace

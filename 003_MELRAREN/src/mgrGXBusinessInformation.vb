' Reads and saves the single business-information record and answers questions derived from it.
' Settings returns the record held by prvGXBusinessInformation. UpdateBusinessInformation
' validates, writes and then stores the object as that record through UpdatePrivate. It does this
' either in a new transaction or in one the caller already holds, and broadcasts
' iBusinessSetupChanged only after success. IsFirstYear and IsStartingInMidYear compare the
' startup date with the most recent fiscal year.
Imports System.Collections.Generic

Friend Class mgrGXBusinessInformation
    Public Shared Function Settings() As clsGXBusinessInformation
        Return prvGXBusinessInformation.GetRecord
    End Function
    Public Shared Function UpdateBusinessInformation(obj As clsGXBusinessInformation, Optional blnAlreadyInTransaction As Boolean = False) As Boolean
        Try
            ' When the caller already holds a transaction, nothing is committed here, so the write
            ' lands only when the caller commits.
            If blnAlreadyInTransaction Then
                If Not UpdatePrivate(obj) Then Return False
            Else
                Using T As clsDbTransaction = glbConnections.Connection.CreateTransaction
                    If Not UpdatePrivate(obj) Then Return False
                    T.Commit()
                End Using
            End If
        Catch ex As Exception
            SetError(ex)
            Return False
        End Try
        ' Reached only on success, so listeners hear of the change only after the record was
        ' written.
        mgrGXObserver.BroadCast(mgrGXObserver.enmObserverMessages.iBusinessSetupChanged)
        Return True
    End Function
    Private Shared Function UpdatePrivate(obj As clsGXBusinessInformation) As Boolean
        If Not obj.IsValidForUpdate Then Return False
        prvGXBusinessInformation.Update(obj)
        ' The held record is replaced only after Update returns without throwing, so a failed
        ' write leaves Settings returning the previous record.
        prvGXBusinessInformation.SetRecord(obj)
        Return True
    End Function
    Public Shared Function GetFiscalYears() As List(Of clsGXFiscalYears)
        Return prvGXFiscalYears.GetListAllSort
    End Function
    Public Shared Function GetTaxName(intTaxType As mgrGXStatic.genmTaxRemittanceType) As String
        ' Returns empty when there is no connection, the database is closed or no settings record
        ' exists, and also for any tax type other than GST or PST.
        If glbConnections.Connection Is Nothing OrElse (glbConnections.Connection.IsDBOpen = False OrElse Settings() Is Nothing) Then Return String.Empty
        Select Case intTaxType
            Case mgrGXStatic.genmTaxRemittanceType.GST
                Return Settings.GSTName
            Case mgrGXStatic.genmTaxRemittanceType.PST
                Return Settings.PSTName
            Case Else
                Return String.Empty
        End Select
    End Function
    Public Shared Function IsFirstYear() As Boolean
        Dim obj As clsGXFiscalYears = mgrGXFiscalYears.GetMostRecentFiscalYear
        If (Settings.StartupDate >= obj.FiscalYearBegin And Settings.StartupDate <= obj.FiscalYearEnd) Then Return True
        Return False
    End Function
    Public Shared Function IsStartingInMidYear() As Boolean
        Dim obj As clsGXFiscalYears = mgrGXFiscalYears.GetMostRecentFiscalYear
        ' Unlike IsFirstYear, the start bound is strict: a startup date equal to FiscalYearBegin
        ' counts as a first year but not as a mid-year start.
        If Settings.StartupDate > obj.FiscalYearBegin And Settings.StartupDate <= obj.FiscalYearEnd Then Return True
        Return False
    End Function
End Class

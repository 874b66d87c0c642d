Namespace AEDB
Friend Class mgrGXBusinessInformation
    Public Shared Function Settings() As clsGXBusinessInformation
        'Load the Business Information Object with the settings from the database
        Return prvGXBusinessInformation.GetRecord()
    End Function

    ''' <summary>
    ''' When the caller already holds a transaction, nothing is committed here. Otherwise a failed
    ''' validation leaves the Using block before Commit. Exceptions are recorded in glbError and
    ''' returned as False.
    ''' </summary>
    Public Shared Function UpdateBusinessInformation(ByVal obj As clsGXBusinessInformation, Optional ByVal blnAlreadyInTransaction As Boolean = False) As Boolean
        'Update the Business Information table

        'Try the update
        Try
            ' Are we in the transaction?
            If blnAlreadyInTransaction Then
                If (Not UpdatePrivate(obj)) Then Return False
            Else
                ' Start the transaction
                Using trn As clsDbTransaction = glbConnections.Connection.CreateTransaction()
                    If (Not UpdatePrivate(obj)) Then Return False

                    ' Commit the transaction
                    trn.Commit()
                End Using
            End If
        Catch ex As Exception
            ' Set the error
            glbError.SetError(ex, -1, "", "", "")

            ' Return failure
            Return False
        End Try

        ' Return success
        Return True
    End Function

    ''' <summary>
    ''' The stored record is replaced only after Update returns, so Settings() keeps the old values
    ''' if the write throws.
    ''' </summary>
    Private Shared Function UpdatePrivate(ByVal obj As clsGXBusinessInformation) As Boolean
        ' Validate the rules to Update
        If (Not obj.IsValidForUpdate()) Then Return False

        ' Update
        prvGXBusinessInformation.Update(obj)

        ' Set the entry in the class so no need to recreate the object
        prvGXBusinessInformation.SetRecord(obj)

        Return True
    End Function

    Public Shared Function GetFiscalYears() As List(Of clsGXFiscalYears)
        'Return all Fiscal Years for a specific business

        Return prvGXFiscalYears.GetListAllSort()
    End Function

    Public Shared Function GetFirstFiscalYear() As Date
        'Return the earliest Fiscal Year begin date for a specific business
        Dim lstFY As List(Of clsGXFiscalYears)

        lstFY = GetFiscalYears()

        ' The earliest begin date is read from the last item, so this relies on GetListAllSort
        ' returning the latest year first. An empty list throws ArgumentOutOfRangeException.
        Return lstFY.Item(lstFY.Count - 1).FiscalYearBegin
    End Function

    Public Shared Function GetTaxName(ByVal intTaxType As mgrGXStatic.genmTaxRemittanceType) As String
        ' Get the requested tax name

        ' Are we in the db?
        If (glbConnections.Connection Is Nothing OrElse glbConnections.Connection.IsDBOpen = False) OrElse _
            Settings() Is Nothing Then
            ' No database
            Return String.Empty
        End If

        Select Case intTaxType
            Case mgrGXStatic.genmTaxRemittanceType.GST
                ' GST
                Return Settings.GSTName

            Case mgrGXStatic.genmTaxRemittanceType.PST
                ' PST
                Return Settings.PSTName

            Case Else
                Return String.Empty
        End Select
    End Function

    ''' <summary>
    ''' Unlike GetTaxName, this does not check for an open database, so Settings must already be
    ''' loaded. TaxRemittanceBOTH joins both names with a slash.
    ''' </summary>
    Public Shared Function GetTaxMessageName(ByVal intTaxType As mgrGXStatic.genmTaxRemittanceType) As String
        ' Return the requested tax message name

        Select Case intTaxType
            Case mgrGXStatic.genmTaxRemittanceType.GST
                Return Settings.GSTName

            Case mgrGXStatic.genmTaxRemittanceType.PST
                Return Settings.PSTName

            Case mgrGXStatic.genmTaxRemittanceType.Both
                Return Settings.GSTName & "/" & Settings.PSTName

            Case Else
                Return String.Empty
        End Select
    End Function

    Public Shared Function IsFirstYear() As Boolean
        Dim objFiscalYear As clsGXFiscalYears

        objFiscalYear = mgrGXFiscalYears.GetMostRecentFiscalYear()

        If Settings.StartupDate >= objFiscalYear.FiscalYearBegin And _
           Settings.StartupDate <= objFiscalYear.FiscalYearEnd Then
            Return True
        Else
            Return False
        End If
    End Function

    Public Shared Function IsStartingInMidYear() As Boolean
        Dim objFiscalYear As clsGXFiscalYears

        objFiscalYear = mgrGXFiscalYears.GetMostRecentFiscalYear()

        ' The start must be strictly after the begin date, so a business starting on the year's
        ' first day counts as its first year but not as starting mid-year.
        If Settings.StartupDate > objFiscalYear.FiscalYearBegin And _
           Settings.StartupDate <= objFiscalYear.FiscalYearEnd Then
            Return True
        Else
            Return False
        End If
    End Function

End Class
End Namespace

''' <summary>
''' Brings the current connection's data file up to this version (glbConstants.cniDbVersion).
''' </summary>
Friend Class utlConvert

    ''' <summary>
    ''' Applies the changes between the file's version and this one and records this version in
    ''' SystemSettings (prvDbUpgrade.ConvertVersion, one transaction). With blnSilent a failure is
    ''' left in glbError; otherwise it is also shown.
    ''' </summary>
    Public Shared Function ConvertDatabase(ByVal blnSilent As Boolean) As Boolean
        Dim objSettings As clsGXSystemSettings = mgrGXSystemSettings.GetRecordNoCache()

        If objSettings.VersionNumber >= glbConstants.cniDbVersion Then Return True

        If prvDbUpgrade.ConvertVersion(glbConnections.Connection, objSettings.VersionNumber) = False Then
            If Not blnSilent Then glbError.ShowError()
            Return False
        End If

        Return True
    End Function

End Class

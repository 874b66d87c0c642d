''' <summary>
''' Exposes the mandatory account settings record from prvGXMandatoryAccountSettings.GetRecord.
''' </summary>
Friend Class mgrGXMandatoryAccountSettings

    Public Shared Function Settings() As clsGXMandatoryAccountSettings
        Return prvGXMandatoryAccountSettings.GetRecord
    End Function

End Class

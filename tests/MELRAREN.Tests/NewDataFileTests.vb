''' <summary>
''' File > New: the new file is at the program's schema version and holds what the wizard
''' seeds.
''' </summary>
Public Class NewDataFileTests

    <Fact>
    Public Sub NewFileIsAtTheProgramsVersionWithItsFiscalYearAndAccounts()
        Using objFile As New NewDataFile
            Assert.Equal(glbConstants.cniDbVersion, prvGXSystemSettings.GetRecord().VersionNumber)
            Assert.Equal(New Date(2025, 12, 31), mgrGXBusinessInformation.Settings.GetCurrentFiscalYear().FiscalYearEnd)
            Assert.NotEmpty(prvGXAccounts.GetArrayListAll())
        End Using
    End Sub

End Class

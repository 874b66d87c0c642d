Imports System.IO
Imports System.Net
Imports System.Net.Sockets

''' <summary>
''' Tools > Export to > Backswath EAGLE: the form's name check and upload (utlExportEagle) go to
''' the stand-in stubs/EagleService on loopback, EAGLE_SERVICE_URL pointing at it.
''' </summary>
Public Class EagleExportTests
    Implements IDisposable

    Private Const mcstrEmail As String = "farmer@farm.test"
    Private ReadOnly mobjFile As New NewDataFile
    Private ReadOnly mobjService As EagleService.EagleServer

    Public Sub New()
        Dim lsn As New TcpListener(IPAddress.Loopback, 0)
        lsn.Start()
        Dim strUrl As String = "http://127.0.0.1:" & CType(lsn.LocalEndpoint, IPEndPoint).Port & "/eagle"
        lsn.Stop()
        mobjService = New EagleService.EagleServer(strUrl)
        mobjService.Start()
        Environment.SetEnvironmentVariable("EAGLE_SERVICE_URL", strUrl)
        Dim objInfo = mgrGXBusinessInformation.Settings()
        objInfo.EMail = mcstrEmail
        Assert.True(mgrGXBusinessInformation.UpdateBusinessInformation(objInfo), glbError.ErrorMessage)
        glbError.ClearError()
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        mobjService.Dispose()
        mobjFile.Dispose()
    End Sub

    ''' <summary>A subscribed name passes the check and its chart of accounts is uploaded.</summary>
    <Fact>
    Public Sub UploadsAccounts()
        mobjService.AddSubscription(mcstrEmail)
        Assert.True(utlExportEagle.ValidateUser(mcstrEmail).Success)
        Dim objResponse = utlExportEagle.Export()
        Assert.False(glbError.HasError, glbError.ExceptionMessage)
        Assert.True(objResponse.Success)
        Assert.EndsWith("/accounts/farmer%40farm.test", objResponse.Url)

        Dim objAccounts As VellaRia.AnalystAccounts
        Using sr As New StringReader(mobjService.GetUpload(mcstrEmail))
            objAccounts = CType(New Xml.Serialization.XmlSerializer(GetType(VellaRia.AnalystAccounts)).Deserialize(sr), VellaRia.AnalystAccounts)
        End Using
        Assert.Equal("Test Farm", objAccounts.BusinessInfo.Company)
        Assert.Equal(VellaRia.ProvinceEnum.AB, objAccounts.BusinessInfo.Province)
        ' The new file's year and the one before it, each with its accounts.
        Assert.Equal({New Date(2025, 12, 31), New Date(2024, 12, 31)}, objAccounts.FiscalYears.Select(Function(y) y.EndDate))
        Dim objBank = Assert.IsType(Of VellaRia.AssetDetail)(objAccounts.FiscalYears(0).AssetAccounts.Single(Function(a) a.Name = "Bank"))
        Assert.IsType(Of VellaRia.BankAccount)(objBank.Item)
        Assert.Contains(objAccounts.FiscalYears(0).ExpenseAccounts, Function(a) a.Name = "Seed")
    End Sub

    ''' <summary>
    ''' A name without a subscription is refused (no error, Success False, as the form shows it) and
    ''' its upload is refused too and not stored.
    ''' </summary>
    <Fact>
    Public Sub RefusesNameWithoutSubscription()
        Dim objCheck = utlExportEagle.ValidateUser(mcstrEmail)
        Assert.False(glbError.HasError, glbError.ExceptionMessage)
        Assert.False(objCheck.Success)
        Assert.False(utlExportEagle.Export().Success)
        Assert.Null(mobjService.GetUpload(mcstrEmail))
    End Sub

End Class

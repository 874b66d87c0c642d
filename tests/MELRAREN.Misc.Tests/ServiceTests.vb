Imports System.Net
Imports System.Net.Sockets
Imports System.Threading

''' <summary>
''' The jobs that ask the help/activation web service (the stand-in stubs/HelpService on loopback,
''' MIVADEX_WEBSERVICE_ENDPOINT pointing at it): the Help menu's links and the startup
''' update check.
''' </summary>
Public Class ServiceTests
    Implements IDisposable

    Private ReadOnly mobjService As HelpService.HelpServer

    Public Sub New()
        Dim lsn As New TcpListener(IPAddress.Loopback, 0)
        lsn.Start()
        Dim strUrl As String = "http://127.0.0.1:" & CType(lsn.LocalEndpoint, IPEndPoint).Port & "/service/api/activation/activate"
        lsn.Stop()
        mobjService = New HelpService.HelpServer(strUrl)
        mobjService.Start()
        Environment.SetEnvironmentVariable("MIVADEX_WEBSERVICE_ENDPOINT", strUrl)
        Assert.True(glbCulture.SetLanguage("en"))
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        mobjService.Dispose()
    End Sub

    ''' <summary>
    ''' The Help menu's links and the partner program login share utlForm.ShowHelp's lookup: each menu's topic (Search, Community, Support,
    ''' WhatsNew, the accountant's partner program login) answers its address; with no topic (utlForm's second attempt) the home address.
    ''' </summary>
    <Fact>
    Public Sub HelpMenuLinksAreLookedUp()
        Dim astrTopics As String() = {"Search", mgrGXStatic.genmCeresLinks.Community.ToString(), mgrGXStatic.genmCeresLinks.Support.ToString(), mgrGXStatic.genmCeresLinks.WhatsNew.ToString(), mgrGXStatic.genmCeresLinks.PartnerProgramResourceCentre.ToString()}
        For Each strTopic In astrTopics
            mobjService.Add("1", strTopic, "https://help.example/en/" & strTopic, "https://help.example/fr/" & strTopic)
        Next
        mobjService.Add("1", mgrGXStatic.genmCeresLinks.Home.ToString(), "https://help.example/en/", "https://help.example/fr/")
        For Each strTopic In astrTopics
            Dim objFound = Lookup(strTopic)
            Assert.Equal("https://help.example/en/" & strTopic, objFound.Item1)
            Assert.Equal(MivaDex.HelpManager.ErrorCode.Success, objFound.Item2)
        Next
        Dim objHome = Lookup(Nothing)
        Assert.Equal("https://help.example/en/", objHome.Item1)
    End Sub

    Private Shared Function Lookup(strTopic As String) As Tuple(Of String, MivaDex.HelpManager.ErrorCode?)
        Dim objResult As Tuple(Of String, MivaDex.HelpManager.ErrorCode?) = Nothing
        Using evt As New ManualResetEventSlim
            Dim objManager As New MivaDex.HelpManager(glbCulture.AppCulture, Sub(u, e)
                                                                                 objResult = Tuple.Create(u, e)
                                                                                 evt.Set()
                                                                             End Sub)
            If strTopic Is Nothing Then objManager.GetHelpURLDesktop() Else objManager.GetHelpURLDesktop(strTopic)
            Assert.True(evt.Wait(20000))
        End Using
        Return objResult
    End Function

    ''' <summary>
    ''' The main menu's startup update worker asks mgrGXActivation.CheckForUpdate only when the
    ''' program is activated; a newer version with a download is then offered.
    ''' </summary>
    <Fact>
    Public Sub UpdateCheck()
        mobjService.AddVersion(glbConstants.cniDbVersion + 2, "http://127.0.0.1/setup.exe")
        Dim objMode = mgrGXActivation.Activation.ActivationMode
        Dim objWorker = GetType(frmMainMenu).GetMethod("CheckforUpdatesGo", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance)
        Dim objResult = GetType(frmMainMenu).GetField("mobjCeresUpdate", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance)
        Try
            Dim frmMain As New frmMainMenu
            mgrGXActivation.Activation.ActivationMode = mgrGXStatic.genmActivationMode.NotActivated
            objWorker.Invoke(frmMain, Nothing)
            Assert.Null(objResult.GetValue(frmMain))
            mgrGXActivation.Activation.ActivationMode = mgrGXStatic.genmActivationMode.ActivatedClientMode
            objWorker.Invoke(frmMain, Nothing)
            Dim objOffer = CType(objResult.GetValue(frmMain), clsCeresUpdate)
            Assert.Equal(clsCeresUpdate.menmCeresUpdateAction.OfferUpdate, objOffer.Action)
            Assert.Equal("http://127.0.0.1/setup.exe", objOffer.FreeUpdateDownloadURI)
        Finally
            mgrGXActivation.Activation.ActivationMode = objMode
        End Try
    End Sub

    ''' <summary>The update check's answers: no newer version, no action; a newer one without a download is announced.</summary>
    <Fact>
    Public Sub UpdateCheckAnswers()
        mobjService.AddVersion(glbConstants.cniDbVersion, "")
        Assert.Equal(clsCeresUpdate.menmCeresUpdateAction.NoAction, mgrGXActivation.CheckForUpdate().Action)

        mobjService.AddVersion(glbConstants.cniDbVersion + 1, "")
        Dim objUpdate = mgrGXActivation.CheckForUpdate()
        Assert.Equal(clsCeresUpdate.menmCeresUpdateAction.InformNewVersion, objUpdate.Action)
        Assert.Equal(CStr(glbConstants.cniDbVersion + 1), objUpdate.LatestUpdateVersion)
    End Sub

End Class

Imports System.Net
Imports System.Net.Sockets
Imports System.Threading

''' <summary>
''' Tools › Loan Calculator: utlForm.ShowHelp(genmCeresLinks.LoanCalculators) looks the
''' topic up through MivaDex.HelpManager on the help web service (the stand-in stubs/HelpService
''' on loopback) and opens the address it answers. The lookup is called here with a delegate that
''' keeps the address instead of opening it.
''' </summary>
Public Class LoanCalculatorTests

    Private Shared Function Lookup(strTopic As String) As Tuple(Of String, MivaDex.HelpManager.ErrorCode?)
        Dim objResult As Tuple(Of String, MivaDex.HelpManager.ErrorCode?) = Nothing
        Using evt As New ManualResetEventSlim
            Call New MivaDex.HelpManager(glbCulture.AppCulture, Sub(u, e)
                                                                    objResult = Tuple.Create(u, e)
                                                                    evt.Set()
                                                                End Sub).GetHelpURLDesktop(strTopic)
            Assert.True(evt.Wait(20000))
        End Using
        Return objResult
    End Function

    <Fact>
    Public Sub LoanCalculatorLinkIsLookedUpOnTheHelpService()
        Dim lsn As New TcpListener(IPAddress.Loopback, 0)
        lsn.Start()
        Dim strUrl As String = "http://127.0.0.1:" & CType(lsn.LocalEndpoint, IPEndPoint).Port & "/service/api/activation/activate"
        lsn.Stop()
        Using objService As New HelpService.HelpServer(strUrl)
            objService.Add("1", mgrGXStatic.genmCeresLinks.LoanCalculators.ToString(), "https://help.example/en/loans", "https://help.example/fr/prets")
            objService.Start()
            Environment.SetEnvironmentVariable("MIVADEX_WEBSERVICE_ENDPOINT", strUrl)
            Assert.True(glbCulture.SetLanguage("en"))

            Dim objFound = Lookup(mgrGXStatic.genmCeresLinks.LoanCalculators.ToString())
            Assert.Equal("https://help.example/en/loans", objFound.Item1)
            Assert.Equal(MivaDex.HelpManager.ErrorCode.Success, objFound.Item2)

            ' A topic the service does not hold answers no address with its code (utlForm then
            ' records ErHelpNotFound and falls back to the home topic).
            Dim objMissing = Lookup("frmNoSuchScreen")
            Assert.Equal("", objMissing.Item1)
            Assert.NotEqual(MivaDex.HelpManager.ErrorCode.Success, objMissing.Item2)
        End Using
    End Sub

End Class

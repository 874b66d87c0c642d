''' <summary>
''' RL-1 slips: the RL-1 slip of a Quebec employee paid two bi-weekly cheques, as the RL-1
''' dialog (frmRL1RptDlg) generates it through mgrGXRL1.TryGenerate.
''' </summary>
Public Class RL1Tests

    <Fact>
    Public Sub RL1SlipAddsUpTheQuebecCheques()
        Using objFile As New PayrollFile(2000D, "QC")
            Dim lstCheques As New List(Of Dictionary(Of String, Decimal)) From {objFile.PayCheque(New Date(2025, 3, 14)), objFile.PayCheque(New Date(2025, 3, 28))}
            Dim fnTotal = Function(strType As String) lstCheques.Sum(Function(x) x(strType))
            Dim lstEmployees As New List(Of String) From {objFile.EmployeeID}

            ' The slip needs the employer's address, which the new file does not have yet.
            Dim objRL1 As New mgrGXRL1
            With objRL1.GetRL1Settings()                    ' the dialog's contact fields
                .ContactName = "Pat Field" : .ContactAreaCode = "450" : .ContactTelephoneNumber = "5550100"
            End With
            glbError.ClearError()
            Assert.False(objRL1.TryGenerate(lstEmployees, 2025, "R", True, False, False, Function() IO.Path.GetTempPath(), False).Item1)
            Assert.Equal(CInt(utlMsgBase.RL1Info.BusinessInfoRequired), glbError.ErrorCode)

            Dim objInfo As clsGXBusinessInformation = mgrGXBusinessInformation.Settings.Clone()
            objInfo.City = "Farmville" : objInfo.PostalCode = "J0A 1A0"
            Assert.True(mgrGXBusinessInformation.UpdateBusinessInformation(objInfo), PayrollFile.Why())
            Dim objSettings As clsGXPayrollSettings = mgrGXPayrollSettings.Settings().Clone()
            objSettings.QuebecAccountNumber = "1234567892RS0001"
            Assert.True(mgrGXPayrollSettings.UpdatePayrollSettings(objSettings, -1), PayrollFile.Why())
            glbError.ClearError()
            Dim objResult = objRL1.TryGenerate(lstEmployees, 2025, "R", True, False, False, Function() IO.Path.GetTempPath(), False)
            Assert.True(objResult.Item1, PayrollFile.Why())
            Dim str As String = String.Join(vbLf, objResult.Item2.Pages.Cast(Of Object).Select(Function(p) p.ToString()))
            ' Boxes A (income), B (QPP), C (EI), E (Quebec tax), G (QPP earnings), H (QPIP), I (QPIP earnings).
            Dim fnBox = Function(decAmount As Decimal) Math.Truncate(decAmount).ToString("#,0") & "   " & ((decAmount Mod 1D) * 100D).ToString("00")
            Dim astrBoxes As String() = {fnBox(4000D), fnBox(fnTotal("D")), fnBox(fnTotal("E")), fnBox(fnTotal("Q")), fnBox(4000D), fnBox(fnTotal("G")), fnBox(4000D)}
            Assert.Equal(astrBoxes, str.Split(ChrW(10)).Skip(2).Take(7))

            ' The summary and the Revenu Quebec XML return, written to the folder the dialog asks for.
            Dim strFolder As String = IO.Path.Combine(IO.Path.GetTempPath(), "rl1-" & Guid.NewGuid().ToString("N"))
            IO.Directory.CreateDirectory(strFolder)
            objResult = objRL1.TryGenerate(lstEmployees, 2025, "R", False, True, True, Function() strFolder, False)
            Assert.True(objResult.Item1, PayrollFile.Why())
            Dim xdoc As XDocument = XDocument.Load(IO.Directory.GetFiles(strFolder, "*.xml").Single())
            Dim fnXml = Function(strName As String) Decimal.Parse(xdoc.Descendants().First(Function(x) x.Name.LocalName = strName).Value, Globalization.CultureInfo.InvariantCulture)
            Assert.Equal(4000D, fnXml("A_RevenuEmploi"))
            Assert.Equal(fnTotal("Q"), fnXml("E_ImpotQue"))
            IO.Directory.Delete(strFolder, True)
        End Using
    End Sub

    ''' <summary>
    ''' The older RL-1 slip layouts (rptQuebecRL1 and its page-2 and barcode forms) print box Q, the
    ''' deferred salary, as they print the other boxes.
    ''' </summary>
    <Fact>
    Public Sub OlderRL1SlipLayoutsPrintBoxQ()
        Using objFile As New NewDataFile
            Dim lst As New List(Of SlipWithBarcodeText) From {New SlipWithBarcodeText With {.SlipCode = "R", .RL1Number = "123456789", .RL1NumberOld = "", .RL1NumberXML = "",
                .EmployeeID = "E1", .EmployeePostalCode = "J0A 1A0", .EmployerPostalCode = "J0A 1A0", .BoxA = 4000D, .BoxQ = 1234.56D}}
            For Each rpt As GrapeCity.ActiveReports.SectionReport In {New rptQuebecRL1 With {.DataSource = lst}, New rptQuebecRL1Pg2 With {.DataSource = lst}, New rptQuebecRL1T With {.DataSource = lst}}
                rpt.Run()
                Dim str As String = rpt.Document.Pages(0).ToString()
                Assert.Contains("4,000   00", str)
                Assert.Contains("1,234   56", str)
            Next
        End Using
    End Sub

    ''' <summary>A slip with the barcode text that the older layouts bind (QRCodeText).</summary>
    Private Class SlipWithBarcodeText
        Inherits clsLinqRL1
        Public Property QRCodeText As String = "RL1"
    End Class

End Class

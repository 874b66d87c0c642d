Imports System.IO

''' <summary>
''' Import and export jobs through the managers their wizards and dialogs call, on a new file.
''' </summary>
Public Class ImportExportTests
    Implements IDisposable

    Private ReadOnly mobjFile As New NewDataFile
    Private ReadOnly mstrTemp As String = Path.Combine(Path.GetTempPath(), "MELRAREN.Misc." & Guid.NewGuid().ToString("N"))

    Public Sub New()
        Directory.CreateDirectory(mstrTemp)
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        mobjFile.Dispose()
        Directory.Delete(mstrTemp, True)
    End Sub

    ''' <summary>Fuel of 250.00 paid from the bank, as the General Journal records it.</summary>
    Private Shared Sub FuelPaid()
        Dim objT = mgrGXTransactions.GetGeneralJournalHeader(#4/1/2025#, "R1", "Fuel", "", False)
        Dim lstDetails = mgrGXTransactions.GetGeneralJournalDetails(1, mgrGXAccounts.GetAccountByAccountNumber(506000).AccountID, "Fuel", 0, 250D, 0)
        lstDetails.AddRange(mgrGXTransactions.GetGeneralJournalDetails(2, mgrGXAccounts.GetAccountByAccountNumber(101000).AccountID, "Fuel", 0, 0, 250D))
        Assert.True(mgrGXTransactions.InsertTransaction(objT, lstDetails), glbError.ErrorMessage & " " & glbError.ExceptionMessage)
    End Sub

    ''' <summary>A Google CSV read as frmEmailContactsWizard reads it, then inserted as its SaveData inserts.</summary>
    <Fact>
    Public Sub EmailCsvContactsImport()
        Dim strCsv As String = Path.Combine(mstrTemp, "google.csv")
        File.WriteAllText(strCsv, "Given Name,Family Name,Organization 1 - Name,E-mail 1 - Value,Phone 1 - Type,Phone 1 - Value,Address 1 - Street,Address 1 - City" & vbCrLf &
                                  "Ann,Lee,,ann@example.com,Mobile,306-555-0101,""12 Main St" & vbLf & "Unit 4"",Regina" & vbCrLf &
                                  ",,Acme Seeds,,Work,306-555-0199,,Saskatoon" & vbCrLf)
        Dim objImport As IAEDataExternal(Of clsGXContacts) = New mgrEmailCsvContacts
        Dim lst = objImport.GetList(strCsv)
        Assert.NotNull(lst)
        Assert.Equal(2, lst.Count)
        With lst(0)
            Assert.Equal({"Ann", "Lee", "ann@example.com", "12 Main St", "Unit 4", "Regina"}, {.FirstName, .LastName, .EMail, .Address1, .Address2, .City})
            Assert.NotEqual("", .CellPhoneNumber)
        End With
        Assert.Equal("Acme Seeds", lst(1).CompanyName)
        For Each objContact In lst
            Assert.True(mgrGXContacts.InsertContact(objContact), glbError.ErrorMessage & " " & glbError.ExceptionMessage)
        Next
        Assert.Equal("Acme Seeds", mgrGXContacts.GetContact(lst(1).ContactID).CompanyName)

        ' A header-only file has no valid records; a missing file cannot be read.
        File.WriteAllText(strCsv, "Given Name,Family Name" & vbCrLf)
        objImport = New mgrEmailCsvContacts
        Assert.Null(objImport.GetList(strCsv))
        Assert.Equal(CInt(utlMsgBase.frmEmailContactsWizard.ErNoContacts), objImport.intError)
    End Sub

    ''' <summary>Fuel of 250.00 in a farm-plan section, exported as frmFMProFixedCostExport exports.</summary>
    <Fact>
    Public Sub FMProFixedCostExport()
        Dim objFuel = mgrGXAccounts.GetAccountByAccountNumber(506000)
        objFuel.FMPROFarmPlanSection = 3
        Assert.True(mgrGXAccounts.UpdateAccount(objFuel), glbError.ErrorMessage & " " & glbError.ExceptionMessage)
        FuelPaid()

        Dim strOut As String = Path.Combine(mstrTemp, "farm.fme")
        Assert.True(mgrGXExport.ExportFMProFixedCosts(strOut, mgrGXAccounts.GetAccountsByType("E", False), #1/1/2025#, #12/31/2025#, False), glbError.ErrorMessage & " " & glbError.ExceptionMessage)
        Dim strLines = File.ReadAllLines(strOut)
        Assert.Equal("VERSION=2", strLines(0))
        Assert.Matches("^3\t.*\t250\.00$", strLines.Single(Function(x) x.StartsWith("3" & vbTab)))
        Assert.DoesNotContain(strLines, Function(x) x.StartsWith("0" & vbTab))

        ' A file that cannot be written sets the export error.
        Assert.False(mgrGXExport.ExportFMProFixedCosts(mstrTemp, mgrGXAccounts.GetAccountsByType("E", False), #1/1/2025#, #12/31/2025#, False))
        Assert.Equal(CInt(utlMsgBase.Export.ExpErrorCreatingFile), glbError.ErrorCode)
    End Sub

    ''' <summary>The fixed cost export's screen: F4 on Fuel's farm-plan section cell drops the sections down, and the one picked is the cell's.</summary>
    <Fact>
    Public Sub FMProFixedCostExport_SectionIsPickedFromItsList()
        glbSettings.GridPeek = New agxLabel
        Using frm As New frmFMProFixedCostExport
            frm.Show()
            Dim intFuel As Integer = Enumerable.Range(1, frm.flxMain.Rows.Count - 1).First(Function(i) CStr(frm.flxMain(i, 1)).StartsWith("5060"))
            frm.flxMain.Select(intFuel, 2)
            GetType(Control).GetMethod("OnKeyDown", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(frm.flxMain, {New KeyEventArgs(Keys.F4)})
            Dim cbo As ComboBox = CType(frm.flxMain.Editor, ComboBox)
            Assert.True(cbo.DroppedDown)
            cbo.SelectedIndex = cbo.FindStringExact("Fuel & Lubricants")
            frm.flxMain.FinishEditing()
            Assert.Equal(19, CInt(frm.flxMain(intFuel, 2)))
        End Using
    End Sub

    ''' <summary>
    ''' The CaseWare file as frmCaseWareExport's Export button writes it (its StartExport, on a form
    ''' that is made but never shown): balances only, then balances and transactions.
    ''' </summary>
    <Fact>
    Public Sub CaseWareExport()
        FuelPaid()
        Dim strOut As String = Path.Combine(mstrTemp, "farm.cwe")
        Dim objYear = mgrGXFiscalYears.GetFiscalYears(mgrGXBusinessInformation.Settings.CurrentFiscalYearID)
        Using frm As New frmCaseWareExport
            Dim objField = GetType(frmCaseWareExport).GetField("msExportFilename", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance)
            Dim objStart = GetType(frmCaseWareExport).GetMethod("StartExport", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance)
            objField.SetValue(frm, strOut)
            Assert.True(CBool(objStart.Invoke(frm, {"A", "A", "", objYear})), glbError.ErrorMessage & " " & glbError.ExceptionMessage)
            Dim strLines = File.ReadAllLines(strOut)
            Assert.StartsWith("C1,", strLines(0))
            Assert.Matches("^CA,101000,"".*"",-250\.00,1,DR,", strLines.Single(Function(x) x.StartsWith("CA,101000,")))
            Assert.Matches("^CA,506000,"".*"",250\.00,6,DR,", strLines.Single(Function(x) x.StartsWith("CA,506000,")))
            Assert.DoesNotContain(strLines, Function(x) x.StartsWith("JE,"))

            ' With transactions: the opening balances (none) on the CA lines, then one JE line a detail.
            Assert.True(CBool(objStart.Invoke(frm, {"A", "T", "", objYear})), glbError.ErrorMessage & " " & glbError.ExceptionMessage)
            strLines = File.ReadAllLines(strOut)
            Assert.Matches("^CA,506000,"".*"",0\.00,", strLines.Single(Function(x) x.StartsWith("CA,506000,")))
            Assert.Equal(2, strLines.Count(Function(x) x.StartsWith("JE,")))

            ' A file that cannot be written fails with the exception's error.
            glbError.ClearError()
            objField.SetValue(frm, mstrTemp)
            Assert.False(CBool(objStart.Invoke(frm, {"A", "A", "", objYear})))
            Assert.True(glbError.HasError)
        End Using
    End Sub

    ''' <summary>A farm name with quotes stays one quoted field of the CaseWare header, its quotes doubled.</summary>
    <Fact>
    Public Sub CaseWareExportDoublesTheQuotesOfTheFarmName()
        Dim objInfo = mgrGXBusinessInformation.Settings()
        objInfo.CompanyName = "Brown ""Hilltop"" Farms"
        Assert.True(mgrGXBusinessInformation.UpdateBusinessInformation(objInfo), glbError.ErrorMessage & " " & glbError.ExceptionMessage)
        Dim strOut As String = Path.Combine(mstrTemp, "farm.cwe")
        Using frm As New frmCaseWareExport
            GetType(frmCaseWareExport).GetField("msExportFilename", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).SetValue(frm, strOut)
            Dim objStart = GetType(frmCaseWareExport).GetMethod("StartExport", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance)
            Assert.True(CBool(objStart.Invoke(frm, {"A", "A", "", mgrGXFiscalYears.GetFiscalYears(objInfo.CurrentFiscalYearID)})), glbError.ErrorMessage & " " & glbError.ExceptionMessage)
            Assert.StartsWith("C1,""Brown """"Hilltop"""" Farms"",", File.ReadLines(strOut).First())
        End Using
    End Sub

End Class

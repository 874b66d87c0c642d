Imports System.IO
Imports System.Reflection

''' <summary>
''' Toolbar customisation, the EAGLE upload model and the hidden activation file view,
''' on a new file.
''' </summary>
Public Class SettingsTests
    Implements IDisposable

    Private Const mcintPrivate As BindingFlags = BindingFlags.NonPublic Or BindingFlags.Instance Or BindingFlags.Static
    Private ReadOnly mobjFile As New NewDataFile

    Public Sub Dispose() Implements IDisposable.Dispose
        mobjFile.Dispose()
    End Sub

    ''' <summary>
    ''' frmToolBarEdit's save writes the slots' buttons in slot order and the hide choice to
    ''' Finance.xml, where the main menu's toolbar load reads them back.
    ''' </summary>
    <Fact>
    Public Sub ToolbarCustomisationRoundTrip()
        Dim strButtons As String = prxFinance.ToolbarButtons, blnHidden As Boolean = prxFinance.ToolbarHidden
        Try
            Using frm As New frmToolBarEdit
                frm.lblDropInto0.Tag = "6"
                frm.lblDropInto2.Tag = "1"
                frm.optHide.Checked = True
                Assert.True(CBool(GetType(frmToolBarEdit).GetMethod("SaveToolbarDisplay", mcintPrivate).Invoke(frm, Nothing)))
            End Using
            Assert.Equal("6,1", prxFinance.ToolbarButtons)
            Assert.True(prxFinance.ToolbarHidden)
            Dim xeToolbar = XDocument.Load(utlLocal.GetLocalSettingsPath("Finance.xml", True)).Descendants("Toolbar").Single()
            Assert.Equal({"6,1", "Y"}, {xeToolbar.Element("Displayed").Value, xeToolbar.Element("Hide").Value})
            Dim frmMain As New frmMainMenu
            Assert.Equal({"6", "1"}, CType(GetType(frmMainMenu).GetMethod("ToolBarSettings", mcintPrivate).Invoke(frmMain, Nothing), String()))
            ' The editor opened again (as the menu opens it, with the main image list) shows the saved layout.
            Using frm As New frmToolBarEdit With {.imgToolBar = frmMain.imgMain}
                GetType(frmToolBarEdit).GetMethod("ToolBarEdit_Load", mcintPrivate).Invoke(frm, {frm, EventArgs.Empty})
                Assert.Equal({6, 1, Nothing}, {frm.lblDropInto0.Tag, frm.lblDropInto1.Tag, frm.lblDropInto2.Tag})
                Assert.True(frm.optHide.Checked)
            End Using
            ' Saved from the editor shown as the menu shows it, a changed layout closes it without asking again.
            Using frm As New frmToolBarEdit With {.imgToolBar = frmMain.imgMain}, objAnswer As New MessageAnswer(DialogResult.No)
                Assert.Equal(DialogResult.OK, ShowAndClose(frm, AddressOf frm.ShowDialog, Sub()
                                                                                              GetType(frmToolBarEdit).GetField("mblnDirty", mcintPrivate).SetValue(frm, True)
                                                                                              frm.btnSave.PerformClick()
                                                                                          End Sub))
                Assert.Equal(0, objAnswer.Count)
            End Using
        Finally
            prxFinance.ToolbarButtons = strButtons
            prxFinance.ToolbarHidden = blnHidden
        End Try
    End Sub

    ''' <summary>
    ''' With no PST rate (the new file is in Alberta), the editor opened on a saved toolbar holding
    ''' the PST return button (11), which its palette hides, shows the others in its slots without it.
    ''' </summary>
    <Fact>
    Public Sub ToolbarEditorLeavesOutThePSTButtonWithoutAPSTRate()
        Dim strButtons As String = prxFinance.ToolbarButtons
        Try
            Assert.Equal(0D, mgrGXBusinessInformation.Settings.PSTRate)
            prxFinance.ToolbarButtons = "6,11,1"
            Using frm As New frmToolBarEdit With {.imgToolBar = New frmMainMenu().imgMain}
                GetType(frmToolBarEdit).GetMethod("ToolBarEdit_Load", mcintPrivate).Invoke(frm, {frm, EventArgs.Empty})
                Assert.Equal({6, 1, Nothing}, {frm.lblDropInto0.Tag, frm.lblDropInto1.Tag, frm.lblDropInto2.Tag})
            End Using
        Finally
            prxFinance.ToolbarButtons = strButtons
        End Try
    End Sub

    ''' <summary>
    ''' The VellaRia model utlExportEagle.Export serializes and posts (the server cannot be had:
    ''' the XML it would send is checked): the business and each year's account balances.
    ''' </summary>
    <Fact>
    Public Sub EagleUploadModel()
        Dim objT = mgrGXTransactions.GetGeneralJournalHeader(#4/1/2025#, "R1", "Fuel", "", False)
        Dim lstDetails = mgrGXTransactions.GetGeneralJournalDetails(1, mgrGXAccounts.GetAccountByAccountNumber(506000).AccountID, "Fuel", 0, 250D, 0)
        lstDetails.AddRange(mgrGXTransactions.GetGeneralJournalDetails(2, mgrGXAccounts.GetAccountByAccountNumber(101000).AccountID, "Fuel", 0, 0, 250D))
        Assert.True(mgrGXTransactions.InsertTransaction(objT, lstDetails), glbError.ErrorMessage & " " & glbError.ExceptionMessage)

        Dim objModel = GetType(utlExportEagle).GetMethod("GetModel", mcintPrivate).Invoke(Nothing, Nothing)
        Dim sw As New StringWriter
        Call New Xml.Serialization.XmlSerializer(GetType(VellaRia.AnalystAccounts)).Serialize(sw, objModel)
        Dim xd = XDocument.Parse(sw.ToString())
        Assert.Equal("Test Farm", xd.Descendants("Company").Single().Value)
        Assert.Equal("AB", xd.Descendants("Province").Single().Value)
        ' Accounts go by their base number (506000 is 5060); the fuel is in the year it was paid.
        Dim lstFuel = xd.Descendants("FiscalYear").Select(Function(y) CDec(y.Descendants("Detail").Single(Function(x) CStr(x.Element("Number")) = "5060").Element("Balance"))).ToList()
        Assert.Contains(250D, lstFuel)
        Assert.Equal(250D, lstFuel.Sum())
    End Sub

    ''' <summary>The activation file's XML (Ctrl+Shift+Alt+A) reads back as the same activation.</summary>
    <Fact>
    Public Sub ActivationXmlReadsBack()
        Dim strXml As String = mgrGXActivation.Activation.GetXML()
        Dim objBack = clsActivation.Create(strXml)
        Assert.Equal(mgrGXActivation.Activation.SerialNumber, objBack.SerialNumber)
        Assert.Equal(mgrGXActivation.Activation.ActivationMode, objBack.ActivationMode)
        Assert.Equal(mgrGXActivation.Activation.HardDriveSerialNumber, objBack.HardDriveSerialNumber)
        Assert.ThrowsAny(Of Exception)(Function() clsActivation.Create(""))
    End Sub

    ''' <summary>
    ''' Help > About fills its labels on load (version, open file, payroll module, file status)
    ''' and the system tab from mgrGXSystemInfo.
    ''' </summary>
    <Fact>
    Public Sub AboutInformation()
        Using frm As New frmAbout
            GetType(frmAbout).GetMethod("About_Load", mcintPrivate).Invoke(frm, {frm, EventArgs.Empty})
            Assert.Equal("2026-03", frm.lblVersion.Text)
            Assert.Equal(mobjFile.FileName, frm.lblCurrDataFile.Text)
            Assert.Equal(mgrGXStatic.StText(mgrGXStatic.genmSStatic.YesNo, "N"), frm.lblPayrollModule.Text)
            Assert.Equal("", frm.lblGuid.Text)
            GetType(frmAbout).GetMethod("PopulateSystemTab", mcintPrivate).Invoke(frm, Nothing)
            Assert.NotEqual("", frm.lblCPU.Text)
            Assert.Contains(", ", frm.lblWindows.Text)
        End Using
    End Sub

    ''' <summary>With no Analyst 2012 install in the registry (as under Mono) the path is empty, the not-found case.</summary>
    <Fact>
    Public Sub Analyst2012NotInstalled()
        Assert.Equal("", utlForm.GetAnalyst2012Path())
    End Sub

End Class

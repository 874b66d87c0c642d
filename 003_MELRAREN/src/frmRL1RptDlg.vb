' Collects the options for producing RL-1 slips, a summary and an XML file: a grid of employees
' for the chosen year, the slip type, the output choices, and the transmitter and contact settings
' held in mgrGXRL1. InitializeReport builds the controls, loads the settings into mobjRL1Settings
' and copies them onto the form. Generate checks the selections, copies the form back into the
' settings and saves them. It then passes the checked employee IDs, the year, a type letter and
' the output flags to TryGenerate, and shows the returned document. Failures are recorded in
' glbError, and its ErrorField decides which input gets focus.
Option Explicit On
Option Strict On

Friend Class frmRL1RptDlg
    Inherits agxReportForm

    ''' <summary>
    ''' Filled by GetData and copied to and from the controls by MapToForm and MapToObject;
    ''' GenerateReport also reads the file and XML numbers back from it after generation.
    ''' </summary>
    Private mobjRL1Settings As clsGXRL1Settings
    Private mmgrRL1 As New mgrGXRL1
    ''' <summary>
    ''' Only tracks edits to controls on tbpInfo, because CreateEvents is given that tab; it is
    ''' reset after loading and after each successful save.
    ''' </summary>
    Private mobjDirtyHelper As New DirtyHelperNew
    ''' <summary>
    ''' Shown through lblTestMode and passed to TryGenerate as its last argument.
    ''' </summary>
    Private mblnTestMode As Boolean = False

#Region "Properties"

    Public ReadOnly Property IsDirty As Boolean
        Get
            Return mobjDirtyHelper.IsDirty
        End Get
    End Property

    Public Property TestMode As Boolean
        Get
            Return mblnTestMode
        End Get
        Set(ByVal value As Boolean)
            mblnTestMode = value
            lblTestMode.Visible = mblnTestMode
        End Set
    End Property

#End Region

#Region "Form"

    ''' <summary>
    ''' The order matters: cboYear is set up in SetControls before FillGrid reads its value, and the
    ''' combos are loaded before MapToForm assigns their AEValue. The dirty flag is cleared last so
    ''' that filling the form does not count as an edit. Any exception is recorded in glbError and
    ''' makes this return False.
    ''' </summary>
    Public Overrides Function InitializeReport() As Boolean
        Try
            mobjDirtyHelper.CreateEvents(tbpInfo)

            utlForm.GetPositionSize(Me)
            utlForm.SetTabOnEnter(Me)

            SetGUIStrings()
            SetMasks()
            SetControls()

            LoadCombos()

            FormatGrid()
            FillGrid()

            GetData()
            MapToForm()

            Enable()

            mobjDirtyHelper.IsDirty = False

            Return True
        Catch ex As System.Exception
            glbError.SetError(ex, -1, "", "", "")
            Return False
        End Try
    End Function

    Private Sub Form_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Shown
        ' Highlighting is turned on once the form is shown, tied to the select-all button and the
        ' check column.
        flxMain.agxTurnOnHighlighting(btnSelectAll, menmCols.intSelected)
    End Sub

#End Region

#Region "Reporting"

    Public Overrides Function Generate() As Boolean
        ' The tip is shown before every generation, whatever GenerateReport then returns.
        Call mgrGXTip.Show(utlMsgBase.Tips.TipRL1PaperLimit, "")
        Return GenerateReport()
    End Function

#End Region

#Region "Set"

    Private Sub SetGUIStrings()
        'Form
        Me.Text = utlMsg.GetString(-1674026279, "", "", "")
        'Tab
        grpRL1Type.Text = utlMsg.GetString(67713663, "", "", "")
        optRL1Cancelled.Text = utlMsg.GetString(-1555195494, "", "", "")
        optRL1Amended.Text = utlMsg.GetString(554634907, "", "", "")
        optRL1Original.Text = utlMsg.GetString(-72553460, "", "", "")
        grpOptions.Text = utlMsg.GetString(-692496038, "", "", "")
        chkRL1Slip.Text = utlMsg.GetString(-412295030, "", "", "")
        chkRL1Summary.Text = utlMsg.GetString(1545981412, "", "", "")
        chkCreateXML.Text = utlMsg.GetString(-1360603760, "", "", "")
        grpYear.Text = utlMsg.GetString(250076243, "", "", "")
        lblYear.Text = utlMsg.GetString(-262779688, "", "", "")
        lblEmployeeHeader.Text = utlMsg.GetString(285088960, "", "", "")
        btnSelectAll.Text = utlMsg.GetString(-224283602, "", "", "")
        lblContactEmailAddress.Text = utlMsg.GetString(157194513, "", "", "")
        lblContactExtensionNumber.Text = utlMsg.GetString(-446818991, "", "", "")
        lblContactName.Text = utlMsg.GetString(-1294676904, "", "", "")
        lblContactPhoneNumber.Text = utlMsg.GetString(-1267047736, "", "", "")
        lblCurrentRL1NumberXML.Text = utlMsg.GetString(-75350473, "", "", "")
        lblTransmitterNumber.Text = utlMsg.GetString(-602272231, "", "", "")
        grpContact.Text = utlMsg.GetString(-991409808, "", "", "")
        tbpEmployees.Text = utlMsg.GetString(450847442, "", "", "")
        tbpInfo.Text = utlMsg.GetString(-1294742911, "", "", "")
        lnkCRAFileTransfer.Text = utlMsg.GetString(-2115093295, "", "", "")
        lblCurrentRL1NumberXML.Text = utlMsg.GetString(-75350473, "", "", "")
        lblCurrentFileNumber.Text = utlMsg.GetString(-1582983709, "", "", "")
        lblTypeOfTransmitter.Text = utlMsg.GetString(-794203509, "", "", "")
        lblNAICSCode.Text = utlMsg.GetString(-1821879376, "", "", "")

        btnPensionableIncome.Text = utlMsg.GetString(41190524, "", "", "")
        lblSection5Renumeration.Text = utlMsg.GetString(2024763738, "", "", "")
    End Sub

    Private Sub SetControls()
        optRL1Original.Checked = True

        ' The year defaults to the year in which the current fiscal year ends, and FillGrid uses
        ' this value to pick the employees.
        cboYear.AESetup(mgrGXFiscalYears.GetPayrollYearsAsListItems, mgrGXBusinessInformation.Settings.GetCurrentFiscalYear.FiscalYearEnd.Year)

        txtTransmitterNumber.agxSetType(agxTextBoxSpecial.menmSpecialTypes.RL1TransmitterNumber)
        ' The last argument, "10000000", has eight digits, which matches the eight-character check
        ' GenerateReport makes when XML is requested.
        txtCurrentRL1NumberXML.agxNumberFmtTrimDecimalNoThousands(8, 0, 1, 99999999, "10000000")
        txtCurrentFileNumber.agxNumberFmt(3, 0, 1, 999, "1")
        ' The contact name is capped at 22 characters and the email address at 60.
        txtContactName.agxMaxLength = 22
        txtContactAreaCode.agxSetType(agxTextBoxSpecial.menmSpecialTypes.AreaCode)
        txtContactTelephoneNumber.agxSetType(agxTextBoxSpecial.menmSpecialTypes.RL1TelephoneNumber)
        txtContactExtensionNumber.agxSetType(agxTextBoxSpecial.menmSpecialTypes.RL1ExtensionNumber)
        txtContactEmailAddress.agxMaxLength = 60

        ' Slips and summary start checked and XML starts unchecked, so Enable first disables the
        ' transmitter and number fields.
        chkRL1Slip.Checked = True
        chkRL1Summary.Checked = True
        chkCreateXML.Checked = False
    End Sub

    Private Sub LoadCombos()
        cboTypeOfTransmitter.AESetup(mgrGXStatic.StSList(mgrGXStatic.genmSStatic.RL1TransmitterType))
        cboNAICSCode.AESetup(mgrGXStatic.StSList(mgrGXStatic.genmSStatic.NAICSCode))
    End Sub

#End Region

#Region "Get/Save"

    Private Sub GetData()
        mobjRL1Settings = mmgrRL1.GetRL1Settings
    End Sub

    Private Sub MapToForm()
        txtTransmitterNumber.agxValue = mobjRL1Settings.TransmitterNumber
        txtCurrentRL1NumberXML.agxValue = mobjRL1Settings.CurrentRL1NumberXML
        txtCurrentFileNumber.agxValue = mobjRL1Settings.CurrentFileNumber
        txtContactName.agxText = mobjRL1Settings.ContactName
        txtContactAreaCode.agxValue = mobjRL1Settings.ContactAreaCode
        txtContactTelephoneNumber.agxValue = mobjRL1Settings.ContactTelephoneNumber
        txtContactExtensionNumber.agxValue = mobjRL1Settings.ContactExtensionNumber
        txtContactEmailAddress.agxText = mobjRL1Settings.ContactEmailAddress
        cboTypeOfTransmitter.AEValue = mobjRL1Settings.TypeOfTransmitter
        cboNAICSCode.AEValue = mobjRL1Settings.NAICSCode
        txtSection5Renumeration.agxValue = mobjRL1Settings.Section5Renumeration
    End Sub

    Private Sub MapToObject()
        mobjRL1Settings.TransmitterNumber = txtTransmitterNumber.agxValue
        ' These two numbers are read from the text and converted with CInt, while the other fields
        ' use agxValue.
        mobjRL1Settings.CurrentRL1NumberXML = CInt(txtCurrentRL1NumberXML.agxText)
        mobjRL1Settings.CurrentFileNumber = CInt(txtCurrentFileNumber.agxText)
        mobjRL1Settings.ContactName = txtContactName.agxText
        mobjRL1Settings.ContactAreaCode = txtContactAreaCode.agxValue
        mobjRL1Settings.ContactTelephoneNumber = txtContactTelephoneNumber.agxValue
        mobjRL1Settings.ContactExtensionNumber = txtContactExtensionNumber.agxValue
        mobjRL1Settings.ContactEmailAddress = txtContactEmailAddress.agxText
        mobjRL1Settings.TypeOfTransmitter = cboTypeOfTransmitter.AEValue
        mobjRL1Settings.NAICSCode = cboNAICSCode.AEValue
        mobjRL1Settings.Section5Renumeration = txtSection5Renumeration.agxValue
    End Sub

    ''' <summary>
    ''' Gives the grid columns in the order FormatGrid adds them. The same values also index the
    ''' comma-split header labels; for example, intNumber is 2, so it takes the third label.
    ''' </summary>
    Private Enum menmCols
        intID
        intSelected
        intNumber
        intName
        intStatus
        intTag
    End Enum

    Private Sub FormatGrid()
        Dim _strColLabels() As String = Split(utlMsg.GetString(426205760, "", "", ""), ",")
        With flxMain
            .agxInitializeGrid()
            .agxSetKeyActionEnterOff()
            .agxSetKeyActionTabOff()
            .agxSetFixedRows(1)
            .agxSetRowCount(0)
            .agxExtendLastCol = True
            ' The ID column is read-only with no header and is read by GetSelectedEmployees; the
            ' next column holds the selection checkboxes.
            .agxAddCol(agxFlexGrid.meStyle.iStringReadOnly, "", 10, False)
            .agxAddCol(agxFlexGrid.meStyle.iString, "", 18, True)
            .agxAddCol(agxFlexGrid.meStyle.iString, _strColLabels(menmCols.intNumber), 65, True)
            .agxAddCol(agxFlexGrid.meStyle.iStringReadOnly, _strColLabels(menmCols.intName), 250, True)
            .agxAddCol(agxFlexGrid.meStyle.iStringReadOnly, _strColLabels(menmCols.intStatus), 75, True)
            .agxAddCol(agxFlexGrid.meStyle.iStringReadOnly, _strColLabels(menmCols.intTag), 50, True)
        End With
    End Sub

    Private Sub FillGrid()
        Dim _intRow As Integer
        With flxMain

            ' Redraw is suspended while rows are rebuilt, and the rows are cleared first so that
            ' reloading after a year change replaces the list rather than adding to it.
            .agxRedrawOff()

            .agxClearRows()

            ' The year is passed as text together with the "QC" argument. Every row starts
            ' checked, so all listed employees are included unless the user unchecks them.
            For Each _Item As clsGXEmployees In mgrGXEmployees.GetArrayListByYearTaxTableWithPostedCheques(cboYear.AEValue.ToString, "QC")
                _intRow = .agxAddRow
                .Item(_intRow, menmCols.intID) = _Item.EmployeeID
                .Item(_intRow, menmCols.intTag) = _Item.Tag
                .Item(_intRow, menmCols.intNumber) = _Item.EmployeeNumber
                .Item(_intRow, menmCols.intName) = _Item.LastName & ", " & _Item.FirstName
                .Item(_intRow, menmCols.intStatus) = mgrGXStatic.StText(mgrGXStatic.genmSStatic.EmployeeStatus, _Item.Status)
                .SetCellCheck(_intRow, menmCols.intSelected, C1.Win.C1FlexGrid.CheckEnum.Checked)
                _intRow += 1
            Next

            ' The number cell of the first row is selected only when at least one row exists.
            If .agxRowCount > 0 Then
                .agxSelect(0, menmCols.intNumber)
            End If


            .agxRedrawOn()
        End With
    End Sub

#End Region

#Region "Validation"

    ''' <summary>
    ''' The transmitter, XML number and file number fields follow the XML checkbox, and the Section
    ''' 5 amount follows the summary checkbox; the slip checkbox enables none of these fields.
    ''' </summary>
    Private Sub Enable()
        If chkCreateXML.Checked Then
            txtTransmitterNumber.Enabled = True
            txtCurrentRL1NumberXML.Enabled = True
            txtCurrentFileNumber.Enabled = True
        Else
            txtTransmitterNumber.Enabled = False
            txtCurrentRL1NumberXML.Enabled = False
            txtCurrentFileNumber.Enabled = False
        End If

        If chkRL1Summary.Checked Then
            txtSection5Renumeration.Enabled = True
        Else
            txtSection5Renumeration.Enabled = False
        End If

    End Sub

#End Region

    ''' <summary>
    ''' Returns, as strings, the hidden IDs of the checked rows in grid order, or an empty list when
    ''' none are checked.
    ''' </summary>
    Private Function GetSelectedEmployees() As List(Of String)
        Dim _strResults As New List(Of String)

        For _intRow As Integer = flxMain.agxFirstRow To flxMain.agxLastRow
            If flxMain.agxGetCellCheck(_intRow, menmCols.intSelected) = C1.Win.C1FlexGrid.CheckEnum.Checked Then
                _strResults.Add(flxMain.Item(_intRow, menmCols.intID).ToString)
            End If
        Next

        Return _strResults
    End Function

    Public Function Save() As Boolean
        ' Commits the pending edit in the focused input so that MapToObject reads its final value;
        ' if the commit fails, the save is abandoned.
        If TypeOf ActiveControl Is IAEInputControl Then
            If Not DirectCast(ActiveControl, IAEInputControl).agxCommitChange() Then
                Return False
            End If
        End If

        MapToObject()
        ' On failure, glbError.ErrorField identifies the bad field, which SetErrorFocus uses.
        If Not mmgrRL1.Save(Nothing) Then
            SetErrorFocus()
            Return False
        End If

        mobjDirtyHelper.IsDirty = False
        Return True
    End Function

    ''' <summary>
    ''' Switches to the info tab and focuses the input whose error field number matches. For
    ''' example, 655 focuses the telephone number; an unmatched number only switches the tab.
    ''' Exceptions here are caught and ignored.
    ''' </summary>
    Private Sub SetErrorFocus()
        Try
            'Select tab with error
            tabMain.SelectedTab = tbpInfo

            Select Case glbError.ErrorField
                Case 654
                    txtContactAreaCode.Focus()
                Case 657
                    txtContactEmailAddress.Focus()
                Case 656
                    txtContactExtensionNumber.Focus()
                Case 653
                    txtContactName.Focus()
                Case 655
                    txtContactTelephoneNumber.Focus()
                Case 659
                    txtCurrentRL1NumberXML.Focus()
                Case 660
                    txtCurrentFileNumber.Focus()
                Case 652
                    txtTransmitterNumber.Focus()
            End Select
        Catch
        End Try
    End Sub

    ''' <summary>
    ''' Passed to TryGenerate as a callback. It starts in the last opened directory and returns
    ''' Nothing if the user cancels.
    ''' </summary>
    Private Function GetXMLFolderPath() As String
        Using _dlg As New FolderBrowserDialog
            _dlg.SelectedPath = utlGXDatabase.GetLastOpenDirectory
            _dlg.Description = utlMsg.GetString(1386218301, "", "", "")
            If _dlg.ShowDialog() <> DialogResult.OK Then
                Return Nothing
            End If
            Return _dlg.SelectedPath
        End Using
    End Function

    ''' <summary>
    ''' The checks run in order, and each stops generation before anything is saved. First, at least
    ''' one employee must be checked; if not, the employees tab is shown. Next, at least one output
    ''' must be chosen unless automation is on. Then, when XML is requested, the XML number must
    ''' have eight characters, so "1234567" fails. Only after the settings are saved does
    ''' TryGenerate run.
    ''' </summary>
    Private Function GenerateReport() As Boolean
        Dim _lstEmployees As List(Of String) = GetSelectedEmployees()
        If _lstEmployees.Count = 0 Then
            glbError.SetError(-833608184, "", "", "")
            tabMain.SelectedTab = tbpEmployees
            Return False
        End If

        'check if something is selected
        If chkCreateXML.Checked = False And chkRL1Slip.Checked = False And
           chkRL1Summary.Checked = False And glbSettings.Automation = False Then
            glbError.SetError(-9501905, "", "", "")
            Return False
        End If

        'check if xml file number has 8 characters
        If chkCreateXML.Checked = True And txtCurrentRL1NumberXML.TextLength < 8 Then
            glbError.SetError(533140175, "", "", "")
            Return False
        End If

        'Save values
        If Not Save() Then
            Return False
        End If

        'create report
        Dim _blnActiveReportDone As Boolean
        Dim _rpt As GrapeCity.ActiveReports.Document.SectionDocument
        ' Original maps to "R" and Amended to "A"; anything else, which means Cancelled, maps to
        ' "D".
        Dim _type = If(optRL1Original.Checked, "R", If(optRL1Amended.Checked, "A", "D"))
        With mmgrRL1
            ' TryGenerate returns a pair: a success flag and the report document.
            Dim _result = .TryGenerate(_lstEmployees, cboYear.AEValue, _type, chkRL1Slip.Checked, chkRL1Summary.Checked, chkCreateXML.Checked, AddressOf GetXMLFolderPath, mblnTestMode)
            _blnActiveReportDone = _result.Item1
            _rpt = _result.Item2
        End With

        If _blnActiveReportDone = False Then
            ' Focus moves only when an error field was recorded; -1 means no particular field.
            If glbError.ErrorField <> -1 Then
                SetErrorFocus()
            End If
            Return False
        End If

        'show report if slips or summary is selected
        If chkRL1Slip.Checked Or chkRL1Summary.Checked Then
            mfrmReportViewer.SetActiveReportDocument(_rpt, utlMsg.GetString(-121390088, "", "", ""))
        End If

        ' Puts the file and XML numbers from the settings object back on the form after a
        ' successful generation.
        txtCurrentFileNumber.agxValue = mobjRL1Settings.CurrentFileNumber
        txtCurrentRL1NumberXML.agxValue = mobjRL1Settings.CurrentRL1NumberXML

        Return True
    End Function

    Private Sub chkRL1Slip_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkRL1Slip.CheckedChanged
        Enable()
    End Sub

    Private Sub chkRL1Summary_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkRL1Summary.CheckedChanged
        Enable()
    End Sub

    Private Sub chkCreateXML_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkCreateXML.CheckedChanged
        Enable()
    End Sub

    Private Sub lnkCRAFileTransfer_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs) Handles lnkCRAFileTransfer.LinkClicked
        Call utlForm.ShowHelp(mgrGXStatic.genmCeresLinks.PayrollRL1)
    End Sub

    ''' <summary>
    ''' Handles both the area code and the telephone number. When the text, with underscore
    ''' placeholders (Chr(95)) removed and trimmed, is as long as the edit mask, focus moves to the
    ''' next control. For example, with a three-character mask, "12_" gives length 2 and focus
    ''' stays. The ActiveControl check keeps values set in code, as in MapToForm, from moving focus.
    ''' </summary>
    Private Sub txtContactAreaCode_TextChanged(sender As Object, e As EventArgs) Handles txtContactTelephoneNumber.TextChanged, txtContactAreaCode.TextChanged
        Dim _ctl As C1.Win.C1Input.C1TextBox

        _ctl = DirectCast(sender, C1.Win.C1Input.C1TextBox)

        If _ctl Is ActiveControl And _ctl.Text.Replace(Chr(95), "").Trim().Length = _ctl.EditMask.Length Then
            SelectNextControl(_ctl, True, True, True, True)
        End If
    End Sub

    ''' <summary>
    ''' Reloading for the new year rebuilds every row checked, so earlier unchecked rows are lost.
    ''' </summary>
    Private Sub cboYear_AEModified(sender As Object, e As EventArgs) Handles cboYear.AEModified
        FillGrid()
    End Sub

    ''' <summary>
    ''' Opens the pensionable income dialog in RL1 mode for the checked employees and the selected
    ''' year. An Abort result shows the recorded error, and an empty selection reports the same
    ''' error that GenerateReport uses.
    ''' </summary>
    Private Sub btnPensionableIncome_Click(sender As Object, e As EventArgs) Handles btnPensionableIncome.Click
        Dim _lstEmployees As List(Of String) = GetSelectedEmployees()

        If _lstEmployees.Count > 0 Then
            Using _frmPensionableIncome As New frmPensionableIncome
                _frmPensionableIncome.EmployeeIds = _lstEmployees
                _frmPensionableIncome.TaxYear = cboYear.AEValue
                _frmPensionableIncome.Mode = mgrGXStatic.genmPensionableIncomeMode.RL1
                If _frmPensionableIncome.ShowDialog() = DialogResult.Abort Then
                    glbError.ShowError()
                End If
            End Using
        Else
            glbError.SetError(-833608184, "", "", "")
            glbError.ShowError()
        End If
    End Sub

    Private Sub SetMasks()
        ' Gives the Section 5 amount field a currency format.
        utlForm.FormatC1Currency(txtSection5Renumeration)
    End Sub

End Class

''' <summary>
''' Runs a dialog that collects T4 filing options, contact and representative details and a set of
''' employees, then checks them, saves the settings and produces slips, summaries and an optional
''' XML export. InitializeReport builds the form in a fixed order: captions, control types, combos,
''' grid columns and rows, and then the settings, which are loaded into mobjT4Info and copied to the
''' controls. Generate passes through GenerateReport, which gathers the checked grid rows and runs a
''' chain of checks that each stop with an error set. It may open a box-entry dialog, calls Save
''' (MapToObject, then persistence) and then hands off to mgrGXT4 to generate, export and display
''' the report. mobjT4Info is the shared settings object, read by MapToForm and written by
''' MapToObject; changing the year refills the grid, and checkbox changes re-run Enable.
''' </summary>
Friend Class frmT4RptDlg
    Inherits agxReportForm

    ''' <summary>
    ''' Column indexes of flxMain. The order must match the order of the agxAddCol calls in
    ''' FormatGrid. intNumber, intName, intStatus and intTag also index the comma-separated header
    ''' caption list.
    ''' </summary>
    Private Enum menmCols As Integer
        intID
        intSelected
        intNumber
        intName
        intStatus
        intTag
    End Enum
    ''' <summary>
    ''' Field codes for SetErrorFocus. Their values 0 to 3 follow declaration order, so the literals
    ''' 0, 1, 2 and 3 passed in GenerateReport mean these members.
    ''' </summary>
    Private Enum menmFields As Integer
        intT4FiledByRepresentative
        intT4RepresentativeID
        intT4RepresentativeBN
        intT4RepresentativeBN15
    End Enum
    Private mobjT4Info As clsGXT4Settings
    ''' <summary>
    ''' Tracks edits on the info tab once CreateEvents has hooked its controls. InitializeReport and
    ''' a successful Save reset it.
    ''' </summary>
    Private mobjDirtyHelper As New DirtyHelperNew
    Public ReadOnly Property IsDirty As Boolean
        Get
            Return mobjDirtyHelper.IsDirty
        End Get
    End Property


    ''' <summary>
    ''' Returns False, with the exception recorded in glbError, if any setup step throws.
    ''' </summary>
    Public Overrides Function InitializeReport() As Boolean
        Try
            ' Events are hooked before the loading steps, so values assigned during setup can mark
            ' the form dirty. The flag is cleared after every step has finished.
            mobjDirtyHelper.CreateEvents(Me.tbpInfo)

            utlForm.GetPositionSize(Me)
            utlForm.SetTabOnEnter(Me)

            Call SetGUIStrings()
            Call SetControls()
            ' The language list must be filled before MapToForm assigns the combo's value.
            Call LoadCombos()
            ' Columns must exist before FillGrid adds rows. FillGrid also reads cboYear, which
            ' SetControls prepares.
            Call FormatGrid()
            Call FillGrid()
            Call GetData()
            Call MapToForm()
            ' Applies enable states from the checkbox defaults set in SetControls.
            Call Enable()

            mobjDirtyHelper.IsDirty = False

        Catch loopException As Exception
            glbError.SetError(loopException, -1, "", "", "")
            Return False
        End Try

        Return True
    End Function

    ''' <summary>
    ''' Highlighting is tied to the Select All button and the selection column, and is switched on
    ''' once the form is shown.
    ''' </summary>
    Private Sub frmT4RptDlg_Shown(sender As Object, e As EventArgs) Handles MyBase.Shown
        Me.flxMain.agxTurnOnHighlighting(Me.btnSelectAll, menmCols.intSelected)
    End Sub

    ''' <summary>
    ''' Shows the paper-limit tip before every generation attempt. The result is whatever
    ''' GenerateReport returns.
    ''' </summary>
    Public Overrides Function Generate() As Boolean
        mgrGXTip.Show(utlMsgBase.Tips.TipT4PaperLimit, "")
        Generate = Me.GenerateReport
    End Function
    ''' <summary>
    ''' Each caption is fetched from the message table by its numeric ID.
    ''' </summary>
    Private Sub SetGUIStrings()
        Me.grpT4Type.Text = utlMsg.GetString(1091773811, "", "", "")
        Me.optT4Cancelled.Text = utlMsg.GetString(1015542896, "", "", "")
        Me.optT4Amended.Text = utlMsg.GetString(-465353953, "", "", "")
        Me.optT4Original.Text = utlMsg.GetString(1864550878, "", "", "")
        Me.grpOptions.Text = utlMsg.GetString(984367999, "", "", "")
        Me.chkT4Slip.Text = utlMsg.GetString(-1782378486, "", "", "")
        Me.chkT4SlipBack.Text = utlMsg.GetString(-786367969, "", "", "")
        Me.chkT4Summary.Text = utlMsg.GetString(-1762143116, "", "", "")
        Me.chkT4SummaryBack.Text = utlMsg.GetString(-1865391515, "", "", "")
        Me.chkT4SlipBox54.Text = utlMsg.GetString(659877612, "", "", "")
        Me.chkCreateXML.Text = utlMsg.GetString(-2066134541, "", "", "")
        Me.grpYear.Text = utlMsg.GetString(-185337034, "", "", "")
        Me.lblYear.Text = utlMsg.GetString(-1482684461, "", "", "")
        Me.lblEmployeeHeader.Text = utlMsg.GetString(998632425, "", "", "")
        Me.btnSelectAll.Text = utlMsg.GetString(-2034521829, "", "", "")
        Me.lblContactEmailAddress.Text = utlMsg.GetString(1095371946, "", "", "")
        Me.lblContactExtensionNumber.Text = utlMsg.GetString(-1665939035, "", "", "")
        Me.lblContactName.Text = utlMsg.GetString(338615103, "", "", "")
        Me.lblContactPhoneNumber.Text = utlMsg.GetString(-2016424497, "", "", "")
        Me.lblLanguageOfCommunication.Text = utlMsg.GetString(183086123, "", "", "")
        Me.lblProprietor1SIN.Text = utlMsg.GetString(-682763819, "", "", "")
        Me.lblProprietor2SIN.Text = utlMsg.GetString(-682763818, "", "", "")
        Me.lblSubmissionReferenceID.Text = utlMsg.GetString(1279564862, "", "", "")
        Me.grpContact.Text = utlMsg.GetString(-836723317, "", "", "")
        Me.grpT4Summary.Text = utlMsg.GetString(-651683553, "", "", "")
        Me.grpRepresentativeFiling.Text = utlMsg.GetString(-460546581, "", "", "")
        Me.chkFiledByRepresentative.Text = utlMsg.GetString(-633385790, "", "", "")
        Me.lblRepresentativeID.Text = utlMsg.GetString(543626190, "", "", "")
        Me.lblRepresentativeBN.Text = utlMsg.GetString(590680347, "", "", "")
        Me.lblRepresentativeBN15.Text = utlMsg.GetString(34037619, "", "", "")
        Me.tbpEmployees.Text = utlMsg.GetString(-1766102240, "", "", "")
        Me.tbpInfo.Text = utlMsg.GetString(-1977083849, "", "", "")
        Me.lnkCRAFileTransfer.Text = utlMsg.GetString(300176068, "", "", "")
        Me.btnPensionableIncome.Text = utlMsg.GetString(-1768929945, "", "", "")
    End Sub
    ''' <summary>
    ''' Defaults are an original return, with slip and summary checked and XML export off.
    ''' </summary>
    Private Sub SetControls()
        Me.optT4Original.Checked = True

        Me.txtSubmissionReferenceID.agxSetType(agxTextBoxSpecial.menmSpecialTypes.T4SubmissionReferenceIdentification)

        Me.txtContactName.agxMaxLength = 22
        Me.txtContactAreaCode.agxSetType(agxTextBoxSpecial.menmSpecialTypes.AreaCode)
        Me.txtContactTelephoneNumber.agxSetType(agxTextBoxSpecial.menmSpecialTypes.T4TelephoneNumber)
        Me.txtContactExtensionNumber.agxSetType(agxTextBoxSpecial.menmSpecialTypes.T4ExtensionNumber)
        Me.txtContactEmailAddress.agxMaxLength = 60

        Me.txtProprietor1SIN.agxSetType(agxTextBoxSpecial.menmSpecialTypes.SIN)
        Me.txtProprietor2SIN.agxSetType(agxTextBoxSpecial.menmSpecialTypes.SIN)

        Me.txtRepresentativeID.agxSetType(agxTextBoxSpecial.menmSpecialTypes.T4TransmitterRepID)
        Me.txtRepresentativeBN.agxSetType(agxTextBoxSpecial.menmSpecialTypes.T4TransmitterRepBN)
        Me.txtRepresentativeBN15.agxMaxLength = 15

        Me.chkT4Slip.Checked = True
        Me.chkT4Summary.Checked = True
        Me.chkCreateXML.Checked = False
        ' The year list holds the payroll years. It preselects the calendar year in which the
        ' current fiscal year ends.
        Me.cboYear.AESetup(mgrGXFiscalYears.GetPayrollYearsAsListItems(), mgrGXBusinessInformation.Settings.GetCurrentFiscalYear.FiscalYearEnd.Year)

    End Sub
    Private Sub LoadCombos()
        cboLanguageOfCommunication.AESetup(mgrGXStatic.StSList(mgrGXStatic.genmSStatic.Language))
    End Sub
    ''' <summary>
    ''' Must run before MapToForm or MapToObject, because both read mobjT4Info and it is Nothing
    ''' until this assignment.
    ''' </summary>
    Private Sub GetData()


        mobjT4Info = mgrGXT4.Settings()
    End Sub
    ''' <summary>
    ''' Copies nine stored fields only. The representative fields and the output options are neither
    ''' loaded from the settings nor saved to them.
    ''' </summary>
    Private Sub MapToForm()


        Me.txtSubmissionReferenceID.agxValue = Me.mobjT4Info.SubmissionReferenceID
        Me.cboLanguageOfCommunication.AEValue = Me.mobjT4Info.LanguageOfCommunication
        Me.txtContactName.agxText = Me.mobjT4Info.ContactName
        Me.txtContactAreaCode.agxValue = Me.mobjT4Info.ContactAreaCode
        Me.txtContactTelephoneNumber.agxValue = Me.mobjT4Info.ContactTelephoneNumber
        Me.txtContactExtensionNumber.agxValue = Me.mobjT4Info.ContactExtensionNumber
        Me.txtContactEmailAddress.agxText = Me.mobjT4Info.ContactEmailAddress
        Me.txtProprietor1SIN.agxValue = Me.mobjT4Info.Proprietor1SIN
        Me.txtProprietor2SIN.agxValue = Me.mobjT4Info.Proprietor2SIN
    End Sub
    ''' <summary>
    ''' Exact reverse of MapToForm over the same nine fields. Save calls it before persisting.
    ''' </summary>
    Private Sub MapToObject()


        Me.mobjT4Info.SubmissionReferenceID = Me.txtSubmissionReferenceID.agxValue
        Me.mobjT4Info.LanguageOfCommunication = Me.cboLanguageOfCommunication.AEValue
        Me.mobjT4Info.ContactName = Me.txtContactName.agxText
        Me.mobjT4Info.ContactAreaCode = Me.txtContactAreaCode.agxValue
        Me.mobjT4Info.ContactTelephoneNumber = Me.txtContactTelephoneNumber.agxValue
        Me.mobjT4Info.ContactExtensionNumber = Me.txtContactExtensionNumber.agxValue
        Me.mobjT4Info.ContactEmailAddress = Me.txtContactEmailAddress.agxText
        Me.mobjT4Info.Proprietor1SIN = Me.txtProprietor1SIN.agxValue
        Me.mobjT4Info.Proprietor2SIN = Me.txtProprietor2SIN.agxValue
    End Sub
    Private Sub FormatGrid()
        ' Header captions come from one comma-separated string indexed by menmCols. It needs at
        ' least six entries, because index 5 (intTag) is read.
        Dim astrColumns() As String = Split(utlMsg.GetString(988601359, "", "", ""), ",")

        With Me.flxMain
            .agxInitializeGrid()
            .agxSetKeyActionEnterOff()
            .agxSetKeyActionTabOff()
            .agxSetFixedRows(1)
            ' One fixed header row and no data rows until FillGrid runs.
            .agxSetRowCount(0)
            .agxExtendLastCol = True

            ' The ID column is added with False as the last argument, unlike the other five. The
            ' checkbox column gets an empty caption.
            .agxAddCol(agxFlexGrid.meStyle.iStringReadOnly, String.Empty, 10, False)
            .agxAddCol(agxFlexGrid.meStyle.iString, String.Empty, 18, True)
            .agxAddCol(agxFlexGrid.meStyle.iString, astrColumns(menmCols.intNumber), 65, True)
            .agxAddCol(agxFlexGrid.meStyle.iStringReadOnly, astrColumns(menmCols.intName), 250, True)
            .agxAddCol(agxFlexGrid.meStyle.iStringReadOnly, astrColumns(menmCols.intStatus), 75, True)
            .agxAddCol(agxFlexGrid.meStyle.iStringReadOnly, astrColumns(menmCols.intTag), 50, True)

        End With
    End Sub
    ''' <summary>
    ''' Rebuilds the rows for the year in cboYear. Every row starts unchecked, so changing the year
    ''' discards the earlier selection.
    ''' </summary>
    Private Sub FillGrid()
        Dim intRow As Integer
        With Me.flxMain
            ' Redraw is suspended while rows are cleared and added, and restored at the end.
            .agxRedrawOff()
            .agxClearRows()

            For Each objEmployee As clsGXEmployees In mgrGXEmployees.GetArrayListByYearTaxTableWithPostedCheques(Me.cboYear.AEValue.ToString, "")
                intRow = .agxAddRow
                .Item(intRow, menmCols.intID) = objEmployee.EmployeeID
                .Item(intRow, menmCols.intTag) = objEmployee.Tag
                .Item(intRow, menmCols.intNumber) = objEmployee.EmployeeNumber
                ' Shown as "LastName, FirstName".
                .Item(intRow, menmCols.intName) = objEmployee.LastName & ", " & objEmployee.FirstName
                .Item(intRow, menmCols.intStatus) = mgrGXStatic.StText(mgrGXStatic.genmSStatic.EmployeeStatus, objEmployee.Status)
                .agxSetCellCheck(intRow, menmCols.intSelected, C1.Win.C1FlexGrid.CheckEnum.Unchecked)

                intRow = intRow + 1
            Next

            ' Selects the number cell only when rows exist, so a year with no employees selects
            ' nothing.
            If .agxRowCount > 0 Then
                .agxSelect(0, menmCols.intNumber, False)
            End If
            .agxRedrawOn()
        End With
    End Sub
    ''' <summary>
    ''' Submission ID and language are enabled only for XML export. The three representative fields
    ''' are enabled only when filing by representative. The Box 54 option follows the slip checkbox.
    ''' Disabled fields keep their values.
    ''' </summary>
    Private Sub Enable()
        Me.chkT4SlipBox54.Enabled = Me.chkT4Slip.Checked
        If Me.chkCreateXML.Checked Then
            Me.txtSubmissionReferenceID.Enabled = True
            Me.cboLanguageOfCommunication.Enabled = True
        Else
            Me.txtSubmissionReferenceID.Enabled = False
            Me.cboLanguageOfCommunication.Enabled = False
        End If

        If Me.chkFiledByRepresentative.Checked Then
            Me.txtRepresentativeID.Enabled = True
            Me.txtRepresentativeBN.Enabled = True
            Me.txtRepresentativeBN15.Enabled = True
        Else
            Me.txtRepresentativeID.Enabled = False
            Me.txtRepresentativeBN.Enabled = False
            Me.txtRepresentativeBN15.Enabled = False
        End If
    End Sub
    ''' <summary>
    ''' Returns the ID text of each checked row, in grid order. The list is empty when nothing is
    ''' checked.
    ''' </summary>
    Private Function GetSelectedEmployees() As List(Of String)
        Dim arlSelectedEmployees As New List(Of String)

        For intCurrentRow As Integer = Me.flxMain.agxFirstRow To Me.flxMain.agxLastRow
            If Me.flxMain.agxGetCellCheck(intCurrentRow, menmCols.intSelected) = C1.Win.C1FlexGrid.CheckEnum.Checked Then
                arlSelectedEmployees.Add(Me.flxMain.Item(intCurrentRow, menmCols.intID).ToString)
            End If
        Next

        Return arlSelectedEmployees
    End Function

    ''' <summary>
    ''' First commits any pending edit in the focused input control, so a value still being typed is
    ''' included. A failed commit aborts before anything is copied.
    ''' </summary>
    Public Function Save() As Boolean
        If TypeOf Me.ActiveControl Is IAEInputControl Then
            If Not CType(Me.ActiveControl, IAEInputControl).agxCommitChange Then
                Return False
            End If
        End If

        MapToObject()

        ' On a persistence failure, focus moves to the field reported by glbError.ErrorField, and
        ' the form stays dirty.
        If Not mgrGXT4.InsertUpdateT4Info(mobjT4Info) Then
            SetErrorFocus()
            Return False
        End If

        Me.mobjDirtyHelper.IsDirty = False

        Return True
    End Function

    ''' <summary>
    ''' Switches to the info tab, focuses the field named by intCustomField, and then focuses the
    ''' field matching glbError.ErrorField. When both apply, the second focus call wins.
    ''' </summary>
    Private Sub SetErrorFocus(Optional intCustomField As Integer? = Nothing)
        Try

            Me.tabMain.SelectedTab = Me.tbpInfo

            If intCustomField.HasValue Then
                Select Case intCustomField.Value
                    Case menmFields.intT4FiledByRepresentative
                        Me.chkFiledByRepresentative.Focus()
                    Case menmFields.intT4RepresentativeID
                        Me.txtRepresentativeID.Focus()
                    Case menmFields.intT4RepresentativeBN
                        Me.txtRepresentativeBN.Focus()
                    Case menmFields.intT4RepresentativeBN15
                        Me.txtRepresentativeBN15.Focus()
                End Select
            End If

            'Focus on control in error
            Select Case glbError.ErrorField
                ' Codes 699 and 701 to 708 each map to one of the fields copied by MapToObject.
                ' Any other code leaves focus where the first step put it.
                Case 703
                    Me.txtContactAreaCode.Focus()
                Case 706
                    Me.txtContactEmailAddress.Focus()
                Case 705
                    Me.txtContactExtensionNumber.Focus()
                Case 702
                    Me.txtContactName.Focus()
                Case 704
                    Me.txtContactTelephoneNumber.Focus()
                Case 701
                    Me.cboLanguageOfCommunication.Focus()
                Case 707
                    Me.txtProprietor1SIN.Focus()
                Case 708
                    Me.txtProprietor2SIN.Focus()
                Case 699
                    Me.txtSubmissionReferenceID.Focus()
            End Select
        Catch

        End Try
    End Sub

    ''' <summary>
    ''' Checks run in order, and the first failure returns False with an error set: no employees, no
    ''' output chosen, representative fields, box dialog, save, CanGenerateT4, generation, and zero
    ''' slips. Settings are saved before CanGenerateT4 runs, so a later failure still leaves them
    ''' stored.
    ''' </summary>
    Private Function GenerateReport() As Boolean
        Dim intYear As Integer
        Dim strT4Type As String
        Dim blnIncludeBox54 As Boolean
        Dim arlSelectedEmployees As List(Of String)

        arlSelectedEmployees = GetSelectedEmployees()
        ' Switches to the employees tab so the user can tick rows.
        If arlSelectedEmployees.Count = 0 Then
            glbError.SetError(-1696707175, "", "", "")
            Me.tabMain.SelectedTab = Me.tbpEmployees
            Return False
        End If

        ' At least one of the five outputs must be chosen.
        If Me.chkCreateXML.Checked = False And Me.chkT4Slip.Checked = False And Me.chkT4SlipBack.Checked = False And Me.chkT4Summary.Checked = False And Me.chkT4SummaryBack.Checked = False Then
            glbError.SetError(-9501905, "", "", "")
            Return False
        End If

        If Me.chkFiledByRepresentative.AEValue = True Then
            ' All three representative fields blank: code 0 puts focus on the
            ' filed-by-representative checkbox.
            If Me.txtRepresentativeID.TextLength = 0 And Me.txtRepresentativeBN.TextLength = 0 And Me.txtRepresentativeBN15.TextLength = 0 Then
                glbError.SetError(-585078067, "", "", "")
                SetErrorFocus(0)
                Return False
            Else
                ' BN and BN15 cannot both be filled. An ID, when given, must be exactly 7
                ' characters and a BN exactly 9. For example, a 6-character ID fails, while a
                ' blank ID passes.
                If Me.txtRepresentativeBN.TextLength <> 0 And Me.txtRepresentativeBN15.TextLength <> 0 Then
                    glbError.SetError(633277007, "", "", "")
                    SetErrorFocus(0)
                    Return False
                ElseIf Me.txtRepresentativeID.TextLength <> 0 And Me.txtRepresentativeID.TextLength <> 7 Then
                    glbError.SetError(1704227379, "", "", "")
                    SetErrorFocus(1)
                    Return False
                ElseIf Me.txtRepresentativeBN.TextLength <> 0 And Me.txtRepresentativeBN.TextLength <> 9 Then
                    glbError.SetError(185197594, "", "", "")
                    SetErrorFocus(2)
                    Return False
                ElseIf Me.txtRepresentativeBN15.TextLength <> 0 And Not System.Text.RegularExpressions.Regex.IsMatch(txtRepresentativeBN15.agxText, "^\d{9}[A-Za-z]{2}\d{4}$") Then
                    glbError.SetError(2125729452, "", "", "")
                    SetErrorFocus(3)
                    Return False
                End If
            End If
        End If

        ' The box dialog applies only to XML or slip output. It opens only when selected employees
        ' remain unset, and cancelling it stops generation.
        If Me.chkCreateXML.Checked Or Me.chkT4Slip.Checked Then
            Using frmT4Box45 As New frmT4Box45

            If frmT4Box45.GetUnsetEmployeeCount(arlSelectedEmployees) > 0 Then
                ' Shows the error at once, because this return path exits without further
                ' messages.
                If Not frmT4Box45.InitializeForm Then
                    glbError.ShowError()
                    Return False
                End If

                If frmT4Box45.ShowDialog() <> Windows.Forms.DialogResult.OK Then
                    Return False
                End If
            End If
            End Using
        End If

        ' A failed save returns at once. Save has already moved focus to the field in error.
        If Not Save() Then
            Return False
        End If

        intYear = Me.cboYear.AEValue
        blnIncludeBox54 = Me.chkT4SlipBox54.AEValue
        ' Type code O for original and A for amended. If neither is checked, the type is
        ' cancelled, C.
        If Me.optT4Original.Checked Then
            strT4Type = "O"
        ElseIf Me.optT4Amended.Checked Then
            strT4Type = "A"
        Else
            strT4Type = "C"
        End If

        If Not mgrGXT4.CanGenerateT4(arlSelectedEmployees, Me.chkCreateXML.Checked) Then
            ' Focus moves only when the error names a field; -1 means none.
            If glbError.ErrorField <> -1 Then
                SetErrorFocus()
            End If
            Return False
        End If

        If Not mgrGXT4.Generate(arlSelectedEmployees, intYear, strT4Type, blnIncludeBox54) Then
            Return False
        End If

        ' Generation can succeed and still yield no slips. That case reports the same message ID
        ' as choosing no output.
        If mgrGXT4.GetT4SlipCount = 0 Then
            glbError.SetError(-9501905, "", "", "")
            Return False
        End If

        If Me.chkCreateXML.Checked Then
            Using objSFD As New SaveFileDialog
                With objSFD
                    ' Default name is the data file name with ".agex" removed plus ".xml", so
                    ' "Payroll.agex" becomes "Payroll.xml" in the same folder.
                    .FileName = glbConnections.Connection.FileName.Replace(".agex", "") & ".xml"
                    .Filter = "(*.xml) | *.xml"
                    .FilterIndex = 2
                    .InitialDirectory = IO.Path.GetDirectoryName(glbConnections.Connection.FileName)
                    .RestoreDirectory = True
                    .Title = utlMsg.GetString(1386218301, "", "", "")
                    .ValidateNames = True

                    ' Cancelling returns False and shows no report, even though the slips were
                    ' generated and the settings saved.
                    If .ShowDialog <> DialogResult.OK Then
                        Return False
                    End If

                    ' Representative values are passed together with the checkbox state, even when
                    ' the box is unchecked.
                    If Not mgrGXT4.DoExport(.FileName, arlSelectedEmployees, intYear, strT4Type, Me.chkFiledByRepresentative.AEValue, Me.txtRepresentativeID.agxValue, Me.txtRepresentativeBN.agxValue, Me.txtRepresentativeBN15.agxText) Then
                        Return False
                    End If
                End With
            End Using
        End If

        ' The viewer receives a report only when a printed output is checked. An XML-only run ends
        ' without one.
        If Me.chkT4Slip.Checked Or Me.chkT4SlipBack.Checked Or Me.chkT4Summary.Checked Or Me.chkT4SummaryBack.Checked Then
            mfrmReportViewer.SetActiveReportDocument(mgrGXT4.GetReport(Me.chkT4Slip.Checked, Me.chkT4SlipBack.Checked, Me.chkT4Summary.Checked, Me.chkT4SummaryBack.Checked), utlMsg.GetString(1277458579, "", "", ""))
        End If

        ' In automation mode the generated export is also copied into the two automation grids.
        If glbSettings.Automation = True Then
            mgrGXT4.GetExport(Me.flxAutomationT4, Me.flxAutomationT4Summary)
        End If

        Return True
    End Function
    ''' <summary>
    ''' Each checkbox handler re-applies Enable so the dependent fields follow the boxes.
    ''' </summary>
    Private Sub chkT4Slip_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkT4Slip.CheckedChanged
        Enable()
    End Sub

    Private Sub chkT4Summary_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkT4Summary.CheckedChanged
        Enable()
    End Sub
    Private Sub chkCreateXML_CheckedChanged(sender As Object, e As EventArgs) Handles chkCreateXML.CheckedChanged
        Enable()
    End Sub
    Private Sub chkFiledByRepresentative_CheckedChanged(sender As Object, e As EventArgs) Handles chkFiledByRepresentative.CheckedChanged
        Enable()
    End Sub
    Private Sub lnkCRAFileTransfer_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles lnkCRAFileTransfer.LinkClicked
        utlForm.ShowHelp(mgrGXStatic.genmCeresLinks.PayrollT4)
    End Sub

    ''' <summary>
    ''' Shared by the area code and telephone boxes. When the focused box's text, without
    ''' underscores and outer spaces, is as long as its edit mask, focus moves on. For example, a
    ''' 3-character mask with "123" typed advances. The active-control test stops values loaded by
    ''' MapToForm from moving focus.
    ''' </summary>
    Private Sub txtContactAreaCode_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtContactAreaCode.TextChanged, txtContactTelephoneNumber.TextChanged
        Dim objControl As C1.Win.C1Input.C1TextBox
        objControl = DirectCast(sender, C1.Win.C1Input.C1TextBox)

        If objControl Is Me.ActiveControl And objControl.Text.Replace("_", "").Trim.Length = objControl.EditMask.Length Then
            Me.SelectNextControl(CType(objControl, System.Windows.Forms.Control), True, True, True, True)
        End If
    End Sub

    ''' <summary>
    ''' Rebuilding the grid for the new year clears every check.
    ''' </summary>
    Private Sub cboYear_AEModified(sender As Object, e As EventArgs) Handles cboYear.AEModified
        FillGrid()
    End Sub

    ''' <summary>
    ''' Opens the pensionable income dialog in T4 mode for the checked employees and the selected
    ''' year. With none checked, the error is shown immediately. An Abort result means the dialog
    ''' recorded an error to display.
    ''' </summary>
    Private Sub btnPensionableIncome_Click(sender As Object, e As EventArgs) Handles btnPensionableIncome.Click
        Dim employees = GetSelectedEmployees()

        If employees.Count <= 0 Then
            glbError.SetError(-1696707175, "", "", "")
            glbError.ShowError()
            Exit Sub
        End If

        Using frmPensionableIncome As New frmPensionableIncome
            frmPensionableIncome.EmployeeIds = employees
            frmPensionableIncome.TaxYear = Me.cboYear.AEValue
            frmPensionableIncome.Mode = mgrGXStatic.genmPensionableIncomeMode.T4

            If frmPensionableIncome.ShowDialog = Windows.Forms.DialogResult.Abort Then
                glbError.ShowError()
            End If
        End Using


    End Sub

End Class

''' <summary>
''' Builds the payroll remittance report dialog. The user picks a remittance type (CRA summary or
''' detail, Quebec summary or detail, a deduction tag, or WCB) and then a period. Each type change
''' recomputes the type and a cache key. It then fills the period combo from two parallel caches, so
''' a type's periods are queried only once. Generate renders paper reports for the chosen period
''' through mfrmReportViewer, and GenerateGrid renders the WCB grid; Style follows the last computed
''' type. GenerateReport and GenerateReportWCB let callers render a given remittance directly,
''' without the dialog's selections.
''' </summary>
Friend Class frmRemittanceRptDlg

#Region "Class-level Variables"

    ' Maintains a cache of remit numbers instead of a dictionary with the 
    ' remit key as dictionary key. This is because with combobox caching
    ' and remit period caching. The same dictionary instance needs to
    ' be saved between combobox switches.
    Private mdicRemittancePeriodsCache As New Dictionary(Of String, Dictionary(Of String, clsGXPayrollRemittances))

    ' Maintains the list of items in the combo (corresponding to the
    ' cached remit periods, so we don't have to keep re-hydrating it.
    ' The key is the same as for mdicRemittancePeriodsCache.
    Private mdicComboCache As New Dictionary(Of String, List(Of GARDENIA.AEListItemString))

    ''' <summary>
    ''' Period lookup for the type currently shown in cboRemittancePeriod; it always points at one
    ''' of the dictionaries held in mdicRemittancePeriodsCache, and Generate and GenerateGrid look
    ''' up the selected combo value in it.
    ''' </summary>
    Private mdicRemittancePeriods As Dictionary(Of String, clsGXPayrollRemittances)
    ''' <summary>
    ''' Read once when the form is constructed; every period and tag query in this form is scoped to
    ''' this fiscal year.
    ''' </summary>
    Private mobjCurrentFiscalYear As clsGXFiscalYears = mgrGXBusinessInformation.Settings.GetCurrentFiscalYear

    ''' <summary>
    ''' Written only by GetRemitType, so it reflects the option button that was checked the last
    ''' time LoadRemitCombo ran.
    ''' </summary>
    Private menmPayrollRemittanceType As mgrGXStatic.genmPayrollRemittanceType

    ''' <summary>
    ''' Holds the document of the last paper report rendered by any of the three paper generators;
    ''' it stays Nothing until one of them gets past its empty-data check.
    ''' </summary>
    Private mdocLastCRADocument As GrapeCity.ActiveReports.Document.SectionDocument
    ''' <summary>
    ''' Stays True until InitializeReport finishes, so the CheckedChanged and TextChanged handlers
    ''' do nothing while SetControls checks optSummary and fills cboTags; the combo is loaded once
    ''' instead of once per event.
    ''' </summary>
    Private mblnLoading As Boolean = True

#End Region

#Region "Properties"

    Public Overrides ReadOnly Property IsReady() As Boolean
        Get
            ' The dialog counts as ready only when the current type has at least one period to
            ' choose.
            Return (cboRemittancePeriod.AECount > 0)
        End Get
    End Property

    Public ReadOnly Property PayrollRemittanceType() As mgrGXStatic.genmPayrollRemittanceType
        Get
            Return menmPayrollRemittanceType
        End Get
    End Property

    ''' ----------------------------------------------------------------------------
    ''' <summary>Indicates whether the report generates onscreen ActiveReports or grid</summary>
    ''' ----------------------------------------------------------------------------
    ''' <value></value>
    ''' ----------------------------------------------------------------------------
    Public Overrides ReadOnly Property Style() As agxReportForm.ReportStyle
        Get
            ' WCB is the only type rendered as a grid (through GenerateGrid); every other type
            ' uses a paper report (through Generate).
            If menmPayrollRemittanceType = mgrGXStatic.genmPayrollRemittanceType.WCB Then
                Style = agxReportForm.ReportStyle.Grid
            Else
                Style = agxReportForm.ReportStyle.Paper
            End If
        End Get
    End Property

#End Region

#Region "Initialization / Termination"

    ''' <summary>
    ''' Lets callers get the section document of the last paper report after calling Generate or
    ''' GenerateReport.
    ''' </summary>
    Public ReadOnly Property GetCRADocument() As GrapeCity.ActiveReports.Document.SectionDocument
        Get
            Return mdocLastCRADocument
        End Get
    End Property

    Public Overrides Function InitializeReport() As Boolean

        Try

            ' Captions are set before SetControls so the option texts are in place when the combos
            ' are first filled.
            SetGUIStrings()
            SetControls()

            ' Cleared only on success; if setup throws, the event handlers stay disabled and False
            ' is returned with the error recorded.
            mblnLoading = False

        Catch ex As Exception
            glbError.SetError(ex)
            Return False
        End Try

        Return True

    End Function

    Private Sub SetGUIStrings()
        optWCB.Text = mgrGXStatic.StText(mgrGXStatic.genmSStatic.WCBName, mgrGXBusinessInformation.Settings.Province)
        grpType.Text = utlMsg.GetString(2087728027) ' Type
        optSummary.Text = utlMsg.GetString(-1025729895) ' CRA (summary)
        optDetail.Text = utlMsg.GetString(-1002168656) ' CRA (detail)
        optQuebecSummary.Text = utlMsg.GetString(-1601721844) ' Quebec (summary)
        optQuebecDetails.Text = utlMsg.GetString(1557121573) ' Quebec (detail)
        optTag.Text = utlMsg.GetString(1597469411) ' Use deduction tag
        lblPeriodEnding.Text = utlMsg.GetString(-729073827) ' Period ending
    End Sub

    Private Sub SetControls()

        ' Checking Summary first makes GetRemitType return CRA, so the first LoadRemitCombo call
        ' loads CRA periods without needing a tag value.
        optSummary.Checked = True
        cboTags.Visible = False

        LoadRemitCombo()

        ' The tags combo is filled after the period combo; until then the tag option cannot
        ' produce a key. If no tags exist, the tag option is disabled so the Custom type cannot be
        ' chosen.
        cboTags.AESetup(GetDeductionTagsAsListItems, True)

        If cboTags.AECount = 0 Then
            optTag.Enabled = False
        End If
    End Sub

#End Region

#Region "Report Generation"

    Private Function GetRemitType() As mgrGXStatic.genmPayrollRemittanceType
        ' Select Case True takes the first checked option in the order listed. Detail and summary
        ' variants map to the same type because they share periods and differ only in how the
        ' report is rendered. If no option is checked, the function returns the enum's default
        ' value.
        Select Case True
            Case optDetail.Checked
                GetRemitType = mgrGXStatic.genmPayrollRemittanceType.CRA
            Case optSummary.Checked
                GetRemitType = mgrGXStatic.genmPayrollRemittanceType.CRA
            Case optQuebecDetails.Checked
                GetRemitType = mgrGXStatic.genmPayrollRemittanceType.Quebec
            Case optQuebecSummary.Checked
                GetRemitType = mgrGXStatic.genmPayrollRemittanceType.Quebec
            Case optTag.Checked
                GetRemitType = mgrGXStatic.genmPayrollRemittanceType.Custom
            Case optWCB.Checked
                GetRemitType = mgrGXStatic.genmPayrollRemittanceType.WCB
        End Select
        ' Side effect: LoadRemitCombo, Style and PayrollRemittanceType all read the type from this
        ' field rather than from the return value.
        menmPayrollRemittanceType = GetRemitType
    End Function

    Private Sub LoadRemitCombo()
        Dim strNewCacheKey As String

        System.Windows.Forms.Cursor.Current = Cursors.WaitCursor

        strNewCacheKey = String.Empty
        ' Called for its side effect of refreshing menmPayrollRemittanceType from the option
        ' buttons.
        GetRemitType()

        If menmPayrollRemittanceType = mgrGXStatic.genmPayrollRemittanceType.Custom Then
            ' Custom periods depend on the chosen tag, so the tag is part of the key. For example,
            ' a tag "Union" gives "Custom,Union", while CRA detail and CRA summary both give "CRA"
            ' and share one cache entry.
            strNewCacheKey = $"{menmPayrollRemittanceType},{cboTags.AEValue}"
        Else
            strNewCacheKey = $"{menmPayrollRemittanceType}"
        End If

        ' Both caches are added under the same key in the Else branch, so a hit here guarantees
        ' mdicComboCache also holds the list used below.
        If mdicRemittancePeriodsCache.ContainsKey(strNewCacheKey) Then
            mdicRemittancePeriods = mdicRemittancePeriodsCache.Item(strNewCacheKey)
        Else
            ' The empty list is added first, and the dictionary's Item property is then passed
            ' ByRef. The loader replaces the list, and VB copies the new list back into
            ' mdicComboCache when the call returns, so the cache ends up holding the filled list.
            mdicComboCache.Add(strNewCacheKey, New List(Of GARDENIA.AEListItemString))
            ' The branch is chosen by the option buttons rather than by the computed type, but the
            ' two agree because both were read in the same call.
            If optWCB.Checked Then
                mdicRemittancePeriods = LoadRemittancePeriodWCB(mdicComboCache.Item(strNewCacheKey))
            ElseIf optTag.Checked Then
                mdicRemittancePeriods = LoadRemittancePeriod(mdicComboCache.Item(strNewCacheKey), menmPayrollRemittanceType, cboTags.AEValue)
            Else
                mdicRemittancePeriods = LoadRemittancePeriod(mdicComboCache.Item(strNewCacheKey), menmPayrollRemittanceType)
            End If

            mdicRemittancePeriodsCache.Add(strNewCacheKey, mdicRemittancePeriods)
        End If
        ' Runs on cache hits and misses alike, so switching back to a previously seen type only
        ' rebinds the cached list.
        cboRemittancePeriod.AESetup(mdicComboCache.Item(strNewCacheKey), True)
        RefreshState()

        System.Windows.Forms.Cursor.Current = Cursors.Default
    End Sub

    ''' ----------------------------------------------------------------------------
    ''' <summary>Generates the remittance report</summary>
    ''' ----------------------------------------------------------------------------
    ''' <returns>Report status</returns>
    ''' ----------------------------------------------------------------------------
    Public Overrides Function Generate() As Boolean
        ' Generates the regular (non-table) reports.  For the WCB table report,
        ' see GenerateGrid().

        Dim objRemit As clsGXPayrollRemittances
        Dim strRemitKey As String

        strRemitKey = cboRemittancePeriod.AEValue
        ' The combo value is used directly as the key. For CRA, Quebec and tag types it is the
        ' remittance ID; for WCB it is the WCB period key built in LoadRemittancePeriodWCB.
        objRemit = mdicRemittancePeriods.Item(strRemitKey)

        If objRemit Is Nothing Then
            glbError.SetError(-9501905)
            Return False
        End If

        ' Any selection that is not one of the four CRA or Quebec options falls through to the tag
        ' report, using the tags combo's displayed text as the tag.
        If optSummary.Checked Then
            Return GenerateRegularReport(objRemit, True).Success
        ElseIf optDetail.Checked Then
            Return GenerateRegularReport(objRemit, False).Success
        ElseIf optQuebecSummary.Checked Then
            Return GenerateQuebecReport(objRemit, True).Success
        ElseIf optQuebecDetails.Checked Then
            Return GenerateQuebecReport(objRemit, False).Success
        Else
            Return GenerateTagReport(objRemit, cboTags.Text).Success
        End If
    End Function

    ''' ----------------------------------------------------------------------------
    ''' <summary>Generates the WCB table report.</summary>
    ''' ----------------------------------------------------------------------------
    ''' <returns>Report status</returns>
    ''' ----------------------------------------------------------------------------
    Public Overrides Function GenerateGrid() As Boolean
        ' For all other, non-table remittance reports, see Generate().

        Dim objRemit As clsGXPayrollRemittances
        Dim strRemitKey As String

        strRemitKey = cboRemittancePeriod.AEValue
        objRemit = mdicRemittancePeriods.Item(strRemitKey)
        If objRemit Is Nothing Then
            glbError.SetError(-9501905)
            Return False
        End If

        ' Only the WCB option produces a grid; for any other option the function falls off the end
        ' and returns False by default.
        If optWCB.Checked Then
            Dim strTaxTable() As String

            ' WCB combo values are the WCB dictionary keys, whose second comma-separated part is
            ' the province or tax-table code. For example, a key ending in ",AB" passes "AB".
            strTaxTable = strRemitKey.Split(","c)
            Return GenerateWCBReport(strTaxTable(1), objRemit)
        End If

    End Function

    Private Function GenerateWCBReport(ByVal strTaxTable As String, ByVal objRemit As clsGXPayrollRemittances) As Boolean
        ' Fetches the pay cheques for this remittance ID and the year-to-date WCB amounts for the
        ' province in the stop date's year, then renders through the overload below.
        Return GenerateWCBReport(strTaxTable, objRemit,
                                 utlRptLinq.GetReportData_RemittanceWCB(objRemit.PayrollRemittanceID),
                                 mgrGXPayrollRemit.GetYTDWCBAmount(strTaxTable, objRemit.StopDate.Year))
    End Function

    Private Function GenerateWCBReport(ByVal strTaxTable As String, ByVal objRemit As clsGXPayrollRemittances, ByVal lstRecords As ICollection(Of clsGXPayCheques), ByVal dicYTDWCBAmount As IDictionary(Of String, Decimal)) As Boolean
        ' Generates a WCB report based on the given list of records.

        Dim decMaxAssessableEarnings As Decimal
        Dim strDateRange As String

        ' An empty record set is reported as an error instead of producing an empty grid.
        If lstRecords.Count = 0 Then
            glbError.SetError(-9501905)
            Return False
        End If
        ' The error state is cleared first so that the HasError check below reflects only the
        ' GetWCBMax call.
        glbError.ClearError()
        decMaxAssessableEarnings = mgrCRA.GetWCBMax(strTaxTable, objRemit.StopDate.Year)
        If glbError.ErrorCode = -1012104016 Then
            ' may get an error if the CRA Max rate is not set up yet, don't change the state
            glbError.ClearError()
        End If
        ' Any error from GetWCBMax other than the tolerated one stops the report.
        If glbError.HasError Then
            Return False
        End If
        ' Grid title: WCB name for the business's province, the date range, the province name for
        ' this tax table, a label, and the remittance number.
        strDateRange = utlMsg.GetString(-1748993619, mgrGXStatic.StText(mgrGXStatic.genmSStatic.WCBName, mgrGXBusinessInformation.Settings.Province)) & " - " & utlReport.DateRange(objRemit.StartDate, objRemit.StopDate) & " - " & mgrGXStatic.StText(mgrGXStatic.genmSStatic.Province, strTaxTable) & " - " & utlMsg.GetString(-1092276246) & " " & objRemit.PayrollRemittanceNumber
        mfrmReportViewer.SetGridReport(utlRptGrids.FillGridWCBRemit(lstRecords, dicYTDWCBAmount, decMaxAssessableEarnings, strDateRange))
        ' Success means the viewer actually received content, not merely that the grid was built.
        Return mfrmReportViewer.HasContent
    End Function

    ''' ----------------------------------------------------------------------------
    ''' <summary>Generates a regular remittance report</summary>
    ''' ----------------------------------------------------------------------------
    ''' <param name="objRemit">Remittance object</param>
    ''' <param name="blnSummary">Indicates whether to show summary or detail</param>
    ''' <returns>Report result</returns>
    ''' ----------------------------------------------------------------------------
    Private Function GenerateRegularReport(ByVal objRemit As clsGXPayrollRemittances, ByVal blnSummary As Boolean) As clsRemittanceResult
        Dim objRptRemit As rptRemittance
        Dim objData As clsRemittanceResult

        ' Pay cheques for the whole remittance are loaded first; if none exist the error is set
        ' and the result is returned with Success False, without creating a report.
        objData = utlRptLinq.GetReportData_Remittance(objRemit)
        If objData.PayChequesWithRemittance.Count = 0 Then
            glbError.SetError(-9501905)
            objData.Success = False
            Return objData
        End If
        objRptRemit = New rptRemittance

        ' Summary and detail share one report class; only this flag differs.
        objRptRemit.ShowDetail = Not blnSummary
        objRptRemit.ReportLabel = utlReport.DateRange(objRemit.StartDate, objRemit.StopDate)
        objRptRemit.ReturnNumber = objRemit.PayrollRemittanceNumber
        objRptRemit.DataSource = objData.PayChequesWithRemittance

        mfrmReportViewer.SetActiveReport(objRptRemit, utlMsg.GetString(1623248880))
        ' Saved so GetCRADocument can expose the rendered document after this call.
        mdocLastCRADocument = objRptRemit.Document
        objData.Success = mfrmReportViewer.HasContent
        Return objData
    End Function

    ''' ----------------------------------------------------------------------------
    ''' <summary>Generates a Quebec remittance report</summary>
    ''' ----------------------------------------------------------------------------
    ''' <param name="objRemit">Remittance object</param>
    ''' <param name="blnSummary">Indicates whether to show summary or detail</param>
    ''' <returns>Report result</returns>
    ''' ----------------------------------------------------------------------------
    Private Function GenerateQuebecReport(ByVal objRemit As clsGXPayrollRemittances, ByVal blnSummary As Boolean) As clsRemittanceResult
        Dim objRptRemitQ As rptQuebecRemittance
        Dim objData As clsRemittanceResult

        ' Uses the same data query as the CRA report; the Quebec layout differs only in its report
        ' class and the extra rate below.
        objData = utlRptLinq.GetReportData_Remittance(objRemit)
        If objData.PayChequesWithRemittance.Count = 0 Then
            glbError.SetError(-9501905)
            objData.Success = False
            Return objData
        End If
        objRptRemitQ = New rptQuebecRemittance

        objRptRemitQ.ShowDetail = Not blnSummary

        ' The rate is copied from the remittance so the Quebec layout can compute with it.
        objRptRemitQ.HSFRate = objRemit.HSFRate

        objRptRemitQ.ReportLabel = utlReport.DateRange(objRemit.StartDate, objRemit.StopDate)
        objRptRemitQ.ReturnNumber = objRemit.PayrollRemittanceNumber
        objRptRemitQ.DataSource = objData.PayChequesWithRemittance

        mfrmReportViewer.SetActiveReport(objRptRemitQ, utlMsg.GetString(1623248880))
        mdocLastCRADocument = objRptRemitQ.Document
        objData.Success = mfrmReportViewer.HasContent
        Return objData
    End Function

    Private Function GenerateTagReport(ByVal objRemit As clsGXPayrollRemittances, ByVal strTag As String) As clsRemittanceResult
        Dim objReport As rptRemittanceGn
        Dim objData As clsRemittanceResult

        ' Passing the tag narrows the remittance data to cheques that carry that deduction tag.
        objData = utlRptLinq.GetReportData_Remittance(objRemit, strTag)
        If objData.PayChequesWithRemittance.Count = 0 Then
            glbError.SetError(-9501905)
            objData.Success = False
            Return objData
        End If

        objReport = New rptRemittanceGn
        ' The tag's name is shown after a label, in the form "label: tag".
        objReport.TagString = utlMsg.GetString(-2018179044) & ": " & strTag
        objReport.DateRange = utlReport.DateRange(objRemit.StartDate, objRemit.StopDate)

        objReport.ReturnNumber = objRemit.PayrollRemittanceNumber
        objReport.DataSource = objData.PayChequesWithRemittance

        mfrmReportViewer.SetActiveReport(objReport, utlMsg.GetString(1623248880))
        mdocLastCRADocument = objReport.Document
        objData.Success = mfrmReportViewer.HasContent
        Return objData
    End Function

    ''' <summary>
    ''' Entry point for callers that already have a remittance; the type comes from the remittance
    ''' itself, not from the option buttons. CRA and Quebec always render in detail. WCB and any
    ''' other type return an unsuccessful result, and exceptions are recorded in glbError rather
    ''' than thrown.
    ''' </summary>
    Public Function GenerateReport(ByVal objRemit As clsGXPayrollRemittances, Optional ByVal strTag As String = "") As clsRemittanceResult

        Try
            System.Windows.Forms.Cursor.Current = Cursors.WaitCursor
            Select Case CType(objRemit.RemittanceType, mgrGXStatic.genmPayrollRemittanceType)
                Case mgrGXStatic.genmPayrollRemittanceType.CRA
                    Return GenerateRegularReport(objRemit, False)
                Case mgrGXStatic.genmPayrollRemittanceType.Quebec
                    Return GenerateQuebecReport(objRemit, False)
                Case mgrGXStatic.genmPayrollRemittanceType.Custom
                    Return GenerateTagReport(objRemit, strTag)
                Case Else
                    Return New clsRemittanceResult() With {.Success = False}
            End Select
        Catch ex As Exception
            glbError.SetError(ex)
            Return New clsRemittanceResult() With {.Success = False}
        Finally
            ' Runs after each Return inside the Try, so the wait cursor is always reset.
            System.Windows.Forms.Cursor.Current = Cursors.Default
        End Try
    End Function

    ''' <summary>
    ''' Renders the WCB grid from records and year-to-date amounts supplied by the caller, skipping
    ''' the lookups done by the two-argument overload.
    ''' </summary>
    Public Function GenerateReportWCB(ByVal strProvince As String, ByVal objRemit As clsGXPayrollRemittances, ByVal lstPayCheques As ICollection(Of clsGXPayCheques), ByVal dicYTDWCBAmount As IDictionary(Of String, Decimal)) As Boolean

        Try
            System.Windows.Forms.Cursor.Current = Cursors.WaitCursor
            Return GenerateWCBReport(strProvince, objRemit, lstPayCheques, dicYTDWCBAmount)
        Catch ex As Exception
            glbError.SetError(ex)
            Return False
        Finally
            System.Windows.Forms.Cursor.Current = Cursors.Default
        End Try
    End Function

#End Region

#Region "Controls Events"

    Private Sub optDetails_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles optDetail.CheckedChanged
        If mblnLoading = True Then Exit Sub

        ' CheckedChanged fires both for the option losing its check and for the one gaining it.
        ' Acting only when this option becomes checked keeps each switch to a single reload.
        If optDetail.Checked Then
            cboTags.Visible = False
            LoadRemitCombo()
        End If
    End Sub

    Private Sub optSummary_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles optSummary.CheckedChanged
        If mblnLoading = True Then Exit Sub

        If optSummary.Checked Then
            cboTags.Visible = False
            LoadRemitCombo()
        End If
    End Sub

    Private Sub optQuebecDetails_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles optQuebecDetails.CheckedChanged
        If mblnLoading = True Then Exit Sub

        If optQuebecDetails.Checked Then
            cboTags.Visible = False
            LoadRemitCombo()
        End If
    End Sub

    Private Sub optQuebecSummary_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles optQuebecSummary.CheckedChanged
        If mblnLoading = True Then Exit Sub

        If optQuebecSummary.Checked Then
            cboTags.Visible = False
            LoadRemitCombo()
        End If
    End Sub

    Private Sub optTag_CheckedChanged(sender As Object, e As EventArgs) Handles optTag.CheckedChanged
        If mblnLoading = True Then Exit Sub

        If optTag.Checked Then
            ' The tags combo is shown only while the tag option is checked; every other handler
            ' hides it.
            cboTags.Visible = True
            LoadRemitCombo()
        End If
    End Sub

    Private Sub optWCB_CheckedChanged(sender As Object, e As EventArgs) Handles optWCB.CheckedChanged
        If mblnLoading = True Then Exit Sub

        If optWCB.Checked Then
            cboTags.Visible = False
            LoadRemitCombo()
        End If
    End Sub

    Private Sub cboTags_TextChanged(sender As Object, e As EventArgs) Handles cboTags.TextChanged
        If mblnLoading = True Then Exit Sub

        ' Reloads on every tag change, even when the tag option is not checked; in that case the
        ' key does not include the tag, so the reload is a cache hit.
        LoadRemitCombo()
    End Sub


#End Region

#Region "Loading remit numbers into combobox"

    ''' ----------------------------------------------------------------------------
    ''' <summary>Shared function to load remittance numbers into remittance list boxes</summary>
    ''' ----------------------------------------------------------------------------
    ''' <param name="lstSource">List to load</param>
    ''' <param name="intTaxType">Type of remittance to load</param>
    ''' <returns>Dictionary of current remittance periods</returns>
    ''' ----------------------------------------------------------------------------
    Private Function LoadRemittancePeriod(ByRef lstSource As List(Of GARDENIA.AEListItemString),
         ByVal intTaxType As mgrGXStatic.genmPayrollRemittanceType, Optional ByVal strTag As String = "") As Dictionary(Of String, clsGXPayrollRemittances)

        Dim dicPayrollRemits As Dictionary(Of String, clsGXPayrollRemittances)

        ' Replaces the caller's list instead of appending to it; the caller sees the new list only
        ' because it is passed ByRef.
        lstSource = New List(Of GARDENIA.AEListItemString)

        ' Custom periods are queried by tag; all other types are queried by remittance type. Both
        ' are scoped to the current fiscal year.
        If intTaxType = mgrGXStatic.genmPayrollRemittanceType.Custom Then
            dicPayrollRemits = utlRptLinq.GetCustomRemittancePeriodList(strTag, mobjCurrentFiscalYear)
        Else
            dicPayrollRemits = utlRptLinq.GetRemittancePeriodList(intTaxType, mobjCurrentFiscalYear)
        End If

        For Each objRemit As clsGXPayrollRemittances In dicPayrollRemits.Values
            ' Entries with an empty ID are left out of the combo but stay in the returned
            ' dictionary.
            If objRemit.PayrollRemittanceID <> String.Empty Then
                ' The item value is the remittance ID, which Generate later uses as the dictionary
                ' key; the displayed text is "number: date range".
                lstSource.Add(New GARDENIA.AEListItemString(objRemit.PayrollRemittanceID, objRemit.PayrollRemittanceNumber & ": " & utlReport.DateRange(objRemit.StartDate, objRemit.StopDate)))
            End If
        Next

        Return dicPayrollRemits
    End Function

    ''' ----------------------------------------------------------------------------
    ''' <summary>Shared function to selectively load WCB remittance numbers into remittance list boxes</summary>
    ''' ----------------------------------------------------------------------------
    ''' <param name="lstSource">List to load</param>
    ''' <returns>Dictionary of current remittance periods</returns>
    ''' ----------------------------------------------------------------------------
    Private Function LoadRemittancePeriodWCB(ByRef lstSource As List(Of GARDENIA.AEListItemString)) As Dictionary(Of String, clsGXPayrollRemittances)

        Dim dicPayrollRemits As Dictionary(Of String, clsGXPayrollRemittances)

        lstSource = New List(Of GARDENIA.AEListItemString)

        dicPayrollRemits = utlRptLinq.GetWCBRemittancePeriodList(mobjCurrentFiscalYear)

        For Each objRemit As KeyValuePair(Of String, clsGXPayrollRemittances) In dicPayrollRemits

            Dim arrstrSeparateKey() As String

            ' Each WCB key must contain at least one comma, because index 1 is read for the
            ' province; index 0 decides whether the entry is listed.
            arrstrSeparateKey = objRemit.Key.Split(","c)

            If arrstrSeparateKey(0).Length > 0 Then
                ' Unlike the other types, the item value here is the whole dictionary key, because
                ' GenerateGrid needs the province part of it. The text shows the province name
                ' before "number: date range".
                lstSource.Add(New GARDENIA.AEListItemString(objRemit.Key, mgrGXStatic.StText(mgrGXStatic.genmSStatic.Province, arrstrSeparateKey(1)) & " " & objRemit.Value.PayrollRemittanceNumber & ": " & utlReport.DateRange(objRemit.Value.StartDate, objRemit.Value.StopDate)))
            End If
        Next

        Return dicPayrollRemits
    End Function

#End Region

    ''' <summary>
    ''' Loads the list of deduction tags for the Payroll Remittance
    ''' Specific report Tags.
    ''' </summary>
    ''' <returns>A list of AEListItemString</returns>
    ''' <remarks></remarks>
    Private Function GetDeductionTagsAsListItems() As List(Of GARDENIA.AEListItemString)

        ' Each tag serves as both value and display text, so cboTags.AEValue and cboTags.Text give
        ' the same string for the cache key and the report.
        Dim output = New List(Of GARDENIA.AEListItemString)

        For Each strTag In utlRptLinq.GetRemittanceTagList(mobjCurrentFiscalYear)
            output.Add(New GARDENIA.AEListItemString(strTag, strTag))
        Next
        Return output
    End Function

End Class

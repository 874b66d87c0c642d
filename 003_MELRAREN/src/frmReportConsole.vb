''' <summary>
''' Builds a report console that shows an accordion menu of report sections on the left and hosts
''' the chosen report's criteria form in pnlCriteria. MenuLoad turns the mgrGXStatic.StReports
''' entries into header labels and report labels, dropping anything ExcludeList names. It also fills
''' the Recent section (0) and the accountant section (99) with clones. Picking a report goes
''' through SubMenuClick and LoadReport, which create and cache one criteria form per report ID and
''' restore its saved settings. GenerateReport runs that form's Generate or GenerateGrid, shows its
''' viewer, saves settings and rebuilds Recent. Keyboard navigation runs through mlstSubMenus and
''' the off-screen numMenu, and InitializeForm must run before anything else.
''' </summary>
Friend Class frmReportConsole
    Inherits frmBase
    Implements IAEForm

    ''' <summary>
    ''' Criteria form embedded in pnlCriteria. It is declared WithEvents so that its StateRefreshed
    ''' event can re-evaluate the Generate buttons.
    ''' </summary>
    Private WithEvents mfrmCurrentForm As agxReportForm

    ''' <summary>
    ''' Criteria forms keyed by report ID. Each form is created, initialized and state-loaded on its
    ''' first selection, then reused so entered criteria survive switching between reports.
    ''' </summary>
    Private mdicForms As New Dictionary(Of Integer, agxReportForm)
    ''' <summary>
    ''' Report definitions keyed by ReportID. AddtoAccountantMenu and AddRecentToMenu clone entries
    ''' from it to fill the accountant and Recent sections.
    ''' </summary>
    Private mdicReports As New Dictionary(Of mgrGXStatic.genmReport, clsGXReports)
    ''' <summary>
    ''' One flow panel per section number. MenuClick walks all of them to expand one and collapse
    ''' the rest.
    ''' </summary>
    Private msrtFlows As New SortedList(Of Integer, ReportFlowLayoutPanel)
    ''' <summary>
    ''' Header labels keyed by section. Being a SortedList, it makes MenuLoad add sections to
    ''' flwMain in ascending section order, so Recent (0) comes first.
    ''' </summary>
    Private msrtMenus As New SortedList(Of Integer, ReportLabel)
    ''' <summary>
    ''' Report labels in navigation order. MoveMenu steps through this list, and Recent entries are
    ''' inserted at its head.
    ''' </summary>
    Private mlstSubMenus As New List(Of ReportLabel)
    ''' <summary>
    ''' Report label whose section InitializeForm opens first.
    ''' </summary>
    Private mlblFirstSection As ReportLabel
    Private mlblCurrentSubMenu As ReportLabel
    Private mflpCurrentFlow As ReportFlowLayoutPanel
    Private Const mcintPanelWidth As Integer = 711
    Private Const mcintPanelHeight As Integer = 440
    ''' <summary>
    ''' Section number used for the Recent list.
    ''' </summary>
    Private Const mcintRecent As Integer = 0
    ''' <summary>
    ''' Section number used for the accountant section.
    ''' </summary>
    Private Const mcintAccountantRpt As Integer = 99
    ''' <summary>
    ''' Next insert position for Recent labels in mlstSubMenus, so they keep their
    ''' most-recently-used order ahead of all other entries.
    ''' </summary>
    Private mintLastRecentIndex As Integer = 0
    ''' <summary>
    ''' Label whose form is currently loaded. GenerateReport uses its report ID to decide whether to
    ''' save settings.
    ''' </summary>
    Private mintCurrentReportLabel As ReportLabel
    ''' <summary>
    ''' Set after a successful generation so that closing the form broadcasts a refresh of recent
    ''' reports.
    ''' </summary>
    Private mblnGenerated As Boolean = False

    Private Class ReportFlowLayoutPanel
        Inherits FlowLayoutPanel
        ''' <summary>
        ''' Section number this panel holds. SubMenuClickDefault and MoveMenu use it to match labels
        ''' to the open panel.
        ''' </summary>
        Public Section As Integer
        ''' <summary>
        ''' Expanded height, updated as each label is added. MenuClick restores it when expanding
        ''' and uses 0 when collapsing.
        ''' </summary>
        Public FullHeight As Integer
    End Class

    Private Class ReportLabel
        Inherits Label
        ''' <summary>
        ''' Raises the sending label typed as ReportLabel, so MenuClickEvent and SubMenuClickEvent
        ''' need no cast.
        ''' </summary>
        Public Event Click(ByVal lbl As ReportLabel, ByVal e As EventArgs)
        ''' <summary>
        ''' Panel the label belongs to. For a header, this is the panel it opens and closes.
        ''' </summary>
        Public Flow As ReportFlowLayoutPanel
        ''' <summary>
        ''' Set only by NewReportLabel. Header labels leave it Nothing.
        ''' </summary>
        Public Report As clsGXReports

        Protected Overrides Sub OnClick(e As EventArgs)
            MyBase.OnClick(e)
            RaiseEvent Click(Me, e)
        End Sub
    End Class

    ''' <summary>
    ''' Must run before AESetupBase, as InitializeForm does. It keeps the menu column and the hidden
    ''' navigation control out of automatic scaling and anchors the title and criteria area left.
    ''' </summary>
    Private Sub SetupBeforeResizerSpecial()
        ' anything to exclude or include
        AEFormResizeAddExclude(Me.flwMain)
        AEFormResizeAddExclude(Me.numMenu)
        AEFormResizeAddLeft(Me.lblTitle)
        AEFormResizeAddLeft(Me.pnlCriteria)
        AEFormResizeAddLeft(Me.lblTitleLine)
    End Sub

    ''' <summary>
    ''' Keeps the menu column 39 pixels shorter than the form after every base resize. For example,
    ''' a form 600 high gives flwMain a height of 561.
    ''' </summary>
    Private Sub ResizeSpecial(ByRef frm As agxReportForm)
        ' any values to change?
        flwMain.Height = Me.Height - 39
    End Sub

    Private Sub frmReportConsole_AEResizeAfterResize() Handles Me.AEResizeAfterResize
        ResizeSpecial(mfrmCurrentForm)
    End Sub

    Private Sub SetGuiStrings()
        '-----------------------------------------
        ' Name:     SetGuiStrings
        ' Inputs:   None
        ' Returns:  None
        ' Calls:    None
        ' MUST BE CALLED AFTER InitializeComponent
        '-----------------------------------------

        Me.Text = utlMsg.GetString(-592573096, "", "", "")
        Me.btnGenerate.Text = utlMsg.GetString(1280742313, "", "", "")
        Me.btnClose.Text = utlMsg.GetString(1500147750, "", "", "")
        Me.btnGenerateGrid.Text = utlMsg.GetString(-1678887067, "", "", "")
    End Sub

    ''' <summary>
    ''' Returns a new, uninitialized criteria dialog for a report ID. frmTaxRptDlg serves both GST
    ''' and PST through TaxType, and frmPurchasesSalesRptDlg serves both Purchases and Sales through
    ''' IsPurchases. Any unmapped ID yields Nothing, and LoadReport then stops with the criteria
    ''' panel empty and both buttons hidden.
    ''' </summary>
    Private Function GetReportForm(ByVal intReportID As Integer) As agxReportForm
        Select Case intReportID
            Case mgrGXStatic.genmReport.IncomeExpense : Return New frmIncExpRptDlg
            Case mgrGXStatic.genmReport.BalanceSheet : Return New frmBalanceRptDlg
            Case mgrGXStatic.genmReport.TrialBalance : Return New frmTrialBalanceRptDlg
            Case mgrGXStatic.genmReport.NetWorth : Return New frmNetWorthRptDlg
            Case mgrGXStatic.genmReport.CashFlow : Return New frmCashFlow5YearRptDlg
            Case mgrGXStatic.genmReport.CoverPage : Return New frmCoverPageRptDlg
            Case mgrGXStatic.genmReport.Loan : Return New frmLoanRptDlg
            Case mgrGXStatic.genmReport.Transactions : Return New frmTransactionRptDlg
            Case mgrGXStatic.genmReport.GeneralLedgerAccountSummary : Return New frmGeneralLedgerRptDlg
            Case mgrGXStatic.genmReport.ChartofAccounts : Return New frmChartOfAccountsRptDlg
            Case mgrGXStatic.genmReport.AccountReferences : Return New frmAccountReferenceRptDlg
            Case mgrGXStatic.genmReport.GSTReport : Return New frmTaxRptDlg() With {.TaxType = mgrGXStatic.genmTaxRemittanceType.GST}
            Case mgrGXStatic.genmReport.GSTAuditReport : Return New frmGSTAuditRptDlg
            Case mgrGXStatic.genmReport.PSTReport : Return New frmTaxRptDlg() With {.TaxType = mgrGXStatic.genmTaxRemittanceType.PST}
            Case mgrGXStatic.genmReport.AgriStabilityT1163 : Return New frmT1163RptDlg
            Case mgrGXStatic.genmReport.T2042 : Return New frmT2042RptDlg
            Case mgrGXStatic.genmReport.CCASchedule : Return New frmCCAScheduleRptDlg
            Case mgrGXStatic.genmReport.CapitalAssetSchedule : Return New frmCapitalAssetRptDlg
            Case mgrGXStatic.genmReport.Receivables : Return New frmAccountsReceivableRptDlg
            Case mgrGXStatic.genmReport.RetainedEarnings : Return New frmRetainedEarningsRptDlg
            Case mgrGXStatic.genmReport.ContactsLabels : Return New frmContactLabelRptDlg
            Case mgrGXStatic.genmReport.Payables : Return New frmAccountsPayableRptDlg
            Case mgrGXStatic.genmReport.Purchases : Return New frmPurchasesSalesRptDlg() With {.IsPurchases = True}
            Case mgrGXStatic.genmReport.Sales : Return New frmPurchasesSalesRptDlg() With {.IsPurchases = False}
            Case mgrGXStatic.genmReport.CashReconciliation : Return New frmCashReconciliationRptDlg
            Case mgrGXStatic.genmReport.Inventory : Return New frmInventoryRptDlg
            Case mgrGXStatic.genmReport.AdvancedInventoryDetail : Return New frmAdvancedInventoryDetailRptDlg
            Case mgrGXStatic.genmReport.Bank : Return New frmBankRptDlg
            Case mgrGXStatic.genmReport.BankRecHistory : Return New frmBankRecRptDlg
            Case mgrGXStatic.genmReport.PayrollSetupDetails : Return New frmPayrollSetupRptDlg()
            Case mgrGXStatic.genmReport.EmployeeListing : Return New frmEmployeeListingRptDlg()
            Case mgrGXStatic.genmReport.EmployeeEarningsDeductions : Return New frmEarningsDeductionsRptDlg()
            Case mgrGXStatic.genmReport.EmployeeYearToDate : Return New frmEmployeeYearToDateRptDlg()
            Case mgrGXStatic.genmReport.Remittance : Return New frmRemittanceRptDlg
            Case mgrGXStatic.genmReport.T4 : Return New frmT4RptDlg
            Case mgrGXStatic.genmReport.RL1 : Return New frmRL1RptDlg
            Case mgrGXStatic.genmReport.AccountantsChanges : Return New frmAccountantChangesImportedRptDlg
            Case Else : Return Nothing
        End Select

    End Function

    ''' <summary>
    ''' Recursively paints every nested Form, GroupBox and Panel WhiteSmoke, so a hosted dialog
    ''' blends into the console.
    ''' </summary>
    Private Sub SetSubformBackColor(ByVal ctl As Control)

        If TypeOf ctl Is Form Or TypeOf ctl Is GroupBox Or TypeOf ctl Is Panel Then
            ctl.BackColor = Color.WhiteSmoke
        End If

        If ctl.Controls.Count > 0 Then
            For Each Child As Control In ctl.Controls
                SetSubformBackColor(Child)
            Next
        End If
    End Sub

    ''' <summary>
    ''' Collects report and header IDs to hide, based on the preferences and the business PST rate.
    ''' MenuLoad checks both headers and reports against this set, and a zero PST rate hides 19.
    ''' </summary>
    Private Function ExcludeList() As HashSet(Of Integer)
        Dim setExclude As New HashSet(Of Integer)()
        Dim infs As clsGXPreferences = mgrGXPreferences.Settings

        If Not infs.ShowPSA Then
            setExclude.Add(38)
            setExclude.Add(39)
        End If
        If Not infs.ShowCapitalAssets Then
            setExclude.Add(35)
            setExclude.Add(33)
        End If
        If Not infs.ShowDetailedInventory Then
            setExclude.Add(21)
            setExclude.Add(27)
        End If
        If Not infs.ShowBankRec Then
            setExclude.Add(22)
        End If
        If Not infs.ShowCashflow Then
            setExclude.Add(34)
        End If
        If mgrGXBusinessInformation.Settings().PSTRate = 0 Then
            setExclude.Add(19)
        End If
        If Not infs.IsPayrollOn Then
            setExclude.Add(7)
            setExclude.Add(13)
            setExclude.Add(23)
            setExclude.Add(26)
            setExclude.Add(28)
            setExclude.Add(36)
            setExclude.Add(37)
            setExclude.Add(41)
        End If
        Return setExclude
    End Function

    ''' <summary>
    ''' Fills mdicReports first, because the accountant and Recent sections are built from it
    ''' afterwards. mdicReports.Add throws if two entries share a ReportID or if this runs twice on
    ''' the same form.
    ''' </summary>
    Private Sub MenuLoad(ByVal setExclude As HashSet(Of Integer), Optional ByVal blnRefreshFavorites As Boolean = False)

        Dim infs As clsGXBusinessInformation = mgrGXBusinessInformation.Settings()

        Dim menuAccountantReports As New List(Of mgrGXStatic.genmReport)

        Dim lstReports As List(Of clsGXReports) = mgrGXStatic.StReports

        For Each infReports As clsGXReports In lstReports

            mdicReports.Add(infReports.ReportID, infReports)
        Next

        For Each infReports As clsGXReports In lstReports

            'if Federal, show T1273 not T1163 for Agristability reports
            If infReports.ID = 27 AndAlso mgrGXAgriStability.IsFederal() Then
                infReports.EnglishHelp = Replace(infReports.EnglishHelp, "1163", "1273")
                infReports.FrenchHelp = Replace(infReports.FrenchHelp, "1163", "1273")
            End If

            ' A header creates its section's label and flow. A report joins its section's flow,
            ' creating the flow if needed. If a header is excluded, its section has no entry in
            ' msrtMenus, so that section's reports never reach flwMain.
            If infReports.IsHeader Then
                If Not setExclude.Contains(infReports.ID) Then
                    NewReportLabelHeader(infReports)
                End If
            Else
                If Not setExclude.Contains(infReports.ID) Then
                    NewReportLabel(infReports)
                End If
            End If

            ' Only IDs 11, 16, 17, 18, 21, 24 and 35 that were not excluded are gathered, in list
            ' order, for the accountant section. Every other ID moves on to the next entry.
            Select Case infReports.ID
                Case 19, 20
                    Continue For
                Case 22, 23
                    Continue For
                Case 11, 16, 17, 18, 21, 24, 35
                    If Not setExclude.Contains(infReports.ID) Then
                        menuAccountantReports.Add(infReports.ReportID)
                    End If
                Case Else
                    Continue For
            End Select
        Next

        ' Both of these fill their sections only when a flow for section 99 or section 0 was
        ' created above.
        AddtoAccountantMenu(menuAccountantReports)
        AddRecentToMenu()

        ' Prefers the first report label in the Recent section and otherwise takes the first label
        ' in section 1. The choice is a report label, and MenuClick opens that label's section.
        If Me.mlstSubMenus.Exists(Function(a) a.Report.Section = 0) Then
            If Me.mlstSubMenus.FindAll(Function(b) b.Report.Section = 0).Count > 0 Then
                Me.mlblFirstSection = Me.mlstSubMenus.Find(Function(b) b.Report.Section = 0)
            Else
                Me.mlblFirstSection = Me.mlstSubMenus.Find(Function(b) b.Report.Section = 1)
            End If
        Else
            Me.mlblFirstSection = Me.mlstSubMenus.Find(Function(b) b.Report.Section = 1)
        End If

        'FOR NOW TAKE ALL
        For Each lbl As ReportLabel In msrtMenus.Values
            ' Each header is followed immediately by its flow, so a section's reports appear
            ' directly beneath the header that toggles them.
            flwMain.Controls.Add(lbl)
            flwMain.Controls.Add(lbl.Flow)
        Next

    End Sub

    ''' <summary>
    ''' Rebuilds the accountant section from the gathered IDs. It starts at height 6, grows with
    ''' each label, then collapses to 0 until its header is clicked. For example, three 22-pixel
    ''' labels give a FullHeight of 6 + 3 × 24 = 78. Clones are used so that setting Section to 99
    ''' leaves the entry shared with the report's own section unchanged.
    ''' </summary>
    Private Sub AddtoAccountantMenu(lstAccountantReports As List(Of mgrGXStatic.genmReport))

        If msrtFlows.ContainsKey(mcintAccountantRpt) Then
            Dim infFlow As ReportFlowLayoutPanel = msrtFlows(mcintAccountantRpt)
            infFlow.Controls.Clear()
            infFlow.Height = 6
            For Each eReport As mgrGXStatic.genmReport In lstAccountantReports
                If mdicReports.ContainsKey(eReport) Then
                    Dim infReports As clsGXReports = mdicReports(eReport).Clone()
                    infReports.Section = mcintAccountantRpt
                    NewReportLabel(infReports)
                End If
            Next
            infFlow.Height = 0
        End If

    End Sub

    ''' <summary>
    ''' Creates or reuses the section's flow and registers the header in msrtMenus under the section
    ''' number. msrtMenus.Add throws if two headers share a section.
    ''' </summary>
    Private Function NewReportLabelHeader(ByVal obj As clsGXReports) As ReportLabel
        Dim lblSubMenu As New ReportLabel
        lblSubMenu.Flow = NewFlow(obj)
        lblSubMenu.MinimumSize = New Size(232, 20)
        lblSubMenu.BackColor = Color.SlateGray
        lblSubMenu.Font = New Font("Arial", 9, FontStyle.Bold, GraphicsUnit.Point, CType(0, Byte))
        lblSubMenu.ForeColor = Color.White
        lblSubMenu.Margin = New Padding(0, 0, 0, 2)
        lblSubMenu.Name = "lblMenu" & obj.Section.ToString
        lblSubMenu.MinimumSize = New Size(232, 20)
        lblSubMenu.AutoSize = True
        lblSubMenu.Size = New Size(232, 20)
        lblSubMenu.Text = " " & obj.Text
        lblSubMenu.TextAlign = ContentAlignment.MiddleLeft
        AddHandler lblSubMenu.Click, AddressOf MenuClickEvent
        Me.msrtMenus.Add(obj.Section, lblSubMenu)

        Return msrtMenus(obj.Section)
    End Function

    ''' <summary>
    ''' Adds a report label to its section's flow, creating the flow if needed, and grows the flow
    ''' by the label height plus its 2-pixel bottom margin. For example, a 22-pixel label takes a
    ''' new flow from 6 to 30, and FullHeight records that value.
    ''' </summary>
    Private Function NewReportLabel(ByVal obj As clsGXReports, Optional ByVal blnRecent As Boolean = False) As ReportLabel
        Dim infReports As clsGXReports = obj
        Dim lblSubMenu As New ReportLabel

        lblSubMenu.BackColor = Color.Transparent
        lblSubMenu.Font = New Font("Arial", 8.25!, FontStyle.Bold, GraphicsUnit.Point, CType(0, Byte))
        lblSubMenu.ForeColor = Color.White
        lblSubMenu.Margin = New Padding(5, 0, 0, 2)
        lblSubMenu.MinimumSize = New Size(226, 22)
        lblSubMenu.Size = New Size(226, 22)
        lblSubMenu.AutoSize = True
        lblSubMenu.Report = infReports
        lblSubMenu.Text = infReports.Text
        lblSubMenu.TextAlign = ContentAlignment.MiddleLeft
        AddHandler lblSubMenu.Click, AddressOf SubMenuClickEvent

        ' Must come before the flow lookup so the label lands in the Recent panel. Callers pass a
        ' clone so the original entry keeps its section.
        If blnRecent Then infReports.Section = mcintRecent

        If msrtFlows.ContainsKey(infReports.Section) Then
            lblSubMenu.Flow = msrtFlows(infReports.Section)
        Else
            lblSubMenu.Flow = NewFlow(infReports)
        End If
        lblSubMenu.Flow.Height += lblSubMenu.Height + 2
        lblSubMenu.Flow.FullHeight = lblSubMenu.Flow.Height
        lblSubMenu.Flow.Controls.Add(lblSubMenu)

        ' A label is added to the navigation list only once per section and report ID, but it is
        ' still added to the panel either way.
        If Not mlstSubMenus.Exists(Function(a) (a.Report.Section = infReports.Section And a.Report.ID = infReports.ID)) Then
            If blnRecent Then
                mlstSubMenus.Insert(mintLastRecentIndex, lblSubMenu)
                mintLastRecentIndex += 1
            Else
                mlstSubMenus.Add(lblSubMenu)
            End If
        End If

        Return lblSubMenu

    End Function

    ''' <summary>
    ''' Returns the section's panel, creating and registering it on first use. Calling it for an
    ''' existing section also resets that panel's position, padding and height to 6.
    ''' </summary>
    Private Function NewFlow(ByVal obj As clsGXReports) As ReportFlowLayoutPanel
        Dim infFlow As ReportFlowLayoutPanel
        If Me.msrtFlows.ContainsKey(obj.Section) Then
            infFlow = msrtFlows(obj.Section)
        Else
            infFlow = New ReportFlowLayoutPanel
            msrtFlows.Add(obj.Section, infFlow)
        End If
        infFlow.BackColor = System.Drawing.Color.Transparent
        infFlow.Location = New System.Drawing.Point(3, 25)
        infFlow.Margin = New System.Windows.Forms.Padding(0)
        infFlow.Name = "flpMenu" & obj.Section.ToString()
        infFlow.Padding = New System.Windows.Forms.Padding(3)
        infFlow.Size = New System.Drawing.Size(232, 6)
        infFlow.Section = obj.Section

        Return infFlow
    End Function

    ''' <summary>
    ''' Skipped when the report was opened from Recent, so generating from Recent does not rebuild
    ''' the list the user clicked in. Otherwise it records the report ID and rebuilds Recent between
    ''' RefreshOff and RefreshOn.
    ''' </summary>
    Private Sub AddToRecent()
        If mlblCurrentSubMenu.Report.Section <> mcintRecent Then
            prxFinance.AddMostRecentlyUsedReport(Me.mlblCurrentSubMenu.Report.ID)
            utlCmn.RefreshOff(Me)
            AddRecentToMenu()
            utlCmn.RefreshOn(Me)
        End If
    End Sub

    ''' <summary>
    ''' Disposes each old Recent label and the Font it was given in NewReportLabel. It walks
    ''' backwards because disposing a child control removes it from its parent's collection. It then
    ''' drops those labels from navigation and rebuilds from the stored most-recently-used list,
    ''' leaving the section collapsed.
    ''' </summary>
    Private Sub AddRecentToMenu()
        If msrtFlows.ContainsKey(mcintRecent) Then
            Dim infFlow As ReportFlowLayoutPanel = msrtFlows(mcintRecent)
            For intIndex As Integer = infFlow.Controls.Count - 1 To 0 Step -1
                Dim ctlOld As Control = infFlow.Controls(intIndex)
                Dim fntOld As Font = ctlOld.Font
                ctlOld.Dispose()
                fntOld.Dispose()
            Next
            infFlow.Controls.Clear()
            mlstSubMenus.RemoveAll(Function(a) a.Report.Section = mcintRecent)
            mintLastRecentIndex = 0
            infFlow.Height = 6
            For Each eReport As mgrGXStatic.genmReport In prxFinance.GetMostRecentlyUsedReports()
                If mdicReports.ContainsKey(eReport) Then
                    Dim infReports As clsGXReports = mdicReports(eReport).Clone()
                    NewReportLabel(infReports, True)
                End If
            Next
            infFlow.Height = 0
        End If
    End Sub

    ''' <summary>
    ''' Works as an accordion: the clicked label's flow expands to FullHeight and every other flow
    ''' collapses to 0. Refresh and DoEvents repaint the new layout before a report form is loaded.
    ''' blnUp arrives from MoveMenu when stepping upward into an earlier section.
    ''' </summary>
    Private Sub MenuClick(ByVal lbl As ReportLabel, Optional ByVal blnUp As Boolean = False)
        Dim lblFlow As ReportFlowLayoutPanel
        For Each lblFlow In msrtFlows.Values
            If lblFlow Is lbl.Flow Then
                lblFlow.Height = lbl.Flow.FullHeight
                mflpCurrentFlow = lbl.Flow
            Else
                lblFlow.Height = 0
            End If
        Next
        Refresh()
        System.Windows.Forms.Application.DoEvents()
        SubMenuClickDefault(blnUp)
    End Sub

    ''' <summary>
    ''' Picks a report only when the current selection lies outside the section just opened, so
    ''' reopening the selection's own section keeps it. Moving down or clicking selects the
    ''' section's first report, moving up selects its last, and an empty section selects nothing.
    ''' </summary>
    Private Sub SubMenuClickDefault(Optional ByVal blnUp As Boolean = False)
        If mlblCurrentSubMenu Is Nothing OrElse Not (mlblCurrentSubMenu.Flow Is Me.mflpCurrentFlow) Then
            If Not blnUp Then
                If Me.mlstSubMenus.FindAll(Function(a) a.Report.Section = Me.mflpCurrentFlow.Section).Count > 0 Then
                    SubMenuClick(Me.mlstSubMenus.Find(Function(a) a.Report.Section = Me.mflpCurrentFlow.Section))
                End If
            Else
                If Me.mlstSubMenus.FindAll(Function(a) a.Report.Section = Me.mflpCurrentFlow.Section).Count > 0 Then
                    SubMenuClick(Me.mlstSubMenus.FindLast(Function(a) a.Report.Section = Me.mflpCurrentFlow.Section))
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' The save check runs first so that a dirty T4 or RL1 form whose save fails keeps the
    ''' selection where it is. The highlight colour is read from the designer label lblBackColour.
    ''' </summary>
    Private Sub SubMenuClick(ByVal lbl As ReportLabel)
        If lbl Is Nothing Then Exit Sub
        If CheckSaveRequired() Then
            If Not mlblCurrentSubMenu Is Nothing Then mlblCurrentSubMenu.BackColor = Color.Transparent
            mlblCurrentSubMenu = lbl
            mlblCurrentSubMenu.BackColor = lblBackColour.BackColor
            mflpCurrentFlow.Refresh()
            LoadReport(lbl)
        End If
    End Sub

    ''' <summary>
    ''' Enablement follows the form's IsReady. Visibility follows the Style flags, so a style
    ''' carrying both Paper and Grid shows both buttons.
    ''' </summary>
    Private Sub EnableButtons()
        Me.btnGenerate.Enabled = Me.mfrmCurrentForm.IsReady
        Me.btnGenerateGrid.Enabled = Me.mfrmCurrentForm.IsReady
        Me.btnGenerate.Visible = ((Me.mfrmCurrentForm.Style And agxReportForm.ReportStyle.Paper) = agxReportForm.ReportStyle.Paper)
        Me.btnGenerateGrid.Visible = ((Me.mfrmCurrentForm.Style And agxReportForm.ReportStyle.Grid) = agxReportForm.ReportStyle.Grid)
    End Sub

    ''' <summary>
    ''' Clears the criteria panel and hides both buttons before loading, so a failure leaves nothing
    ''' half-shown. A cached form is reattached as is. A new form is initialized, coloured, hosted
    ''' and has its saved settings loaded.
    ''' </summary>
    Private Sub LoadReport(ByVal lbl As ReportLabel)
        Dim strLanguageFile As String = String.Empty
        Dim blnIsNew As Boolean = False
        Me.mintCurrentReportLabel = lbl
        pnlCriteria.Controls.Clear()
        btnGenerate.Visible = False
        btnGenerateGrid.Visible = False
        Try
            lblTitle.Text = lbl.Report.Text

            ' see if a form is already available
            If mdicForms.ContainsKey(lbl.Report.ID) Then
                mfrmCurrentForm = mdicForms(lbl.Report.ID)
                Me.EnableButtons()
            Else
                mfrmCurrentForm = GetReportForm(lbl.Report.ID)
                If mfrmCurrentForm Is Nothing Then Exit Sub

                glbError.ClearError()

                If Not mfrmCurrentForm.InitializeForm Then
                    If glbError.HasError Then
                        glbError.ShowError()
                    End If
                    Exit Sub
                End If

                'Set background color
                SetSubformBackColor(mfrmCurrentForm)

                ' A Form must have TopLevel set to False before it can be placed inside another
                ' control's Controls collection.
                mfrmCurrentForm.TopLevel = False

                mfrmCurrentForm.Show()

                'But there are certain reports we don't save
                If Not (lbl.Report.ID = 10 Or lbl.Report.ID = 19 Or lbl.Report.ID = 36) Then
                    ' For new forms of reports 10, 19 and 36, both settings loading and
                    ' EnableButtons are skipped, so their buttons stay hidden until the form
                    ' raises StateRefreshed.
                    agxReportSettings.Helpers.LoadState(mfrmCurrentForm, lbl.Report.ID)
                    Me.EnableButtons()
                End If

                mdicForms.Add(lbl.Report.ID, mfrmCurrentForm)
                blnIsNew = True
            End If

            Me.pnlCriteria.Controls.Add(mfrmCurrentForm)
            mfrmCurrentForm.Location = New System.Drawing.Point(0, 0)
            If blnIsNew Then
                ' Runs only for a newly created form, so its controls are registered with the
                ' resizer once.
                Me.AEFormResizeAppendControls(Me.pnlCriteria)
            End If

            Me.AEFormDoResize()

        Catch exc As Exception

            glbError.SetError(exc, -1, "", "", "")
            glbError.ShowError()

        End Try

    End Sub

    ''' <summary>
    ''' Returns True unless the current form is a T4 or RL1 dialog with unsaved changes whose Save
    ''' fails. In that case it shows the error, and both report switching and closing are blocked.
    ''' </summary>
    Private Function CheckSaveRequired() As Boolean
        If mfrmCurrentForm Is Nothing Then
            Return True
        ElseIf TypeOf mfrmCurrentForm Is frmT4RptDlg Then
            Dim frmT4 As frmT4RptDlg = DirectCast(mfrmCurrentForm, frmT4RptDlg)
            If frmT4.IsDirty Then
                If Not frmT4.Save() Then
                    glbError.ShowError()
                    Return False
                End If
            End If
        ElseIf TypeOf mfrmCurrentForm Is frmRL1RptDlg Then
            Dim frmRL1 As frmRL1RptDlg = DirectCast(mfrmCurrentForm, frmRL1RptDlg)
            If frmRL1.IsDirty Then
                If Not frmRL1.Save() Then
                    glbError.ShowError()
                    Return False
                End If
            End If
        End If

        Return True
    End Function

    ''' <summary>
    ''' Moves one step through mlstSubMenus and stops at either end. A neighbour in the open section
    ''' is selected directly. Otherwise its section is opened through its header, with blnUp so that
    ''' moving up lands on that section's last entry. With no selection, IndexOf returns -1, so
    ''' moving down selects the first entry.
    ''' </summary>
    Private Sub MoveMenu(ByVal blnUp As Boolean)
        Dim intLocation As Integer = mlstSubMenus.IndexOf(mlblCurrentSubMenu)
        Dim lblNext As ReportLabel
        lblNext = Nothing
        If blnUp Then
            If intLocation = 0 Then Exit Sub
            lblNext = (mlstSubMenus(intLocation - 1))
        Else
            If intLocation = mlstSubMenus.Count - 1 Then Exit Sub
            lblNext = (mlstSubMenus(intLocation + 1))
        End If
        If lblNext.Flow Is mflpCurrentFlow Then
            SubMenuClick(lblNext)
        Else
            MenuClick(msrtMenus(lblNext.Flow.Section), blnUp)
        End If
    End Sub

    ''' <summary>
    ''' Finds the first menu label for the requested report in flwMain's panel order, so a copy in
    ''' Recent (section 0) is found first. MenuClick may briefly select that section's first report
    ''' before SubMenuClick switches to the requested one. A report that is not in the menu is
    ''' ignored.
    ''' </summary>
    Public Sub ShowReport(ByVal enmReport As mgrGXStatic.genmReport)
        For Each objControl As Control In Me.flwMain.Controls
            If TypeOf objControl Is ReportFlowLayoutPanel Then
                For Each objChildControl As Control In objControl.Controls
                    If TypeOf objChildControl Is ReportLabel Then
                        Dim lbl As ReportLabel = DirectCast(objChildControl, ReportLabel)
                        If lbl.Report.ID = enmReport Then
                            MenuClick(msrtMenus(lbl.Flow.Section))
                            SubMenuClick(lbl)
                            Exit Sub
                        End If
                    End If
                Next
            End If
        Next
    End Sub

    Private Sub frmReports_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Shown
        ' Keeps focus on the hidden numMenu so the arrow keys drive MoveMenu.
        numMenu.Focus()
    End Sub

    Private Sub flpMain_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles flwMain.Click
        numMenu.Focus()
    End Sub

    Private Sub MenuClickEvent(ByVal lbl As ReportLabel, ByVal e As EventArgs)
        ' Takes focus back to numMenu before opening the section.
        numMenu.Focus()
        MenuClick(lbl)
    End Sub

    Private Sub SubMenuClickEvent(ByVal lbl As ReportLabel, ByVal e As EventArgs)
        ' Takes focus back to numMenu before loading the report.
        numMenu.Focus()
        SubMenuClick(lbl)
    End Sub

    ''' <summary>
    ''' On failure it shows the error recorded in glbError. If the viewer is already disposed, it
    ''' stops before touching Recent or saved settings. The Finally block restores the cursor on
    ''' every exit, including Exit Sub and exceptions.
    ''' </summary>
    Private Sub GenerateReport(ByVal blnGrid As Boolean)

        Try
            Cursor = Cursors.WaitCursor
            glbError.ClearError()

            Dim blnSuccess As Boolean = False
            If blnGrid Then
                blnSuccess = Me.mfrmCurrentForm.GenerateGrid()
            Else
                blnSuccess = Me.mfrmCurrentForm.Generate()
            End If

            If Not blnSuccess Then
                glbError.ShowError()
                Exit Sub
            End If


            With mfrmCurrentForm.ReportViewer

                If .IsDisposed Then Exit Sub

                If .Text.Length = 0 Then
                    ' Gives an untitled viewer the menu text as its caption.
                    .Text = Me.mlblCurrentSubMenu.Text
                End If
                .Show()
            End With

            Me.AddToRecent()

            mblnGenerated = True

            'But there are certain reports we don't save
            If Not (Me.mintCurrentReportLabel.Report.ID = 10 Or Me.mintCurrentReportLabel.Report.ID = 19 Or Me.mintCurrentReportLabel.Report.ID = 36) Then
                ' Reports 10, 19 and 36 are excluded here as well, matching the settings loading
                ' skipped in LoadReport.
                agxReportSettings.Helpers.SaveState(mfrmCurrentForm, Me.mintCurrentReportLabel.Report.ID)
            End If

        Catch exc As Exception
            glbError.SetError(exc, -1, "", "", "")
            glbError.ShowError()

        Finally
            Cursor = Cursors.Default
        End Try
    End Sub

    Private Sub btnGenerate_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnGenerate.Click
        GenerateReport(False)
    End Sub

    Private Sub btnGenerateGrid_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnGenerateGrid.Click
        GenerateReport(True)
    End Sub

    Private Sub numMenu_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles numMenu.Enter
        ' Tints the menu column while the hidden control has focus, using a colour taken from a
        ' designer label.
        flwMain.BackColor = lblFocusOnColor.BackColor
    End Sub

    Private Sub numMenu_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles numMenu.Leave
        flwMain.BackColor = lblFocusOffColor.BackColor
    End Sub

    ''' <summary>
    ''' numMenu sits off-screen at rest value 0. The Up arrow makes its value 1, so MoveMenu(True)
    ''' moves up, and any other change moves down. Resetting the value to 0 fires this handler
    ''' again, and the static flag makes that nested call return at once.
    ''' </summary>
    Private Sub numMenu_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles numMenu.ValueChanged
        Static blnDontRun As Boolean = False
        If blnDontRun = False Then
            blnDontRun = True
            MoveMenu(numMenu.Value = 1)
            numMenu.Value = 0
            blnDontRun = False
        End If
    End Sub

    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click
        Me.Close()
    End Sub

    Private Sub mfrmCurrentForm_StateRefreshed() Handles mfrmCurrentForm.StateRefreshed
        ' Re-evaluates the buttons whenever the hosted form reports a state change.
        Me.EnableButtons()
    End Sub

    Private Sub frmReportConsole_FormClosed(ByVal sender As System.Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        ' Broadcast only if at least one report was generated while the console was open.
        If mblnGenerated Then
            mgrGXObserver.BroadCast(mgrGXObserver.enmObserverMessages.iRefreshRecentReports)
        End If
    End Sub

    Private Sub frmReportConsole_FormClosing(ByVal sender As Object, ByVal e As FormClosingEventArgs) Handles Me.FormClosing
        ' Keeps the console open when a dirty T4 or RL1 form fails to save.
        If Not CheckSaveRequired() Then
            e.Cancel = True
        End If
    End Sub

    ''' <summary>
    ''' Order matters. Resizer exclusions come before AESetupBase, and strings follow
    ''' InitializeComponent. numMenu goes off-screen with TabIndex 0. The menu is built, its first
    ''' section is opened (which also loads that section's first report), and only then is
    ''' AESetupResize called.
    ''' </summary>
    Private Function InitializeForm() As Boolean Implements IAEForm.InitializeForm

        Me.SetupBeforeResizerSpecial()
        Me.AESetupBase(Me)
        Me.SetGuiStrings()
        Me.numMenu.Location = New Point(-100, -100)
        Me.numMenu.TabIndex = 0
        MenuLoad(ExcludeList)
        MenuClick(Me.mlblFirstSection)
        Me.AESetupResize()

        Return True

    End Function

    Public Function AEGetReportFormName() As String
        ' Requires a report form to be loaded, since it reads mfrmCurrentForm directly.
        Return mfrmCurrentForm.Name
    End Function

    ''' <summary>
    ''' Returns a distinguishing help parameter only for the four reports that share dialog classes
    ''' in GetReportForm. Every other report returns an empty string.
    ''' </summary>
    Public Overrides Function AEGetHelpParam() As String
        Dim strHelpParam As String = String.Empty

        Select Case Me.mlblCurrentSubMenu.Report.ReportID
            Case mgrGXStatic.genmReport.GSTReport : strHelpParam = "GST"
            Case mgrGXStatic.genmReport.PSTReport : strHelpParam = "PST"
            Case mgrGXStatic.genmReport.Purchases : strHelpParam = "Purchases"
            Case mgrGXStatic.genmReport.Sales : strHelpParam = "Sales"
        End Select
        Return strHelpParam

    End Function

    Private Sub Form_KeyDown(ByVal sender As Object, ByVal e As KeyEventArgs) Handles MyBase.KeyDown

    End Sub

End Class

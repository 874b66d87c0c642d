' Builds a tabbed workspace that shows one fiscal year's livestock, crop, input, receivable,
' payable and, for province code "PE", perishable report rows, each in its own embedded sub-form.
' InitializeForm adds the tabs, loads the lists through mgrGXAgriStability and hands them to the
' sub-forms. Changing the year in cboYear clears and reloads every list. The same lists feed the
' combined printed report built page by page in btnGenerateReport_Click, the export dialog and
' Save, which writes the crop and perishable lists back. Province code checks ("PE", "SK", "ON")
' decide which tabs, buttons, loaders and report layouts are used, and the dirty flag ties Save to
' the closing prompt.
Option Strict On
Option Explicit On

Imports System.ComponentModel
Imports MivaDex

''' <summary>
''' Implements IAEForm through InitializeForm; a False result from it means the error has been
''' recorded in glbError.
''' </summary>
Friend Class frmCAIS
    Inherits frmBase
    Implements IAEForm


    ''' <summary>
    ''' Report viewer reused across report runs; set to Nothing when it unloads, so the next run
    ''' creates a new one.
    ''' </summary>
    Private WithEvents mrptv As New frmReportViewer
    ''' <summary>
    ''' Sub-forms embedded as tab pages; declared WithEvents so Cais_DrillDown can handle their
    ''' DrillDown events. The perishables form is only embedded and loaded for province PE.
    ''' </summary>
    Friend WithEvents mfrmCaisLive As New frmCAISLivestock
    Friend WithEvents mfrmCaisCrop As New frmCAISCrop
    Friend WithEvents mfrmCaisInputs As New frmCAISInputs
    Friend WithEvents mfrmCaisRec As New frmCAISRec
    Friend WithEvents mfrmCaisPay As New frmCAISPay
    Friend WithEvents mfrmCaisPerish As New frmCAISPerish
    ''' <summary>
    ''' Report rows built by LoadData for the selected year. The builders append with Add, so Reload
    ''' must replace these lists with empty ones before loading again.
    ''' </summary>
    Private mlstAgristabilityReportLive As New List(Of clsGXAgristabilityReportLive)
    Private mlstAgristabilityReportCrop As New List(Of clsGXAgristabilityReportCrop)
    Private mlstAgristabilityReportInput As New List(Of clsGXAgristabilityReportInput)
    Private mlstAgristabilityRec As New List(Of clsGXAgristabilityReportRecPay)
    Private mlstAgristabilityPay As New List(Of clsGXAgristabilityReportRecPay)
    Private mslCAISReportPerish As New List(Of clsGXAgristabilityReportPerishSale)
    ''' <summary>
    ''' Nothing until LoadData runs its PE branch or Reload replaces them; every read of them in
    ''' this class sits on a PE-only path.
    ''' </summary>
    Private mslCAISReportPerishRemaining As List(Of clsGXAgristabilityReportPerishSale)
    Private mslCAISReportPerishDumped As List(Of clsGXAgristabilityReportCropDumped)
    Private mslCAISReportPerishResale As New List(Of clsGXAgriStabilityPEIResaleAccounts)
    ''' <summary>
    ''' Checked by Form_Closing to decide whether to ask about unsaved changes; Save clears it.
    ''' </summary>
    Friend mobjDirty As New DirtyHelper
    ''' <summary>
    ''' Stays False until InitializeForm finishes, so Reload and the resale handler do nothing while
    ''' the form is still being set up.
    ''' </summary>
    Private mbFormLoaded As Boolean
    ''' <summary>
    ''' Year whose data is loaded; set from cboYear and passed to every loader, report, drill-down
    ''' and save call.
    ''' </summary>
    Private mobjFiscalYear As clsGXFiscalYears

    Public Function InitializeForm() As Boolean Implements IAEForm.InitializeForm
        Try
            ' Set up all the basics for the form
            AESetupBase(Me)
            ' The grid title resize argument differs between English and the other language.
            If prxLanguage.IsEnglish Then
                AEFormSetResizeGridTitle(3) 'Resize the grid column 
            Else
                AEFormSetResizeGridTitle(4) 'Resize the grid column 
            End If
            ' Tabs must exist before LoadSubForms shows and hides them, and LoadData must give
            ' each sub-form its list before that sub-form's LoadForm reads it.
            AddTabs()
            SetGUIStrings()
            SetControls()
            LoadData()
            LoadSubForms()
            ' Marks the form as loaded through Tag; mbFormLoaded below is the flag this class
            ' itself checks.
            Me.Tag = "<LOADED>"
            ' The resale button appears only for PE. Export appears only for SK, and only when
            ' its workbook can be written here.
            btnResale.Visible = mgrGXAgriStability.GetAgriStabilityProvince = "PE"
            btnExport.Visible = (mgrGXAgriStability.GetAgriStabilityProvince = "SK") AndAlso MELRAREN.utlGXLocal.ExcelInstalled = True
            ' Set only after all loading, so a year-change event raised during setup skips Reload.
            mbFormLoaded = True
            AESetupResize()

        Catch Ex As Exception
            ' The error is recorded in glbError rather than shown here; the caller gets False.
            glbError.SetError(Ex, -1, "", "", "")
            Return False
        End Try
        Return True
    End Function

    Private Sub SetGUIStrings()
        ' Captions come from the message table by numeric ID, so the text follows the current
        ' language.
        Me.Text = utlMsg.GetString(-1728804765, "", "", "")
        btnCancel.Text = utlMsg.GetString(-227292745, "", "", "")
        btnSave.Text = utlMsg.GetString(-952164610, "", "", "")
        btnGenerateReport.Text = utlMsg.GetString(979806118, "", "", "")
        btnResale.Text = utlMsg.GetString(1197925767, "", "", "")
        btnExport.Text = utlMsg.GetString(-286256585, "", "", "")
        lblYear.Text = utlMsg.GetString(-1629043844, "", "", "")
    End Sub

    Private Sub SetControls()
        cboYear.AESetup()
    End Sub

    ''' <summary>
    ''' Makes the tab control visible, shows every page once, hides all but the selected page, then
    ''' has each sub-form load the list LoadData assigned to it.
    ''' </summary>
    Private Sub LoadSubForms()
        Me.tabMain.Visible = True
        For Each p As TabPage In Me.tabMain.TabPages
            p.Show()
        Next
        ' Under Mono the tab control hides only the page it leaves, so only the selected page stays shown.
        For Each p As TabPage In Me.tabMain.TabPages
            If p IsNot Me.tabMain.SelectedTab Then p.Hide()
        Next

        ' Each LoadForm relies on the list property set in LoadData; the perishables form is
        ' loaded only for PE, matching AddTabs.
        mfrmCaisLive.LoadForm()
        mfrmCaisCrop.LoadForm()
        mfrmCaisInputs.LoadForm()
        mfrmCaisRec.LoadForm()
        mfrmCaisPay.LoadForm()
        If mgrGXAgriStability.GetAgriStabilityProvince() = "PE" Then mfrmCaisPerish.LoadForm()
    End Sub

    ''' <summary> 
    ''' Adds the requested tabs to the CAIS workspace form. 
    ''' </summary>
    Private Sub AddTabs()
        ' Page titles come from the message table; AddTabPage embeds each sub-form in its page.
        AddTabPage(Me.mtabpCaisLive, "mtabpCaisLive", utlMsg.GetString(1004242883, "", "", ""), mfrmCaisLive)
        AddTabPage(Me.mtabpCaisCrop, "mtabpCaisCrop", utlMsg.GetString(-1771695581, "", "", ""), mfrmCaisCrop)
        AddTabPage(Me.mtabpCaisInputs, "mtabpCaisInputs", utlMsg.GetString(-468149912, "", "", ""), mfrmCaisInputs)
        AddTabPage(Me.mtabpCaisRec, "mtabpCaisRec", utlMsg.GetString(-977395511, "", "", ""), mfrmCaisRec)
        AddTabPage(Me.mtabpCaisPay, "mtabpCaisPay", utlMsg.GetString(1516217005, "", "", ""), mfrmCaisPay)
        ' The perishables tab exists only for PE; the same province check guards its Show,
        ' LoadForm, data load and save.
        If mgrGXAgriStability.GetAgriStabilityProvince() = "PE" Then AddTabPage(Me.mtabpCaisPerish, "mtabpCaisPerish", utlMsg.GetString(-1090121560, "", "", ""), mfrmCaisPerish)

        ' Embedded forms stay invisible until shown, so each one is shown after AddTabPage places
        ' it.
        mfrmCaisLive.Show()
        mfrmCaisCrop.Show()
        mfrmCaisInputs.Show()
        mfrmCaisRec.Show()
        mfrmCaisPay.Show()
        If mgrGXAgriStability.GetAgriStabilityProvince() = "PE" Then mfrmCaisPerish.Show()
    End Sub

    ''' <summary>
    ''' Adds the form as a child to the workspace tabs.
    ''' </summary>
    ''' <param name="ctl">The TabPage control to set up before adding the form</param>
    ''' <param name="sName">The name of the tab page</param>
    ''' <param name="sTitle">The title to be displayed on the form's tab page</param>
    ''' <param name="frm">The form that will be displayed on the tab page.</param>
    Private Sub AddTabPage(ByVal ctl As TabPage, ByVal sName As String, ByVal sTitle As String, ByVal frm As Form)
        'Set and add a Tab key for the page
        With ctl
            ' Every page gets the same fixed location and size.
            .Location = New System.Drawing.Point(4, 22)
            .Name = sName
            .Size = New System.Drawing.Size(790, 435)
            .TabIndex = 0
            .Text = sTitle
            ' In the non-English language, any "cont." in the title is replaced with "suite".
            If Not prxLanguage.IsEnglish Then
                .Text = Replace(.Text, "cont.", "suite")
            End If
        End With

        'Set up and add the form for the page.
        frm.Top = 8
        frm.Left = 4
        ' A form must stop being top-level before it can be added to another control's Controls
        ' collection; adding a top-level form throws.
        frm.TopLevel = False
        frm.FormBorderStyle = FormBorderStyle.None
        ' The page joins tabMain first and then hosts the form.
        tabMain.Controls.Add(ctl)
        ctl.Controls.Add(frm)
    End Sub

    ''' <summary> 
    ''' Loads the report data for the selected fiscal year. 
    ''' </summary>
    Private Sub LoadData()
        ' Lookup tables are refreshed first so the loaders below read current values.
        mgrGXAgriStability.RefreshLookupTables()

        ' PE uses its own inventory builder and passes True to the receivable and payable loaders;
        ' every other province uses the grouped builder and passes False.
        If mgrGXAgriStability.GetAgriStabilityProvince() = "PE" Then
            GetInvValuationDataPEI()
            mlstAgristabilityRec = mgrGXAgriStability.GetRecievables(mobjFiscalYear, True)
            mlstAgristabilityPay = mgrGXAgriStability.GetPayables(mobjFiscalYear, True)
        Else
            GetInvValuationData()
            mlstAgristabilityRec = mgrGXAgriStability.GetRecievables(mobjFiscalYear, False)
            mlstAgristabilityPay = mgrGXAgriStability.GetPayables(mobjFiscalYear, False)
        End If


        ' Hands the freshly built lists to the sub-forms; only the crop form also receives the
        ' fiscal year.
        mfrmCaisCrop.CAISReportCrop = mlstAgristabilityReportCrop
        mfrmCaisCrop.FiscalYear = mobjFiscalYear
        mfrmCaisLive.CAISReportLive = mlstAgristabilityReportLive
        mfrmCaisInputs.CAISReportInput = mlstAgristabilityReportInput
        mfrmCaisRec.CAISReportRec = mlstAgristabilityRec
        mfrmCaisPay.CAISReportPay = mlstAgristabilityPay

        ' Perishable lists are loaded only for PE; for other provinces they keep whatever they
        ' held before.
        If mgrGXAgriStability.GetAgriStabilityProvince() = "PE" Then
            mslCAISReportPerish = mgrGXAgriStability.GetPerishablesList(mobjFiscalYear)
            mslCAISReportPerishRemaining = mgrGXAgriStability.GetPerishableRemainingList(mobjFiscalYear)
            mslCAISReportPerishDumped = mgrGXAgriStability.GetPerishableDumpedList(mobjFiscalYear)
            mfrmCaisPerish.CAISReportPerish = mslCAISReportPerish
            mfrmCaisPerish.CAISReportPerishRemaining = mslCAISReportPerishRemaining
            mfrmCaisPerish.CAISReportPerishdumped = mslCAISReportPerishDumped
        End If
    End Sub
    Private Sub Form_Closing(ByVal sender As System.Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles MyBase.Closing
        ' Asks only when there are unsaved changes. Yes saves, and keeps the form open if Save
        ' returns False; Cancel keeps it open; any other answer lets it close without saving.
        If mobjDirty.IsDirty Then
            Me.BringToFront()
            Select Case utlMsg.ShowSaveConfirmation
                Case DialogResult.Yes
                    If Not Save() Then
                        e.Cancel = True
                        Exit Sub
                    End If
                Case DialogResult.Cancel
                    e.Cancel = True
                    Exit Sub
            End Select
        End If
    End Sub
#Region "Button Events"
    Private Sub btnSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSave.Click
        ' Save clears the dirty flag, so the Close that follows does not ask again.
        Save()
        Me.Close()
    End Sub
    ''' <summary>
    ''' Writes back only the perishable list (PE only) and the crop list; the other lists are not
    ''' saved here. Clears the dirty flag afterwards.
    ''' </summary>
    Private Function Save() As Boolean
        If (mgrGXAgriStability.GetAgriStabilityProvince() = "PE") Then
            mgrGXAgriStability.UpdateCAISPerishable(mslCAISReportPerish, mobjFiscalYear)
        End If

        mgrGXAgriStability.UpdateCAISCrop(mlstAgristabilityReportCrop, mobjFiscalYear)

        mobjDirty.IsDirty = False
        Return True
    End Function

    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        ' The dialog result is set first; closing still passes through Form_Closing, which asks
        ' about unsaved changes.
        Me.DialogResult = Windows.Forms.DialogResult.Cancel
        Me.Close()
    End Sub

    ''' <summary>
    ''' Combines the selected year's rows with every earlier year's rows, marked as opening amounts,
    ''' sorts them, then groups them into livestock, input and crop report rows.
    ''' </summary>
    Private Sub GetInvValuationData()
        'load list of data for current years
        Dim lstData As New List(Of clsGXAgristabilityReport)

        ' Both loaders append into the same list.
        mgrGXAgriStability.LoadAgrstabilityReportList(lstData, mobjFiscalYear)
        mgrGXAgriStability.LoadAgristabilityReportListOther(lstData, mobjFiscalYear)

        'load list of starting amounts from previous years
        Dim lstStarting As New List(Of clsGXAgristabilityReport)
        GetPreviousYearsOpeningAmounts(lstStarting)

        'copy previous years records to current years dataset and set as opening amounts
        Dim objTmp As clsGXAgristabilityReport
        Dim objNew As clsGXAgristabilityReport
        ' objNew ends up referring to the same object as objTmp, so the "O" transaction type is
        ' also set on the item held in lstStarting.
        For Each objTmp In lstStarting
            objNew = New clsGXAgristabilityReport
            objNew = objTmp
            objNew.InventoryTransactionType = "O"
            lstData.Add(objNew)
        Next

        'sort new list by commodity id and commodity type
        Dim sortedList As IEnumerable(Of clsGXAgristabilityReport) = lstData.OrderBy(Function(x) x.AgristabilityCommodityID) _
            .ThenBy(Function(x) x.CommodityType).Select(Function(a) a)

        'readjust original data pointer and scale back memory
        lstData = sortedList.ToList

        'loop through new data set, grouping by grouping id
        GetInvValuationData2(lstData, lstStarting)
    End Sub

    ''' <summary>
    ''' Walks back one fiscal year at a time from the selected year until GetPreviousFiscalYear
    ''' returns Nothing, appending each earlier year's rows to lstStarting. With years 1, 2 and 3
    ''' and year 3 selected, year 2's rows are added, then year 1's.
    ''' </summary>
    Private Sub GetPreviousYearsOpeningAmounts(ByRef lstStarting As List(Of clsGXAgristabilityReport))
        'get list of all previous years
        Dim objPrevYear As clsGXFiscalYears = Nothing

        objPrevYear = mgrGXFiscalYears.GetPreviousFiscalYear(mobjFiscalYear)
        'get a list of all starting transactions for every previous year
        If Not objPrevYear Is Nothing Then
            Do Until objPrevYear Is Nothing
                'get starting balances for previous year and add to current years datalist
                mgrGXAgriStability.LoadAgrstabilityReportList(lstStarting, objPrevYear)
                mgrGXAgriStability.LoadAgristabilityReportListOther(lstStarting, objPrevYear)
                objPrevYear = mgrGXFiscalYears.GetPreviousFiscalYear(objPrevYear)
            Loop
        End If
    End Sub

    ''' <summary>
    ''' Turns the sorted rows into report entries: each run of rows sharing a GroupingId becomes one
    ''' livestock, input or crop entry, and every row in the run is merged into it.
    ''' </summary>
    Private Sub GetInvValuationData2(ByVal lst As List(Of clsGXAgristabilityReport), ByVal lstStarting As List(Of clsGXAgristabilityReport))
        Dim objTmp As clsGXAgristabilityReport
        ' These start as objects in no list; they are replaced when a group of their type starts.
        Dim objLast As New clsGXAgristabilityReport
        Dim objLive As New clsGXAgristabilityReportLive
        Dim objCrop As New clsGXAgristabilityReportCrop
        Dim objInput As New clsGXAgristabilityReportInput

        Dim strLastGroup As String = ""

        For Each objTmp In lst
            'if grouping id is different, create new object
            If objTmp.GroupingId <> strLastGroup Then
                ' The first row of a group decides which list receives the new entry.
                Select Case objTmp.CommodityType
                    Case mgrGXStatic.genmAgriStabilityCommodityType.Livestock
                        objLive = New clsGXAgristabilityReportLive
                        mlstAgristabilityReportLive.Add(objLive)
                    Case mgrGXStatic.genmAgriStabilityCommodityType.Inputs
                        objInput = New clsGXAgristabilityReportInput
                        mlstAgristabilityReportInput.Add(objInput)
                    Case Else
                        objCrop = New clsGXAgristabilityReportCrop
                        mlstAgristabilityReportCrop.Add(objCrop)
                End Select
                strLastGroup = objTmp.GroupingId
            End If


            ' Each row, including the first of its group, is merged into the current object of its
            ' own type. Rows G1 (crop), G1 (crop), G2 (livestock) give one crop entry built from
            ' two rows and one livestock entry.
            Select Case objTmp.CommodityType
                Case mgrGXStatic.genmAgriStabilityCommodityType.Livestock
                    mgrGXAgriStability.FillReportFromLivestock(objTmp, objLive)
                Case mgrGXStatic.genmAgriStabilityCommodityType.Inputs
                    mgrGXAgriStability.FillReportFromInput(objTmp, objInput)
                Case Else
                    mgrGXAgriStability.FillReportFromCrop(objTmp, objCrop, mobjFiscalYear)
            End Select
        Next
    End Sub

    ''' <summary>
    ''' Builds livestock and crop entries from one pair of loaders, then input entries from a
    ''' separate pair, each with its own grouping pass.
    ''' </summary>
    Private Sub GetInvValuationDataPEI()
        'load list of data for current years
        Dim lstData As New List(Of clsGXAgristabilityReport)
        lstData = New List(Of clsGXAgristabilityReport)

        ' Both loaders append into the same list, each given False.
        mgrGXAgriStability.LoadCAISReportArrayListCAIS(lstData, False, mobjFiscalYear)
        mgrGXAgriStability.LoadCAISReportArrayListOther(lstData, False, mobjFiscalYear)

        GetInvValuationData2PEI(lstData, mlstAgristabilityReportLive, mlstAgristabilityReportCrop)

        ' A fresh list keeps the input rows apart from the rows already grouped.
        lstData = New List(Of clsGXAgristabilityReport)
        mgrGXAgriStability.LoadCAISReportArrayListCAISPEIInputs(lstData, mobjFiscalYear)
        mgrGXAgriStability.LoadCAISReportArrayListOtherPEIInputs(lstData, mobjFiscalYear)

        GetInvValuationData2InputsPEI(lstData)
    End Sub

    ''' <summary>
    ''' Groups by AgristabilityCommodityID rather than GroupingId. Input rows are skipped in both
    ''' selects, since GetInvValuationData2InputsPEI builds inputs; the new entries go into the
    ''' lists passed in.
    ''' </summary>
    Private Sub GetInvValuationData2PEI(ByVal lstData As List(Of clsGXAgristabilityReport), ByRef lstLive As List(Of clsGXAgristabilityReportLive), ByVal lstCrop As List(Of clsGXAgristabilityReportCrop))
        Dim strCAISCD = ""
        Dim objData As clsGXAgristabilityReport
        Dim objLivestock As clsGXAgristabilityReportLive = Nothing
        Dim objCrop As clsGXAgristabilityReportCrop = Nothing

        For Each objData In lstData
            ' A change of commodity ID starts a new livestock or crop entry, chosen by that row's
            ' type; IDs A, A, B give two entries, the first built from two rows.
            If objData.AgristabilityCommodityID <> strCAISCD Then
                Select Case objData.CommodityType
                    Case mgrGXStatic.genmAgriStabilityCommodityType.Inputs
                    Case mgrGXStatic.genmAgriStabilityCommodityType.Livestock
                        objLivestock = New clsGXAgristabilityReportLive
                        lstLive.Add(objLivestock)
                    Case Else
                        objCrop = New clsGXAgristabilityReportCrop
                        lstCrop.Add(objCrop)
                End Select
                strCAISCD = objData.AgristabilityCommodityID
            End If

            Select Case objData.CommodityType
                Case mgrGXStatic.genmAgriStabilityCommodityType.Inputs
                Case mgrGXStatic.genmAgriStabilityCommodityType.Livestock
                    mgrGXAgriStability.FillReportFromLivestock(objData, objLivestock)

                Case Else
                    mgrGXAgriStability.FillReportFromCrop(objData, objCrop, mobjFiscalYear)
            End Select
        Next
    End Sub

    ''' <summary>
    ''' Starts a new input entry whenever AccountNumber differs from the previous row's, so rows of
    ''' one account must be adjacent; non-input rows are ignored.
    ''' </summary>
    Private Sub GetInvValuationData2InputsPEI(ByVal lst As List(Of clsGXAgristabilityReport))
        Dim intAcctNo As Integer = 0
        Dim objTmp As clsGXAgristabilityReport = Nothing
        Dim objInput As clsGXAgristabilityReportInput = Nothing

        For Each objTmp In lst
            'if account number changes create a new input for the list.
            If objTmp.AccountNumber <> intAcctNo Then
                Select Case objTmp.CommodityType
                    Case mgrGXStatic.genmAgriStabilityCommodityType.Inputs
                        objInput = New clsGXAgristabilityReportInput
                        mlstAgristabilityReportInput.Add(objInput)

                    Case Else
                End Select
                ' The tracked number updates on every change, including for a non-input row that
                ' created no entry.
                intAcctNo = objTmp.AccountNumber
            End If
            Select Case objTmp.CommodityType
                Case mgrGXStatic.genmAgriStabilityCommodityType.Inputs
                    mgrGXAgriStability.FillReportFromInputPEIInputs(objTmp, objInput)

                Case Else
            End Select
        Next
    End Sub


#End Region
    ''' <summary>
    ''' Drops the reference when the viewer unloads, so the next report run builds a new viewer
    ''' instead of reusing the unloaded one.
    ''' </summary>
    Private Sub mrptv_Unloading() Handles mrptv.Unloading
        mrptv = Nothing
    End Sub


    ''' <summary>
    ''' Builds one combined document: livestock pages, crop pages, then a province-specific
    ''' input/receivable/payable report and, for PE, a perishables report. Each report runs on its
    ''' own and its pages are copied into the viewer, with numbering continued from the pages
    ''' already there.
    ''' </summary>
    Private Sub btnGenerateReport_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnGenerateReport.Click
        Dim strProv As String
        Dim i As Integer
        Dim objCaisInv As rptCAISLivestock
        Dim objCaisCrop As rptCAISCrop
        Dim dtt As DataTable
        Dim dvt As DataView

        Try

            Cursor.Current = Cursors.WaitCursor
            If mrptv Is Nothing _
                Then
                mrptv = New frmReportViewer
            End If
            'Need to reset the viewer's document so pages from an earlier run are not kept.
            mrptv.Viewer1.Document = New GrapeCity.ActiveReports.Document.SectionDocument
            mrptv.Text = utlMsg.GetString(244679601, "", "", "")
            Dim iCopies As Integer
            ' Each section is skipped when its list is empty.
            If mlstAgristabilityReportLive.Count > 0 Then
                objCaisInv = New rptCAISLivestock
                ' mgrGXAgriStability turns the livestock and crop lists into data views; the crop
                ' view also needs the fiscal year ID.
                objCaisInv.DataSource = mgrGXAgriStability.GetDataViewLive(mlstAgristabilityReportLive)
                objCaisInv.DataMember = "Table"
                objCaisInv.SetStartPageNumber = 1
                objCaisInv.FiscalYear = mobjFiscalYear
                objCaisInv.Run()
                ' Pages are zero-based, hence index i - 1 for i from 1 to the page count.
                iCopies = objCaisInv.Document.Pages.Count
                For i = 1 To iCopies
                    mrptv.Viewer1.Document.Pages.Add(objCaisInv.Document.Pages(i - 1))
                Next
            End If


            If mlstAgristabilityReportCrop.Count > 0 Then
                objCaisCrop = New rptCAISCrop
                objCaisCrop.DataSource = mgrGXAgriStability.GetDataViewCrop(mlstAgristabilityReportCrop, mobjFiscalYear.FiscalYearID)
                objCaisCrop.DataMember = "Table"
                ' Continues numbering: if the livestock report produced 3 pages, the crop report
                ' starts at page 4.
                objCaisCrop.SetStartPageNumber = mrptv.Viewer1.Document.Pages.Count + 1
                objCaisCrop.FiscalYear = mobjFiscalYear
                objCaisCrop.Run()
                iCopies = objCaisCrop.Document.Pages.Count
                For i = 1 To iCopies
                    mrptv.Viewer1.Document.Pages.Add(objCaisCrop.Document.Pages(i - 1))
                Next
            End If

            strProv = mgrGXAgriStability.GetAgriStabilityProvince()
            Select Case strProv
                Case "ON"
                    ' One table holds inputs, receivables and payables, tagged as sections 1, 2
                    ' and 3; sorting on Section first keeps that order in the report.
                    If mlstAgristabilityReportInput.Count > 0 Or mlstAgristabilityRec.Count > 0 Or mlstAgristabilityPay.Count > 0 Then
                        Dim objCaisInputOnt As New rptCAISInputsOnt()
                        dtt = mgrGXAgriStability.GetDataViewInputsRecPay()

                        mgrGXAgriStability.GetDataViewInputsAppend(dtt, mlstAgristabilityReportInput, 1)
                        mgrGXAgriStability.GetDataViewRecPayAppend(dtt, mlstAgristabilityRec, 2)
                        mgrGXAgriStability.GetDataViewRecPayAppend(dtt, mlstAgristabilityPay, 3)

                        dvt = New DataView(dtt)
                        dvt.Sort = "Section,Description"
                        ' The report runs only when the appended table actually has rows.
                        If dtt.Rows.Count > 0 Then
                            objCaisInputOnt.DataSource = dvt
                            objCaisInputOnt.DataMember = "Table"
                            objCaisInputOnt.FiscalYear = mobjFiscalYear
                            objCaisInputOnt.SetStartPageNumber = mrptv.Viewer1.Document.Pages.Count + 1
                            objCaisInputOnt.Run()
                            iCopies = objCaisInputOnt.Document.Pages.Count
                            For i = 1 To iCopies
                                mrptv.Viewer1.Document.Pages.Add(objCaisInputOnt.Document.Pages(i - 1))
                            Next
                        End If
                    End If

                Case "PE"
                    If mlstAgristabilityReportInput.Count > 0 Or mlstAgristabilityRec.Count > 0 Or mlstAgristabilityPay.Count > 0 Then
                        Dim objCaisInputPei As New rptCAISInputsPEI()
                        dtt = mgrGXAgriStability.GetDataViewInputsRecPay()

                        mgrGXAgriStability.GetDataViewInputsAppend(dtt, mlstAgristabilityReportInput, 1)
                        mgrGXAgriStability.GetDataViewRecPayAppend(dtt, mlstAgristabilityRec, 2)
                        mgrGXAgriStability.GetDataViewRecPayAppend(dtt, mlstAgristabilityPay, 3)

                        dvt = New DataView(dtt)
                        ' The order within each section differs by province: Description for ON,
                        ' Vendor then Description for PE, Code then Description for the rest.
                        dvt.Sort = "Section,Vendor,Description"
                        If dtt.Rows.Count > 0 Then
                            objCaisInputPei.DataSource = dvt
                            objCaisInputPei.DataMember = "Table"
                            objCaisInputPei.SetStartPageNumber = mrptv.Viewer1.Document.Pages.Count + 1
                            objCaisInputPei.FiscalYear = mobjFiscalYear
                            objCaisInputPei.Run()
                            iCopies = objCaisInputPei.Document.Pages.Count
                            For i = 1 To iCopies
                                mrptv.Viewer1.Document.Pages.Add(objCaisInputPei.Document.Pages(i - 1))
                            Next
                        End If
                    End If

                    ' Runs when any of the three perishable lists has entries; unlike the other
                    ' reports it sets no DataMember.
                    If mslCAISReportPerish.Count > 0 Or mslCAISReportPerishRemaining.Count > 0 Or mslCAISReportPerishDumped.Count > 0 Then
                        Dim objCaisPerishPEI As New rptCAISPerishPEI()
                        objCaisPerishPEI.DataSource = mgrGXAgriStability.GetDataViewPerishSales(mslCAISReportPerish, mslCAISReportPerishRemaining, mslCAISReportPerishDumped)
                        objCaisPerishPEI.SetStartPageNumber = mrptv.Viewer1.Document.Pages.Count + 1
                        objCaisPerishPEI.FiscalYear = mobjFiscalYear
                        objCaisPerishPEI.Run()

                        iCopies = objCaisPerishPEI.Document.Pages.Count
                        For i = 1 To iCopies
                            mrptv.Viewer1.Document.Pages.Add(objCaisPerishPEI.Document.Pages(i - 1))
                        Next
                    End If

                Case Else
                    If mlstAgristabilityReportInput.Count > 0 Or mlstAgristabilityRec.Count > 0 Or mlstAgristabilityPay.Count > 0 Then
                        Dim objCaisInput As New rptCAISInputs()
                        dtt = mgrGXAgriStability.GetDataViewInputsRecPay()

                        mgrGXAgriStability.GetDataViewInputsAppend(dtt, mlstAgristabilityReportInput, 1)
                        mgrGXAgriStability.GetDataViewRecPayAppend(dtt, mlstAgristabilityRec, 2)
                        mgrGXAgriStability.GetDataViewRecPayAppend(dtt, mlstAgristabilityPay, 3)

                        dvt = New DataView(dtt)
                        dvt.Sort = "Section,Code,Description"
                        If dtt.Rows.Count > 0 Then
                            objCaisInput.DataSource = dvt
                            objCaisInput.DataMember = "Table"
                            objCaisInput.SetStartPageNumber = mrptv.Viewer1.Document.Pages.Count + 1
                            objCaisInput.FiscalYear = mobjFiscalYear
                            objCaisInput.Run()
                            iCopies = objCaisInput.Document.Pages.Count
                            For i = 1 To iCopies
                                mrptv.Viewer1.Document.Pages.Add(objCaisInput.Document.Pages(i - 1))
                            Next
                        End If

                    End If
            End Select


            ' If no section produced pages, an error message is shown and the viewer stays hidden.
            If mrptv.Viewer1.Document.Pages.Count = 0 Then
                utlMsg.ShowErrorMessage(-9501905, "", "")
                Exit Sub
            End If

            mrptv.Show()
        Catch ex As Exception
            ' Any failure while building is shown as a plain message with the exception text.
            utlMsg.ShowMessage(ex.Message, "", utlMsg.MessageButtons.OK, utlMsg.MessageIcons.None, "", "", "", mgrGXStatic.genmCeresLinks.None)
        End Try

    End Sub

    ''' <summary>
    ''' The resale dialog works on the selected fiscal year. After OK, pending edits are saved
    ''' before Reload replaces the lists, since Reload discards their unsaved contents.
    ''' </summary>
    Private Sub btnResale_Click(sender As System.Object, e As System.EventArgs) Handles btnResale.Click
        Dim frmCais As New frmCAISResale
        frmCais.FiscalYear = mobjFiscalYear
        If frmCais.ShowDialog = DialogResult.OK AndAlso mbFormLoaded Then
            Save()
            Reload()
        End If
    End Sub

    ''' <summary>
    ''' Does nothing until the form is loaded. Lists are replaced with empty ones because the
    ''' builders append to them; receivables and payables need no reset, since LoadData assigns
    ''' them. The sub-forms then reload from the new lists and the layout is resized.
    ''' </summary>
    Private Sub Reload()
        If mbFormLoaded Then
            mslCAISReportPerish = New List(Of clsGXAgristabilityReportPerishSale)
            mslCAISReportPerishRemaining = New List(Of clsGXAgristabilityReportPerishSale)
            mslCAISReportPerishDumped = New List(Of clsGXAgristabilityReportCropDumped)
            mlstAgristabilityReportCrop = New List(Of clsGXAgristabilityReportCrop)
            mlstAgristabilityReportLive = New List(Of clsGXAgristabilityReportLive)
            mslCAISReportPerishResale = New List(Of clsGXAgriStabilityPEIResaleAccounts)
            mlstAgristabilityReportInput = New List(Of clsGXAgristabilityReportInput)

            LoadData()

            mfrmCaisLive.LoadForm()
            mfrmCaisCrop.LoadForm()
            mfrmCaisInputs.LoadForm()
            mfrmCaisRec.LoadForm()
            mfrmCaisPay.LoadForm()
            If mgrGXAgriStability.GetAgriStabilityProvince() = "PE" Then mfrmCaisPerish.LoadForm()
            AEFormDoResize()

        End If
    End Sub

    ''' <summary>
    ''' Handles cboYear's AEModified event; takes the newly chosen fiscal year and reloads every
    ''' list for it.
    ''' </summary>
    Private Sub cboYear_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboYear.AEModified
        mobjFiscalYear = cboYear.AEGetFiscalYear

        Reload()
    End Sub

    ''' <summary>
    ''' Passes the current lists to the export form; if it fails to initialize, the recorded error
    ''' is shown and the dialog is not opened.
    ''' </summary>
    Private Sub btnExport_Click(sender As System.Object, e As System.EventArgs) Handles btnExport.Click
        Dim frmCAISExport As New frmCAISExport
        If Not frmCAISExport.InitializeForm(mobjFiscalYear, mlstAgristabilityReportLive, mlstAgristabilityReportCrop, mlstAgristabilityReportInput, mlstAgristabilityRec, mlstAgristabilityPay) Then
            glbError.ShowError()
            Exit Sub
        End If
        frmCAISExport.ShowDialog()
    End Sub

    ''' <summary>
    ''' One handler serves all six sub-forms; the event arguments carry the drill-down type and the
    ''' key it needs.
    ''' </summary>
    Private Sub Cais_DrillDown(sender As System.Object, e As clsCAISDrillDownEventArgs) Handles mfrmCaisInputs.DrillDown, mfrmCaisRec.DrillDown,
        mfrmCaisPay.DrillDown, mfrmCaisPerish.DrillDown, mfrmCaisLive.DrillDown, mfrmCaisCrop.DrillDown
        Dim objDrillDown As utlCAISDrillDown

        ' Cleared first so HasError below reflects only this drill-down.
        glbError.ClearError()


        Select Case e.ReportType
            Case glbConstants.genmDrilldownReportType.CAISDrillDownInv
                'create DD report and display it.
                objDrillDown = New utlCAISDrillDown
                ' The inventory drill-down is keyed by fiscal year ID and commodity ID.
                objDrillDown.GenerateInventoryDrillDown(mobjFiscalYear.FiscalYearID, e.AgristabilityCommodityID)
                If glbError.HasError Then
                    glbError.ShowError()
                    Exit Sub
                End If
                With objDrillDown.ReportViewer
                    ' The viewer is shown only when the generated report has content; otherwise
                    ' nothing appears.
                    If .HasContent Then
                        .Show()
                    End If
                End With

            Case glbConstants.genmDrilldownReportType.CAISDrillDownPerish
                'create DD report and display it.
                objDrillDown = New utlCAISDrillDown
                ' The perishable drill-down needs only the transaction detail ID.
                objDrillDown.GeneratePerishDrillDown(e.TransactionDetailID)
                If glbError.HasError Then
                    glbError.ShowError()
                    Exit Sub
                End If
                With objDrillDown.ReportViewer
                    If .HasContent Then
                        .Show()
                    End If
                End With

            ' All four starting and ending receivable and payable types share one generator, which
            ' receives the type to tell them apart, plus the year and GroupingID. Any other type
            ' does nothing.
            Case glbConstants.genmDrilldownReportType.CAISDrillDownRecStarting, glbConstants.genmDrilldownReportType.CAISDrillDownRecEnding,
                glbConstants.genmDrilldownReportType.CAISDrillDownPayStarting, glbConstants.genmDrilldownReportType.CAISDrillDownPayEnding

                objDrillDown = New utlCAISDrillDown
                objDrillDown.GenerateRecPayDrillDown(e.ReportType, mobjFiscalYear.FiscalYearID, e.GroupingID)
                If glbError.HasError Then
                    glbError.ShowError()
                    Exit Sub
                End If
                With objDrillDown.ReportViewer
                    If .HasContent Then
                        .Show()
                    End If
                End With
        End Select

    End Sub


End Class

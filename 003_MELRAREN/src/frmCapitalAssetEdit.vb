''' <summary>
''' Implements a modal dialog that adds or edits one capital asset, either from asset setup or from
''' a transaction being entered. Each public ShowDialog overload seeds a working copy of the asset,
''' the original CCA schedule and the class combo, then calls the private ShowDialog, which builds
''' the controls and fills them through RefreshForm. On save, ValidateObjects copies the form into a
''' clone, validates it through mgrGXCapitalAssets, adopts it, and works out which CCA schedule row
''' the caller should insert or delete. The caller reads the results through the three read-only
''' properties after an OK result. In edit mode the form also listens to the shared observer,
''' reloads after a transaction is recorded, and unsubscribes when it closes.
''' </summary>
Friend Class frmCapitalAssetEdit

#Region " Properties "

    Public ReadOnly Property CapitalAsset() As clsGXCapitalAssets
        Get
            Return mobjCapitalAsset
        End Get
    End Property

    Public ReadOnly Property CCAScheduleToInsert() As clsGXCCASchedule
        Get
            Return mobjCCAScheduleToInsert
        End Get
    End Property

    Public ReadOnly Property CCAScheduleToDelete() As clsGXCCASchedule
        Get
            Return mobjCCAScheduleToDelete
        End Get
    End Property

#End Region

#Region " Definitions "

    ''' <summary>
    ''' Column indexes for flxTransactions. The order must match the agxAddCol calls in FormatGrid,
    ''' because FillGrid writes cells by these values.
    ''' </summary>
    Private Enum menmCols
        AuditNumber
        TransactionDate
        TransactionType
        Amount
    End Enum

#End Region

#Region " Member Variables "

    ''' <summary>
    ''' Working copy of the asset. It is a clone in edit mode and is replaced by the validated clone
    ''' in ValidateObjects. In edit mode RefreshAll can also reload it from storage.
    ''' </summary>
    Private mobjCapitalAsset As clsGXCapitalAssets
    ''' <summary>
    ''' Schedule the asset had when the dialog opened, or the 10.1 schedule passed in by a
    ''' transaction. It is Nothing in add mode, and MapCCASchedule chooses its branch by this.
    ''' </summary>
    Private mobjCCAScheduleOrig As clsGXCCASchedule
    ''' <summary>
    ''' Outputs of MapCCASchedule. Both are reset on every save attempt and are read by the caller
    ''' only after the dialog returns OK.
    ''' </summary>
    Private mobjCCAScheduleToInsert As clsGXCCASchedule
    Private mobjCCAScheduleToDelete As clsGXCCASchedule

    ''' <summary>
    ''' Set only by the add overloads. It controls the title, the observer subscription and the
    ''' locking in Enable.
    ''' </summary>
    Private mblnAddMode As Boolean = False
    ''' <summary>
    ''' Set by both transaction overloads. It changes the save button text, the cost captions, the
    ''' validation routine and which fields are locked.
    ''' </summary>
    Private mblnViaTransaction As Boolean = False
    Private mblnDirty As Boolean
    ''' <summary>
    ''' Tab direction captured in ProcessTabKey and moved into the Leave field by txtPercent_Leave.
    ''' Nothing means the focus did not leave by Tab.
    ''' </summary>
    Private mblnBusinessPercentTabForward As Boolean? = Nothing
    Private mblnBusinessPercentLeaveForward As Boolean? = Nothing

#End Region

#Region " Show Dialog "

    ''' <summary>
    ''' Add from setup: starts a blank asset at 100% business use, with the purchase date set to the
    ''' day before the current fiscal year begins. For example, a year starting Jan 1 gives Dec 31
    ''' of the prior year. The combo offers every class.
    ''' </summary>
    Public Overloads Function ShowDialog(ByVal frm As frmCapitalAssetSetup) As DialogResult
        mblnAddMode = True

        mobjCapitalAsset = New clsGXCapitalAssets()
        mobjCapitalAsset.PurchaseDate = mgrGXBusinessInformation.Settings.GetCurrentFiscalYear.FiscalYearBegin.AddDays(-1)
        mobjCapitalAsset.BusinessPercent = 100
        mobjCCAScheduleOrig = Nothing

        LoadComboCCA()

        Return ShowDialog()
    End Function

    ''' <summary>
    ''' Edit from setup: works on a clone so that a cancel leaves the caller's object unchanged, and
    ''' remembers the asset's current schedule.
    ''' </summary>
    Public Overloads Function ShowDialog(ByVal frm As frmCapitalAssetSetup, ByVal objCapitalAsset As clsGXCapitalAssets) As DialogResult

        mobjCapitalAsset = objCapitalAsset.Clone()
        mobjCCAScheduleOrig = mobjCapitalAsset.GetCCASchedule()

        LoadComboCCA()

        Return ShowDialog()
    End Function

    ''' <summary>
    ''' Add from a transaction: the purchase date and both costs come from the transaction. The
    ''' combo is limited to the schedules tied to the account.
    ''' </summary>
    Public Overloads Function ShowDialog(ByVal frm As frmTransactionEdit, ByVal objAccount As clsGXAccounts, ByVal dteDefaultDate As Date, ByVal decDefaultCost As Decimal) As DialogResult
        mblnAddMode = True
        mblnViaTransaction = True

        mobjCapitalAsset = New clsGXCapitalAssets()
        mobjCapitalAsset.PurchaseDate = dteDefaultDate
        mobjCapitalAsset.BusinessPercent = 100
        mobjCapitalAsset.OriginalCost = decDefaultCost
        mobjCapitalAsset.AdjustedCost = decDefaultCost
        mobjCCAScheduleOrig = Nothing

        LoadComboCCA(objAccount)

        Return ShowDialog()
    End Function

    ''' <summary>
    ''' Edit from a transaction: a supplied 10.1 schedule takes precedence over the asset's own
    ''' schedule. The combo then holds only that one class, so Enable leaves it disabled.
    ''' </summary>
    Public Overloads Function ShowDialog(ByVal frm As frmTransactionEdit, ByVal objCapitalAsset As clsGXCapitalAssets, Optional objCCAScheduleTenPointOne As clsGXCCASchedule = Nothing) As DialogResult
        mblnViaTransaction = True

        mobjCapitalAsset = objCapitalAsset.Clone()
        mobjCCAScheduleOrig = If(objCCAScheduleTenPointOne IsNot Nothing, objCCAScheduleTenPointOne, mobjCapitalAsset.GetCCASchedule())
        LoadComboCCA(mobjCCAScheduleOrig)

        Return ShowDialog()
    End Function

    ''' <summary>
    ''' The order matters. Captions and masks must exist before RefreshForm maps values, and any
    ''' setup exception returns Abort without showing the form.
    ''' </summary>
    Private Overloads Function ShowDialog() As DialogResult

        Try

            AESetupBase(Me)

            SetGUIStrings()

            SetCaptions()

            SetControls()

            FormatGrid()

            SetMasks()

            RefreshForm()

            ' The handler is attached only in edit mode, and FormClosed removes it under the same
            ' test, so each add has a matching remove.
            If Not mblnAddMode Then
                AddHandler mgrGXObserver.GetObserver.Refresh, AddressOf RefreshAll
            End If

            AESetupResize()

        Catch ex As Exception
            glbError.SetError(ex)

            Return DialogResult.Abort
        End Try

        Return (MyBase.ShowDialog())

    End Function

#End Region

#Region " Refresh "

    ''' <summary>
    ''' Rebuilds the grid, tags, field values and enabling, then clears the dirty flag. It runs last
    ''' because mapping values raises the controls' dirty events.
    ''' </summary>
    Private Sub RefreshForm()
        FillGrid()
        LoadComboTag()
        MapToForm()
        Enable()
        mblnDirty = False
    End Sub

    ''' <summary>
    ''' Acts only on the transaction-recorded message. It reloads the asset by ID and refreshes the
    ''' whole form, which replaces any unsaved edits and clears the dirty flag.
    ''' </summary>
    Private Sub RefreshAll(ByVal sender As Object, ByVal e As ObserverEventArgs)
        If CType(sender, mgrGXObserver.enmObserverMessages) = mgrGXObserver.enmObserverMessages.iTransactionRecorded Then
            mobjCapitalAsset = mgrGXCapitalAssets.GetByKey(mobjCapitalAsset.CapitalAssetID)
            RefreshForm()
        End If
    End Sub

#End Region

#Region " Set Up "

    Private Sub SetGUIStrings()

        lblPersonalAdjCostLabel.Text = utlMsg.GetString(utlMsgBase.frmCapitalAssetEdit.lblPersonalAdjCostLabel) 'Personal Portion
        lblTag.agxText = utlMsg.GetString(utlMsgBase.frmCapitalAssetEdit.lblTag)
        lblSerialNumber.Text = utlMsg.GetString(utlMsgBase.frmCapitalAssetEdit.lblSerialNumber)
        lblPurchaseDate.Text = utlMsg.GetString(utlMsgBase.frmCapitalAssetEdit.lblPurchaseDate) 'Purchase date:
        lblBusinessPercent.Text = utlMsg.GetString(utlMsgBase.frmCapitalAssetEdit.lblBusinessPercent) 'Business %:
        lblPersonalPortionAcctLabel.Text = utlMsg.GetString(utlMsgBase.frmCapitalAssetEdit.lblPersonalPortionAcctLabel) 'Personal drawings account:
        lblOriginalCost.Text = utlMsg.GetString(utlMsgBase.frmCapitalAssetEdit.lblOriginalCost) 'Original cost (including taxes not claimed):
        lblAdjustedCost.Text = utlMsg.GetString(utlMsgBase.frmCapitalAssetEdit.lblAdjustedCost) 'Adjusted cost (including taxes not claimed):
        lblGSTPaid.Text = utlMsg.GetString(utlMsgBase.frmCapitalAssetEdit.lblGSTPaid) 'GST/HST claimed:
        lblPSTPaid.Text = utlMsg.GetString(utlMsgBase.frmCapitalAssetEdit.lblPSTPaid) 'PST claimed:
        lblCCAClassAndDescription.Text = utlMsg.GetString(utlMsgBase.frmCapitalAssetEdit.lblCCAClassAndDescription) 'CCA class and description:
        lblBusinessAdjCostLabel.Text = utlMsg.GetString(utlMsgBase.frmCapitalAssetEdit.lblBusinessAdjCostLabel) 'Business portion:
        lblAssetLife.Text = utlMsg.GetString(utlMsgBase.frmCapitalAssetEdit.lblAssetLife) 'Asset life (years):
        lblSalvageValue.Text = utlMsg.GetString(utlMsgBase.frmCapitalAssetEdit.lblSalvageValue) 'Salvage value:
        lblDepreciationRate.Text = utlMsg.GetString(utlMsgBase.frmCapitalAssetEdit.lblDepreciationRate) 'Depreciation rate:
        lblNetBookValue.Text = utlMsg.GetString(utlMsgBase.frmCapitalAssetEdit.lblNetBookValue) 'Net book value:
        btnCancel.Text = utlMsg.GetString(utlMsgBase.Common.ButtonCancel)
        lnkAssetClassHelp.Text = utlMsg.GetString(utlMsgBase.frmCapitalAssetEdit.lnkAssetClassHelp)
        chkUseAcceleratedInvestmentIncentive.Text = utlMsg.GetString(utlMsgBase.frmCapitalAssetEdit.chkUseAcceleratedInvestmentIncentive)
        chkUseDesignatedImmediateExpensingProperty.Text = utlMsg.GetString(utlMsgBase.frmCapitalAssetEdit.chkUseDesignatedImmediateExpensingProperty)

        ' A transaction-driven dialog labels the save button as Add; setup uses Save.
        If mblnViaTransaction Then
            btnSave.Text = utlMsg.GetString(utlMsgBase.Common.ButtonAdd)
        Else
            btnSave.Text = utlMsg.GetString(utlMsgBase.Common.ButtonSave)
        End If

    End Sub

    Private Sub SetControls()
        bizPersonalPortionAccountID.AESetup(mgrGXStatic.genmAccountSearchType.UserPostablePersonalDrawing, False)

        ' Purchase dates can range from the start of 1900 up to the last date known to the fiscal
        ' years manager.
        txtPurchaseDate.AESetup(New GARDENIA.AEDateRange(#1/1/1900#, mgrGXFiscalYears.GetAbsoluteEndDate))
    End Sub

    ''' <summary>
    ''' In transaction add mode, the cost and tax labels set by SetGUIStrings are overwritten with
    ''' the transaction wording. That is why SetCaptions must run after SetGUIStrings.
    ''' </summary>
    Private Sub SetCaptions()
        If mblnAddMode Then
            Me.Text = utlMsg.GetString(utlMsgBase.frmCapitalAssetEdit.TitleAdd) 'Add Capital Assets
            If mblnViaTransaction Then
                lblOriginalCost.Text = utlMsg.GetString(utlMsgBase.CapitalAssets.CAEditCaptionTransOrgCost) 'Original cost with taxes (not claimed):
                lblAdjustedCost.Text = utlMsg.GetString(utlMsgBase.CapitalAssets.CAEditCaptionTransAdjCost)
                lblGSTPaid.Text = utlMsg.GetString(utlMsgBase.CapitalAssets.CAEditCaptionTransGSTPaid) 'GST paid:
                lblPSTPaid.Text = utlMsg.GetString(utlMsgBase.CapitalAssets.CAEditCaptionTransPSTPaid) 'PST paid:
            End If
        Else
            Me.Text = mobjCapitalAsset.Description + " - " + utlMsg.GetString(utlMsgBase.frmCapitalAssetEdit.TitleEdit)
        End If
    End Sub

#Region " Combo "

    Private Sub LoadComboTag()
        cboTag.AESetup(100, mgrGXCapitalAssets.GetTagsList, False)
    End Sub

    ''' <summary>
    ''' Builds an unsaved schedule whose ID and class number are both "10.1". The combo value for
    ''' class 10.1 is therefore the class number itself, which MapToForm, MapCCASchedule and
    ''' cboCCAClass_AEModified compare against.
    ''' </summary>
    Private Function Get101ForCombo() As clsGXCCASchedule

        Get101ForCombo = New clsGXCCASchedule()

        Get101ForCombo.CCAScheduleID = "10.1"
        Get101ForCombo.ClassNumber = "10.1"

        Return Get101ForCombo

    End Function

    ''' <summary>
    ''' Setup combo: all schedules except class 10.1, followed by a single synthetic 10.1 entry.
    ''' </summary>
    Private Sub LoadComboCCA()

        'ClassNumber by ClassNumber key; Value: CCAScheduleID
        ' "10.1" should be at the end, but comes before 11 because of string sorting.
        ' Using numbers gives 10.1 its proper place in the sort at the end.
        Dim lstCCASchedules As List(Of clsGXCCASchedule) = mgrGXCCASchedule.GetListCCASchedulesExcludeClassNumber("10.1")

        lstCCASchedules.Add(Get101ForCombo()) 'Add in class 10.1 at the end

        LoadComboCCA(lstCCASchedules)

    End Sub

    ''' <summary>
    ''' Transaction-add combo: active schedules for the account's book value account, excluding
    ''' 10.1. The synthetic 10.1 entry is offered only when the account has no such schedule.
    ''' </summary>
    Private Sub LoadComboCCA(ByVal objAccount As clsGXAccounts)

        'ClassNumber by ClassNumber key; Value: CCAScheduleID
        ' "10.1" should be at the end, but comes before 11 because of string sorting.
        ' Using numbers gives 10.1 its proper place in the sort at the end.
        Dim lstCCASchedules As List(Of clsGXCCASchedule) = mgrGXCCASchedule.GetActiveListByBookValueAccountIDExclude101(objAccount.AccountID)

        If lstCCASchedules.Count = 0 Then
            lstCCASchedules.Add(Get101ForCombo()) 'Add in class 10.1 at the end
        End If

        LoadComboCCA(lstCCASchedules)

    End Sub

    ''' <summary>
    ''' Single-entry combo. A 10.1 schedule is replaced by the synthetic entry so that its value is
    ''' "10.1" rather than its real ID.
    ''' </summary>
    Private Sub LoadComboCCA(ByVal obj As clsGXCCASchedule)

        Dim lstCCASchedules As New List(Of clsGXCCASchedule)

        If obj.ClassNumber = "10.1" Then
            lstCCASchedules.Add(Get101ForCombo())
        Else
            lstCCASchedules.Add(obj)
        End If

        LoadComboCCA(lstCCASchedules)

    End Sub

    ''' <summary>
    ''' Sorts the entries by the numeric value of the class number, so classes 8, 10, 10.1 and 13
    ''' appear in that order rather than in string order. SortedList.Add throws if two entries share
    ''' a class number.
    ''' </summary>
    Private Sub LoadComboCCA(ByVal lst As List(Of clsGXCCASchedule))
        Dim sl As New SortedList(Of Decimal, GARDENIA.AEListItemString)
        Dim blnAdded101 As Boolean = False

        ' The neutral culture makes CDec read "10.1" with a period as the decimal separator,
        ' whatever the user's regional settings are. The normal culture is restored after the
        ' loop.
        glbCulture.SetCultureNeutral()

        For Each objCCASchedule As clsGXCCASchedule In lst

            ' "10.1" is at the bottom because of numeric sorting
            If Not blnAdded101 Then
                If objCCASchedule.ClassNumber = "10.1" Then
                    blnAdded101 = True
                End If

                sl.Add(CDec(objCCASchedule.ClassNumber), New GARDENIA.AEListItemString(objCCASchedule.CCAScheduleID, objCCASchedule.ClassNumber))
            End If

        Next

        glbCulture.SetCultureNormal()

        cboCCAClass.AESetup(New List(Of GARDENIA.AEListItemString)(sl.Values))

    End Sub

#End Region

    Private Sub SetMasks()

        txtDescription.agxMaxLength = 50

        txtSerialNumber.agxMaxLength = 30

        ' Business percent and depreciation rate are limited to 0 through 100. Currency fields are
        ' limited to 0 through 99,999,999.99, and asset life to 0 through 99.
        txtBusinessPercent.agxNumberFmt(3, 2, 0D, 100D)
        txtOriginalCost.agxNumberFmtCurrency(0D, 99999999.99D)
        txtAdjustedCost.agxNumberFmtCurrency(0D, 99999999.99D)
        txtGSTPaid.agxNumberFmtCurrency(0D, 99999999.99D)
        txtPSTPaid.agxNumberFmtCurrency(0D, 99999999.99D)
        txtSalvageValue.agxNumberFmtCurrency(0D, 99999999.99D)
        utlC1.NumberFmt(txtAssetLife, 2, 0, 0D, 99D)
        txtDepreciationRate.agxNumberFmt(3, 2, 0D, 100D)
        txtNetBookValue.agxNumberFmtCurrency(0D, 99999999.99D)

    End Sub

    Private Sub FormatGrid()

        With flxTransactions
            .agxRedrawOff()
            .agxInitializeGrid()
            .agxSelectionOff()
            .agxExtendLastCol = True

            .agxAddCol(agxFlexGrid.meStyle.iHyperlink, utlMsg.GetString(utlMsgBase.frmCapitalAssetEdit.ColumnHeaderAuditNumber), 70)
            .agxAddCol(agxFlexGrid.meStyle.iDateReadOnly, utlMsg.GetString(utlMsgBase.frmCapitalAssetEdit.ColumnHeaderTransactionDate), 65)
            .agxAddCol(agxFlexGrid.meStyle.iStringReadOnly, utlMsg.GetString(utlMsgBase.frmCapitalAssetEdit.ColumnHeaderTransactionDetailType), 210)
            .agxAddCol(agxFlexGrid.meStyle.iCurrencyReadOnly, utlMsg.GetString(utlMsgBase.frmCapitalAssetEdit.ColumnHeaderAmount), 90)

            .AutoSizeRow(0)

            .agxRedrawOn()
        End With

    End Sub

#End Region

#Region " Grid "

    Private Sub FillGrid()

        With flxTransactions
            Dim intRow As Integer
            Dim objTransaction As clsGXTransactions
            Dim strTransactionType As String

            .agxRedrawOff()
            .agxClearRows()

            ' Rows come from the asset's transaction details. Reversing details are included only
            ' when the ShowReversed preference is on.
            For Each objCGXTransactionDetails As clsGXTransactionDetails In mgrGXCapitalAssets.GetListTransactionDetailsByCapitalAssetID(mobjCapitalAsset.CapitalAssetID)
                If objCGXTransactionDetails.TransactionDetailIDBeingReversed = String.Empty Or mgrGXPreferences.Settings.ShowReversed Then
                    intRow = .agxAddRow()

                    objTransaction = objCGXTransactionDetails.GetTransaction()

                    .Item(intRow, menmCols.AuditNumber) = objTransaction.AuditNumber
                    .Item(intRow, menmCols.TransactionDate) = objTransaction.TransactionDate

                    strTransactionType = mgrGXStatic.StTransactionDetailType(objCGXTransactionDetails.TransactionDetailType).Text

                    ' A reversing detail whose original carries a different audit number gets the
                    ' "reversed in" prefix. A reversal inside the same audit is shown with the
                    ' plain type text.
                    If objCGXTransactionDetails.TransactionDetailIDBeingReversed.Length > 0 Then
                        ' --- transaction detail is a reversing
                        If (mgrGXTransactions.GetReversedOriginalAuditByDetailID(objCGXTransactionDetails.TransactionDetailIDBeingReversed)) <> objTransaction.AuditNumber Then
                            ' --- reversed original is on a different date
                            strTransactionType = utlMsg.GetString(utlMsgBase.frmCapitalAssetEdit.ReversedIn) + " " + strTransactionType
                        End If
                    End If

                    .Item(intRow, menmCols.TransactionType) = strTransactionType
                    .Item(intRow, menmCols.Amount) = objCGXTransactionDetails.Amount
                End If
            Next

            ' Rows are ordered by audit number, regardless of the order the manager returned them
            ' in.
            .agxSort(C1.Win.C1FlexGrid.SortFlags.Ascending, menmCols.AuditNumber)
            .agxRedrawOn()
        End With

    End Sub

#End Region

#Region " Map "

    Private Sub MapToForm()

        With mobjCapitalAsset
            txtDescription.agxText = .Description
            cboTag.AEValue = .Tag
            txtSerialNumber.agxText = .SerialNumber

            txtPurchaseDate.AEValue = .PurchaseDate

            bizPersonalPortionAccountID.AEValue = .PersonalDrawingAccountID

            txtSalvageValue.agxValue = .SalvageValue

            txtAssetLife.agxValue = .AssetLife

            txtDepreciationRate.agxValue = .ManagementDepreciationRate

            txtNetBookValue.agxValue = .NetBookValue

        End With

        ' For a 10.1 schedule the combo is selected by "10.1", matching the synthetic entry. Other
        ' schedules are selected by their ID, and add mode picks the first entry.
        If Not mobjCCAScheduleOrig Is Nothing Then
            If mobjCCAScheduleOrig.ClassNumber = "10.1" Then
                cboCCAClass.AEValue = "10.1"
            Else
                cboCCAClass.AEValue = mobjCCAScheduleOrig.CCAScheduleID
            End If
        Else
            cboCCAClass.AESelectFirst()
        End If

        txtBusinessPercent.agxValue = mobjCapitalAsset.BusinessPercent
        chkUseAcceleratedInvestmentIncentive.AEValue = mobjCapitalAsset.UseAcceleratedInvestmentIncentive
        chkUseDesignatedImmediateExpensingProperty.AEValue = mobjCapitalAsset.UseDesignatedImmediateExpensingProperties
        ' Passing True lets the PST that MapFromForm folded into the costs be split back out for
        ' display.
        MapToFormAmounts(mobjCapitalAsset, True)

        ' --- on adding a new capital asset via transaction, undo earlier mapping to the object during field updating
        If mblnAddMode And mblnViaTransaction Then
            mobjCapitalAsset = New clsGXCapitalAssets()
        End If

        txtNotes.Text = mobjCapitalAsset.Notes
    End Sub

    ''' <summary>
    ''' When PST was folded into the costs (PSTPaid is 0 but ScreenPSTAmount is not), the form shows
    ''' costs net of that PST and shows the PST separately. For example, an original cost of 1070
    ''' with a screen PST of 70 displays 1000 and 70. A net result below zero is shown as 0.
    ''' </summary>
    Private Sub MapToFormAmounts(ByVal objCapitalAsset As clsGXCapitalAssets, ByVal blnAdjustPST As Boolean)

        If (blnAdjustPST AndAlso objCapitalAsset.PSTPaid = 0) And objCapitalAsset.ScreenPSTAmount <> 0 Then
            Dim decOriginalCost As Decimal = objCapitalAsset.OriginalCost - objCapitalAsset.ScreenPSTAmount
            Dim decAdjustedCost As Decimal = objCapitalAsset.AdjustedCost - objCapitalAsset.ScreenPSTAmount

            If decOriginalCost < 0 Then
                txtOriginalCost.Value = 0
            Else
                txtOriginalCost.Value = objCapitalAsset.OriginalCost - objCapitalAsset.ScreenPSTAmount
            End If

            If decAdjustedCost < 0 Then
                txtAdjustedCost.Value = 0
            Else
                txtAdjustedCost.Value = objCapitalAsset.AdjustedCost - objCapitalAsset.ScreenPSTAmount
            End If

            txtGSTPaid.Value = objCapitalAsset.GSTPaid
            txtPSTPaid.Value = objCapitalAsset.ScreenPSTAmount
        Else
            txtOriginalCost.Value = objCapitalAsset.OriginalCost
            txtAdjustedCost.Value = objCapitalAsset.AdjustedCost
            txtGSTPaid.Value = objCapitalAsset.GSTPaid
            txtPSTPaid.Value = objCapitalAsset.PSTPaid
        End If
    End Sub

    ''' <summary>
    ''' The business portion is the rounded product of adjusted cost and business percent, and the
    ''' personal portion is the remainder. For example, 1000 at 75% gives 750.00 and 250.00.
    ''' Negative values are shown in parentheses.
    ''' </summary>
    Private Sub RefreshCalcFields()
        Dim decBusinessAdjCost As Decimal = utlCmn.Round(txtAdjustedCost.agxValue * txtBusinessPercent.agxValue / 100)
        lblBusinessAdjCost.Text = decBusinessAdjCost.ToString("##,###,###.00;(##,###,###.00)")
        lblPersonalAdjCost.Text = (txtAdjustedCost.agxValue - decBusinessAdjCost).ToString("##,###,###.00;(##,###,###.00)")
    End Sub

#End Region

#Region " Enable "

    ''' <summary>
    ''' Transaction mode locks the purchase date and enables the class combo only when it has a
    ''' choice. An edited asset that already has purchase or sale activity locks the class,
    ''' percentage, account and all cost fields. Otherwise only the personal account rule applies.
    ''' </summary>
    Private Sub Enable()

        If mblnViaTransaction Then
            cboCCAClass.Enabled = cboCCAClass.AECount() > 1
            txtPurchaseDate.Enabled = False
            EnablePersonalAccount()
        ElseIf (Not mblnAddMode) AndAlso mgrGXCapitalAssets.IsPurchasedOrSold(mobjCapitalAsset.CapitalAssetID) Then
            cboCCAClass.Enabled = False
            txtPurchaseDate.Enabled = False
            txtBusinessPercent.agxEnabled = False
            bizPersonalPortionAccountID.Enabled = False
            txtOriginalCost.agxEnabled = False
            txtGSTPaid.agxEnabled = False
            txtPSTPaid.agxEnabled = False
            txtAdjustedCost.agxEnabled = False
        Else
            EnablePersonalAccount()
        End If

    End Sub

    Private Sub EnablePersonalAccount()

        ' A personal drawings account is needed only when some part of the asset is personal,
        ' meaning the business percent is below 100.
        bizPersonalPortionAccountID.Enabled = (txtBusinessPercent.agxValue <> 100)

    End Sub

#End Region

#Region " Update "

    ''' <summary>
    ''' Copies the form into the given asset. It returns True when the business percent, either
    ''' cost, GST or PST differs from the asset's previous values, and that flag decides whether
    ''' CheckCapitalAsset validates GST and PST.
    ''' </summary>
    Private Function MapFromForm(ByVal objCapitalAsset As clsGXCapitalAssets) As Boolean

        ' The PST entered on screen is recorded before it may be folded, so that MapToFormAmounts
        ' can later split it back out.
        objCapitalAsset.ScreenPSTAmount = txtPSTPaid.agxValue

        ' Under this PST setting, PST is added into both cost text boxes and the PST box is
        ' zeroed. For example, 1000 with 70 PST becomes 1070 with 0 PST. This changes the
        ' displayed values as well as the asset.
        If mgrGXBusinessInformation.Settings.PSTDetail = "C" Then
            txtOriginalCost.agxValue = txtOriginalCost.agxValue + txtPSTPaid.agxValue
            txtAdjustedCost.agxValue = txtAdjustedCost.agxValue + txtPSTPaid.agxValue
            txtPSTPaid.agxValue = 0
        End If

        objCapitalAsset.Description = txtDescription.agxText
        objCapitalAsset.Tag = cboTag.AEValue
        objCapitalAsset.SerialNumber = txtSerialNumber.agxText
        objCapitalAsset.PurchaseDate = txtPurchaseDate.AEValue
        objCapitalAsset.PersonalDrawingAccountID = bizPersonalPortionAccountID.AEValue
        objCapitalAsset.SalvageValue = txtSalvageValue.agxValue
        objCapitalAsset.AssetLife = CInt(txtAssetLife.agxValue)
        objCapitalAsset.ManagementDepreciationRate = txtDepreciationRate.agxValue
        objCapitalAsset.NetBookValue = txtNetBookValue.agxValue

        Dim blnTriggerAudit As Boolean = False

        ' These comparisons must run before the assignments below, because they compare the old
        ' object values with the new screen values.
        If objCapitalAsset.BusinessPercent <> txtBusinessPercent.agxValue Then
            blnTriggerAudit = True
        End If
        If objCapitalAsset.OriginalCost <> txtOriginalCost.agxValue Then
            blnTriggerAudit = True
        End If
        If objCapitalAsset.AdjustedCost <> txtAdjustedCost.agxValue Then
            blnTriggerAudit = True
        End If
        If objCapitalAsset.GSTPaid <> txtGSTPaid.agxValue Then
            blnTriggerAudit = True
        End If
        If objCapitalAsset.PSTPaid <> txtPSTPaid.agxValue Then
            blnTriggerAudit = True
        End If

        objCapitalAsset.BusinessPercent = txtBusinessPercent.agxValue
        objCapitalAsset.UseAcceleratedInvestmentIncentive = chkUseAcceleratedInvestmentIncentive.AEValue
        objCapitalAsset.UseDesignatedImmediateExpensingProperties = chkUseDesignatedImmediateExpensingProperty.AEValue
        objCapitalAsset.OriginalCost = txtOriginalCost.agxValue
        objCapitalAsset.AdjustedCost = txtAdjustedCost.agxValue
        objCapitalAsset.GSTPaid = txtGSTPaid.agxValue
        objCapitalAsset.PSTPaid = txtPSTPaid.agxValue
        objCapitalAsset.Notes = txtNotes.Text

        Return blnTriggerAudit

    End Function

    ''' <summary>
    ''' Returns the first active schedule for the class, or Nothing when there is none.
    ''' </summary>
    Private Function GetCCAScheduleByClassNumber(ByVal strClassNumber As String) As clsGXCCASchedule
        Dim lstCCASchedules As List(Of clsGXCCASchedule) = mgrGXCCASchedule.GetActiveListByClassNumber(strClassNumber)

        If lstCCASchedules.Count > 0 Then
            Return lstCCASchedules(0)
        Else
            Return Nothing
        End If
    End Function

    ''' <summary>
    ''' Decides how the asset's schedule changes. It either sets the asset's CCAScheduleID directly
    ''' or fills the Insert and Delete outputs for the caller. It returns False only when a new 10.1
    ''' schedule was needed and the user cancelled or the 10.1 dialog failed.
    ''' </summary>
    Private Function MapCCASchedule() As Boolean

        mobjCCAScheduleToInsert = Nothing
        mobjCCAScheduleToDelete = Nothing

        '==========================================================================================================
        'ADD MODE
        '==========================================================================================================
        If mobjCCAScheduleOrig Is Nothing Then
            ' In add mode, choosing 10.1 requires a new schedule row. Any other class already has
            ' a schedule whose ID is the combo value.
            If (cboCCAClass.AEValue = "10.1") Then
                If Not GetCCAScheduleTenPointOneToInsert(mobjCCAScheduleToInsert) Then
                    Return False
                End If
            Else
                mobjCapitalAsset.CCAScheduleID = cboCCAClass.AEValue
            End If
            '==========================================================================================================
            'EDIT MODE (No Purchases or Sales)
            '==========================================================================================================
        ElseIf mobjCCAScheduleOrig.CCAScheduleID.Length = 0 Then
            If mobjCCAScheduleOrig.ClassNumber = "10.1" Then
                If Not GetCCAScheduleTenPointOneToInsert(mobjCCAScheduleToInsert) Then
                    Return False
                End If
            Else
                Dim objCCAScheduleIDByClass As clsGXCCASchedule = GetCCAScheduleByClassNumber(mobjCCAScheduleOrig.ClassNumber)
                mobjCapitalAsset.CCAScheduleID = objCCAScheduleIDByClass.CCAScheduleID
            End If
            '==========================================================================================================
            'EDIT MODE (Purchased or sold page has been entered at least once when purchase transaction added)
            '==========================================================================================================
        Else
            ' --- The capital asset has already been purchased or sold.
            ' --- The class number doesn't change;
            ' --- the description and serial number fields are read-only;
            ' --- the CCA ID may change.

            ' --- The clsGXCCASchedule object referenced by the clsGXCapitalAssets object
            ' --- will in most cases be replaced by what this method accomplishes.
            If mobjCCAScheduleOrig.ClassNumber <> cboCCAClass.Text Then
                If mobjCCAScheduleOrig.ClassNumber = "10.1" Then
                    ' --- This is an original 10.1, so delete it.
                    mobjCCAScheduleToDelete = mobjCCAScheduleOrig
                    mobjCapitalAsset.CCAScheduleID = cboCCAClass.AEValue
                Else
                    If (cboCCAClass.AEValue = "10.1") Then
                        ' --- Create a new 10.1
                        If Not GetCCAScheduleTenPointOneToInsert(mobjCCAScheduleToInsert) Then
                            Return False
                        End If
                    Else
                        mobjCapitalAsset.CCAScheduleID = cboCCAClass.AEValue
                    End If
                End If
            End If
        End If

        Return True

    End Function

    ''' <summary>
    ''' Clears any earlier error first, so that glbError afterwards reflects only this check.
    ''' Transaction mode uses the class text and the GST/PST flag, while setup validates the asset
    ''' alone.
    ''' </summary>
    Private Function CheckCapitalAsset(ByVal objCapitalAsset As clsGXCapitalAssets, ByVal blnValidateGSTPST As Boolean) As Boolean

        glbError.ClearError()

        If mblnViaTransaction Then
            If Not mgrGXCapitalAssets.CheckCapitalAssetForTransaction(objCapitalAsset, cboCCAClass.Text, blnValidateGSTPST) Then
                ' After a failed transaction check, the amounts are shown from the candidate asset
                ' without splitting out PST.
                MapToFormAmounts(objCapitalAsset, False)
                Return False
            End If
        Else
            If Not mgrGXCapitalAssets.CheckCapitalAssetForSetup(objCapitalAsset) Then
                Return False
            End If
        End If

        Return True

    End Function

    ''' <summary>
    ''' Validation runs against a clone. On failure, mobjCapitalAsset keeps its previous values even
    ''' though MapFromForm has written into the clone and may have changed the cost boxes.
    ''' </summary>
    Private Function ValidateObjects() As Boolean

        'because of event firing
        Dim objCapitalAsset As clsGXCapitalAssets = mobjCapitalAsset.Clone()
        Dim blnTriggerAudit As Boolean = MapFromForm(objCapitalAsset)

        If Not CheckCapitalAsset(objCapitalAsset, blnTriggerAudit) Then
            Dim iErrorField As Integer = glbError.ErrorCode

            SetErrorFocus()
            glbError.ShowError()

            Return False
        End If

        ' The asset is adopted before MapCCASchedule runs, because that method writes
        ' CCAScheduleID into mobjCapitalAsset and passes it to the 10.1 dialog.
        mobjCapitalAsset = objCapitalAsset

        If Not MapCCASchedule() Then
            SetErrorFocus()
            glbError.ShowError()

            Return False
        End If

        ' Setting DialogResult marks the save as accepted. Clearing the dirty flag stops
        ' FormClosing from prompting again for the same edits.
        DialogResult = System.Windows.Forms.DialogResult.OK

        mblnDirty = False
        Return True

    End Function

#Region " 10.1 "

    ''' <summary>
    ''' Reuses the accounts of an existing active 10.1 schedule when there is one. Otherwise the
    ''' user defines a new schedule in frmCapitalCostAllowanceEdit101. A Cancel there returns False
    ''' without showing an error, while any other non-OK result shows the pending error.
    ''' </summary>
    Private Function GetCCAScheduleTenPointOneToInsert(ByRef objCCASchedule As clsGXCCASchedule) As Boolean
        Dim lstCCASchedules As List(Of clsGXCCASchedule) = mgrGXCCASchedule.GetActiveListByClassNumber("10.1")

        If lstCCASchedules.Count > 0 Then
            objCCASchedule = New clsGXCCASchedule("10.1", lstCCASchedules(0).BookValueAccountID, lstCCASchedules(0).AccumulatedDepreciationAccountID)

            Return True
        Else
            Using frm As New frmCapitalCostAllowanceEdit101
                If frm.ShowDialog(mobjCapitalAsset) = DialogResult.Cancel Then
                    Return False
                End If

                If frm.DialogResult <> DialogResult.OK Then
                    glbError.ShowError()
                    Return False
                Else
                    objCCASchedule = frm.CCASchedule
                End If
            End Using

            Return True
        End If

    End Function

#End Region

#End Region

#Region " Error "

    ''' <summary>
    ''' The first Select moves focus by specific error codes, and the second by the asset field
    ''' named in the error. When both match, the second focus call runs last. Focus failures are
    ''' ignored so that the error message still appears.
    ''' </summary>
    Private Sub SetErrorFocus()

        Try
            Select Case glbError.ErrorCode
                Case 1975682744
                    cboCCAClass.Focus()
                Case -165826629
                    txtBusinessPercent.Focus()
                Case -1729030806, -693340518
                    bizPersonalPortionAccountID.Focus()
                Case -1933856994
                    txtPurchaseDate.Focus()
                Case -1778714209, -1713471120, -1661980459, -1661665668, -1612579064, -813128541, 136782201, 450733689, 1294582832, 1717469951, 2059398692
                    txtAdjustedCost.Focus()
            End Select

            Select Case glbError.ErrorField
                Case clsGXCapitalAssets.menmFields.Description
                    txtDescription.Focus()
                Case clsGXCapitalAssets.menmFields.PurchaseDate
                    txtPurchaseDate.Focus()
                Case clsGXCapitalAssets.menmFields.Tag
                    cboTag.Focus()
                Case clsGXCapitalAssets.menmFields.SerialNumber
                    txtSerialNumber.Focus()
                Case clsGXCapitalAssets.menmFields.BusinessPercent
                    txtBusinessPercent.Focus()
                Case clsGXCapitalAssets.menmFields.PersonalDrawingAccountID
                    bizPersonalPortionAccountID.Focus()
                Case clsGXCapitalAssets.menmFields.OriginalCost
                    txtOriginalCost.Focus()
                Case clsGXCapitalAssets.menmFields.AdjustedCost
                    txtAdjustedCost.Focus()
                Case clsGXCapitalAssets.menmFields.ScreenPSTAmount, clsGXCapitalAssets.menmFields.PSTPaid
                    txtPSTPaid.Focus()
                Case clsGXCapitalAssets.menmFields.GSTPaid
                    txtGSTPaid.Focus()
                Case clsGXCapitalAssets.menmFields.AssetLife
                    txtAssetLife.Focus()
                Case clsGXCapitalAssets.menmFields.SalvageValue
                    txtSalvageValue.Focus()
                Case clsGXCapitalAssets.menmFields.ManagementDepreciationRate
                    txtDepreciationRate.Focus()
                Case clsGXCapitalAssets.menmFields.NetBookValue
                    txtNetBookValue.Focus()
            End Select
        Catch
        End Try

    End Sub

#End Region

#Region " Controls "

    ''' <summary>
    ''' With unsaved edits, Yes closes only if validation succeeds, Cancel keeps the form open, and
    ''' No closes without saving. A clean cancel clears any error left over from an earlier attempt.
    ''' </summary>
    Private Sub CapitalAssetEdit_FormClosing(ByVal sender As Object, ByVal e As FormClosingEventArgs) Handles Me.FormClosing

        If mblnDirty Then
            Me.BringToFront()

            Select Case utlMsg.ShowSaveConfirmation()
                Case Windows.Forms.DialogResult.Yes
                    If Not ValidateObjects() Then
                        e.Cancel = True
                    End If
                Case Windows.Forms.DialogResult.Cancel
                    e.Cancel = True
            End Select
        Else
            If DialogResult = System.Windows.Forms.DialogResult.Cancel Then
                glbError.ClearError()
            End If
        End If

    End Sub

    Private Sub btnSave_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnSave.Click
        If ValidateObjects() Then
            Me.Close()
        End If
    End Sub

    Private Sub btnCancel_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnCancel.Click
        DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Close()
    End Sub

    ''' <summary>
    ''' One handler sets the dirty flag for all the listed controls. FormClosing reads the flag, and
    ''' RefreshForm and ValidateObjects clear it.
    ''' </summary>
    Private Sub Dirty() Handles cboCCAClass.AEDirtied, txtBusinessPercent.agxMadeDirty, txtDescription.agxMadeDirty, txtOriginalCost.agxMadeDirty, txtAdjustedCost.agxMadeDirty, txtGSTPaid.agxMadeDirty, txtPSTPaid.agxMadeDirty, txtSalvageValue.agxMadeDirty, txtAssetLife.agxMadeDirty, txtDepreciationRate.agxMadeDirty, txtNetBookValue.agxMadeDirty
        mblnDirty = True
    End Sub

    ''' <summary>
    ''' Any validated change to the original cost overwrites the adjusted cost with the same amount.
    ''' </summary>
    Private Sub txtOriginalCost_Validated(ByVal sender As Object, ByVal e As EventArgs) Handles txtOriginalCost.Validated

        txtAdjustedCost.agxValue = txtOriginalCost.agxValue

    End Sub

    Private Sub txtAdjustedCost_Validated(ByVal sender As Object, ByVal e As EventArgs) Handles txtAdjustedCost.Validated

        RefreshCalcFields()

    End Sub

    ''' <summary>
    ''' The handler is removed under the same add-mode test used in ShowDialog when it was added.
    ''' </summary>
    Private Sub frmCapitalAssetEdit_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed

        If Not mblnAddMode Then
            RemoveHandler mgrGXObserver.GetObserver.Refresh, AddressOf RefreshAll
        End If

    End Sub

    Private Sub flxTransactions_agxHyperlink(sender As Object, e As C1.Win.C1FlexGrid.RowColEventArgs) Handles flxTransactions.agxHyperlink

        ' Only the audit number column opens a report. Its cell value is the audit number passed
        ' to the report, and the viewer opens only if the report produced content.
        If e.Col = 0 Then
            Dim frm As New frmTransactionRptDlg

            frm.ShowReportQuiet(CInt(flxTransactions(e.Row, e.Col)), True)

            If frm.ReportViewer.HasContent Then
                frm.ReportViewer.Show()
            End If
        End If

    End Sub

    Private Sub cboCCAClass_AEModified(sender As Object, e As EventArgs) Handles cboCCAClass.AEModified

        ' Class 10.1 forces 100% business use and clears the personal account. Choosing another
        ' class enables the percentage again but does not restore the earlier value.
        If cboCCAClass.AEValue = "10.1" Then
            txtBusinessPercent.agxValue = 100
            txtBusinessPercent.agxEnabled = False
            bizPersonalPortionAccountID.AEValue = String.Empty
        Else
            txtBusinessPercent.agxEnabled = True
        End If

    End Sub

    ''' <summary>
    ''' Records the Tab direction only when the focus is in the business percent box, and resets it
    ''' for any other control. Normal tab handling then continues.
    ''' </summary>
    Protected Overrides Function ProcessTabKey(ByVal blnForward As Boolean) As Boolean
        If Me.ActiveControl Is txtBusinessPercent Then
            mblnBusinessPercentTabForward = blnForward
        Else
            mblnBusinessPercentTabForward = Nothing
        End If

        Return MyBase.ProcessTabKey(blnForward) 'process tab key as normal
    End Function

    ''' <summary>
    ''' Shared by both percent boxes. Because the Tab direction is recorded only for the business
    ''' percent box, leaving the depreciation rate box by Tab always ends with Nothing.
    ''' </summary>
    Private Sub txtPercent_Leave(sender As Object, e As EventArgs) Handles txtDepreciationRate.Leave, txtBusinessPercent.Leave
        If mblnBusinessPercentTabForward.HasValue Then
            mblnBusinessPercentLeaveForward = mblnBusinessPercentTabForward.Value
            mblnBusinessPercentTabForward = Nothing
        Else
            mblnBusinessPercentLeaveForward = Nothing
        End If
    End Sub

    ''' <summary>
    ''' The enabled state is updated before moving focus, so that SelectNextControl treats the
    ''' personal account control as a stop whenever the percent is below 100. The focus move happens
    ''' only once after a Tab exit, because the direction is cleared afterwards.
    ''' </summary>
    Private Sub txtBusinessPercent_agxTextChanged(sender As Object, e As EventArgs) Handles txtBusinessPercent.agxTextChanged
        EnablePersonalAccount()
        RefreshCalcFields()

        If mblnBusinessPercentLeaveForward.HasValue Then
            Me.SelectNextControl(txtBusinessPercent, mblnBusinessPercentLeaveForward.Value, True, True, True)
            mblnBusinessPercentLeaveForward = Nothing
        End If
    End Sub

    Private Sub lnkAssetClassHelp_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs) Handles lnkAssetClassHelp.LinkClicked
        utlForm.ShowHelp(mgrGXStatic.genmCeresLinks.CapitalCostAllowance)
    End Sub

#End Region

End Class

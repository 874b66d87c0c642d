' Splits one capital asset into two in a modal dialog: the caller passes the existing asset,
' mgrGXCapitalAssets.SplitNew builds the new one from it, and the user enters how much of each
' amount moves to the new asset. The original's five amounts are captured as totals before
' editing, and on save each amount left on the original becomes its captured total minus the
' amount typed for the new asset, so the pair still adds up to those totals. Leave handlers on the
' amount fields show these remainders beside the original values while the user types. Save runs
' both objects through CheckCapitalAssetSplit before closing with OK, and the caller then reads
' CapitalAssetToUpdate and CapitalAssetToInsert.
Option Explicit On
Option Strict On

Friend Class frmCapitalAssetSplit
    Inherits frmBase

#Region "   Properties  "
    ' Property:
    '       CapitalAssetToUpdate      clsGXCapitalAssets

    ' Property:
    '       CapitalAssetToInsert      clsGXCapitalAssets

#End Region
#Region "   Class constants     "

#End Region
#Region "   Class Variables (friend)    "

#End Region
#Region "   Class Variables (private)   "
    'Primary Object for on-screen data
    Private mobjCapitalAssetNew As clsGXCapitalAssets
    ''' <summary>
    ''' The asset passed in by the caller; MapFromForm overwrites its amounts with the remainders,
    ''' so it is changed in place.
    ''' </summary>
    Private mobjCapitalAssetOld As clsGXCapitalAssets
    ''' <summary>
    ''' These totals are captured once in MapToFormEnableTotal, before any edit, so every remainder
    ''' is worked out from the starting amounts and never from amounts that were already reduced.
    ''' </summary>
    Private mdecSumOriginalCost As Decimal
    Private mdecSumGSTPaid As Decimal
    Private mdecSumPSTPaid As Decimal
    Private mdecSumAdjustedCost As Decimal
    Private mdecSumNetBookValue As Decimal
    'Control dirty flag
    Private mblnDirty As Boolean

#End Region
#Region "   Class Events        "

#End Region
#Region "   Construction and Destruction    "
    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()
    End Sub

#End Region
#Region "   Class Methods       "
    ''' <summary>
    ''' Gives back the object passed to ShowDialog; after a successful save its split amounts hold
    ''' the remainders.
    ''' </summary>
    Public ReadOnly Property CapitalAssetToUpdate() As clsGXCapitalAssets
        Get
            CapitalAssetToUpdate = mobjCapitalAssetOld
        End Get
    End Property
    ''' <summary>
    ''' Gives back the object built by SplitNew, filled from the form on save; Nothing until
    ''' ShowDialog has been called.
    ''' </summary>
    Public ReadOnly Property CapitalAssetToInsert() As clsGXCapitalAssets
        Get
            CapitalAssetToInsert = mobjCapitalAssetNew
        End Get
    End Property
    ''' <summary>
    ''' When SplitNew returns Nothing, the error is shown and Abort is returned without ever
    ''' displaying the form.
    ''' </summary>
    Public Overloads Function ShowDialog(ByVal obj As clsGXCapitalAssets) As DialogResult
        mobjCapitalAssetOld = obj
        mobjCapitalAssetNew = mgrGXCapitalAssets.SplitNew(mobjCapitalAssetOld)
        If (mobjCapitalAssetNew Is Nothing) Then
            Call glbError.ShowError()
            Return System.Windows.Forms.DialogResult.Abort
        Else
            Return ShowDialog()
        End If
    End Function

#End Region
#Region "   Class Methods (private)"
    ''' <summary>
    ''' The tag list is loaded and the masks are set before MapToForm puts values into the controls;
    ''' mblnDirty is cleared after mapping so that filling the fields does not count as a user
    ''' change.
    ''' </summary>
    Private Overloads Function ShowDialog() As DialogResult

        Try
            AESetupBase(Me)
            SetGUIStrings()
            LoadCombos()
            MaskSet()
            MapToForm()
            AESetupResize()

            mblnDirty = False
        Catch exError As Exception
            ' The setup error is recorded in glbError but not shown here; the caller gets Abort.
            Call glbError.SetError(exError, -1, "", "", "")
            Return DialogResult.Abort
        End Try

        ' The result is OK only when ValidateObjects has set it during a successful save.
        Return MyBase.ShowDialog()
    End Function
    Private Sub SetGUIStrings()

        Me.Text = utlMsg.GetString(458599131, "", "", "")
        lblAssetNew.Text = utlMsg.GetString(1983023081, "", "", "")
        lblAssetOriginal.Text = utlMsg.GetString(-637235026, "", "", "")
        lblDescriptionLabel.Text = utlMsg.GetString(79568297, "", "", "")
        lblTagLabel.Text = utlMsg.GetString(-355508223, "", "", "")
        lblSerialNumberLabel.Text = utlMsg.GetString(-190747004, "", "", "")
        lblPurchaseDateLabel.Text = utlMsg.GetString(-1951139894, "", "", "")
        lblBusinessPercentLabel.Text = utlMsg.GetString(1697070304, "", "", "")
        lblPersonalDrawingsAccountLabel.Text = utlMsg.GetString(-931831647, "", "", "")
        lblOriginalCostLabel.Text = utlMsg.GetString(-1563152855, "", "", "")
        lblGSTPaidLabel.Text = utlMsg.GetString(-914282049, "", "", "")
        lblPSTPaidLabel.Text = utlMsg.GetString(-443338414, "", "", "")
        lblAdjustedCostLabel.Text = utlMsg.GetString(1748042602, "", "", "")
        lblAssetLifeLabel.Text = utlMsg.GetString(295595113, "", "", "")
        lblSalvageValueLabel.Text = utlMsg.GetString(-1622317121, "", "", "")
        lblDepreciationRateLabel.Text = utlMsg.GetString(-1408109178, "", "", "")
        lblNetBookValueLabel.Text = utlMsg.GetString(1894061826, "", "", "")
        btnSave.Text = utlMsg.GetString(-952164610, "", "", "")
        btnCancel.Text = utlMsg.GetString(-227292745, "", "", "")

    End Sub
    Private Sub LoadCombos()

        cboTag.AESetup(100, mgrGXCapitalAssets.GetTagsList(), False)

    End Sub
    ''' <summary>
    ''' Depreciation rate is limited to 0 to 100 with two decimals, and net book value to at most
    ''' 99,999,999.99.
    ''' </summary>
    Private Sub MaskSet()
        txtDescription.agxMaxLength = 50
        txtSerialNumber.agxMaxLength = 30

        utlForm.FormatC1Currency(txtOriginalCost)
        utlForm.FormatC1Currency(txtAdjustedCost)
        utlForm.FormatC1Currency(txtGSTPaid)
        utlForm.FormatC1Currency(txtPSTPaid)
        utlForm.FormatC1Currency(txtSalvageValue)
        utlForm.FormatC1TextPositiveNumber(txtAssetLife, 2, 0)
        utlC1.NumberFmt(txtDepreciationRate, 3, 2, 0D, 100D)
        utlC1.NumberFmt(txtNetBookValue, 8, 2, 0D, 99999999.99D)
    End Sub
    ''' <summary>
    ''' Puts the new asset's values into the editable controls and the original's values into
    ''' read-only labels. When a personal drawings account ID is present, the account object is kept
    ''' in the label's Tag; an empty ID clears both text and Tag.
    ''' </summary>
    Private Sub MapToForm()
        txtDescription.agxText = mobjCapitalAssetNew.Description
        cboTag.AEValue = mobjCapitalAssetNew.Tag
        txtSerialNumber.agxText = mobjCapitalAssetNew.SerialNumber
        txtPurchaseDate.AEValue = mobjCapitalAssetNew.PurchaseDate
        lblBusinessPercent.Text = mobjCapitalAssetNew.BusinessPercent.ToString(".0000")
        If mobjCapitalAssetNew.PersonalDrawingAccountID.Length > 0 Then
            Dim objAccount As clsGXAccounts
            objAccount = mobjCapitalAssetNew.GetPersonalDrawingAccount
            lblPersonalDrawingsAccount.agxText = objAccount.AccountNumberString
            lblPersonalDrawingsAccount.Tag = objAccount
        Else
            lblPersonalDrawingsAccount.agxText = String.Empty
            lblPersonalDrawingsAccount.Tag = Nothing
        End If
        txtOriginalCost.agxValue = mobjCapitalAssetNew.OriginalCost
        txtGSTPaid.Value = mobjCapitalAssetNew.GSTPaid
        txtPSTPaid.agxValue = mobjCapitalAssetNew.PSTPaid
        txtAdjustedCost.agxValue = mobjCapitalAssetNew.AdjustedCost
        txtAssetLife.agxValue = mobjCapitalAssetNew.AssetLife
        txtSalvageValue.agxValue = mobjCapitalAssetNew.SalvageValue
        txtDepreciationRate.agxValue = mobjCapitalAssetNew.ManagementDepreciationRate
        txtNetBookValue.agxValue = mobjCapitalAssetNew.NetBookValue

        lblDescriptionOld.agxText = mobjCapitalAssetOld.Description
        lblTagOld.agxText = mobjCapitalAssetOld.Tag
        lblSerialNumberOld.agxText = mobjCapitalAssetOld.SerialNumber
        ' An empty purchase date leaves the label untouched instead of showing a placeholder date.
        If mobjCapitalAssetOld.PurchaseDate <> glbConstants.cndtEmptyDate Then lblPurchaseDateOld.agxText = mobjCapitalAssetOld.PurchaseDate.ToShortDateString
        lblBusinessPercentOld.agxText = mobjCapitalAssetOld.BusinessPercent.ToString(".0000")
        If mobjCapitalAssetOld.PersonalDrawingAccountID.Length > 0 Then
            Dim objAccount As clsGXAccounts
            objAccount = mobjCapitalAssetOld.GetPersonalDrawingAccount
            lblPersonalDrawingsAccountOld.agxText = objAccount.AccountNumberString
            lblPersonalDrawingsAccountOld.Tag = objAccount
        Else
            lblPersonalDrawingsAccountOld.agxText = String.Empty
            lblPersonalDrawingsAccountOld.Tag = Nothing
        End If
        ' Positive amounts show as 1,234.50 and negative ones in parentheses as (1,234.50); zero
        ' shows as .00 because the # digits are optional.
        lblOriginalCostOld.agxText = mobjCapitalAssetOld.OriginalCost.ToString("##,###,###.00;(##,###,###.00)")
        lblGSTPaidOld.agxText = mobjCapitalAssetOld.GSTPaid.ToString("##,###,###.00;(##,###,###.00)")
        lblPSTPaidOld.agxText = mobjCapitalAssetOld.PSTPaid.ToString("##,###,###.00;(##,###,###.00)")
        lblAdjustedCostOld.agxText = mobjCapitalAssetOld.AdjustedCost.ToString("##,###,###.00;(##,###,###.00)")
        lblAssetLifeOld.agxText = mobjCapitalAssetOld.AssetLife.ToString()
        lblSalvageValueOld.agxText = mobjCapitalAssetOld.SalvageValue.ToString("##,###,###.00;(##,###,###.00)")
        ' A rate of 12.5 shows as 12.5000, and 0.5 as .5000.
        lblDepreciationRateOld.agxText = mobjCapitalAssetOld.ManagementDepreciationRate.ToString(".0000")
        lblNetBookValueOld.agxText = mobjCapitalAssetOld.NetBookValue.ToString("##,###,###.00;(##,###,###.00)")
        MapToFormEnableTotal()

    End Sub
    ''' <summary>
    ''' A field is enabled only when the original amount is non-zero, so nothing can be split off an
    ''' amount of zero. For example, an original cost of 1000 stores 1000 as the total and leaves
    ''' txtOriginalCost editable.
    ''' </summary>
    Private Sub MapToFormEnableTotal()
        mdecSumOriginalCost = mobjCapitalAssetOld.OriginalCost
        mdecSumGSTPaid = mobjCapitalAssetOld.GSTPaid
        mdecSumPSTPaid = mobjCapitalAssetOld.PSTPaid
        mdecSumAdjustedCost = mobjCapitalAssetOld.AdjustedCost
        mdecSumNetBookValue = mobjCapitalAssetOld.NetBookValue
        txtOriginalCost.agxEnabled = (Not mobjCapitalAssetOld.OriginalCost = 0)
        txtAdjustedCost.agxEnabled = (Not mobjCapitalAssetOld.AdjustedCost = 0)
        txtGSTPaid.Enabled = (Not mobjCapitalAssetOld.GSTPaid = 0)
        txtPSTPaid.agxEnabled = (Not mobjCapitalAssetOld.PSTPaid = 0)
        txtNetBookValue.agxEnabled = (Not mobjCapitalAssetOld.NetBookValue = 0)
    End Sub
    ''' <summary>
    ''' Tag, business percent and drawings account are not read back, so the new asset keeps what
    ''' SplitNew gave it; asset life, salvage value and rate are set only on the new asset.
    ''' </summary>
    Private Sub MapFromForm()
        mobjCapitalAssetNew.Description = txtDescription.agxText
        mobjCapitalAssetNew.SerialNumber = txtSerialNumber.agxText
        mobjCapitalAssetNew.OriginalCost = txtOriginalCost.agxValue
        mobjCapitalAssetNew.AdjustedCost = txtAdjustedCost.agxValue
        mobjCapitalAssetNew.GSTPaid = txtGSTPaid.agxValue
        mobjCapitalAssetNew.PSTPaid = txtPSTPaid.agxValue
        mobjCapitalAssetNew.AssetLife = CInt(txtAssetLife.agxValue)
        mobjCapitalAssetNew.SalvageValue = txtSalvageValue.agxValue
        mobjCapitalAssetNew.ManagementDepreciationRate = txtDepreciationRate.agxValue
        mobjCapitalAssetNew.NetBookValue = txtNetBookValue.agxValue
        mobjCapitalAssetNew.PurchaseDate = txtPurchaseDate.AEValue

        ' Example: a total of 1000 with 400 typed gives the new asset 400 and leaves 600 on the
        ' original. Because the captured totals are used, running this again after a failed
        ' validation yields the same remainders instead of subtracting twice.
        mobjCapitalAssetOld.NetBookValue = mdecSumNetBookValue - txtNetBookValue.agxValue
        mobjCapitalAssetOld.AdjustedCost = mdecSumAdjustedCost - txtAdjustedCost.agxValue
        mobjCapitalAssetOld.GSTPaid = mdecSumGSTPaid - txtGSTPaid.agxValue
        mobjCapitalAssetOld.PSTPaid = mdecSumPSTPaid - txtPSTPaid.agxValue
        mobjCapitalAssetOld.OriginalCost = mdecSumOriginalCost - txtOriginalCost.agxValue
        mobjCapitalAssetNew.UseAcceleratedInvestmentIncentive = mobjCapitalAssetOld.UseAcceleratedInvestmentIncentive
    End Sub
    ''' <summary>
    ''' Moves focus to the control for the field named in glbError.ErrorField; a field with no case
    ''' here leaves focus where it is.
    ''' </summary>
    Private Sub SetErrorFocus()
        Select Case glbError.ErrorField
            Case clsGXCapitalAssets.menmFields.Description
                txtDescription.Focus()
            Case clsGXCapitalAssets.menmFields.SerialNumber
                txtSerialNumber.Focus()
            Case clsGXCapitalAssets.menmFields.PurchaseDate
                txtPurchaseDate.Focus()
            Case clsGXCapitalAssets.menmFields.OriginalCost
                txtOriginalCost.Focus()
            Case clsGXCapitalAssets.menmFields.AdjustedCost
                txtAdjustedCost.Focus()
            Case clsGXCapitalAssets.menmFields.GSTPaid
                txtGSTPaid.Focus()
            Case clsGXCapitalAssets.menmFields.PSTPaid
                txtPSTPaid.Focus()
            Case clsGXCapitalAssets.menmFields.AssetLife
                txtAssetLife.Focus()
            Case clsGXCapitalAssets.menmFields.SalvageValue
                txtSalvageValue.Focus()
            Case clsGXCapitalAssets.menmFields.ManagementDepreciationRate
                txtDepreciationRate.Focus()
            Case clsGXCapitalAssets.menmFields.NetBookValue
                txtNetBookValue.Focus()
        End Select
    End Sub
    ''' <summary>
    ''' Maps first so that the check sees both halves of the split. On failure the form stays open
    ''' with focus on the bad field. On success the dirty flag is cleared, so the closing handler
    ''' does not prompt, and DialogResult becomes OK for the caller.
    ''' </summary>
    Private Function ValidateObjects() As Boolean
        Call MapFromForm()
        If Not mgrGXCapitalAssets.CheckCapitalAssetSplit(mobjCapitalAssetOld, mobjCapitalAssetNew) Then
            Call SetErrorFocus()
            Call glbError.ShowError()
            ValidateObjects = False
        Else
            mblnDirty = False
            DialogResult = DialogResult.OK
            Return (True)
        End If
    End Function

#End Region
#Region "   Class Events (handlers) "
    ''' <summary>
    ''' Prompts only when there are unsaved edits. Yes saves, and the close is cancelled if
    ''' validation fails; No closes without mapping anything back; Cancel keeps the form open.
    ''' </summary>
    Private Sub CapitalAssetEdit_Closing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        If mblnDirty Then
            Me.BringToFront()
            Dim intAnswer As DialogResult
            intAnswer = utlMsg.ShowSaveConfirmation()

            Select Case intAnswer
                Case Windows.Forms.DialogResult.Yes
                    If Not ValidateObjects() Then e.Cancel = True
                Case Windows.Forms.DialogResult.Cancel
                    e.Cancel = True
            End Select
        End If
    End Sub
    Private Sub btnSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSave.Click
        If ValidateObjects() Then Me.Close()
    End Sub
    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        ' If there are edits, the closing handler still prompts, and answering Yes with valid data
        ' turns the result into OK.
        Me.DialogResult = DialogResult.Cancel
        Me.Close()
    End Sub
    ''' <summary>
    ''' The purchase date and tag controls are not wired here, so changing only those does not
    ''' trigger the save prompt on close.
    ''' </summary>
    Private Sub Dirty() Handles txtDescription.agxMadeDirty, txtSerialNumber.agxMadeDirty, _
                            txtOriginalCost.agxMadeDirty, txtGSTPaid.agxMadeDirty, _
                            txtPSTPaid.agxMadeDirty, txtAdjustedCost.agxMadeDirty, _
                            txtAssetLife.agxMadeDirty, txtSalvageValue.agxMadeDirty, _
                            txtDepreciationRate.agxMadeDirty, txtNetBookValue.agxMadeDirty
        mblnDirty = True
    End Sub
    ''' <summary>
    ''' These Leave handlers only refresh the preview labels; the objects change only when
    ''' MapFromForm runs.
    ''' </summary>
    Private Sub ctxtNetBookValue_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtNetBookValue.Leave
        lblNetBookValueOld.Text = (mdecSumNetBookValue - txtNetBookValue.agxValue).ToString("##,###,###.00;(##,###,###.00)")
    End Sub
    Private Sub ctxtAdjustedCost_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtAdjustedCost.Leave
        lblAdjustedCostOld.Text = (mdecSumAdjustedCost - txtAdjustedCost.agxValue).ToString("##,###,###.00;(##,###,###.00)")
    End Sub
    Private Sub txtGSTPaid_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtGSTPaid.Leave
        lblGSTPaidOld.Text = (mdecSumGSTPaid - txtGSTPaid.agxValue).ToString("##,###,###.00;(##,###,###.00)")
    End Sub
    Private Sub ctxtPSTPaid_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtPSTPaid.Leave
        lblPSTPaidOld.Text = (mdecSumPSTPaid - txtPSTPaid.agxValue).ToString("##,###,###.00;(##,###,###.00)")
    End Sub
    ''' <summary>
    ''' Copies original cost into adjusted cost, discarding any adjusted cost typed earlier.
    ''' Example: with totals of 1000 original cost and 900 adjusted cost, typing 400 shows 600 and
    ''' 500 as the remainders.
    ''' </summary>
    Private Sub ctxtOriginalCost_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtOriginalCost.Leave
        lblOriginalCostOld.Text = (mdecSumOriginalCost - txtOriginalCost.agxValue).ToString("##,###,###.00;(##,###,###.00)")
        txtAdjustedCost.agxValue = txtOriginalCost.agxValue
        lblAdjustedCostOld.Text = (mdecSumAdjustedCost - txtAdjustedCost.agxValue).ToString("##,###,###.00;(##,###,###.00)")
    End Sub

#End Region
End Class

''' <summary>
''' Creates or edits one account and its enterprise percentage splits in a dialog. An account passed
''' in through Account opens in edit mode; otherwise the user first enters a four-digit base number
''' and a class and presses Create, which validates the number, builds a default account and only
''' then opens the description, type and detail fields. The type code decides which detail panels
''' DetailsEnable shows and DetailsPosition stacks. MapToForm and MapToObject move values between
''' the account object, member fields and controls. Save inserts or updates the account with the
''' split list rebuilt from the grid.
''' </summary>
Friend Class frmGXAccountEdit
    Inherits frmBase

    ''' <summary>
    ''' Column indices of the enterprise grid. FormatGrids adds its columns in this same order, and
    ''' every cell read or write uses these values, so the two must stay aligned.
    ''' </summary>
    Public Enum menmColsEnt As Integer
        EnterpriseID = 0
        Description = 1
        Percent = 2
    End Enum

    ''' <summary>
    ''' Account being edited. Nothing before Load means add mode. SetDefaults replaces it with a
    ''' fresh object whenever the type or the new number is set, and keeps its identity through the
    ''' member fields below.
    ''' </summary>
    Private mobjAccount As clsGXAccounts
    ''' <summary>
    ''' Splits sent with the insert or update. In edit mode they are loaded from the manager, and
    ''' MapFromEnterprisesGrid rebuilds them from the grid rows on every save.
    ''' </summary>
    Private mlstEnterprises As New List(Of clsGXEnterpriseSplits)

    ''' <summary>
    ''' Identity and header values captured by MapToForm so that SetDefaults can carry them into the
    ''' new account object it creates.
    ''' </summary>
    Private mstrAccountID As String
    Private mstrRowID As String
    ''' <summary>
    ''' Set only by CreateAccount for a subaccount or by MapToForm from a loaded account;
    ''' MapToObject writes it back on save.
    ''' </summary>
    Private mstrParentAccountId As String
    ''' <summary>
    ''' Preset number used for the suggested base in add mode; CreateAccount then overwrites it with
    ''' base × 100 + sub.
    ''' </summary>
    Private mintAccountNumber As Integer
    Private mstrDescription As String
    ''' <summary>
    ''' Category used for the type list, the suggested number and the new-number validation; set
    ''' through AccountCategory or Account before Load.
    ''' </summary>
    Private mintAccountCategory As Integer
    Private mstrTypeCode As String
    Private mstrQuantityLabel As String
    Private mblnAddMode As Boolean
    ''' <summary>
    ''' False makes the type show as a label after Create instead of an editable combo;
    ''' CreateAccount decides it.
    ''' </summary>
    Private mblnEnableType As Boolean = True
    ''' <summary>
    ''' Tracks user edits. Load and MapToForm reset it so that values filled in by code do not
    ''' trigger the save prompt in Form_Closing.
    ''' </summary>
    Private mobjDirty As New DirtyHelper
    Private mblnLoaded As Boolean
    Private mblbClosing As Boolean
    ''' <summary>
    ''' Becomes True once DetailsEnable has run, after which every resize reruns DetailsPosition to
    ''' restack the visible panels.
    ''' </summary>
    Private mblnEnableDetails As Boolean = False
    ''' <summary>
    ''' Last non-empty personal account chosen, used to refill the picker when the business
    ''' percentage drops back below 100.
    ''' </summary>
    Private mstrTempPersonalAccountID As String = String.Empty

    Public Property Account() As clsGXAccounts
        Get
            Return mobjAccount
        End Get
        Set(ByVal Value As clsGXAccounts)
            ' Stores the result of Clone rather than the caller's instance, and copies its
            ' category so LoadCombos lists the right types. Setting this before Load puts the form
            ' in edit mode.
            mobjAccount = Value.Clone
            mintAccountCategory = mobjAccount.AccountCategory
        End Set
    End Property

    ''' <summary>
    ''' Used in add mode when no Account is given. It must be set before Load, since LoadCombos and
    ''' SetupAddMode read it.
    ''' </summary>
    Public WriteOnly Property AccountCategory() As Integer
        Set(ByVal Value As Integer)
            mintAccountCategory = Value
        End Set
    End Property

    ''' <summary>
    ''' Preferred type for a new account. When it is set and the category is 1 to 5, CreateAccount
    ''' locks the type.
    ''' </summary>
    Public WriteOnly Property TypeCode() As String
        Set(ByVal Value As String)
            mstrTypeCode = Value
        End Set
    End Property

    ''' <summary>
    ''' Passed to GetSuggestedBaseAccountNumber when the form opens in add mode.
    ''' </summary>
    Public WriteOnly Property AccountNumber() As Integer
        Set(ByVal Value As Integer)
            mintAccountNumber = Value
        End Set
    End Property

    ''' <summary>
    ''' The order matters. Controls are formatted and combos filled before SetupAddMode or
    ''' SetupEditMode assign values into them, and the grid columns exist before splits are mapped.
    ''' EnableYearEnd runs last so it can filter the filled class list or lock the whole form. The
    ''' dirty flag is cleared at the end so this filling by code does not count as a user change.
    ''' </summary>
    Private Sub AccountAdd_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load

        AESetupBase(Me)
        mobjDirty.CreateEvents(Me)
        utlForm.SetTabOnEnter(Me)
        SetControlsToIgnoreResize()
        SetGuiStrings()
        SetupForm()
        SetControls()
        FormatGrids()
        LoadCombos()

        'set up for add or edit
        If mobjAccount Is Nothing Then
            mblnAddMode = True
            SetupAddMode()
        Else
            SetupEditMode()
        End If

        EnableYearEnd()

        AESetupResize()

        mblnLoaded = True
        mobjDirty.IsDirty = False

    End Sub

    ''' <summary>
    ''' Registers each detail panel through AEFormResizeAddTopLeft; their positions come from
    ''' DetailsPosition, which the AEResizeAfterResize handler reruns.
    ''' </summary>
    Private Sub SetControlsToIgnoreResize()
        AEFormResizeAddTopLeft(pnlGSTUsed)
        AEFormResizeAddTopLeft(pnlPSTUsed)
        AEFormResizeAddTopLeft(pnlNextChequeNumber)
        AEFormResizeAddTopLeft(pnlQuantityLabel)
        AEFormResizeAddTopLeft(pnlInventoryAdjustmentAccountID)
        AEFormResizeAddTopLeft(pnlPercentBusiness)
        AEFormResizeAddTopLeft(pnlPersonalAccountID)
        AEFormResizeAddTopLeft(pnlInventoryAccountID)
        AEFormResizeAddTopLeft(pnlT2042Code)
        AEFormResizeAddTopLeft(pnlT1163Code)
        AEFormResizeAddTopLeft(pnlAgriStability)
    End Sub

    Private Sub EnableYearEnd()
        ' Enable/Disable Close Accounts if in YearEnd Mode
        ' - when in YearEnd you can only close year-end accounts (H and T)
        ' - when in YearEnd you cannot create new accounts (H and T)
        If mblnAddMode Then

            ' In either client mode nothing changes. In accountant mode the class list is rebuilt
            ' from its own items, keeping every item whose ID is not H or T.
            Select Case mgrGXSystemSettings.Settings.ApplicationMode

                Case mgrGXStatic.genmApplicationMode.ClientDividingDateIsNotSet, mgrGXStatic.genmApplicationMode.ClientDividingDateIsSet

                Case mgrGXStatic.genmApplicationMode.Accountant

                    Dim lst As New List(Of GARDENIA.AEListItemString)

                    For Each obj As GARDENIA.AEListItemString In cboClassCode.AEListItems
                        If obj.ID <> "H" And obj.ID <> "T" Then
                            lst.Add(obj)
                        End If
                    Next

                    cboClassCode.AESetup(lst)

            End Select

        Else

            Select Case mgrGXSystemSettings.Settings.ApplicationMode

                Case mgrGXStatic.genmApplicationMode.ClientDividingDateIsNotSet, mgrGXStatic.genmApplicationMode.ClientDividingDateIsSet

                ' An existing account opened in accountant mode is made read-only as a whole.
                ' Cancel is re-enabled afterwards so the dialog can still be closed.
                Case mgrGXStatic.genmApplicationMode.Accountant
                    'make the screen read-only
                    utlForm.SetReadOnly(Me, True)
                    btnCancel.Enabled = True

            End Select

        End If
    End Sub

    ''' <summary>
    ''' Loads every caption from the message table by ID. The T1163 label is then rewritten by plain
    ''' text replacement, so the federal swap only takes effect if the loaded caption contains 1163.
    ''' </summary>
    Private Sub SetGuiStrings()
        Me.chkIsActive.Text = utlMsg.GetString(-1493646792)
        Me.btnCancel.Text = utlMsg.GetString(-227292745)
        Me.btnCreate.Text = utlMsg.GetString(1627582834)
        Me.btnSave.Text = utlMsg.GetString(-952164610)
        lblAccountNumberLabel.Text = utlMsg.GetString(61840932)
        lblQuantityUnitLabel.Text = utlMsg.GetString(-1359223733)
        lblBusinessPercent.Text = utlMsg.GetString(1790555621)
        lblInventoryAdjustmentAccount.Text = utlMsg.GetString(-136926722)
        lblT1163CodeLabel.Text = utlMsg.GetString(-177567042)
        lblT2042CodeLabel.Text = utlMsg.GetString(950858883)
        lblInventoryAccountLabel.Text = utlMsg.GetString(-1294151131)
        lblAccountClassLabel.Text = utlMsg.GetString(184058309)
        lblAccountTypeLabel.Text = utlMsg.GetString(1213528547)
        lblAccountDescriptionLabel.Text = utlMsg.GetString(-37641155)
        lblEnterpriseTotal.Text = utlMsg.GetString(-1749902553)
        lblUseGST.Text = utlMsg.GetString(-1869222257)
        lblUserPST.Text = utlMsg.GetString(-1131392166)

        lblNextChequeNumber.Text = utlMsg.GetString(-844990089)
        lblPersonalAccount.Text = utlMsg.GetString(-403913263)
        lblEnterprisesHeader.Text = utlMsg.GetString(-1702696587)
        lblAgriStabilityCommodityType.Text = utlMsg.GetString(-362716765)

        chkIncludeOnGSTLine101.Text = utlMsg.GetString(-1834022903)

        'Dynamic task - for federal only - T1273 is displayed (and not T1163) 
        If mgrGXAgriStability.IsFederal() Then
            lblT1163CodeLabel.Text = Replace(lblT1163CodeLabel.Text, "1163", "1273")
        End If
    End Sub

    ''' <summary>
    ''' The Boolean result is not used here; when Create fails or is declined, the form stays in the
    ''' number-entry state.
    ''' </summary>
    Private Sub btnCreate_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCreate.Click
        CreateAccount()
    End Sub

    ''' <summary>
    ''' Closes only after a successful save. The Closing handler then sees a clean dirty flag and
    ''' does not prompt again.
    ''' </summary>
    Private Sub btnSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSave.Click
        If Save() Then
            Me.Close()
        End If
    End Sub

    ''' <summary>
    ''' Closing still runs Form_Closing, so unsaved changes are still offered for saving.
    ''' </summary>
    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        Me.DialogResult = DialogResult.Cancel
        Me.Close()
    End Sub

    Private Sub ctxtAccountNumberBase_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ctxtAccountNumberBase.TextChanged
        CreateButtonEnable()
    End Sub

    ''' <summary>
    ''' Has no Handles clause; EnableTypeCode attaches it to cboTypeCode.AEModified. A type change
    ''' rebuilds the account through SetDefaults, which repopulates the controls from the stored
    ''' member fields, then hides all detail panels and shows those for the new type.
    ''' </summary>
    Private Sub cboTypeCode_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)
        SetDefaults()
        DetailsEnableHideAll()
        DetailsEnable()
    End Sub

    ''' <summary>
    ''' Prompts only when there are unsaved edits and Save is enabled, which excludes add mode
    ''' before Create. Yes saves and keeps the form open if saving fails, No closes without saving,
    ''' and Cancel keeps it open.
    ''' </summary>
    Private Sub Form_Closing(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles Me.Closing
        If mobjDirty.IsDirty And btnSave.Enabled Then
            Me.BringToFront()
            Select Case utlMsg.ShowSaveConfirmation()
                Case DialogResult.Yes
                    If Not Save() Then
                        e.Cancel = True
                        Exit Sub
                    End If
                Case DialogResult.No
                Case DialogResult.Cancel
                    e.Cancel = True
                    Exit Sub
            End Select
        End If
        mblbClosing = True
    End Sub

    ''' <summary>
    ''' With detailed inventory off, the commodity label and combo inside pnlAgriStability are
    ''' hidden, but the panel itself is still shown for type V. The title depends on whether an
    ''' account was passed in, and all detail panels start hidden until DetailsEnable.
    ''' </summary>
    Private Sub SetupForm()
        If Not mgrGXPreferences.Settings.ShowDetailedInventory Then
            lblAgriStabilityCommodityType.Visible = False
            cboAgriStabilityCommodityType.Visible = False
        End If

        If mobjAccount Is Nothing Then
            Me.Text = utlMsg.GetString(-871123107)
        Else
            Me.Text = utlMsg.GetString(-1054688672)
        End If
        DetailsEnableHideAll()
    End Sub


    ''' <summary>
    ''' Sets input limits before any value is mapped: four characters for the base number, two for
    ''' the sub number and fifty for the description. The two pickers are set to search inventory
    ''' and inventory adjustment accounts.
    ''' </summary>
    Private Sub SetControls()
        utlForm.FormatC1TextId(ctxtAccountNumberBase, 4)
        utlForm.FormatC1TextId(ctxtAccountNumberSub, 2)
        utlForm.FormatC1TextPlain(ctxtDescription, 50)
        utlC1.NumberCodeFmt(ctxtNextChequeNumber, 5)

        ctxtPercentBusiness.agxNumberFmt(3, 2, 1, 100, "0")

        utlForm.FormatC1TextPositiveNumber(ctxtSplitTotal, 4, 1)

        Me.lblEnterprisesHeader.BorderStyle = Windows.Forms.BorderStyle.None

        Me.bizInventoryAccountID.AESetup(mgrGXStatic.genmAccountSearchType.UserPostableInventory, True)
        Me.bizInventoryAdjustmentAccountID.AESetup(mgrGXStatic.genmAccountSearchType.UserPostableInventoryAdjustment, False)

    End Sub

    ''' <summary>
    ''' The type list depends on mintAccountCategory, so the category must be final before Load.
    ''' These lists must exist before SetupAddMode and MapToForm assign AEValue into the combos.
    ''' </summary>
    Private Sub LoadCombos()

        cboClassCode.AESetup(mgrGXStatic.StSList(mgrGXStatic.genmSStatic.AccountClass))
        cboTypeCode.AESetup(mgrGXStatic.StListAccountType(mintAccountCategory, mgrGXStatic.genmDropDownOptions.NoOptions, False))

        cboGSTUsed.AESetup(mgrGXStatic.StSList(mgrGXStatic.genmSStatic.TaxUse))
        cboPSTUsed.AESetup(mgrGXStatic.StSList(mgrGXStatic.genmSStatic.TaxUsePST))
        Me.cboAgriStabilityCommodityType.AESetup(mgrGXStatic.StIList(mgrGXStatic.genmIStatic.AgriStabilityCommodityType, mgrGXStatic.genmDropDownOptions.AddNoneTop))

        Me.cboQuantityLabel.AESetup(10, mgrGXAccounts.GetQuantityLabelsAsListItems(True), False)

    End Sub


    ''' <summary>
    ''' Copies the account into the controls, then into the member fields that SetDefaults reuses.
    ''' After a type change, the new object therefore keeps the same row, account ID, parent, number
    ''' and description. The class and type labels take the combo text, so the combos must already
    ''' hold their lists.
    ''' </summary>
    Private Sub MapToForm()
        ctxtAccountNumberBase.Value = mobjAccount.AccountNumberBase
        ctxtAccountNumberSub.Value = mobjAccount.AccountNumberSub
        lblAccountNumber.Text = mobjAccount.AccountNumberString
        cboClassCode.AEValue = mobjAccount.ClassCode
        lblClass.Text = cboClassCode.Text
        cboTypeCode.AEValue = mobjAccount.TypeCode
        lblType.Text = cboTypeCode.Text
        ctxtDescription.Value = mobjAccount.Description
        Me.cboGSTUsed.AEValue = mobjAccount.GSTUsed
        Me.cboPSTUsed.AEValue = mobjAccount.PSTUsed
        ctxtNextChequeNumber.Value = mobjAccount.NextChequeNumber
        Me.cboQuantityLabel.AEValue = mobjAccount.QuantityLabel
        ctxtPercentBusiness.Value = mobjAccount.PercentBusiness
        Me.bizT1163CodeID.AEValue = mobjAccount.T1163CodeID
        Me.bizT2042CodeID.AEValue = mobjAccount.T2042CodeID

        chkIsActive.AEValue = mobjAccount.IsActive
        bizInventoryAdjustmentAccountID.AEValue = mobjAccount.InventoryAdjustmentAccountID
        bizPersonalAccountID.AEValue = mobjAccount.PersonalAccountID
        bizInventoryAccountID.AEValue = mobjAccount.InventoryAccountID

        cboAgriStabilityCommodityType.AEValue = mobjAccount.AgriStabilityCommodityType
        chkIsActive.AEValue = mobjAccount.IsActive
        Me.chkIncludeOnGSTLine101.AEValue = mobjAccount.IncludeOnGSTLine101

        mstrQuantityLabel = mobjAccount.QuantityLabel
        mstrRowID = mobjAccount.RowID
        mstrAccountID = mobjAccount.AccountID
        mstrParentAccountId = mobjAccount.ParentAccountID
        mintAccountNumber = mobjAccount.AccountNumber
        mstrDescription = mobjAccount.Description
        MapToEnterprisesGrid()

        mobjDirty.IsDirty = False
    End Sub

    ''' <summary>
    ''' Only fields whose panel is visible are copied back; hidden ones keep the value already on
    ''' the account, which after SetDefaults is the default. Business percentage is the exception
    ''' and becomes 0 when its panel is hidden. A personal account is kept only below 100 percent:
    ''' 60 keeps the picked account, while 100 stores an empty ID.
    ''' </summary>
    Private Sub MapToObject()

        ' Capitalize all Header and Total description for consistency
        If cboClassCode.AEValue = "H" Or cboClassCode.AEValue = "T" Then
            ctxtDescription.Text = UCase(ctxtDescription.Text)
        End If

        mobjAccount.ClassCode = cboClassCode.AEValue
        mobjAccount.TypeCode = cboTypeCode.AEValue

        If Not ctxtDescription.ValueIsDbNull Then
            mobjAccount.Description = Trim(CType(ctxtDescription.Value, String))
        Else
            mobjAccount.Description = String.Empty
        End If

        If pnlGSTUsed.Visible Then
            mobjAccount.GSTUsed = cboGSTUsed.AEValue
        End If

        If pnlPSTUsed.Visible Then
            mobjAccount.PSTUsed = cboPSTUsed.AEValue
        End If

        If pnlNextChequeNumber.Visible Then
            If Not ctxtNextChequeNumber.ValueIsDbNull Then
                mobjAccount.NextChequeNumber = ctxtNextChequeNumber.Value
            Else
                mobjAccount.NextChequeNumber = 0
            End If
        End If

        If pnlQuantityLabel.Visible Then
            mobjAccount.QuantityLabel = cboQuantityLabel.AEValue
        End If

        If pnlPercentBusiness.Visible Then
            If Not ctxtPercentBusiness.ValueIsDbNull Then
                mobjAccount.PercentBusiness = ctxtPercentBusiness.Value
            Else
                mobjAccount.PercentBusiness = 0
            End If

            If mobjAccount.PercentBusiness < 100 Then
                mobjAccount.PersonalAccountID = bizPersonalAccountID.AEValue
            Else
                mobjAccount.PersonalAccountID = String.Empty
            End If
        Else
            mobjAccount.PercentBusiness = 0
        End If

        If pnlAgriStability.Visible Then
            mobjAccount.AgriStabilityCommodityType = cboAgriStabilityCommodityType.AEValue
        End If

        If pnlInventoryAccountID.Visible Then
            mobjAccount.InventoryAccountID = bizInventoryAccountID.AEValue
        End If

        If pnlInventoryAdjustmentAccountID.Visible Then
            mobjAccount.InventoryAdjustmentAccountID = bizInventoryAdjustmentAccountID.AEValue
        End If

        If pnlT1163Code.Visible Then
            mobjAccount.T1163CodeID = bizT1163CodeID.AEValue
        End If

        If pnlT2042Code.Visible Then
            mobjAccount.T2042CodeID = bizT2042CodeID.AEValue
        End If

        ' Holds the parent set by CreateAccount for a subaccount, or the value MapToForm loaded
        ' from the account.
        mobjAccount.ParentAccountID = mstrParentAccountId

        mobjAccount.IsActive = chkIsActive.AEValue
        mobjAccount.IncludeOnGSTLine101 = chkIncludeOnGSTLine101.AEValue

        ' The split list is rebuilt from the grid here, so Save always sends the rows currently
        ' shown.
        MapFromEnterprisesGrid()
    End Sub

    ''' <summary>
    ''' Fills in a suggested base number with sub 00 and class D, then picks the preset type or the
    ''' category's default. AddModeEnable then limits input to the number and class until Create.
    ''' </summary>
    Private Sub SetupAddMode()

        ctxtAccountNumberBase.Value = mgrGXAccounts.GetSuggestedBaseAccountNumber(mintAccountCategory, mintAccountNumber)
        ctxtAccountNumberSub.Value = "00"
        cboClassCode.AEValue = "D"
        If mstrTypeCode = String.Empty Then
            cboTypeCode.AEValue = mgrGXAccounts.GetDefaultTypeForCategory(mintAccountCategory)
        Else
            cboTypeCode.AEValue = mstrTypeCode
        End If

        AddModeEnable()
    End Sub

    ''' <summary>
    ''' Underscores are stripped before counting. For example, 12__ counts as 2 and keeps Create
    ''' disabled, while 1234 enables it.
    ''' </summary>
    Private Sub CreateButtonEnable()
        If ctxtAccountNumberBase.Text.Trim.Replace("_", "").Length = 4 Then
            btnCreate.Enabled = True
        Else
            btnCreate.Enabled = False
        End If
    End Sub

    ''' <summary>
    ''' Splits must be loaded before MapToForm, which fills the grid from mlstEnterprises.
    ''' </summary>
    Private Sub SetupEditMode()
        mlstEnterprises = mgrGXEnterprises.GetSplitsListForAccountID(mobjAccount.AccountID)
        MapToForm()
        EditModeEnable()
    End Sub

    ''' <summary>
    ''' Each class asks its own confirmation, and any answer but Yes returns False with the number
    ''' fields still editable. A subaccount is tied to the account at base × 100: for base 1234 that
    ''' is 123400, which must exist and be class P. The sub number comes from GetNextSubForBase,
    ''' where 0 aborts, and the type and parent come from that account.
    ''' </summary>
    Private Function CreateAccount() As Boolean

        Select Case cboClassCode.AEValue

            Case "H" 'Header
                If utlMsg.ShowConfirmation(1878162713) <> DialogResult.Yes Then
                    Return False
                End If

            Case "T" 'Total
                If utlMsg.ShowConfirmation(-1419972528) <> DialogResult.Yes Then
                    Return False
                End If

            Case "D" 'Detail
                If utlMsg.ShowConfirmation(258372467) <> DialogResult.Yes Then
                    Return False
                End If

            Case "P" 'Profit Summary
                If utlMsg.ShowConfirmation(-1736655276) <> DialogResult.Yes Then
                    Return False
                End If

            Case "S" 'Subaccount
                If utlMsg.ShowConfirmation(-498660900) <> DialogResult.Yes Then
                    Return False
                End If

        End Select

        'need to check first whether the account number is valid
        If (cboClassCode.AEValue = "S") Then

            ' Subaccount must have a Profit Summary as a Parent
            Dim objMainAccount As clsGXAccounts = mgrGXAccounts.GetAccountByAccountNumber(CInt(ctxtAccountNumberBase.Value) * 100)  'Account the sub account belongs to

            If objMainAccount Is Nothing Then
                utlMsg.ShowErrorMessage(-281643190)
                Return False
            End If

            If objMainAccount.ClassCode <> "P" Then
                utlMsg.ShowErrorMessage(1064195232)
                Return False
            End If

            Dim intSubAccount As Integer

            intSubAccount = mgrGXAccounts.GetNextSubForBase(CInt(ctxtAccountNumberBase.Value))
            If intSubAccount = 0 Then
                Return False
            End If

            ctxtAccountNumberSub.Value = intSubAccount.ToString
            Me.cboTypeCode.AEValue = objMainAccount.TypeCode
            Me.mstrParentAccountId = objMainAccount.AccountID

        End If

        Try
            ' For example, base 1234 with sub 05 gives 123405. If conversion fails the number
            ' becomes 0, which still goes to ValidateNewAccountNumber.
            mintAccountNumber = CInt(ctxtAccountNumberBase.Value) * 100 + CInt(ctxtAccountNumberSub.Value)
        Catch ex As Exception
            mintAccountNumber = 0
        End Try

        If Not mgrGXAccounts.ValidateNewAccountNumber(mintAccountNumber, mintAccountCategory) Then
            Return False
        End If

        ' With a category from 1 to 5 and a preset type, the type is shown as a label instead of
        ' an editable combo.
        If mintAccountCategory >= 1 And mintAccountCategory <= 5 And mstrTypeCode <> String.Empty Then
            mblnEnableType = False
        Else
            mblnEnableType = True
        End If

        ' Builds the new account object from the combos and member fields and maps it back to the
        ' form, so the number label below can read AccountNumberString.
        SetDefaults()

        ' From here on the number and class are fixed: their inputs give way to labels, and the
        ' description, detail fields and Save become available.
        ctxtAccountNumberBase.Visible = False
        ctxtAccountNumberSub.Visible = False
        lblAccountNumber.Visible = True
        lblAccountNumber.Text = mobjAccount.AccountNumberString
        cboClassCode.Visible = False
        lblClass.Visible = True
        lblClass.Text = cboClassCode.Text
        btnCreate.Visible = False
        ctxtDescription.Enabled = True

        btnSave.Enabled = True

        EnableTypeCode()

        If cboTypeCode.Enabled Then
            cboTypeCode.Focus()
        Else
            ctxtDescription.Focus()
        End If

        DetailsEnable()

        Return True

    End Function

    ''' <summary>
    ''' Only D and P accounts whose type is not locked keep an editable type combo; every other case
    ''' shows the type as a label. The type-change handler is attached only when this point is
    ''' reached, so type values assigned earlier during setup never reach it.
    ''' </summary>
    Private Sub EnableTypeCode()
        'If it is Division or Profit Summary
        '  Do not show it in a label, cboTypeCode 
        '  should be enabled for editing
        If (cboClassCode.AEValue = "D" Or cboClassCode.AEValue = "P") And mblnEnableType Then
            cboTypeCode.Enabled = True
        Else
            cboTypeCode.Visible = False
            lblType.Visible = True
            lblType.Text = cboTypeCode.Text
        End If
        AddHandler Me.cboTypeCode.AEModified, AddressOf Me.cboTypeCode_SelectedIndexChanged
    End Sub

    ''' <summary>
    ''' Always creates a new clsGXAccounts, so any state on the previous object that is not held in
    ''' the member fields or combos is dropped. mgrGXCashFlow.SetSetupDefaults then fills further
    ''' defaults, and postable income and expense types start at 100 percent business. The closing
    ''' MapToForm also reloads the split grid from mlstEnterprises.
    ''' </summary>
    Private Sub SetDefaults()
        mobjAccount = New clsGXAccounts
        mobjAccount.ClassCode = cboClassCode.AEValue
        mobjAccount.TypeCode = cboTypeCode.AEValue
        mobjAccount.GSTUsed = "N"
        mobjAccount.PSTUsed = "N"
        mobjAccount.IsActive = True
        mobjAccount.RowID = mstrRowID
        mobjAccount.AccountID = mstrAccountID
        mobjAccount.ParentAccountID = mstrParentAccountId
        mobjAccount.AccountNumber = mintAccountNumber
        mobjAccount.Description = mstrDescription
        mgrGXCashFlow.SetSetupDefaults(mobjAccount)

        If (mobjAccount.TypeCode = "I" Or mobjAccount.TypeCode = "E") And mobjAccount.IsPostable Then
            mobjAccount.PercentBusiness = 100
        End If

        MapToForm()
    End Sub

    ''' <summary>
    ''' Before Create only the base number and class are editable, Save is disabled and the number,
    ''' class and type labels are hidden.
    ''' </summary>
    Private Sub AddModeEnable()
        ctxtAccountNumberBase.Enabled = True
        btnCreate.Visible = True

        cboClassCode.Enabled = True
        cboTypeCode.Enabled = False

        ctxtDescription.Enabled = False

        lblAccountNumber.Visible = False
        lblClass.Visible = False
        lblType.Visible = False

        ctxtAccountNumberBase.Focus()

        btnSave.Enabled = False
        AddHandler ctxtAccountNumberBase.TextChanged, AddressOf Me.ctxtAccountNumberBase_TextChanged

    End Sub

    ''' <summary>
    ''' Number and class are fixed for an existing account. The type is editable only when the
    ''' account reports IsValidForDelete; otherwise only the type label shows.
    ''' </summary>
    Private Sub EditModeEnable()
        ctxtAccountNumberBase.Visible = False
        ctxtAccountNumberSub.Visible = False
        btnCreate.Visible = False
        cboClassCode.Visible = False
        If mobjAccount.IsValidForDelete Then
            EnableTypeCode()
        Else
            cboTypeCode.Visible = False
        End If

        lblAccountNumber.Visible = True
        lblClass.Visible = True
        lblType.Visible = True

        ctxtDescription.Enabled = True
        btnSave.Enabled = True
        DetailsEnable()
        ctxtDescription.Focus()
    End Sub

    Private Sub DetailsEnable()
        mblnEnableDetails = True
        If cboClassCode.AEValue <> "H" And cboClassCode.AEValue <> "T" And mobjAccount.ClassCode <> "P" Then

            If Me.cboTypeCode.AEValue = "I" Then
                Me.lblPersonalAccount.Text = utlMsg.GetString(-1974745316)
            Else
                Me.lblPersonalAccount.Text = utlMsg.GetString(1010813680)
            End If

            If cboTypeCode.AEValue = "I" Or cboTypeCode.AEValue = "J" Then
                bizPersonalAccountID.AESetup(mgrGXStatic.genmAccountSearchType.UserPostablePersonalAdvance, False)
            Else
                bizPersonalAccountID.AESetup(mgrGXStatic.genmAccountSearchType.UserPostablePersonalDrawing, False)
            End If


            If mgrGXAccounts.AccountUsesEnterprises(mobjAccount) AndAlso mgrGXPreferences.Settings.ShowEnterprises Then
                pnlSplit.Visible = True
            Else
                pnlSplit.Visible = False
            End If

            chkIsActive.Visible = True
            Select Case cboTypeCode.AEValue
                Case "B", "R"
                    pnlNextChequeNumber.Visible = True
                Case "A"
                    If Not mobjAccount.IsMandatory Then
                        pnlIncludeOnGSTLine101.Visible = True
                    End If
                Case "V"
                    pnlQuantityLabel.Visible = True
                    pnlInventoryAdjustmentAccountID.Visible = True
                    pnlAgriStability.Visible = True
                Case "C"
                    pnlGSTUsed.Visible = True
                    If mgrGXBusinessInformation.Settings.PSTRate > 0 Then
                        pnlPSTUsed.Visible = True
                    End If
                Case "Q"
                    pnlQuantityLabel.Visible = True
                Case "I", "E"
                    pnlGSTUsed.Visible = True
                    If mgrGXBusinessInformation.Settings.PSTRate > 0 Then
                        pnlPSTUsed.Visible = True
                    End If
                    pnlPercentBusiness.Visible = True
                    pnlPersonalAccountID.Visible = True
                    pnlInventoryAccountID.Visible = True
                    pnlQuantityLabel.Visible = True
                    pnlT2042Code.Visible = True
                    pnlT1163Code.Visible = True
                    bizT2042CodeID.AESetup(cboTypeCode.AEValue, True)
                    bizT1163CodeID.AESetup(cboTypeCode.AEValue, True)
            End Select
            DetailsPosition()
        End If
    End Sub

    ''' <summary>
    ''' Stacks the panels for the current type below Label2 with lblPad's height as a gap. Each next
    ''' panel sits at the previous panel's top plus its height, and type V steps by pnlGSTUsed's
    ''' height.
    ''' </summary>
    Private Sub DetailsPosition()

        Select Case cboTypeCode.AEValue
            Case "B", "R" 'Bank, Credit Card
                pnlNextChequeNumber.Location = New Point(Label2.Left, Label2.Top + Label2.Height + lblPad.Height)
            Case "A"
                pnlIncludeOnGSTLine101.Location = New Point(Label2.Left, Label2.Top + Label2.Height + lblPad.Height)
            Case "V"
                pnlQuantityLabel.Location = New Point(Label2.Left, Label2.Top + Label2.Height + lblPad.Height)
                pnlInventoryAdjustmentAccountID.Location = New Point(pnlQuantityLabel.Left, pnlQuantityLabel.Top + pnlGSTUsed.Height)
                pnlAgriStability.Location = New Point(pnlInventoryAdjustmentAccountID.Left, pnlInventoryAdjustmentAccountID.Top + pnlGSTUsed.Height)

            Case "C"
                pnlGSTUsed.Location = New Point(Label2.Left, Label2.Top + Label2.Height + lblPad.Height)
                pnlPSTUsed.Location = New Point(pnlGSTUsed.Left, pnlGSTUsed.Top + pnlGSTUsed.Height)
            Case "Q"
                pnlQuantityLabel.Location = New Point(Label2.Left, Label2.Top + Label2.Height + lblPad.Height)
            Case "E", "I"
                pnlGSTUsed.Location = New Point(Label2.Left, Label2.Top + Label2.Height + lblPad.Height)
                If mgrGXBusinessInformation.Settings.PSTRate > 0 Then
                    pnlPSTUsed.Location = New Point(pnlGSTUsed.Left, pnlGSTUsed.Top + pnlGSTUsed.Height)
                Else
                    ' With no PST rate the PST panel is not shown, so it is placed on the GST
                    ' panel's top. The percentage panel then follows one PST-panel height below
                    ' GST instead of leaving an empty row.
                    pnlPSTUsed.Location = New Point(pnlGSTUsed.Left, pnlGSTUsed.Top)
                End If
                pnlPercentBusiness.Location = New Point(pnlPSTUsed.Left, pnlPSTUsed.Top + pnlPSTUsed.Height)
                pnlPersonalAccountID.Location = New Point(pnlPercentBusiness.Left, pnlPercentBusiness.Top + pnlPercentBusiness.Height)
                pnlInventoryAccountID.Location = New Point(pnlPersonalAccountID.Left, pnlPersonalAccountID.Top + pnlPersonalAccountID.Height)
                pnlQuantityLabel.Location = New Point(pnlInventoryAccountID.Left, pnlInventoryAccountID.Top + pnlInventoryAccountID.Height)
                pnlT2042Code.Location = New Point(pnlQuantityLabel.Left, pnlQuantityLabel.Top + pnlQuantityLabel.Height)
                pnlT1163Code.Location = New Point(pnlT2042Code.Left, pnlT2042Code.Top + pnlT2042Code.Height)
        End Select

    End Sub

    ''' <summary>
    ''' Hides every detail panel and the active checkbox; runs before DetailsEnable whenever the
    ''' type changes.
    ''' </summary>
    Private Sub DetailsEnableHideAll()
        chkIsActive.Visible = False
        pnlGSTUsed.Visible = False
        pnlPSTUsed.Visible = False
        pnlNextChequeNumber.Visible = False
        pnlInventoryAdjustmentAccountID.Visible = False
        pnlQuantityLabel.Visible = False
        pnlPersonalAccountID.Visible = False
        pnlPercentBusiness.Visible = False
        pnlInventoryAccountID.Visible = False
        pnlT2042Code.Visible = False
        pnlT1163Code.Visible = False
        pnlSplit.Visible = False
        pnlAgriStability.Visible = False
        pnlIncludeOnGSTLine101.Visible = False
    End Sub

    ''' <summary>
    ''' Non-numeric text is ignored. Below 100, for example 75, the personal account picker is
    ''' enabled and, if empty, refilled with the last account chosen. At 100 or more it is disabled
    ''' and cleared, while mstrTempPersonalAccountID keeps the earlier choice.
    ''' </summary>
    Private Sub ctxtPercentBusiness_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ctxtPercentBusiness.TextChanged
        If IsNumeric(ctxtPercentBusiness.Text) Then
            If CType(ctxtPercentBusiness.Text, Decimal) < 100 Then
                bizPersonalAccountID.Enabled = True
                If bizPersonalAccountID.AEValue = String.Empty Then
                    bizPersonalAccountID.AEValue = Me.mstrTempPersonalAccountID
                End If
            Else
                bizPersonalAccountID.Enabled = False
                bizPersonalAccountID.AEValue = String.Empty
            End If

        End If
    End Sub

#Region " Save "

    ''' <summary>
    ''' Both commits come first so that values still being edited in the focused control and in the
    ''' grid reach MapToObject. A partly personal account, strictly between 0 and 100 percent, with
    ''' an inventory account gets a message but still saves. On a failed insert or update the error
    ''' is shown, focus moves to the reported field and the form stays open.
    ''' </summary>
    Private Function Save() As Boolean

        If TypeOf Me.ActiveControl Is IAEInputControl Then
            If Not CType(Me.ActiveControl, IAEInputControl).agxCommitChange Then
                glbError.ShowError()
                Return False
            End If
        End If
        If Not flxEnterprises.agxCommitChange() Then
            Return False
        End If
        MapToObject()

        If mobjAccount.PercentBusiness < 100 And mobjAccount.PercentBusiness > 0 And mobjAccount.InventoryAccountID.Length > 0 Then
            utlMsg.ShowMessage(-507341106, , , , utlMsg.MessageButtons.OK, utlMsg.MessageIcons.None)
        End If

        If mblnAddMode Then
            If Not mgrGXAccounts.InsertAccount(mobjAccount, mlstEnterprises) Then
                glbError.ShowError()
                SetErrorFocus()
                Return False
            End If
        Else
            If Not mgrGXAccounts.UpdateAccount(mobjAccount, mlstEnterprises) Then
                glbError.ShowError()
                SetErrorFocus()
                Return False
            End If
        End If

        mobjDirty.IsDirty = False
        Me.DialogResult = DialogResult.OK

        Return True

    End Function

    ''' <summary>
    ''' Moves focus to the control matching the error field the manager reported. Other codes leave
    ''' focus where it is, and any exception from focusing is swallowed so the failed save still
    ''' returns normally.
    ''' </summary>
    Private Sub SetErrorFocus()

        Try
            Select Case glbError.ErrorField
                Case 10
                    Me.ctxtDescription.Focus()
                Case 18
                    ctxtPercentBusiness.Focus()
                Case 382
                    flxEnterprises.Focus()
            End Select
        Catch
        End Try

    End Sub

#End Region

    Private Sub SetQuantityFromInventory()
        If bizInventoryAccountID.AEValue <> String.Empty Then
            cboQuantityLabel.Text = bizInventoryAccountID.AEGetAccount.QuantityLabel
        End If
    End Sub

    ''' <summary>
    ''' Reacts only when the label differs from the one seen on the last leave. In edit mode it
    ''' shows an error when the new label differs from the stored account's, but it does not undo
    ''' the change.
    ''' </summary>
    Private Sub cboQuantityLabel_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboQuantityLabel.Leave
        If mstrQuantityLabel <> cboQuantityLabel.Text Then
            mstrQuantityLabel = cboQuantityLabel.Text
            If Not mblnAddMode And mstrQuantityLabel <> mobjAccount.QuantityLabel Then
                utlMsg.ShowErrorMessage(-1019298574)
            End If
        End If

    End Sub

    ''' <summary>
    ''' Rejects letters, punctuation and whitespace. Digits and control keys such as Backspace pass,
    ''' as do symbol characters, which Char.IsPunctuation does not cover.
    ''' </summary>
    Private Sub ctxtAccountNumberBase_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles ctxtAccountNumberBase.KeyPress
        If Char.IsLetter(e.KeyChar) Or Char.IsPunctuation(e.KeyChar) Or Char.IsWhiteSpace(e.KeyChar) Then
            e.Handled = True
        End If
    End Sub

    ''' <summary>
    ''' Before DetailsEnable has run, the panels are hidden and there is nothing to restack.
    ''' </summary>
    Private Sub frmGXAccountEdit_AEResizeAfterResize() Handles Me.AEResizeAfterResize
        If mblnEnableDetails Then
            DetailsPosition()
        End If
    End Sub

    ''' <summary>
    ''' Only non-empty values are remembered, so clearing the picker at 100 percent does not erase
    ''' the stored choice.
    ''' </summary>
    Private Sub bizPersonalAccountID_AEModified(sender As Object, e As EventArgs) Handles bizPersonalAccountID.AEModified
        If bizPersonalAccountID.AEValue <> String.Empty Then
            mstrTempPersonalAccountID = bizPersonalAccountID.AEValue
        End If
    End Sub

#Region " Enterprise Grid "

    ''' <summary>
    ''' Sums the percent column of every data row into the total box; for example, rows of 40 and 35
    ''' show 75. It does not check that the total reaches 100.
    ''' </summary>
    Private Sub SplitTotalUpdate()

        Dim decTotal As Decimal

        For intRow As Integer = flxEnterprises.agxFirstRow To flxEnterprises.agxLastRow
            decTotal += CType(flxEnterprises(intRow, menmColsEnt.Percent), Decimal)
        Next

        ctxtSplitTotal.Value = decTotal

    End Sub

    ''' <summary>
    ''' Existing enterprise IDs go into the exclusion table so the picker cannot offer them again.
    ''' Hashtable.Add throws on a repeated key, so each grid row must hold a distinct ID. Each
    ''' chosen enterprise is appended at 0 percent and the grid is re-sorted by description. Delete
    ''' state and total are refreshed even when the picker is cancelled.
    ''' </summary>
    Private Sub btnAddEnterprise_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAddEnterprise.Click

        Dim frm As New frmGXEnterprisePicker
        Dim hshExcludeList As New Hashtable
        Dim hshData As Hashtable
        Dim objSplit As clsGXEnterpriseSplits

        For intRow As Integer = flxEnterprises.agxFirstRow To flxEnterprises.agxLastRow
            hshExcludeList.Add(flxEnterprises(intRow, menmColsEnt.EnterpriseID), True)
        Next

        If Not frm.InitializeForm(hshExcludeList) Then
            glbError.ShowError()
            Return
        End If

        If frm.ShowDialog = Windows.Forms.DialogResult.OK Then
            hshData = frm.SelectedItems()
            For Each strEnterpriseID As String In hshData.Keys

                objSplit = New clsGXEnterpriseSplits
                objSplit.EnterpriseID = strEnterpriseID
                objSplit.Percent = 0
                flxEnterprises.agxAddRow()
                MapToEnterprisesGrid(flxEnterprises.Rows.Count - 1, objSplit)

            Next
            flxEnterprises.agxSort(C1.Win.C1FlexGrid.SortFlags.Ascending, menmColsEnt.Description)
        End If

        EnableGridDelete()
        SplitTotalUpdate()

    End Sub

    Private Sub btnDeleteEnterprise_agxClick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDeleteEnterprise.Click
        DeleteEnterpriseRow()
    End Sub

    Private Sub flxEnterprises_agxCellChanged(ByVal sender As Object, ByVal e As C1.Win.C1FlexGrid.RowColEventArgs) Handles flxEnterprises.agxCellChanged
        SplitTotalUpdate()
    End Sub

    Private Sub flxEnterpriseList_agxDeletePressed(ByVal sender As Object, ByVal e As System.EventArgs) Handles flxEnterprises.agxDeletePressed
        DeleteEnterpriseRow()
    End Sub

    ''' <summary>
    ''' A row below 1 or past the last index means no data row is selected, so nothing is removed.
    ''' </summary>
    Private Sub DeleteEnterpriseRow()
        If flxEnterprises.Row < 1 Or flxEnterprises.Row > flxEnterprises.Rows.Count - 1 Then
            Exit Sub
        End If
        flxEnterprises.agxRemoveRow(flxEnterprises.Row)
        EnableGridDelete()
        SplitTotalUpdate()
    End Sub

    ''' <summary>
    ''' Enables the grid while it has rows and disables it when it is empty.
    ''' </summary>
    Private Sub EnableGridDelete()
        If flxEnterprises.agxRowCount = 0 Then
            flxEnterprises.agxEnabled = False
        Else
            flxEnterprises.agxEnabled = True
        End If
    End Sub

    ''' <summary>
    ''' Column headers come from one comma-separated message string, and the three columns must be
    ''' added in menmColsEnt order.
    ''' </summary>
    Private Sub FormatGrids()
        Dim strColumnHeader() As String
        Dim objGrid As MELRAREN.agxFlexGrid

        strColumnHeader = Split(utlMsg.GetString(266544058), ",")
        objGrid = Me.flxEnterprises
        With objGrid
            .agxInitializeGrid()
            .agxAddCol(agxFlexGrid.meStyle.iStringReadOnly, strColumnHeader(0), 10, False)
            .agxAddCol(agxFlexGrid.meStyle.iStringReadOnly, strColumnHeader(1), 168, True)
            .agxAddCol(agxFlexGrid.meStyle.iPercentEnterprise, strColumnHeader(2), 50, True)
            .ExtendLastCol = True
        End With

    End Sub

    ''' <summary>
    ''' Sizes the grid to the split list and fills it from the first data row with redraw off, then
    ''' sorts by description.
    ''' </summary>
    Private Sub MapToEnterprisesGrid()

        flxEnterprises.agxRedrawOff()
        flxEnterprises.agxSetRowCount(mlstEnterprises.Count)

        Dim intRow As Integer = flxEnterprises.agxFirstRow
        For Each objgxEnterprisesSplits As clsGXEnterpriseSplits In mlstEnterprises
            MapToEnterprisesGrid(intRow, objgxEnterprisesSplits)
            intRow += 1
        Next

        flxEnterprises.agxSort(C1.Win.C1FlexGrid.SortFlags.Ascending, menmColsEnt.Description)
        flxEnterprises.agxRedrawOn()

    End Sub

    ''' <summary>
    ''' The description is looked up through GetEnterprise; MapFromEnterprisesGrid reads back only
    ''' the ID and percent.
    ''' </summary>
    Private Sub MapToEnterprisesGrid(ByVal intRow As Integer, ByRef obj As clsGXEnterpriseSplits)
        flxEnterprises(intRow, menmColsEnt.EnterpriseID) = obj.EnterpriseID
        flxEnterprises(intRow, menmColsEnt.Description) = obj.GetEnterprise.Description
        flxEnterprises(intRow, menmColsEnt.Percent) = obj.Percent
    End Sub

    ''' <summary>
    ''' Always starts a new list, so rows removed from the grid are absent from what Save sends.
    ''' </summary>
    Private Sub MapFromEnterprisesGrid()

        Dim objgxEnterprisesSplits As clsGXEnterpriseSplits
        mlstEnterprises = New List(Of clsGXEnterpriseSplits)

        For intRow As Integer = flxEnterprises.agxFirstRow To flxEnterprises.agxRowCount

            objgxEnterprisesSplits = New clsGXEnterpriseSplits
            objgxEnterprisesSplits.EnterpriseID = flxEnterprises(intRow, menmColsEnt.EnterpriseID)
            objgxEnterprisesSplits.Percent = flxEnterprises(intRow, menmColsEnt.Percent)
            mlstEnterprises.Add(objgxEnterprisesSplits)

        Next
    End Sub

#End Region

End Class

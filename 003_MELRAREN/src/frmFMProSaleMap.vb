' A dialog that edits how a crop sale maps to accounting: the document type, income account,
' customer, and the deduction, rebate and adjustment accounts. The caller must run InitializeForm
' first. It stores the database ID, sale, crop and preferences, builds the form, then loads or
' assembles a settings object in GetData and copies it into the controls. Save copies the controls
' back, validates them against the sale and preferences, and stores them. Both the OK button and a
' Yes answer at the close prompt go through Save, and FieldManagerSale gives the caller the edited
' settings object afterwards.
Imports System.ComponentModel

Friend Class frmFMProSaleMap
    Inherits frmBase

    Private mstrDatabaseID As String
    Private mobjCrop As clsFMProCrops
    Private mobjSale As clsFMProSales
    Private mobjPreferences As clsFMProPreferences
    ''' <summary>
    ''' Settings object being edited. GetData creates or loads it, MapToForm reads it into the
    ''' controls, and MapToObject writes the controls back into it.
    ''' </summary>
    Private mobjFieldManagerSale As clsGXFMPROImportSaleSettings
    ''' <summary>
    ''' Tracks user edits through the events hooked by CreateEvents. It is cleared after loading and
    ''' after a successful Save, and Form_Closing checks it to decide whether to prompt.
    ''' </summary>
    Private mobjDirtyHelper As New DirtyHelper
    ''' <summary>
    ''' Stays True until InitializeForm reaches its end without an exception.
    ''' </summary>
    Private mbLoading As Boolean = True

    ''' <summary>
    ''' Is Nothing until GetData has run. Because Save calls MapToObject before validating, this
    ''' holds the control values from the last Save attempt, even one that failed validation.
    ''' </summary>
    Public ReadOnly Property FieldManagerSale As clsGXFMPROImportSaleSettings
        Get
            Return mobjFieldManagerSale
        End Get
    End Property

    ''' <summary>
    ''' The call order matters. SetControls hides rows by preference name before
    ''' EnableDeductionsRebates hides more rows by sale price. GetData must fill the settings object
    ''' before MapToForm reads it. The dirty flag is cleared only after the loaded values are in the
    ''' controls, so the form starts clean. Returns False after a generic message if any step inside
    ''' the Try throws. The ByRef parameters are only read, never reassigned.
    ''' </summary>
    Public Function InitializeForm(ByVal strDatabaseID As String,
                                   ByRef objSale As clsFMProSales,
                                   ByRef objCrop As clsFMProCrops,
                                   ByRef objPreferences As clsFMProPreferences
                                   ) As Boolean

        ' must be called because of reference
        ' to "this" type inside procedure:
        AESetupBase(Me)

        'set the Tab order and GuiStrings:
        utlForm.SetTabOnEnter(Me)

        ' AESetupBase and SetTabOnEnter run outside this Try, so an exception there reaches the
        ' caller instead of producing a False result.
        Try
            mobjDirtyHelper.CreateEvents(Me)

            ' save passed object references:
            mstrDatabaseID = strDatabaseID
            mobjCrop = objCrop
            mobjSale = objSale
            mobjPreferences = objPreferences

            SetGuiStrings()

            LoadTypes()

            SetLabels()

            SetControls()

            GetData()

            MapToForm()

            EnableDeductionsRebates()

            mobjDirtyHelper.IsDirty = False

        Catch expErr As Exception
            MsgBox("Form load error.")
            ' On this path mbLoading is left True.
            Return False

        End Try

        ' ok to set data handlers now.
        mbLoading = False

        Return True

    End Function

    ''' <summary>
    ''' Fills the document type combo from the static document-type list; MapToForm later selects a
    ''' saved type in it.
    ''' </summary>
    Private Sub LoadTypes()
        cboDocType.AESetup(mgrGXStatic.StSList(mgrGXStatic.genmSStatic.DocumentTypeFMPRO), True)
    End Sub

    ''' <summary>
    ''' Builds the row captions from the crop's list label and the user's deduction and rebate
    ''' names. Non-English languages get a space before the colon. For example, a deduction named
    ''' "Freight" becomes "Freight:" in English and "Freight :" otherwise.
    ''' </summary>
    Private Sub SetLabels()
        Dim strSepChar As String
        If prxLanguage.IsEnglish() Then
            strSepChar = ":"
        Else
            strSepChar = " :"
        End If

        lblAcctNoLabel.Text = mobjCrop.ListLabel & strSepChar
        lblDeduction1Label.Text = mobjPreferences.SaleDeduction1 & strSepChar
        lblDeduction2Label.Text = mobjPreferences.SaleDeduction2 & strSepChar
        lblDeduction3Label.Text = mobjPreferences.SaleDeduction3 & strSepChar
        lblDeduction4Label.Text = mobjPreferences.SaleDeduction4 & strSepChar
        lblDeduction5Label.Text = mobjPreferences.SaleDeduction5 & strSepChar
        lblDeduction6Label.Text = mobjPreferences.SaleDeduction6 & strSepChar
        lblRebate1Label.Text = mobjPreferences.SaleRebate1 & strSepChar
        lblRebate2Label.Text = mobjPreferences.SaleRebate2 & strSepChar
    End Sub

    ''' <summary>
    ''' Hides every deduction, rebate and adjustment row whose price on the sale is zero. The
    ''' counters start at the slot counts (6 and 2) and drop by one per hidden row, and a section
    ''' title is hidden once its count reaches 0. The method only ever hides controls, so a row
    ''' SetControls already hid stays hidden. Such a row still counts while its price is non-zero.
    ''' Example: if only Deduction2Price is non-zero, intDeCount ends at 1 and the deductions title
    ''' stays visible. The adjustment row has no title or counter.
    ''' </summary>
    Private Sub EnableDeductionsRebates()
        Dim intDeCount As Integer = 6
        Dim intReCount As Integer = 2

        If mobjSale.Deduction1Price = 0 Then
            bizDeduction1.Visible = False
            lblDeduction1Label.Visible = False
            intDeCount -= 1
        End If

        If mobjSale.Deduction2Price = 0 Then
            bizDeduction2.Visible = False
            lblDeduction2Label.Visible = False
            intDeCount -= 1
        End If

        If mobjSale.Deduction3Price = 0 Then
            bizDeduction3.Visible = False
            lblDeduction3Label.Visible = False
            intDeCount -= 1
        End If

        If mobjSale.Deduction4Price = 0 Then
            bizDeduction4.Visible = False
            lblDeduction4Label.Visible = False
            intDeCount -= 1
        End If

        If mobjSale.Deduction5Price = 0 Then
            bizDeduction5.Visible = False
            lblDeduction5Label.Visible = False
            intDeCount -= 1
        End If

        If mobjSale.Deduction6Price = 0 Then
            bizDeduction6.Visible = False
            lblDeduction6Label.Visible = False
            intDeCount -= 1
        End If

        If mobjSale.Rebate1Price = 0 Then
            bizRebate1.Visible = False
            lblRebate1Label.Visible = False
            intReCount -= 1
        End If

        If mobjSale.Rebate2Price = 0 Then
            bizRebate2.Visible = False
            lblRebate2Label.Visible = False
            intReCount -= 1
        End If

        If mobjSale.AdjustmentPrice = 0 Then
            Me.bizAdjustment.Visible = False
            Me.lblAdjustmentLabel.Visible = False
        End If

        If intDeCount = 0 Then
            lblDeductionsTitle.Visible = False
        End If

        If intReCount = 0 Then
            lblRebatesTitle.Visible = False
        End If

    End Sub

    ''' <summary>
    ''' First hides the deduction and rebate rows whose preference name is empty. Then it configures
    ''' every search control, visible or not. The customer control searches customer contacts. The
    ''' income, rebate and adjustment controls search user-postable income accounts, and the
    ''' deduction controls search user-postable expense accounts.
    ''' </summary>
    Private Sub SetControls()
        If mobjPreferences.SaleDeduction1 = String.Empty Then
            lblDeduction1Label.Visible = False
            bizDeduction1.Visible = False
        End If

        If mobjPreferences.SaleDeduction2 = String.Empty Then
            lblDeduction2Label.Visible = False
            bizDeduction2.Visible = False
        End If

        If mobjPreferences.SaleDeduction3 = String.Empty Then
            lblDeduction3Label.Visible = False
            bizDeduction3.Visible = False
        End If

        If mobjPreferences.SaleDeduction4 = String.Empty Then
            lblDeduction4Label.Visible = False
            bizDeduction4.Visible = False
        End If

        If mobjPreferences.SaleDeduction5 = String.Empty Then
            lblDeduction5Label.Visible = False
            bizDeduction5.Visible = False
        End If

        If mobjPreferences.SaleDeduction6 = String.Empty Then
            lblDeduction6Label.Visible = False
            bizDeduction6.Visible = False
        End If

        If mobjPreferences.SaleRebate1 = String.Empty Then
            lblRebate1Label.Visible = False
            bizRebate1.Visible = False
        End If

        If mobjPreferences.SaleRebate2 = String.Empty Then
            lblRebate2Label.Visible = False
            bizRebate2.Visible = False
        End If


        Me.bizCustomer.AESetup(mgrGXStatic.genmContactType.Customer, False)
        Me.bizIncome.AESetup(mgrGXStatic.genmAccountSearchType.UserPostableIncome, False)
        Me.bizDeduction1.AESetup(mgrGXStatic.genmAccountSearchType.UserPostableExpense, False)
        Me.bizDeduction2.AESetup(mgrGXStatic.genmAccountSearchType.UserPostableExpense, False)
        Me.bizDeduction3.AESetup(mgrGXStatic.genmAccountSearchType.UserPostableExpense, False)
        Me.bizDeduction4.AESetup(mgrGXStatic.genmAccountSearchType.UserPostableExpense, False)
        Me.bizDeduction5.AESetup(mgrGXStatic.genmAccountSearchType.UserPostableExpense, False)
        Me.bizDeduction6.AESetup(mgrGXStatic.genmAccountSearchType.UserPostableExpense, False)
        Me.bizRebate1.AESetup(mgrGXStatic.genmAccountSearchType.UserPostableIncome, False)
        Me.bizRebate2.AESetup(mgrGXStatic.genmAccountSearchType.UserPostableIncome, False)
        Me.bizAdjustment.AESetup(mgrGXStatic.genmAccountSearchType.UserPostableIncome, False)

    End Sub

    ''' <summary>
    ''' Uses the saved map for this database and crop when one exists. Otherwise it takes the
    ''' database's first map as a template, points it at this crop, and blanks its income account,
    ''' customer and RowID. The document type and the per-slot accounts carry over from the
    ''' template. The loop then fills each still-empty deduction, rebate and adjustment account with
    ''' the first non-empty value found across all maps, in list order. Example: if map A has only
    ''' Deduction2 set and map B has only Deduction1 set, the result gets A's Deduction2 and B's
    ''' Deduction1.
    ''' </summary>
    Private Sub GetData()
        mobjFieldManagerSale = mgrGXFMPROImport.GetSaleMap(mstrDatabaseID, mobjCrop.CropID)

        If mobjFieldManagerSale Is Nothing Then
            Dim colSetttings As List(Of clsGXFMPROImportSaleSettings) = mgrGXFMPROImport.GetSalesListByDatabaseId(mstrDatabaseID)
            ' When the list is empty nothing is assigned, and the loop below has no items to run
            ' on, so the Nothing object is never dereferenced there.
            If colSetttings.Count > 0 Then
                mobjFieldManagerSale = colSetttings(0)
                mobjFieldManagerSale.FMPROCropID = mobjCrop.CropID
                mobjFieldManagerSale.AccountID = String.Empty
                mobjFieldManagerSale.ContactID = String.Empty
                mobjFieldManagerSale.RowID = String.Empty
            End If

            For Each CropMap As clsGXFMPROImportSaleSettings In colSetttings

                If mobjFieldManagerSale.SaleDeduction1AccountID = String.Empty And CropMap.SaleDeduction1AccountID <> String.Empty Then
                    mobjFieldManagerSale.SaleDeduction1AccountID = CropMap.SaleDeduction1AccountID
                End If

                If mobjFieldManagerSale.SaleDeduction2AccountID = String.Empty And CropMap.SaleDeduction2AccountID <> String.Empty Then
                    mobjFieldManagerSale.SaleDeduction2AccountID = CropMap.SaleDeduction2AccountID
                End If

                If mobjFieldManagerSale.SaleDeduction3AccountID = String.Empty And CropMap.SaleDeduction3AccountID <> String.Empty Then
                    mobjFieldManagerSale.SaleDeduction3AccountID = CropMap.SaleDeduction3AccountID
                End If

                If mobjFieldManagerSale.SaleDeduction4AccountID = String.Empty And CropMap.SaleDeduction4AccountID <> String.Empty Then
                    mobjFieldManagerSale.SaleDeduction4AccountID = CropMap.SaleDeduction4AccountID
                End If

                If mobjFieldManagerSale.SaleDeduction5AccountID = String.Empty And CropMap.SaleDeduction5AccountID <> String.Empty Then
                    mobjFieldManagerSale.SaleDeduction5AccountID = CropMap.SaleDeduction5AccountID
                End If

                If mobjFieldManagerSale.SaleDeduction6AccountID = String.Empty And CropMap.SaleDeduction6AccountID <> String.Empty Then
                    mobjFieldManagerSale.SaleDeduction6AccountID = CropMap.SaleDeduction6AccountID
                End If

                If mobjFieldManagerSale.SaleRebate1AccountID = String.Empty And CropMap.SaleRebate1AccountID <> String.Empty Then
                    mobjFieldManagerSale.SaleRebate1AccountID = CropMap.SaleRebate1AccountID
                End If

                If mobjFieldManagerSale.SaleRebate2AccountID = String.Empty And CropMap.SaleRebate2AccountID <> String.Empty Then
                    mobjFieldManagerSale.SaleRebate2AccountID = CropMap.SaleRebate2AccountID
                End If

                If mobjFieldManagerSale.InventoryAdjustmentAccountID = String.Empty And CropMap.InventoryAdjustmentAccountID <> String.Empty Then
                    mobjFieldManagerSale.InventoryAdjustmentAccountID = CropMap.InventoryAdjustmentAccountID
                End If

            Next
        End If

        ' Reached when the database has no sale maps at all. It starts an empty settings object
        ' keyed to this database and crop.
        If mobjFieldManagerSale Is Nothing Then
            mobjFieldManagerSale = New clsGXFMPROImportSaleSettings()
            mobjFieldManagerSale.FMPRODatabaseID = mstrDatabaseID
            mobjFieldManagerSale.FMPROCropID = mobjCrop.CropID
        End If
    End Sub

    ''' <summary>
    ''' Copies only non-empty values, so a control keeps its initial value wherever the settings
    ''' field is blank. Values are also loaded into rows that are hidden.
    ''' </summary>
    Private Sub MapToForm()
        With mobjFieldManagerSale
            If .TransactionType <> String.Empty Then
                cboDocType.AEValue = .TransactionType
            End If

            If .AccountID <> String.Empty Then
                bizIncome.AEValue = .AccountID
            End If

            If .ContactID <> String.Empty Then
                bizCustomer.AEValue = .ContactID
            End If

            If .SaleDeduction1AccountID <> String.Empty Then
                bizDeduction1.AEValue = .SaleDeduction1AccountID
            End If

            If .SaleDeduction2AccountID <> String.Empty Then
                bizDeduction2.AEValue = .SaleDeduction2AccountID
            End If

            If .SaleDeduction3AccountID <> String.Empty Then
                bizDeduction3.AEValue = .SaleDeduction3AccountID
            End If

            If .SaleDeduction4AccountID <> String.Empty Then
                bizDeduction4.AEValue = .SaleDeduction4AccountID
            End If

            If .SaleDeduction5AccountID <> String.Empty Then
                bizDeduction5.AEValue = .SaleDeduction5AccountID
            End If

            If .SaleDeduction6AccountID <> String.Empty Then
                bizDeduction6.AEValue = .SaleDeduction6AccountID
            End If

            If .SaleRebate1AccountID <> String.Empty Then
                bizRebate1.AEValue = .SaleRebate1AccountID
            End If

            If .SaleRebate2AccountID <> String.Empty Then
                bizRebate2.AEValue = .SaleRebate2AccountID
            End If

            If .InventoryAdjustmentAccountID <> String.Empty Then
                bizAdjustment.AEValue = .InventoryAdjustmentAccountID
            End If
        End With

    End Sub

    ''' <summary>
    ''' Always copies the document type, income account, customer and adjustment account from the
    ''' controls. Each deduction or rebate account is copied only when its preference name is
    ''' non-empty; otherwise it is cleared. As a result, accounts inherited in GetData for unnamed
    ''' slots are dropped on save. A slot hidden only because its price is zero is still saved from
    ''' its control.
    ''' </summary>
    Private Sub MapToObject()
        With mobjFieldManagerSale

            .TransactionType = cboDocType.AEValue

            .AccountID = bizIncome.AEValue
            .ContactID = bizCustomer.AEValue
            If mobjPreferences.SaleDeduction1 <> String.Empty Then
                .SaleDeduction1AccountID = bizDeduction1.AEValue
            Else
                .SaleDeduction1AccountID = String.Empty
            End If

            If mobjPreferences.SaleDeduction2 <> String.Empty Then
                .SaleDeduction2AccountID = bizDeduction2.AEValue
            Else
                .SaleDeduction2AccountID = String.Empty
            End If

            If mobjPreferences.SaleDeduction3 <> String.Empty Then
                .SaleDeduction3AccountID = bizDeduction3.AEValue
            Else
                .SaleDeduction3AccountID = String.Empty
            End If

            If mobjPreferences.SaleDeduction4 <> String.Empty Then
                .SaleDeduction4AccountID = bizDeduction4.AEValue
            Else
                .SaleDeduction4AccountID = String.Empty
            End If

            If mobjPreferences.SaleDeduction5 <> String.Empty Then
                .SaleDeduction5AccountID = bizDeduction5.AEValue

            Else
                .SaleDeduction5AccountID = String.Empty

            End If

            If mobjPreferences.SaleDeduction6 <> String.Empty Then
                .SaleDeduction6AccountID = bizDeduction6.AEValue
            Else
                .SaleDeduction6AccountID = String.Empty
            End If

            If mobjPreferences.SaleRebate1 <> String.Empty Then
                .SaleRebate1AccountID = bizRebate1.AEValue
            Else
                .SaleRebate1AccountID = String.Empty
            End If

            If mobjPreferences.SaleRebate2 <> String.Empty Then
                .SaleRebate2AccountID = bizRebate2.AEValue
            Else
                .SaleRebate2AccountID = String.Empty
            End If

            .InventoryAdjustmentAccountID = bizAdjustment.AEValue

        End With

    End Sub

    ''' <summary>
    ''' Copies the controls into the settings object before validating, so the validator checks
    ''' exactly what would be stored. It passes the error number from IsSaleMapValid to the message
    ''' box. When the insert or update returns False, Save returns False without a message of its
    ''' own and the dialog stays open. On success it clears the dirty flag, so the Closing event
    ''' raised by the following Close does not prompt again.
    ''' </summary>
    Private Function Save() As Boolean
        Dim intErrNumber As Integer

        MapToObject()

        If Not mgrGXFMPROImport.IsSaleMapValid(mobjFieldManagerSale, mobjSale, mobjPreferences, intErrNumber) Then
            utlMsg.ShowErrorMessage(intErrNumber, "", "")
            Return False
        End If

        ' try to save the settings.
        If Not mgrGXFMPROImport.InsertUpdateSaleMap(mobjFieldManagerSale) Then
            Return False
        End If

        mobjDirtyHelper.IsDirty = False
        Me.DialogResult = Windows.Forms.DialogResult.OK
        Return True

    End Function

    ''' <summary>
    ''' Prompts only while there are unsaved edits. Cancel keeps the form open. Yes saves, and keeps
    ''' the form open if Save fails; a successful Save here also sets DialogResult to OK. Any other
    ''' answer lets the form close without saving.
    ''' </summary>
    Private Sub Form_Closing(sender As Object, e As CancelEventArgs) Handles MyBase.Closing

        If mobjDirtyHelper.IsDirty Then
            Me.BringToFront()
            Select Case utlMsg.ShowSaveConfirmation()
                Case Windows.Forms.DialogResult.Cancel
                    e.Cancel = True

                Case Windows.Forms.DialogResult.Yes
                    If Not Save() Then
                        e.Cancel = True

                        Exit Sub
                    End If
            End Select
        End If

    End Sub

    ''' <summary>
    ''' Closes only after a successful Save, which has already cleared the dirty flag, so no prompt
    ''' follows.
    ''' </summary>
    Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOk.Click

        If Save() Then
            Me.Close()
        End If

    End Sub

    ''' <summary>
    ''' Sets the Cancel result before closing. If there are unsaved edits, Form_Closing still
    ''' prompts, and a Yes there turns the result into OK.
    ''' </summary>
    Private Sub btnCancel_Click(sender As Object, e As EventArgs) Handles btnCancel.Click

        Me.DialogResult = DialogResult.Cancel
        Me.Close()

    End Sub

    ''' <summary>
    ''' Sets the fixed captions from message-string IDs. The deduction, rebate and account-number
    ''' captions are set separately in SetLabels from the preference names.
    ''' </summary>
    Private Sub SetGuiStrings()

        '   Me
        '
        Me.Text = utlMsg.GetString(1794769594, "", "", "")

        '   lblInstructions
        '
        Me.lblInstructions.Text = utlMsg.GetString(1078040367, "", "", "")

        '   lblAdjustmentLabel
        '
        Me.lblAdjustmentLabel.Text = utlMsg.GetString(2108634453, "", "", "")

        '   btnCancel
        '
        Me.btnCancel.Text = utlMsg.GetString(1999716850, "", "", "")

        '   btnOk
        '
        Me.btnOk.Text = utlMsg.GetString(1747431174, "", "", "")

        '   lblTransactionType
        '
        Me.lblTransactionType.Text = utlMsg.GetString(-1830124782, "", "", "")

        '   lblRebatesTitle
        '
        Me.lblRebatesTitle.Text = utlMsg.GetString(73190428, "", "", "")

        '   lblDeductionsTitle
        '
        Me.lblDeductionsTitle.Text = utlMsg.GetString(123976936, "", "", "")

        '   lblCropIncomeAccount
        '
        Me.lblCropIncomeAccount.Text = utlMsg.GetString(-1145727906, "", "", "")

        '   lblCardNoLabel
        '
        Me.lblCardNoLabel.Text = utlMsg.GetString(380072259, "", "", "")

    End Sub

End Class

' Prepares the transaction edit form for each way it can be opened: a new entry, a bank
' reconciliation entry, a bank import, a sale import, an app import with a receipt image, or
' editing a saved transaction. Every entry point sets its mode flags and then runs the same
' sequence: Initialize1Common, SetTaxRates, SetupForm, DetailFormatGrid and DocSetup, then any
' mode-specific load, and finally Initialize1CommonEnd. DocSetup resets the document for the
' chosen transaction type. It raises mblnDocSetup while it runs so that the print checkbox handler
' stays idle. SetReference raises mblnSettingsReference so that reference text changes are not
' copied back into mstrReference.
Option Explicit On
Option Infer Off

Partial Friend Class frmTransactionEdit
    Inherits frmBase

    'Detail tab
    Private WithEvents musrLine As usrTransactionEditLine
    ''' <summary>
    ''' These detail-tab editors are declared WithEvents so that Handles clauses can bind to their
    ''' events; mctxtTdAmount is read when focus leaves the detail grid.
    ''' </summary>
    Private WithEvents mccboTdTransType As AEDropDownTD
    Private WithEvents mtxtTdAccount As TextBox
    Private WithEvents mtxtTdDescription As TextBox
    Private WithEvents mctxtTdQuantity As C1.Win.C1Input.C1NumericEdit
    Private WithEvents mctxtTdAmount As C1.Win.C1Input.C1NumericEdit
    Private WithEvents mcboTdTax As AEDropDownTax
    Private WithEvents mctxtTdGST As C1.Win.C1Input.C1NumericEdit
    Private WithEvents mctxtTdPST As C1.Win.C1Input.C1NumericEdit
    Private WithEvents mctxtTdTotal As C1.Win.C1Input.C1NumericEdit
    Private WithEvents mbtnTdEdit As C1.Win.C1Input.C1Button
    Private WithEvents mbtnTdDelete As C1.Win.C1Input.C1Button
    Private WithEvents mbtnTdAdd As C1.Win.C1Input.C1Button

    '''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''
    'Transaction loading / setup
    '''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''
    Public ReadOnly Property TransactionId() As String
        Get
            ' Reads the ID from mobjTransaction, so it is only meaningful once that object has
            ' been assigned.
            Return mobjTransaction.TransactionID
        End Get
    End Property
    'New
    Public Function InitializeForm() As Boolean

        Initialize1Common()

        ' SetTaxRates must come before SetupForm, because SetupForm hides the PST summary labels
        ' when mdecPSTRate is zero.
        SetTaxRates()
        SetupForm()

        DetailFormatGrid()
        ' No type is passed, so the "W" that LoadCombos put in the combo stays selected, and True
        ' skips the unsaved-changes prompt.
        DocSetup(True)

        Initialize1CommonEnd()

        Return True

    End Function

    'New (for bank rec only)
    Public Function InitializeFormBankRec(ByVal strAccountID As String) As Boolean

        ' The account ID stored here is the only difference from the plain new-transaction setup.
        mstrAccountID = strAccountID

        Initialize1Common()

        SetTaxRates()
        SetupForm()

        DetailFormatGrid()
        DocSetup(True)

        Initialize1CommonEnd()

        Return True

    End Function

    'Bank Import
    Public Function InitializeFormBankImport(ByVal objHeader As clsGXMemorizedTransactions) As Boolean

        ' Set before DocSetup so that its reset leaves ctxtAmount and mstrFitid alone in import
        ' mode.
        mblnBankImportMode = True

        Initialize1Common()

        SetTaxRates()
        SetupForm()

        DetailFormatGrid()
        DocSetup(True, objHeader.TransactionType)

        ' Loaded after DocSetup, because DocSetup deletes all detail rows and blanks the header
        ' fields.
        BankImportLoad(objHeader)

        Initialize1CommonEnd()

        Return True

    End Function

    'FM Pro POS Import
    Public Function InitializeFormFMProSale(ByVal obj As mgrGXTransactionPack) As Boolean

        mblnEditMode = True
        ' Change tracking is hooked to the form's controls and then removed from the audit number,
        ' so edits to that box never mark the form dirty.
        mobjEditDirty.CreateEvents(Me)
        mobjEditDirty.RemoveEvent(Me.txtAuditNumber)

        Initialize1Common()

        SetTaxRates()
        SetupForm()

        DetailFormatGrid()
        DocSetup(True, obj.Header.TransactionType)

        FMProImportLoad(obj)
        EnableEdit()

        ' Marked dirty after loading so the imported data counts as unsaved work.
        mobjEditDirty.IsDirty = True

        mblnFMProSale = True

        Initialize1CommonEnd()

        Return True

    End Function

    'AnalystApp
    Public Function InitializeFormAnalystApp(ByVal obj As mgrGXTransactionPack, strAnalystAppRowId As String, objReceiptImage As Image) As Boolean

        ' Unlike the sale import, edit mode stays off here, although change tracking is hooked up
        ' the same way.
        mblnEditMode = False
        mobjEditDirty.CreateEvents(Me)
        mobjEditDirty.RemoveEvent(Me.txtAuditNumber)

        Initialize1Common()

        SetTaxRates()
        SetupForm()

        DetailFormatGrid()
        DocSetup(True, obj.Header.TransactionType)

        AnalystAppImportLoad(obj)
        EnableEdit()
        ' Uses the Image overload, which shows the view button only when an image was supplied.
        SetReceiptImage(objReceiptImage)

        mobjEditDirty.IsDirty = True

        mblnAnalystAppImportMode = True
        mstrAnalystAppRowID = strAnalystAppRowId

        Initialize1CommonEnd()

        Return True

    End Function

    ''' <summary>
    ''' This overload asks the transaction manager whether a stored image exists for the ID. It only
    ''' ever shows the button and never hides it.
    ''' </summary>
    Private Sub SetReceiptImage(ByVal strTransactionID As String)
        ' See if there's a receipt image attached to this transaction
        If mgrGXTransactions.HasReceiptImage(strTransactionID, mstrReceiptImagePath) Then
            btnViewReceiptImage.Visible = True
        End If
    End Sub

    Private Sub SetReceiptImage(ByVal objReceiptImage As Image)
        ' See if there's a receipt image attached to this transaction
        mobjReceiptImage = objReceiptImage
        ' A Nothing image leaves the button's visibility unchanged.
        If mobjReceiptImage IsNot Nothing Then
            btnViewReceiptImage.Visible = True
        End If
    End Sub

    'Edit
    Public Function InitializeForm(ByVal strEditTransactionID As String) As Boolean

        mstrEditTransactionID = strEditTransactionID
        mblnEditMode = True
        mobjEditDirty.CreateEvents(Me)
        mobjEditDirty.RemoveEvent(Me.txtAuditNumber)

        Dim obj As New mgrGXTransactionPack
        ' The transaction is loaded before the common setup so that SetTaxRates can use the rates
        ' saved with it instead of the current business settings.
        obj.LoadTransaction(mstrEditTransactionID)

        Initialize1Common()

        SetTaxRates(obj)
        SetupForm()

        DetailFormatGrid()
        DocSetup(True, obj.Header.TransactionType)

        EditLoad(obj)
        EnableEdit()
        SetReceiptImage(strEditTransactionID)

        ' Cleared after loading so that a freshly opened transaction counts as unchanged until the
        ' user edits it.
        mobjEditDirty.IsDirty = False

        SetButtons()

        Initialize1CommonEnd()

        Return True

    End Function
    'AE01 - Refactored
    Public Sub Initialize1Common()

        AESetupBase(Me)
        utlForm.SetTabOnEnter(Me)
        ' Enter moves to the next control everywhere except the name and address box, which needs
        ' Enter for new lines.
        utlForm.RemoveTabOnEnterSingle(Me.ctxtNameAddress)

        FillCaptions()
        LoadToolTips()
        Register()

        SetFormOffGrid(Me)

        MaskSet()
        LoadCombos()

        ' The panel is only created and sized to pnlDetail here; it is not added to any control
        ' collection.
        mpnlMyPanel = New Panel
        mpnlMyPanel.Name = "MyPanel"
        mpnlMyPanel.Size = Me.pnlDetail.Size

    End Sub

    'AE01 - Refactored
    Public Sub Initialize1CommonEnd()

        AESetupResize()

    End Sub

    Private Sub SetTaxRates(Optional obj As mgrGXTransactionPack = Nothing)

        ' A new transaction takes today's business settings, while an existing one keeps the rates
        ' stored in its header.
        If obj Is Nothing Then
            mdecGSTRate = mgrGXBusinessInformation.Settings().GSTRate
            mdecPSTRate = mgrGXBusinessInformation.Settings().PSTRate
            mstrPSTBasis = mgrGXBusinessInformation.Settings().PSTBasis
            mstrPSTDetail = mgrGXBusinessInformation.Settings().PSTDetail
            mdecPSTGSTRate = mgrGXBusinessInformation.Settings().AdjustedPSTRate
        Else
            mdecGSTRate = obj.Header.GSTRate
            mdecPSTRate = obj.Header.PSTRate
            mstrPSTBasis = obj.Header.PSTBasis
            mstrPSTDetail = obj.Header.PSTDetail
            ' For basis "A" the PST rate is used unchanged. Any other basis compounds PST on GST:
            ' with PST 0.07 and GST 0.05 the rate is 0.07 + 0.07 × 0.05 = 0.0735.
            If obj.Header.PSTBasis = "A" Then
                mdecPSTGSTRate = obj.Header.PSTRate
            Else
                mdecPSTGSTRate = obj.Header.PSTRate + (obj.Header.PSTRate * obj.Header.GSTRate)
            End If
        End If
    End Sub

    'AE01 - Added
    Private Sub LoadToolTips()

        Me.stpTips.Images.Add("imgMemorizedLoad", My.Resources.imgMemorizedLoad)
        Me.stpTips.Images.Add("imgMemorizedAdd", My.Resources.imgMemorizedAdd)
        Me.stpTips.Images.Add("imgRedCross", My.Resources.imgRedCross)
        Me.stpTips.Images.Add("imgUsers", My.Resources.imgUsers)
        Me.stpTips.Images.Add("imgEditReverseTransactions", My.Resources.imgEditReverseTransactions)
        Me.stpTips.Images.Add("imgImage", My.Resources.imgImage)

    End Sub

    ''' <summary>
    ''' Despite its name, this disables editing, memorized-transaction loading and saving, and
    ''' changing the transaction type of a loaded transaction.
    ''' </summary>
    Private Sub EnableEdit()
        Me.btnEdit.Enabled = False
        Me.btnMemorizeAdd.Enabled = False
        Me.btnMemorizeLoad.Enabled = False
        Me.cboTransactionType.Enabled = False
    End Sub

    Private Sub frmTransactionEditMock_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load

        Me.cflxMain.ScrollBars = ScrollBars.None
        SetCaptions()

    End Sub

    Private Sub SetCaptions()

        Me.lblSumGST.Text = utlMsg.GetString(-373539936, "", "", "")
        Me.lblSumPST.Text = utlMsg.GetString(-1106461963, "", "", "")

    End Sub

    ''' <summary>
    ''' Recurses through nested containers, so every control at any depth, except txtDetailTabOff,
    ''' gets the Enter handler.
    ''' </summary>
    Private Sub SetFormOffGrid(ByVal ctl As Control)

        Dim c As Control

        For Each c In ctl.Controls

            If c.Name <> "txtDetailTabOff" Then

                AddHandler c.Enter, AddressOf Me.SetFormOffGridEvent

                If c.Controls.Count > 0 Then
                    SetFormOffGrid(c)
                End If

            End If

        Next

    End Sub

    Private Sub SetFormOffGridEvent(ByVal sender As System.Object, ByVal e As System.EventArgs)

        'This sub handles the SetFormOffgrid event.  This event sets the tab stop to false
        'for all controls on the form so that when the user tabs off the detail tab the 
        'focus does not go to one of these controls tabbing off

        txtDetailTabOff.TabStop = False

    End Sub

    Private Sub txtDetailTabOff_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtDetailTabOff.Enter

        'This sub is called when the hidden detail grid 'off' text box is entered or the focus comes back by
        'shift tabbing off one of the other controls on the form.  If all of the GST, PST, LCT etc. calculations
        'are done then the tab goes off the form (focus goes to Done button), otherwise the focus goes to either
        'the GST or PST text box for the user to enter the missing number

        DetailFixDbNull()

        ' The pending detail line is committed only when it has an account and a nonzero amount;
        ' for example, an amount of 0 is dropped silently.
        If Not (mobjTd.Account Is Nothing OrElse CDec(mctxtTdAmount.Value) = 0) Then
            DetailAddRow()
        End If

        ' A zero remaining amount means the details fully account for the total, so the user can
        ' finish.
        If mdecAmountLeft = 0 Then
            btnDone.Focus()
            'Move focus to 'Done' button
        Else
            ' Otherwise the focus move is handed to tmrFocus instead of being done inside this
            ' Enter handler.
            tmrFocus.Enabled = True
        End If

    End Sub

    Private Sub MaskSet()

        'Settings
        utlForm.FormatC1TextPlain(ctxtNameAddress, 240)
        Me.txtMemo.agxMaxLength = 50
        ' Allows 8 integer digits and 2 decimals, from -99,999,999.99 to 99,999,999.99.
        utlC1.NumberFmt(ctxtAmount, 8, 2, -99999999.99D, 99999999.99D)

    End Sub

    Private Sub LoadCombos()

        'Transactions
        mblnLoadingCombos = True

        ' mblnLoadingCombos is raised around this so that handlers can ignore the combo changes
        ' made while filling it.
        cboTransactionType.AESetup(mgrGXStatic.StTransactionTypeList("EN"))
        cboTransactionType.AEValue = "W"
        ' Matches the combo's starting value, so DocSetup's revert target and its type-change
        ' check begin in agreement.
        mstrDocTypeLastValue = "W"
        LoadBankAccountsCombo()

        mblnLoadingCombos = False

    End Sub

    Private Sub LoadDescriptionCombo()

        ' The history list depends on the current transaction type, which is why DocSetup reloads
        ' it after every type change.
        cboDescription.AESetup(50, mgrGXTransactions.GetDescriptionHistoryList(cboTransactionType.AEValue), True)

    End Sub

    Private Sub LoadReferenceCombo()

        cboReference.AESetup(20, mgrGXTransactions.GetReferenceHistoryList(cboTransactionType.AEValue))

    End Sub

    Private Sub SetupForm()

        If mgrGXPreferences.Settings().ShowPSA Then
            mblnShowPSA = True
        Else
            mblnShowPSA = False
        End If

        If mgrGXPreferences.Settings().ShowCheques Then
            mblnPrintChecked = True
        Else
            mblnPrintChecked = False
        End If

        ' The labels are only hidden here, never shown again, so a zero PST rate hides them for
        ' the life of the form.
        If mdecPSTRate = 0 Then
            lblSumPST.Visible = False
            lblSumPSTAmt.Visible = False
        End If

        txtTransactionDate.AEValue = mgrGXPreferences.GetDefaultDate("EN")

    End Sub

#Region "Dirty control"

    Private Sub Register()
    End Sub

    Private Sub Unregister()
    End Sub

    Private Sub RefreshData(ByVal Sender As Object, ByVal Args As ObserverEventArgs)
    End Sub

#End Region

    ''' <summary>
    ''' Returns False only when the form is dirty, the prompt is allowed, and the user answers No.
    ''' In that case the combo is reverted to mstrDocTypeLastValue, which also undoes any type set
    ''' from sDocType.
    ''' </summary>
    Private Function DocSetup(ByVal bIgnoreDirty As Boolean, Optional ByVal sDocType As String = "", Optional ByVal blnFlippingWithCombo As Boolean = False) As Boolean

        mblnDocSetup = True

        If sDocType <> String.Empty Then
            cboTransactionType.AEValue = sDocType
        End If

        If mblnDirty And bIgnoreDirty = False Then
            If utlMsg.ShowConfirmation(utlMsg.GetString(-1403276111, "", "", "")) = Windows.Forms.DialogResult.No Then
                cboTransactionType.AEValue = mstrDocTypeLastValue
                mblnDocSetup = False
                Return False
            End If
        End If

        'Start new
        DetailDeleteAllRows()
        ' When the user is only switching types with the combo, the reference, description and
        ' amount are kept.
        If Not blnFlippingWithCombo Then
            mstrReference = String.Empty
            cboReference.AEValue = String.Empty
            cboDescription.Text = String.Empty
            If Not mblnBankImportMode Then
                ctxtAmount.Value = 0D
            End If
        End If

        ctxtNameAddress.Value = String.Empty
        txtMemo.agxText = String.Empty
        mstrInternalNotes = String.Empty
        mblnWasAddedFromApp = False
        If mblnBankImportMode = False Then
            mstrFitid = String.Empty
        End If

        ' The previous type is captured before updating, so "R" and "P" can clear the contact only
        ' on a real type change: R to P clears it, while R to R keeps it.
        Dim strOriginalType As String = Me.mstrDocTypeLastValue
        mstrDocTypeLastValue = Me.cboTransactionType.AEValue.ToString

        Select Case cboTransactionType.AEValue

            Case "W"
                SetControls("W")

            Case "D"
                SetControls("D")

            Case "B"
                SetControls("B")

            Case "R"
                If strOriginalType <> Me.mstrDocTypeLastValue Then
                    Me.bizContact.AEValue = String.Empty
                End If
                SetControls("R")

            Case "P"
                If strOriginalType <> Me.mstrDocTypeLastValue Then
                    Me.bizContact.AEValue = String.Empty
                End If
                SetControls("P")

            ' Unknown codes are laid out as "W", but mstrDocTypeLastValue still holds the unknown
            ' code.
            Case Else
                SetControls("W")

        End Select

        LoadDescriptionCombo()
        LoadReferenceCombo()
        SetReference()
        UpdateDescription()

        mblnDirty = False
        mblnDocSetup = False
        mblnUsingMemorized = False

        SetButtons()

        Return True

    End Function

    Private Sub ctxtTransNo_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs)

        If mblnSettingsReference = False Then
            ' For "W" or "B" with printing on and a known last cheque number, only a reference
            ' that differs from that number is remembered, so the automatic cheque number never
            ' overwrites the user's own reference.
            If (cboTransactionType.AEValue = "W" Or cboTransactionType.AEValue = "B") And chkPrint.Checked = True AndAlso GetLastChequeNumber() <> String.Empty Then
                If cboReference.AEValue <> GetLastChequeNumber() Then
                    mstrReference = cboReference.AEValue
                End If
            Else
                mstrReference = cboReference.AEValue
            End If
        End If

    End Sub

    Private Sub chkPrint_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkPrint.AEModified

        ' Ignored while DocSetup runs, so programmatic resets do not change the print preference.
        If mblnDocSetup = False Then
            mblnPrintChecked = chkPrint.Checked
            If mblnPrintChecked = True And cboReference.AEValue = String.Empty Then
                SetReference()
            End If
        End If

    End Sub

    Private Sub SetReference()

        mblnSettingsReference = True

        ' The cheque number is used only for "W" or "B" with printing checked and a non-empty last
        ' cheque number; otherwise the remembered mstrReference is restored.
        If Not ((cboTransactionType.AEValue = "W" Or cboTransactionType.AEValue = "B") And chkPrint.Checked) OrElse GetLastChequeNumber() = String.Empty Then
            cboReference.AEValue = mstrReference
        Else
            cboReference.AEValue = GetLastChequeNumber()
        End If

        mblnSettingsReference = False

    End Sub

End Class

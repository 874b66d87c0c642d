' Records an inventory transfer that moves a quantity from one grade to another inside a single
' inventory account. The host form supplies that account through the CallbackAccount event.
' SetupForm must run first: it fetches the account and its balance, lays out and fills the
' controls, and clears the dirty flag. Record and Recap both go through PrepareForSave, which
' validates the entry and builds a header and two detail lines of opposite sign through
' mgrGXTransactionsProcess. Recap shows the processed result in a dialog, while Record also checks
' the grades, runs warnings, inserts the transaction and raises Reset.
Imports MivaDex
Imports AEConst

Friend Class frmInventoryAdjTransfer

    Private mobjAccount As clsGXAccounts
    ''' <summary>
    ''' Filled in GetAccount. It supplies the old quantity and balance shown on the form, and the
    ''' average unit value used as each detail line's amount.
    ''' </summary>
    Private mobjAccountBalance As clsGXAccountBalance
    ''' <summary>
    ''' Processed header and detail lines that MapToObjectsAndConvert leaves for Record's insert or
    ''' for Recap's dialog.
    ''' </summary>
    Private mobjTransaction As clsGXTransactions
    Private mlstTransactionDetails As List(Of clsGXTransactionDetails)
    Private mstrInternalNotes As String

    Private mblnUseDetail As Boolean

    ''' <summary>
    ''' ByRef lets the host's handler assign the account this form works on.
    ''' </summary>
    Friend Event CallbackAccount(ByRef obj As clsGXAccounts)
    Friend Event Reset(ByRef Sender As Object)

    ''' <summary>
    ''' Friend so the host can read IsDirty.
    ''' </summary>
    Friend mobjDirtyHelper As New DirtyHelper

    ''' <summary>
    ''' The order matters: controls, combos and defaults all read the account and detail flag set by
    ''' GetAccount. IsDirty is cleared last, so values loaded during setup do not count as user
    ''' edits.
    ''' </summary>
    Public Sub SetupForm()
        InitDirty()
        GetAccount()
        SetControls()
        SetMasks()
        LoadCombos()
        SetDefaults()
        MapToForm()
        mobjDirtyHelper.IsDirty = False
    End Sub

    ''' <summary>
    ''' Set by the host before Record or Recap; copied onto the transaction header during mapping.
    ''' </summary>
    Public Property InternalNotes As String
        Get
            Return mstrInternalNotes
        End Get
        Set(value As String)
            mstrInternalNotes = value
        End Set
    End Property

    Private Sub InitDirty()
        mobjDirtyHelper.CreateEvents(Me)
    End Sub

    Private Sub LoadDescriptionCombo()
        cboDescription.AESetup(50, mgrGXTransactions.LoadDescriptionHistory("I"), True)
    End Sub

    ''' <summary>
    ''' If the handler leaves the account as Nothing, no balance is loaded and mblnUseDetail stays
    ''' False.
    ''' </summary>
    Private Sub GetAccount()
        RaiseEvent CallbackAccount(mobjAccount)
        If Not mobjAccount Is Nothing Then
            mobjAccountBalance = mgrGXBalances.GetInventoryAccountBalance(mobjAccount.AccountID, "")
            mblnUseDetail = mobjAccount.UsesInventoryDetail()
        End If
    End Sub

    Private Sub SetControls()
        txtTransactionDate.AESetup(mgrGXFiscalYears.GetRangeAllFiscal())
        If Not mblnUseDetail Then
            lblInvDetail1.Visible = False
            bizAgristabilityCommodityID1.Visible = False
            lblInvDetail2.Visible = False
            bizAgristabilityCommodityID2.Visible = False
        End If
        If mobjAccount.AgriStabilityCommodityType = genmAgriStabilityCommodityType.Livestock Then
            lblInventoryType.Visible = False
            cboInventoryType.Visible = False
            ' With the type row hidden, the quantity and both grade rows move up 24 to close the
            ' gap.
            lblQuantity.Top -= 24
            ctxtInvQty.Top -= 24
            lblInvDetail1.Top -= 24
            bizAgristabilityCommodityID1.Top -= 24
            lblInvDetail2.Top -= 24
            bizAgristabilityCommodityID2.Top -= 24
        End If
    End Sub

    Private Sub SetMasks()
        cboReference.AESetup(20, mgrGXTransactions.GetReferenceHistoryList("I"))
        ' The quantity is bounded from 0 to 99999999.999, and CheckRequired rejects 0.
        utlC1.NumberFmt(ctxtInvQty, 8, 3, 0D, 99999999.999D)
    End Sub

    Private Sub SetDefaults()
        txtTransactionDate.AEValue = mgrGXPreferences.GetDefaultDate("IN")
        cboReference.AEValue = String.Empty
        cboDescription.AEValue = String.Empty
        ctxtInvQty.Value = 0
    End Sub

    Private Sub LoadCombos()
        ' The type list is loaded only for detailed, non-livestock accounts. For livestock accounts
        ' the type is fixed in MapToObjectsAndConvert.
        If mblnUseDetail And mobjAccount.AgriStabilityCommodityType <> genmAgriStabilityCommodityType.Livestock Then
            cboInventoryType.AESetup(mgrGXStatic.StListInventoryTransactionType(mobjAccount.AgriStabilityCommodityType, "Q"), True)
        End If
        bizAgristabilityCommodityID1.AESetup(mobjAccount.AgriStabilityCommodityType, False)
        bizAgristabilityCommodityID2.AESetup(mobjAccount.AgriStabilityCommodityType, False)
        LoadDescriptionCombo()
    End Sub

    Private Sub MapToForm()
        ' Negative values show in parentheses, so a quantity of -1234.5 reads "(1,234.500)".
        lblOldQty.Text = Format(mobjAccountBalance.Quantity, "##,###,##0.000;(##,###,##0.000)")
        lblOldBalance.Text = Format(mobjAccountBalance.Balance, "##,###,##0.00;(##,###,##0.00)")
    End Sub

    ''' <summary>
    ''' Checks run in order and stop at the first failure, focusing the offending control. An empty
    ''' description is reported before a zero quantity.
    ''' </summary>
    Private Function CheckRequired() As Boolean
        If cboDescription.AEValue = String.Empty Then
            cboDescription.Focus()
            utlMsg.ShowErrorMessage(utlMsgBase.Transactions.ErDcDesc, "", "")
            Return False
        End If
        If ctxtInvQty.Value = 0 Then
            ctxtInvQty.Focus()
            utlMsg.ShowErrorMessage(utlMsgBase.Common.ErRequiredField, "", "")
            Return False
        End If
        Return True
    End Function

    ''' <summary>
    ''' Turns a blank quantity into 0, so CheckRequired reports it as a missing required field.
    ''' </summary>
    Private Sub ResetDbNulls()
        If ctxtInvQty.ValueIsDbNull Then ctxtInvQty.Value = 0
    End Sub

    Public Function Record() As Boolean
        If Not PrepareForSave() Then Return False
        ' The grade checks run only here, after mapping, so Recap can preview a transfer with
        ' blank or equal grades.
        If bizAgristabilityCommodityID1.AEValue = String.Empty Then
            utlMsg.ShowErrorMessage(utlMsgBase.frmInventoryAdjustment.ErGradeRequired, "", "")
            Return False
        End If
        If bizAgristabilityCommodityID2.AEValue = String.Empty Then
            utlMsg.ShowErrorMessage(utlMsgBase.frmInventoryAdjustment.ErGradeRequired, "", "")
            Return False
        End If
        If bizAgristabilityCommodityID1.AEValue = bizAgristabilityCommodityID2.AEValue Then
            utlMsg.ShowErrorMessage(utlMsgBase.frmInventoryAdjustment.ErTransferSameGrade, "", "")
            Return False
        End If
        ' A False result from the warnings stops the save before anything is inserted.
        If Not mgrGXTransactions.TransactionWarnings(mobjTransaction, mlstTransactionDetails, "", False) Then Return False
        If Not mgrGXTransactions.InsertTransaction(mobjTransaction, mlstTransactionDetails, False) Then
            SetErrorFocus()
            glbError.ShowError()
            Return False
        End If
        ' Dirty is cleared before Reset is raised, so the host sees a saved form when it handles
        ' the event.
        mobjDirtyHelper.IsDirty = False
        RaiseEvent Reset(Me)
        Return True
    End Function

    Public Sub Recap()
        If Not PrepareForSave() Then Exit Sub
        Dim frm As New frmTransactionRecap
        frm.ShowDialog(mobjTransaction, mlstTransactionDetails)
    End Sub

    ''' <summary>
    ''' Maps the field recorded in glbError to a message and a focused control. A Reference error
    ''' only moves focus. The caller then calls glbError.ShowError.
    ''' </summary>
    Private Sub SetErrorFocus()
        Select Case glbError.ErrorField
            Case clsGXTransactions.menmFields.TransactionDate
                utlMsg.ShowErrorMessage(utlMsgBase.Common.ErDateNotInFiscal, "", "")
                txtTransactionDate.Focus()
            Case clsGXTransactions.menmFields.Description
                utlMsg.ShowErrorMessage(utlMsgBase.Transactions.ErDcDesc, "", "")
                cboDescription.Focus()
            Case clsGXTransactions.menmFields.Reference
                cboReference.Focus()
        End Select
    End Sub

    ''' <summary>
    ''' Shared by Record and Recap. Returns False after any message has already been shown, so
    ''' callers just stop.
    ''' </summary>
    Private Function PrepareForSave() As Boolean
        ResetDbNulls()
        If CheckRequired() = False Then Return False
        If MapToObjectsAndConvert() = False Then
            SetErrorFocus()
            glbError.ShowError()
            Return False
        End If
        Return True
    End Function

    ''' <summary>
    ''' Builds a memorized header and two detail lines, then runs them through
    ''' mgrGXTransactionsProcess. It keeps the processed copies only when processing succeeds.
    ''' </summary>
    Private Function MapToObjectsAndConvert() As Boolean
        Dim objTransactionParm As New clsGXMemorizedTransactions
        objTransactionParm.BankAccountID = mobjAccount.AccountID
        objTransactionParm.TransactionDate = txtTransactionDate.AEValue
        objTransactionParm.Description = cboDescription.AEValue
        objTransactionParm.Reference = cboReference.Text
        objTransactionParm.ScreenEnteredWith = "IN"
        objTransactionParm.TransactionType = "I"
        objTransactionParm.InternalNotes = mstrInternalNotes

        Dim objDetail1Parm As New clsGXMemorizedTransactionDetails
        objDetail1Parm.AccountID = mobjAccount.AccountID
        objDetail1Parm.Amount = mobjAccountBalance.AvgUnitValue
        objDetail1Parm.Description = cboDescription.AEValue
        objDetail1Parm.Quantity = ctxtInvQty.Value
        ' A nominal total of 0.01 per line. The two lines carry opposite signs, so they cancel
        ' out.
        objDetail1Parm.Total = 0.01D
        objDetail1Parm.TransactionDetailType = "V"
        ' The livestock pair uses fixed types, "T" on the from line and "N" on the to line.
        If mobjAccount.AgriStabilityCommodityType = genmAgriStabilityCommodityType.Livestock Then
            objDetail1Parm.InventoryTransactionType = "T"
        Else
            objDetail1Parm.InventoryTransactionType = cboInventoryType.AEValue
        End If
        objDetail1Parm.AgriStabilityCommodityID = bizAgristabilityCommodityID1.AEValue

        Dim lstTransDetails As New List(Of clsGXMemorizedTransactionDetails)
        lstTransDetails.Add(objDetail1Parm)

        ' The clone is taken while quantity and total are still positive. Only objDetail1Parm, the
        ' from line, is then negated. For a quantity of 5, the from line gets -5 and -0.01 at
        ' grade 1, and the to line carries grade 2.
        Dim objDetail2Parm As clsGXMemorizedTransactionDetails = objDetail1Parm.Clone
        objDetail1Parm.Quantity = -objDetail1Parm.Quantity
        objDetail1Parm.Total = -objDetail1Parm.Total
        If mobjAccount.AgriStabilityCommodityType = genmAgriStabilityCommodityType.Livestock Then
            objDetail2Parm.InventoryTransactionType = "N"
        Else
            objDetail2Parm.InventoryTransactionType = cboInventoryType.AEValue
        End If
        objDetail2Parm.AgriStabilityCommodityID = bizAgristabilityCommodityID2.AEValue
        lstTransDetails.Add(objDetail2Parm)

        ' Cleared before processing so that any ErrorField read by SetErrorFocus comes from this
        ' run.
        glbError.ClearError()
        Dim mgrProcessTransaction As New mgrGXTransactionsProcess
        If Not mgrProcessTransaction.ProcessTransaction(objTransactionParm, lstTransDetails, "") Then Return False

        mobjTransaction = mgrProcessTransaction.GetHeader
        mlstTransactionDetails = mgrProcessTransaction.GetDetails
        Return True
    End Function

#Region "Form Events"

    Private Sub Form_Closing(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles MyBase.Closing
        utlForm.SetPosition(Me)
    End Sub

    Private Sub DescriptionEdit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) _
    Handles cboDescription.AEEditButtonClicked
        Dim frm As New frmTransactionDescription
        If Not frm.InitializeForm(cboDescription, cboDescription.AEValue) Then
            glbError.ShowError()
        ElseIf frm.ShowDialog = DialogResult.OK Then
            LoadDescriptionCombo()
        End If
    End Sub

    Private Sub FillFrenchCaptions(sender As Object, e As EventArgs) Handles MyBase.Load
        ' Label1 is always taken from the message table. The captions below are replaced only when
        ' the language is not English.
        Label1.Text = utlMsg.GetString(utlMsgBase.frmInventoryAdjustment.lblTransNo, "", "", "")

        If prxLanguage.IsEnglish() = False Then
            lblInventoryType.Text = "Type de transaction :"
            lblQuantity.Text = "Quantité :"
            Label3.Text = "Date :"
            Label5.Text = "Description :"
            Label17.Text = "Totale :"
            Label14.Text = "Quantité :"
            Label10.Text = "Valeur précédente"
            Label2.Text = "Total"
            lblInvDetail2.Text = "Au grade :"
            lblInvDetail1.Text = "Du grade :"
        End If
    End Sub
#End Region

End Class

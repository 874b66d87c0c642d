' Dialog that records an inventory quantity adjustment against one account, valued either at a
' unit value the user types or at the account's average unit value. InitializeForm must run before
' the form is shown. It stores the caller's date, quantity, crop text and type, sets up the
' account picker, then resolves the account and its balance at that date. UpdateAccount sets
' mbOpen and mbUseDetail, which then drive layout, input masks, the total shown, validation and
' the transaction built. Record and Recap both validate and build a one-detail memorized
' transaction through the transaction processor; Record inserts it and closes with OK, while Recap
' only displays it.
Option Explicit On
Friend Class frmFMProAdjustment
    Inherits frmBase

    Private mdtDate As Date
    Private mdQuantity As Decimal
    ''' <summary>
    ''' Starts True to match the starting value of the Static flag in Enable, so a detail-tracking
    ''' account causes no layout shift on first load.
    ''' </summary>
    Private mbUseDetail As Boolean = True
    Private msCrop As String
    Private msType As String

    Private mstrDefaultAccountID As String
    Private mobjAccount As clsGXAccounts
    Private mobjAccountBalance As clsGXAccountBalance
    Private mobjHeader As clsGXTransactions
    Private mlstDetails As List(Of clsGXTransactionDetails)

    ''' <summary>
    ''' True when the account's balance or quantity at mdtDate is zero; the user must then supply a
    ''' unit value instead of using the average.
    ''' </summary>
    Private mbOpen As Boolean
    Private mbLoading As Boolean = True

    Public Sub New()

        ' This call is required by the Windows Form Designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.

    End Sub

    ''' <summary>
    ''' Reads mobjAccount, so it throws until SetDefaults or an account selection has resolved an
    ''' account.
    ''' </summary>
    Public ReadOnly Property AccountID() As String
        Get
            Return mobjAccount.AccountID
        End Get
    End Property

    ''' <summary>
    ''' Holds the header produced by the last MapToObjectAndConvert, or Nothing if that processing
    ''' failed or none has run.
    ''' </summary>
    Public ReadOnly Property Transaction() As clsGXTransactions
        Get
            Return mobjHeader
        End Get
    End Property

    Public Function InitializeForm(ByVal sAcctId As String _
                                    , ByVal dtDate As Date _
                                    , ByVal dQuantity As Decimal _
                                    , ByVal sCrop As String _
                                    , ByVal sType As String) As Boolean
        AESetupBase(Me)
        utlForm.SetTabOnEnter(Me)

        mstrDefaultAccountID = sAcctId
        mdtDate = dtDate
        mdQuantity = dQuantity
        msCrop = sCrop
        msType = sType
        Try
            ' SetControls sets the account search type before SetDefaults assigns and resolves the
            ' account. Errors in either are shown and make this return False.
            SetControls()
            SetDefaults()
        Catch ex As Exception
            glbError.SetError(ex, -1, "", "", "")
            glbError.ShowError()
            ' mbLoading is cleared on both the failure and success paths.
            mbLoading = False
            Return False
        End Try

        mbLoading = False
        Return True

    End Function

    Private Sub SetControls()
        bizAccount.AESetup(mgrGXStatic.genmAccountSearchType.PostableInventory, False)
    End Sub

    ''' <summary>
    ''' Reloads the balance and mode for the current mobjAccount, then rebuilds layout, masks,
    ''' combos and the total in that order. SetMasks and Recalc read mbOpen and mobjAccountBalance,
    ''' so both must be set first.
    ''' </summary>
    Private Sub UpdateAccount()

        Dim dicBalances As Dictionary(Of String, clsGXAccountBalance)

        dicBalances = mgrGXBalances.GetAccountBalances(mdtDate)
        ' Balances are read at the date passed in, not the date in the control. The indexer throws
        ' if the account has no entry; SetDefaults passes that error on.
        mobjAccountBalance = dicBalances(mobjAccount.AccountID)

        mbUseDetail = mobjAccount.UsesInventoryDetail

        ' Example: balance 1500.00 with quantity 0 gives open mode, and the unit value and total
        ' fields appear. Balance 1500.00 with quantity 600 gives closed mode, valued at the
        ' average.
        If mobjAccountBalance.Balance = 0 Or mobjAccountBalance.Quantity = 0 Then

            lblInvUnitValue.Visible = True
            ctxtInvUnitValue.Visible = True
            lblNewBalanceLabel.Visible = True
            lblNewBalance.Visible = True
            lblQuantityLabel.Text = mobjAccount.QuantityLabel
            mbOpen = True

        Else

            lblInvUnitValue.Visible = False
            ctxtInvUnitValue.Visible = False
            lblNewBalanceLabel.Visible = False
            lblNewBalance.Visible = False
            lblQuantityLabel.Text = mobjAccount.QuantityLabel
            mbOpen = False

        End If

        Enable()
        SetMasks()

        LoadCombos()

        Recalc()

    End Sub
    Private Sub SetDefaults()

        Try

            ' Assigning the id to the picker and reading AEGetAccount back resolves the account
            ' object from the id.
            bizAccount.AEValue = mstrDefaultAccountID
            mobjAccount = bizAccount.AEGetAccount
            UpdateAccount()

            ' These are filled after UpdateAccount, so the masks set by SetMasks are already in
            ' place when the quantity is assigned.
            txtTransactionDate.AEValue = mdtDate
            ctxtInvQty.Value = mdQuantity
            ctxtDescription.Value = msCrop

        Catch
            Throw

        End Try

    End Sub

    ''' <summary>
    ''' A user-picked account goes through the same refresh. Balances are still read at mdtDate,
    ''' whatever the date control shows.
    ''' </summary>
    Private Sub bizAccount_AEItemSelected(ByVal sender As Object, _
                                          ByVal e As System.EventArgs) _
                                      Handles bizAccount.AEItemSelected

        mobjAccount = bizAccount.AEGetAccount
        UpdateAccount()

    End Sub


    Private Sub Enable()

        ' A Static local keeps its value between calls on this instance. The layout therefore
        ' moves only when the detail mode actually changes, and repeated calls with the same mode
        ' move nothing.
        Static sbUseDetails As Boolean = True

        If mbUseDetail <> sbUseDetails Then

            sbUseDetails = mbUseDetail

            If Not mbUseDetail Then
                lblInventoryType.Visible = False
                cboInventoryType.Visible = False
                lblInvDetail.Visible = False
                bizInvDetail1.Visible = False
                ' Each control moves up 48 to close the gap left by the hidden detail rows. The
                ' matching += 48 branch undoes it exactly, so switching back and forth returns
                ' every control to its place.
                lblInvQty.Top -= 48
                ctxtInvQty.Top -= 48
                lblInvUnitValue.Top -= 48
                ctxtInvUnitValue.Top -= 48
                lblNewBalanceLabel.Top -= 48
                lblNewBalance.Top -= 48
                lblQuantityLabel.Top -= 48
            Else
                lblInventoryType.Visible = True
                cboInventoryType.Visible = True
                lblInvDetail.Visible = True
                bizInvDetail1.Visible = True
                lblInvQty.Top += 48
                ctxtInvQty.Top += 48
                lblInvUnitValue.Top += 48
                ctxtInvUnitValue.Top += 48
                lblNewBalanceLabel.Top += 48
                lblNewBalance.Top += 48
                lblQuantityLabel.Top += 48
            End If
        End If
    End Sub
    Private Sub SetMasks()

        txtTransactionDate.AESetup(mgrGXFiscalYears.GetRangeAllFiscal)

        utlForm.FormatC1TextPlain(ctxtTransNo, 9)
        utlForm.FormatC1TextPlain(ctxtDescription, 50)

        If mbOpen Then
            ' In closed mode the lower bound is minus the current quantity, so the adjustment
            ' cannot drive quantity below zero. Example: with 120 on hand the minimum is -120. In
            ' open mode the quantity cannot be negative.
            utlC1.NumberFmt(ctxtInvQty, 8, 3, 0, 99999999.999D)
        Else
            utlC1.NumberFmt(ctxtInvQty, 8, 3, (-mobjAccountBalance.Quantity), 99999999.999D)
        End If

        utlC1.NumberFmt(ctxtInvUnitValue, 8, 4, 0, 99999999.99D)

    End Sub

    Private Sub LoadCombos()

        If mbUseDetail Then
            ' The type list depends on the account's commodity type. msType is assigned only after
            ' AESetup has loaded the list.
            cboInventoryType.AESetup(mgrGXStatic.StListInventoryTransactionType(mobjAccount.AgriStabilityCommodityType, "Q"))
            bizInvDetail1.AESetup(mobjAccount.AgriStabilityCommodityType, True)
            cboInventoryType.AEValue = msType
        End If

    End Sub

    Private Sub Controls_Validated(ByVal sender As Object, e As System.EventArgs) _
        Handles ctxtInvQty.Validated, _
                ctxtInvUnitValue.Validated, _
                ctxtDescription.Validated, _
                ctxtTransNo.Validated

        Recalc()

    End Sub

    ''' <summary>
    ''' Shows the value after adjustment. Open example: 10 × 3.20 shows 32.00. Closed example:
    ''' on-hand 100 at average 2.50 with -20 entered gives 80 × 2.50, shown as 200.00. A negative
    ''' result appears in parentheses.
    ''' </summary>
    Private Sub Recalc()

        Dim dQty As Decimal
        Dim dUnitValue As Decimal

        ' Empty numeric fields become 0 before their values are read or converted.
        ResetDbNulls()

        If mbOpen Then
            dQty = ctxtInvQty.Value
            dUnitValue = ctxtInvUnitValue.Value
        Else
            dQty = mobjAccountBalance.Quantity + CDec(ctxtInvQty.Value)
            dUnitValue = mobjAccountBalance.AvgUnitValue
        End If

        lblNewBalance.Text = Format(dQty * dUnitValue, "##,###,###.00;(##,###,###.00)")

    End Sub

    ''' <summary>
    ''' Checks run in a fixed order, and only the first failure is reported, with focus moved to
    ''' that field. A unit value is required only in open mode, because closed mode uses the
    ''' average.
    ''' </summary>
    Private Function CheckRequired() As Boolean

        Dim blnFlag As Boolean

        If ctxtDescription.Text = String.Empty Then
            ctxtDescription.Focus()
            utlMsg.ShowErrorMessage(-194921560, "", "")
            blnFlag = False
        ElseIf CDec(ctxtInvQty.Value) = 0 Then
            ctxtInvQty.Focus()
            utlMsg.ShowErrorMessage(-1515912925, "", "")
            blnFlag = False
        ElseIf mbOpen AndAlso (CDec(ctxtInvUnitValue.Value) = 0) Then
            ctxtInvUnitValue.Focus()
            utlMsg.ShowErrorMessage(-1515912925, "", "")
            blnFlag = False
        Else
            blnFlag = True
        End If

        Return blnFlag

    End Function

    Private Sub ResetDbNulls()

        If ctxtInvQty.ValueIsDbNull Then
            ctxtInvQty.Value = 0
        End If
        If ctxtInvUnitValue.ValueIsDbNull Then
            ctxtInvUnitValue.Value = 0
        End If

    End Sub

    Private Sub btnRecord_Click(ByVal sender As System.Object, _
                                ByVal e As System.EventArgs) _
                            Handles btnRecord.Click

        ' Clearing first means ShowError later reports only errors from this attempt.
        glbError.ClearError()

        If CheckRequired() Then
            MapToObjectAndConvert()
            If mobjHeader Is Nothing Then
                glbError.ShowError()
            ElseIf mgrGXTransactions.TransactionWarnings(mobjHeader, mlstDetails, String.Empty, False) Then
                If Not mgrGXTransactions.InsertTransaction(mobjHeader, mlstDetails, False) Then
                    glbError.ShowError()
                Else
                    Me.DialogResult = System.Windows.Forms.DialogResult.OK
                    Me.Close()
                End If
            End If
        End If
    End Sub
    Private Sub btnRecap_Click(ByVal sender As System.Object, _
                                       ByVal e As System.EventArgs) _
                                   Handles btnRecap.Click

        ' The recap form is created up front and disposed on every path, even when validation
        ' fails.
        Dim frmRecap As New frmTransactionRecap

        If CheckRequired() Then
            MapToObjectAndConvert()
            If mobjHeader Is Nothing Then
                glbError.ShowError()
            Else
                frmRecap.ShowDialog(mobjHeader, mlstDetails)
            End If
        End If
        frmRecap.Dispose()

    End Sub
    ''' <summary>
    ''' Builds a memorized transaction header plus a single detail from the controls, runs it
    ''' through mgrGXTransactionsProcess, and keeps the processed result. Example in closed mode:
    ''' average 2.50 with -20 entered gives header Amount -50.00, detail Amount 2.50 and detail
    ''' Total -50.00. Both amounts are rounded to 2 places.
    ''' </summary>
    Private Sub MapToObjectAndConvert()

        Dim objHeader As clsGXMemorizedTransactions
        Dim objDetail As clsGXMemorizedTransactionDetails
        Dim objTrans As mgrGXTransactionsProcess
        Dim lstDetails As New List(Of clsGXMemorizedTransactionDetails)

        ' Clears empty numeric fields so the CDec conversions below receive 0.
        ResetDbNulls()

        objHeader = New clsGXMemorizedTransactions

        With objHeader
            .BankAccountID = mobjAccount.AccountID
            If mbOpen Then
                .Amount = utlCmn.Round(CDec(ctxtInvUnitValue.Value) * CDec(ctxtInvQty.Value), 2)
            Else
                .Amount = utlCmn.Round(mobjAccountBalance.AvgUnitValue * CDec(ctxtInvQty.Value), 2)
            End If
            .TransactionDate = txtTransactionDate.AEValue
            .Description = ctxtDescription.Text
            .Reference = ctxtTransNo.Text
            .PrintChecked = False
            .ScreenEnteredWith = "IN"
            .TransactionType = "I"

        End With

        objDetail = New clsGXMemorizedTransactionDetails
        With objDetail
            .AccountID = mobjAccount.AccountID
            If mbOpen Then
                ' The detail Amount is the unit value, not the extended total; Total is derived
                ' from it and the quantity below.
                .Amount = ctxtInvUnitValue.Value
            Else
                .Amount = mobjAccountBalance.AvgUnitValue
            End If
            .Description = ctxtDescription.Text
            .SortOrder = 1
            .Quantity = ctxtInvQty.Value
            .Total = utlCmn.Round(.Quantity * .Amount, 2)
            .TransactionDetailType = "V"
            If mbUseDetail Then
                .InventoryTransactionType = cboInventoryType.AEValue
            Else
                ' With no inventory detail the type combo is hidden, so a fixed code is used in
                ' its place.
                .InventoryTransactionType = "O"
            End If
        End With
        lstDetails.Add(objDetail)

        objTrans = New mgrGXTransactionsProcess

        ' If processing fails, the header and details are cleared.
        If objTrans.ProcessTransaction(objHeader, lstDetails, String.Empty) Then
            mobjHeader = objTrans.GetHeader
            mlstDetails = objTrans.GetDetails
        Else
            mobjHeader = Nothing
            mlstDetails = Nothing
        End If

    End Sub

    ''' <summary>
    ''' Runs on Load and replaces captions only when the language is not English; otherwise the
    ''' designer text stays.
    ''' </summary>
    Private Sub FillFrenchCaptions(sender As Object, e As EventArgs) Handles Me.Load

        If Not prxLanguage.IsEnglish Then
            Me.Text = "Rajustement des stocks"
            btnRecord.Text = "&Enregistrer"
            btnRecap.Text = "Réc&ap"

            Label1.Text = "Compte des stocks"
            Label4.Text = "Référence"
            Label3.Text = "Date trans"
            Label5.Text = "Description transaction"
            lblInvUnitValue.Text = "Valeur par unité de stock :"
            lblNewBalanceLabel.Text = "Valeur totale :"
            lblInvQty.Text = "Montant de stocks :"
            lblInvDetail.Text = "Grade:"
            lblInventoryType.Text = "Type de transaction :"
        End If

    End Sub

End Class

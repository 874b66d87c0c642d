Option Explicit On

Imports C1.Win.C1FlexGrid
''' <summary>
''' This dashboard shows balances, the recent transactions, totals and remittance dates, and redraws
''' them when observer messages arrive.
''' </summary>
Friend Class frmDashboard
    Inherits frmBase

    ''' <summary>
    ''' Holds all account balances to allow quick retrieval without having to recalculate
    ''' </summary>
    Private mdicBalances As Dictionary(Of String, clsGXAccountBalance) = Nothing

    ''' <summary>
    ''' Double buffering reduces flicker when the grids and labels are redrawn.
    ''' </summary>
    Public Sub New()

        ' This call is required by the Windows Form Designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
        Me.DoubleBuffered = True

    End Sub

    Private Sub frmDashboard_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        ' Setup the base form
        AESetupBase(Me)

        ' Translate
        FillFrenchCaptions()

        ' Enable / disable links based on app mode
        Enable()

        ' Format grids
        FormatGrids()

        ' Register to get observer updates
        Register()

        ' Setup the resizing
        AESetupResize()

    End Sub

    ''' <summary>
    ''' Without this the observer keeps a reference to the form and would go on calling RefreshData
    ''' after it closes. This must stay paired with the AddHandler in Register.
    ''' </summary>
    Private Sub frmDashboard_Closing(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles Me.Closing

        ' De register from observer
        RemoveHandler mgrGXObserver.GetObserver().Refresh, AddressOf RefreshData

    End Sub
#Region "Observer Pattern"

    Private Sub Register()

        ' Add the observer to get updates
        AddHandler mgrGXObserver.GetObserver().Refresh, AddressOf RefreshData

    End Sub

    ''' <summary>
    ''' Sender carries the message code, not the raising object. Any exception, from CInt or from a
    ''' Load step, is shown to the user, since it can leave the display partly refreshed.
    ''' </summary>
    Private Sub RefreshData(ByVal Sender As Object, ByVal Args As ObserverEventArgs)

        Try
            ' See if anything in this form needs to be updated due to this change
            Select Case CInt(Sender)

                Case mgrGXObserver.enmObserverMessages.iTransactionRecorded
                    RefreshData()

                Case mgrGXObserver.enmObserverMessages.iPreferencesChanged
                    RefreshData()

                Case mgrGXObserver.enmObserverMessages.iBusinessSetupChanged
                    RefreshData()

                Case mgrGXObserver.enmObserverMessages.iAccountsChanged
                    RefreshData()

                Case mgrGXObserver.enmObserverMessages.iFiscalYearEdited
                    RefreshData()

            End Select

        Catch Ex As Exception
            System.Windows.Forms.MessageBox.Show(Ex.Message, Me.Text, System.Windows.Forms.MessageBoxButtons.OK, System.Windows.Forms.MessageBoxIcon.Error)
        End Try

    End Sub

#End Region

#Region "XXX"

    Private Sub ViewTransaction()

        Dim frm As frmTransactionRptDlg

        frm = New frmTransactionRptDlg
        ' This reads the audit number from column 0 of the current row, as written by
        ' LoadTransactions.
        frm.ShowReportQuiet(CInt(cflxTransactions(cflxTransactions.Row, 0)), True)

        ' The viewer opens only when the report produced content.
        If frm.ReportViewer.HasContent Then frm.ReportViewer.Show()

    End Sub

    ''' <summary>
    ''' The accountant-mode block must stay after the PST-rate block, or the rate check would show
    ''' the PST links again. In accountant mode the PST date labels still follow the rate.
    ''' </summary>
    Private Sub Enable()

        'Enable disable menu items
        If mgrGXBusinessInformation.Settings.PSTRate > 0 Then
            lnkPST.Visible = True
            lnkPSTHelp.Visible = True
            lblLastPSTDate.Visible = True
            lblLastPSTDateLabel.Visible = True
        Else
            lnkPST.Visible = False
            lnkPSTHelp.Visible = False
            lblLastPSTDate.Visible = False
            lblLastPSTDateLabel.Visible = False
        End If

        'GST Caption
        lnkGST.Text = utlMsg.GetString(-2041626404, "", "", "")
        ' The GST and PST captions are reset on every call, so they always replace the designer
        ' text.
        lblLastGSTDateLabel.Text = utlMsg.GetString(1458188429, "", "", "")

        'PST Caption
        lnkPST.Text = utlMsg.GetString(-2041625879, "", "", "")
        lblLastPSTDateLabel.Text = utlMsg.GetString(1134018040, "", "", "")

        'Remove non-accountant functions if the app is in accountant mode
        If mgrGXSystemSettings.Settings.ApplicationMode = mgrGXStatic.genmApplicationMode.Accountant Then

            'Tax menu
            lnkGST.Visible = False
            lnkGSTHelp.Visible = False

            lnkPST.Visible = False
            lnkPSTHelp.Visible = False

            'Banking menu
            lnkBankRec.Visible = False
            lnkBankRecHelp.Visible = False

        End If

    End Sub

    ''' <summary>
    ''' mdicBalances must be loaded before the Load calls below, because the bank, A/R, A/P and
    ''' inventory displays read from it. It is Nothing until this first runs, and the form's Load
    ''' does not call this. Enable runs last so captions and link visibility follow any settings
    ''' just changed.
    ''' </summary>
    Sub RefreshData()

        'Setup labels
        lblCompanyName.Text = mgrGXBusinessInformation.Settings.CompanyName
        lblDate.Text = Format(Now, "Medium Date")

        'set fiscal year end label
        lblFiscalYearEnd.Text = Format(mgrGXFiscalYears.GetCurrentFiscalYear.FiscalYearEnd, "Medium Date")

        'load all balances
        mdicBalances = mgrGXBalances.GetAccountBalances()

        'Load individual displays
        LoadBankAccounts()
        LoadTransactions()
        LoadAR()
        LoadAP()
        LoadInventory()
        LoadRemitDates()

        'Enable disable links
        Enable()

    End Sub

    Private Sub FormatGrids()

        ' bank accounts
        cflxBankAccounts.AllowMerging = AllowMergingEnum.FixedOnly
        ' Merging applies only to fixed cells, and only row 0 allows it. Adjacent header cells
        ' with equal text join, while data rows never merge.
        cflxBankAccounts.Rows(0).AllowMerging = True
        cflxBankAccounts.Cols(0).Style = cflxBankAccounts.Styles("HyperLink")

        ' transactions
        cflxTransactions.AllowMerging = AllowMergingEnum.FixedOnly
        cflxTransactions.Rows(0).AllowMerging = True
        cflxTransactions.Cols(0).Style = cflxTransactions.Styles("HyperLink")

    End Sub

    Private Sub LoadBankAccounts()

        Dim lstAccounts As List(Of clsGXAccounts)
        Dim decTotal As Decimal
        Dim intCounter As Integer

        'clear total balance
        decTotal = 0

        'get bank and credit card accounts
        lstAccounts = mgrGXAccounts.GetActiveAccounts("B", mgrGXStatic.genmPostable.Postable)
        lstAccounts.AddRange(mgrGXAccounts.GetActiveAccounts("R", mgrGXStatic.genmPostable.Postable))

        'show on grid
        cflxBankAccounts.BeginUpdate()

        'clear rows
        cflxBankAccounts.Rows.Count = 1

        ' The row index advances only for accounts that are written. Skipped accounts leave no
        ' empty rows, and intCounter stays one past the last filled row.
        intCounter = 1
        For Each acctBank As clsGXAccounts In lstAccounts

            'make sure that it is actually a postable account (already checked, but just in case
            If acctBank.IsPostable Then

                cflxBankAccounts.Rows.Count += 1

                'add up the total balance            
                If acctBank.TypeCode = "B" Then
                    ' Type "B" balances are added and type "R" balances are subtracted. For
                    ' example, a 1,500.00 "B" balance and a 300.00 "R" balance give a total of
                    ' 1,200.00. Every listed account must have a key in mdicBalances, or Item
                    ' throws.
                    decTotal += mdicBalances.Item(acctBank.AccountID).Balance
                Else
                    decTotal -= mdicBalances.Item(acctBank.AccountID).Balance
                End If

                'write out row
                cflxBankAccounts(intCounter, 0) = acctBank.AccountNumber.ToString("####-##")
                cflxBankAccounts(intCounter, 1) = acctBank.Description

                'account.balance does not produce correct result if transactions are entered into non-postable accounts.
                cflxBankAccounts(intCounter, 2) = mdicBalances.Item(acctBank.AccountID).Balance


                intCounter += 1

            End If

        Next

        cflxBankAccounts.EndUpdate()

        'update total balance on the bank
        lblTotalBank.Text = decTotal.ToString("C")

    End Sub

    Private Sub LoadTransactions()

        Dim lstTrans As List(Of clsGXTransactions)
        Dim intCount As Integer

        lstTrans = mgrGXTransactions.GetTransactionsRecent(5)

        cflxTransactions.BeginUpdate()

        'clear rows
        cflxTransactions.Rows.Count = lstTrans.Count + 1

        intCount = 1

        For Each trans As clsGXTransactions In lstTrans

            cflxTransactions(intCount, 0) = trans.AuditNumber
            cflxTransactions(intCount, 1) = trans.TransactionDate.ToShortDateString
            cflxTransactions(intCount, 2) = mgrGXStatic.StText(mgrGXStatic.genmSStatic.TransactionType, trans.TransactionType)
            cflxTransactions(intCount, 3) = trans.Description
            cflxTransactions(intCount, 4) = trans.Amount

            intCount += 1

        Next

        cflxTransactions.EndUpdate()

    End Sub

    ''' <summary>
    ''' A/R shows the balance of the single mandatory receivable account, whose ID must be a key in
    ''' mdicBalances.
    ''' </summary>
    Private Sub LoadAR()

        'get total AR
        lblTotalAR.Text = Format(mdicBalances.Item(mgrGXMandatoryAccountSettings.Settings.AccountsReceivableAccountID).Balance, "C")

    End Sub

    Private Sub LoadAP()

        'get total AP
        lblTotalAP.Text = Format(mdicBalances.Item(mgrGXMandatoryAccountSettings.Settings.AccountsPayableAccountID).Balance, "C")

    End Sub

    ''' <summary>
    ''' This sums all active postable type "V" accounts. With none, the total shows zero. Each one
    ''' must have a key in mdicBalances.
    ''' </summary>
    Private Sub LoadInventory()

        Dim decTotalInventory As Decimal
        Dim lstAccounts As List(Of clsGXAccounts)

        'clear total inventory
        decTotalInventory = 0

        'get inventory accounts
        lstAccounts = mgrGXAccounts.GetActiveAccounts("V", mgrGXStatic.genmPostable.Postable)

        'cycle through all inventory total
        For Each acctInventory As clsGXAccounts In lstAccounts

            'make sure that it is actually a postable account (already checked, but just in case
            If acctInventory.IsPostable Then

                'add up the total balance            
                decTotalInventory += mdicBalances.Item(acctInventory.AccountID).Balance

            End If

        Next

        'update total inventory balance
        lblTotalInventory.Text = decTotalInventory.ToString("C")

    End Sub

    Private Sub LoadRemitDates()

        Dim dtmDate As Date

        'GST Date
        dtmDate = mgrGXTaxRemittances.GetLastRemitDate(mgrGXStatic.genmTaxRemittanceType.GST)
        ' The empty-date constant means nothing has been remitted yet, so a message is shown
        ' instead of a date.
        If dtmDate = glbConstants.cndtEmptyDate Then
            lblLastGSTDate.Text = utlMsg.GetString(884122975, "", "", "")
        Else
            lblLastGSTDate.Text = dtmDate.ToShortDateString()
        End If

        'PST Date
        dtmDate = mgrGXTaxRemittances.GetLastRemitDate(mgrGXStatic.genmTaxRemittanceType.PST)
        If dtmDate = glbConstants.cndtEmptyDate Then
            lblLastPSTDate.Text = utlMsg.GetString(884122975, "", "", "")
        Else
            lblLastPSTDate.Text = dtmDate.ToShortDateString()
        End If

        'Payroll remit date
        dtmDate = mgrGXPayrollRemit.GetLastPayrollRemitDate()
        If dtmDate = glbConstants.cndtEmptyDate Then
            lblLastPayrollDate.Text = utlMsg.GetString(884122975, "", "", "")
        Else
            lblLastPayrollDate.Text = dtmDate.ToShortDateString()
        End If

    End Sub


#Region "Menu links"

    Private Sub lnkAccounts_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles lnkAccounts.LinkClicked
        glbSettings.Controller.SeChartOfAccounts()
    End Sub

    Private Sub lnkTransactions_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles lnkTransactions.LinkClicked
        glbSettings.Controller.TrEdit()
    End Sub

    Private Sub lnkTransaction_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles lnkTransaction.LinkClicked
        glbSettings.Controller.TrEnter()
    End Sub

    Private Sub lnkInventory_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles lnkInventory.LinkClicked
        glbSettings.Controller.TrInventoryAdj()
    End Sub

    Private Sub lnkBankRec_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles lnkBankRec.LinkClicked
        glbSettings.Controller.TlBankRec()
    End Sub

    Private Sub lnkIncExpReport_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles lnkIncExpReport.LinkClicked
        glbSettings.Controller.RpIncomeExpense()
    End Sub

    Private Sub lnkNetworthReport_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles lnkNetworthReport.LinkClicked
        glbSettings.Controller.RpNetWorth()
    End Sub

    Private Sub lnkGST_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles lnkGST.LinkClicked
        glbSettings.Controller.TrProcessTaxReturn(mgrGXStatic.genmTaxRemittanceType.GST)
    End Sub

    Private Sub lnkPST_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles lnkPST.LinkClicked
        glbSettings.Controller.TrProcessTaxReturn(mgrGXStatic.genmTaxRemittanceType.PST)
    End Sub
#End Region
#Region "Help links"
    Private Sub lnkTransactionHelp_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles lnkTransactionHelp.LinkClicked
        utlForm.ShowHelp("frmTransactionEdit")
    End Sub

    Private Sub lnkInventoryHelp_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles lnkInventoryHelp.LinkClicked
        utlForm.ShowHelp("frmInventoryAdj")
    End Sub

    Private Sub lnkBankRecHelp_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles lnkBankRecHelp.LinkClicked
        utlForm.ShowHelp("frmBankReconcilliation")
    End Sub

    Private Sub lnkIncExpReportHelp_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles lnkIncExpReportHelp.LinkClicked
        utlForm.ShowHelp("frmIncExpRptDlg")
    End Sub

    Private Sub lnkNetworthReportHelp_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles lnkNetworthReportHelp.LinkClicked
        utlForm.ShowHelp("frmNetWorthRptDlg")
    End Sub

    Private Sub lnkGSTHelp_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles lnkGSTHelp.LinkClicked
        utlForm.ShowHelp("frmTransactionsProcessTax", "GSTReturn")
    End Sub

    Private Sub lnkPSTHelp_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles lnkPSTHelp.LinkClicked
        utlForm.ShowHelp("frmTransactionsProcessTax", "PSTReturn")
    End Sub

#End Region

    Private Sub cflxBankAccounts_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles cflxBankAccounts.MouseMove

        ' Row 0 is the header, so only data cells in the hyperlink-styled column 0 get the hand
        ' cursor.
        If cflxBankAccounts.MouseCol = 0 And cflxBankAccounts.MouseRow > 0 Then
            System.Windows.Forms.Cursor.Current = Cursors.Hand
        Else
            ' Default to default windows cursor
            System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.Default
        End If

    End Sub

    ''' <summary>
    ''' This relies on column 0 holding only the digits and dash written by LoadBankAccounts. The
    ''' stripped text is converted to Integer when it is passed to GenerateAccountReport.
    ''' </summary>
    Private Sub cflxBankAccounts_Click(ByVal Sender As Object, ByVal e As EventArgs) Handles cflxBankAccounts.Click

        'run an account report if user clicks on the account number
        With cflxBankAccounts
            'check to see if the user clicked on an account number
            If .MouseCol = 0 And .MouseRow > 0 Then
                'since the clicked sub is already removing the - from the GUI account number, there's no need to
                'use the MaskAccountNumber function. We must remove the -, with Replace, in order for the report
                'to run
                GenerateAccountReport(Replace(.Item(.MouseRow, .MouseCol), "-", ""))
            End If
        End With

    End Sub

    Private Sub cflxTransactions_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles cflxTransactions.MouseMove

        If cflxTransactions.MouseCol = 0 And cflxTransactions.MouseRow > 0 Then
            System.Windows.Forms.Cursor.Current = Cursors.Hand
        Else
            ' Default to default windows cursor
            System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.Default
        End If

    End Sub

    Private Sub cflxTransactions_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cflxTransactions.Click

        Me.Cursor = System.Windows.Forms.Cursors.WaitCursor

        With cflxTransactions

            ' If they clicked on a cell with a link if in the first column, then display transactions
            If .MouseCol = 0 And .MouseRow > 0 Then
                ViewTransaction()
            End If

        End With

        Me.Cursor = System.Windows.Forms.Cursors.Default

    End Sub

    Private Sub GenerateAccountReport(ByVal intAcctNo As Integer)

        Dim frm As frmGeneralLedgerRptDlg

        frm = New frmGeneralLedgerRptDlg

        frm.ShowReportQuiet(intAcctNo, True)

        If frm.ReportViewer.HasContent Then frm.ReportViewer.Show()

    End Sub

    Private Sub FillFrenchCaptions()

        lblFiscalYearEndLabel.Text = utlMsg.GetString(862797069, "", "", "")

        ' The fiscal year-end caption comes from the message table in every language. The captions
        ' below are set only when not English, and otherwise keep their designer text.
        If Not prxLanguage.IsEnglish Then

            'links
            lnkBankRecHelp.Text = "Aide"
            lnkGSTHelp.Text = "Aide"
            lnkPSTHelp.Text = "Aide"
            lnkInventoryHelp.Text = "Aide"
            lnkIncExpReportHelp.Text = "Aide"
            lnkNetworthReportHelp.Text = "Aide"
            lnkTransactionHelp.Text = "Aide"

            'labels
            Label14.Text = "Total des stocks :"

            'form caption
            Me.Text = "Tableau de bord"

            'lblTotalBank
            Label10.Text = "Solde en banque :"

            'lblTotalAP
            Label9.Text = "Total des comptes créditeurs :"

            'lblTotalAR
            Label11.Text = "Total des comptes débiteurs :"

            'lnkTransactions
            lnkTransactions.Text = "Modifier ou contrepasser une transaction"

            'lblLastPayrollDateLabel
            Label3.Text = "Dernier versement (prélèv. paye) :"

            'lnkInventory
            lnkInventory.Text = "Faire un rajustement de stocks..."

            'lblIWantToLabel
            Label5.Text = "Je veux..."

            'lnkTransaction
            lnkTransaction.Text = "Saisir une nouvelle transaction..."

            'lnkAccounts
            lnkAccounts.Text = "Visualiser mon plan comptable"

            'cflxBankAccounts
            With cflxBankAccounts
                ' Columns 0 and 1 share this exact caption so the fixed-row merge set up in
                ' FormatGrids joins them into one heading. Changing only one of the texts splits
                ' the heading.
                .Item(0, 0) = "Comptes bancaires"
                .Item(0, 1) = "Comptes bancaires"
                .Item(0, 2) = "Solde"
            End With

            'cflxTransactions
            With cflxTransactions
                ' Columns 0 through 3 share this caption so they merge into one heading over four
                ' columns, and only "Montant" stands alone.
                .Item(0, 0) = "Les cinq dernières transactions"
                .Item(0, 1) = "Les cinq dernières transactions"
                .Item(0, 2) = "Les cinq dernières transactions"
                .Item(0, 3) = "Les cinq dernières transactions"
                .Item(0, 4) = "Montant"
            End With

            'lnkBankRec
            lnkBankRec.Text = "Faire un rapprochement bancaire..."

            'lnkNetworthReport
            lnkNetworthReport.Text = "Visualiser mon rapport de la valeur nette"

            'lnkIncExpReport
            lnkIncExpReport.Text = "Visualiser mon rapport des dépenses et des revenus"
        End If

    End Sub
#End Region
End Class

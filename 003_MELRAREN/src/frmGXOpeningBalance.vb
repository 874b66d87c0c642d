' Lets the user change one account's opening quantity and balance and post the difference as a
' transaction against an offset account. The caller sets Account, Quantity, Balance, ShowQty and
' ShowBal, then calls InitializeForm, which shows the old values, seeds the inputs, snapshots them
' into mobjOldVal and defaults the offset to retained earnings. Save and Recap share one path:
' MapToObject fills mobjNewVal, ValidNewOpBal checks it, and ProcessOpeningBalances builds the
' entry. Save then inserts that entry, while Recap only previews it. The offset handler rejects
' unsuitable accounts and restores the default.
Option Explicit On


Friend Class frmGXOpeningBalance

    Inherits frmBase
    Implements IAEForm

#Region " Visual Basic Form Designer Generated Code "

    Public Sub New()
        MyBase.New()
        InitializeComponent()
    End Sub

#End Region

#Region " Variables "

    ''' <summary>
    ''' Cleared after a successful insert in Save.
    ''' </summary>
    Private mblnDirty As Boolean = False
    Private miAcctNo As Integer
    Private mdecBalance As Decimal
    Private mdecQuantity As Decimal
    Private mobjAccount As clsGXAccounts
    ''' <summary>
    ''' Built in LoadOpeningBalance, and MapToObject reads AccountID and TypeCode from it, so
    ''' InitializeForm must run before Save or Recap or MapToObject hits a null reference.
    ''' </summary>
    Private mobjOldVal As clsGXAccountBalance
    ''' <summary>
    ''' One instance, created with the form and overwritten by every MapToObject call, so Save and
    ''' Recap rebuild it from the text boxes each time.
    ''' </summary>
    Private mobjNewVal As New clsGXAccountBalance
    Private mbShowQty As Boolean
    Private mbShowBal As Boolean

#End Region

#Region " Properties "

    Public Property AcctNo() As Integer
        Get
            Return miAcctNo
        End Get
        Set(ByVal Value As Integer)
            miAcctNo = Value
        End Set
    End Property

    ''' <summary>
    ''' Must be set before InitializeForm, because LoadOpeningBalance dereferences it without a null
    ''' check.
    ''' </summary>
    Public Property Account() As clsGXAccounts
        Get
            Return mobjAccount
        End Get
        Set(ByVal value As clsGXAccounts)
            mobjAccount = value
        End Set
    End Property

    ''' <summary>
    ''' ShowQty and ShowBal decide which new-value inputs and old-value labels are enabled.
    ''' </summary>
    Public Property ShowQty() As Boolean
        Get
            Return mbShowQty
        End Get
        Set(ByVal Value As Boolean)
            mbShowQty = Value
        End Set
    End Property

    Public Property ShowBal() As Boolean
        Get
            Return mbShowBal
        End Get
        Set(ByVal Value As Boolean)
            mbShowBal = Value
        End Set
    End Property

    ''' <summary>
    ''' Balance and Quantity hold the old values, which are shown in the labels and used as starting
    ''' input.
    ''' </summary>
    Public Property Balance() As Decimal
        Get
            Return mdecBalance
        End Get
        Set(ByVal Value As Decimal)
            mdecBalance = Value
        End Set
    End Property

    Public Property Quantity() As Decimal
        Get
            Return mdecQuantity
        End Get
        Set(ByVal Value As Decimal)
            mdecQuantity = Value
        End Set
    End Property

#End Region

#Region " Private Methods"

    ''' <summary>
    ''' A blank text box maps to 0, so an empty quantity with "150.25" as the balance gives Quantity
    ''' 0 and Balance 150.25. Non-numeric text makes CDec throw instead.
    ''' </summary>
    Private Sub MapToObject()

        mobjNewVal.AccountNumber = mobjAccount.AccountNumber
        mobjNewVal.TypeCode = mobjOldVal.TypeCode
        mobjNewVal.AccountID = mobjOldVal.AccountID
        If ctxtNewQty.Text = "" Then
            mobjNewVal.Quantity = 0
        Else
            mobjNewVal.Quantity = CDec(ctxtNewQty.Text)
        End If
        If ctxtNewBal.Text = "" Then
            mobjNewVal.Balance = 0
        Else
            mobjNewVal.Balance = CDec(ctxtNewBal.Text)
        End If


    End Sub

    ''' <summary>
    ''' SetControls configures the offset search before LoadOpeningBalance assigns its default
    ''' value. The function returns True unconditionally.
    ''' </summary>
    Public Function InitializeForm() As Boolean Implements IAEForm.InitializeForm

        'Call base Setup
        AESetupBase(Me)

        SetCaptions()
        SetControls()

        LoadOpeningBalance()
        EnableForm()

        Return True

    End Function

    ''' <summary>
    ''' Applies the same flags as LoadOpeningBalance to the text boxes, and also to the old-value
    ''' labels.
    ''' </summary>
    Private Sub EnableForm()
        ctxtNewQty.Enabled = mbShowQty
        lblOldQty.Enabled = mbShowQty
        ctxtNewBal.Enabled = mbShowBal
        lblOldBal.Enabled = mbShowBal
    End Sub

    Private Sub SetControls()

        ' Mid-year businesses get a different offset account search type.
        If mgrGXBusinessInformation.IsStartingInMidYear Then
            bizOffsetAccountID.AESetup(mgrGXStatic.genmAccountSearchType.OpeningBalanceOffSetMidYear, False)
        Else
            bizOffsetAccountID.AESetup(mgrGXStatic.genmAccountSearchType.OpeningBalanceOffSet, False)
        End If


    End Sub

    Private Sub LoadOpeningBalance()
        lblAccount.Text = mobjAccount.AccountString
        lblOldQty.Text = Format(mdecQuantity.ToString, "Fixed")
        lblOldBal.Text = Format(mdecBalance.ToString, "Fixed")
        ctxtNewQty.agxNumberFmt(8, 2, 0D, 99999999.999D, "0")
        ctxtNewBal.agxNumberFmtCurrency(False, "0")
        ctxtNewQty.Value = mdecQuantity
        ctxtNewBal.Value = mdecBalance
        ' A fresh snapshot is taken on every load, so the old values always match the properties
        ' passed in.
        mobjOldVal = New clsGXAccountBalance
        mobjOldVal.AccountNumber = mobjAccount.AccountNumber
        mobjOldVal.Quantity = mdecQuantity
        mobjOldVal.Balance = mdecBalance
        mobjOldVal.AccountID = mobjAccount.AccountID
        mobjOldVal.TypeCode = mobjAccount.TypeCode
        ctxtNewQty.Enabled = ShowQty
        ctxtNewBal.Enabled = ShowBal

        SetDefaultOffSet()
    End Sub

    ''' <summary>
    ''' Retained earnings is the fallback offset whenever a selection is rejected.
    ''' </summary>
    Private Sub SetDefaultOffSet()
        bizOffsetAccountID.AEValue = mgrGXMandatoryAccountSettings.Settings.RetainedEarningsAccountID
    End Sub

    ''' <summary>
    ''' Returns False and leaves the form open if validation, processing or the insert fails.
    ''' blnIsMidYear is always passed as False here.
    ''' </summary>
    Private Function Save() As Boolean

        Dim blnIsMidYear As Boolean = False
        Dim dictOpBals As New Dictionary(Of String, clsGXAccountBalance)
        Dim objTransactionsProcess As mgrGXTransactionsProcess = New mgrGXTransactionsProcess

        MapToObject()

        'Error Checking
        If Not ValidNewOpBal() Then
            Return False
        End If

        ' Keyed by AccountID. The dictionary holds only this one account, so the key cannot
        ' collide.
        dictOpBals.Add(mobjNewVal.AccountID, mobjNewVal)

        If Not objTransactionsProcess.ProcessOpeningBalances(dictOpBals, bizOffsetAccountID.AEValue, blnIsMidYear, True) Then
            glbError.ShowError()
            Return False
        End If

        Dim objTransaction As clsGXTransactions = objTransactionsProcess.GetHeader
        ' The posted entry is dated at the start of the current fiscal year.
        objTransaction.TransactionDate = mgrGXFiscalYears.GetCurrentFiscalYear.FiscalYearBegin

        If Not mgrGXTransactions.InsertTransaction(objTransaction, objTransactionsProcess.GetDetails, False) Then
            glbError.ShowError()
            Return False
        Else
            ' Setting DialogResult to OK reports success to a caller that opened the form with
            ' ShowDialog.
            mblnDirty = False
            DialogResult = DialogResult.OK
            Return True
        End If
    End Function

    ''' <summary>
    ''' Validation is delegated to mgrGXTransactions, which reports its own error through glbError.
    ''' </summary>
    Private Function ValidNewOpBal() As Boolean

        If Not mgrGXTransactions.ValidateOpeningBalance(mobjNewVal) Then
            glbError.ShowError()
            Return False
        End If

        Return True


    End Function

    ''' <summary>
    ''' Runs the same mapping, validation and processing as Save but only shows the result. Nothing
    ''' is inserted and the form stays open.
    ''' </summary>
    Private Function Recap() As Boolean

        Dim blnIsMidYear As Boolean = False
        Dim dictOpBals As New Dictionary(Of String, clsGXAccountBalance)
        Dim objTransactionsProcess As mgrGXTransactionsProcess = New mgrGXTransactionsProcess


        MapToObject()

        'Error Checking
        If Not ValidNewOpBal() Then
            Return False
        End If

        dictOpBals.Add(mobjNewVal.AccountID, mobjNewVal)

        If Not objTransactionsProcess.ProcessOpeningBalances(dictOpBals, bizOffsetAccountID.AEValue, blnIsMidYear, True) Then
            glbError.ShowError()
            Return False
        End If

        ' Dated as Save dates the entry it inserts.
        objTransactionsProcess.GetHeader.TransactionDate = mgrGXFiscalYears.GetCurrentFiscalYear.FiscalYearBegin

        Dim objRecap As New frmTransactionRecap
        objRecap.ShowDialog(objTransactionsProcess.GetHeader, objTransactionsProcess.GetDetails)
        objRecap.Dispose()

        Return True


    End Function

#End Region

#Region " Event Handlers "

    ''' <summary>
    ''' The form closes only when Save returns True.
    ''' </summary>
    Private Sub btnSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSave.Click

        If Save() Then Me.Close()

    End Sub

    Private Sub btnRecap_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnRecap.Click

        Recap()

    End Sub

    ''' <summary>
    ''' Each caption is looked up in utlMsg by a numeric message ID.
    ''' </summary>
    Private Sub SetCaptions()

        Me.Text = utlMsg.GetString(-652836759, "", "", "")
        lblDescription.Text = utlMsg.GetString(1525965489, "", "", "")
        btnRecap.Text = utlMsg.GetString(104610256, "", "", "")
        lblOld.Text = utlMsg.GetString(950039366, "", "", "")
        lblNew.Text = utlMsg.GetString(-24543373, "", "", "")
        lblOffsetAccount.Text = utlMsg.GetString(-1466033509, "", "", "")
        btnCancel.Text = utlMsg.GetString(278458023, "", "", "")
        btnSave.Text = utlMsg.GetString(2005709978, "", "", "")
        lblBalance.Text = utlMsg.GetString(1780917241, "", "", "")
        lblQuantity.Text = utlMsg.GetString(532662600, "", "", "")


    End Sub

    Private Sub bizOffsetAccountID_AEItemSelected(sender As Object, e As EventArgs) Handles bizOffsetAccountID.AEItemSelected
        Dim blnCanDelete As Boolean
        Dim blnNeedsPrimaryDocCode As Boolean
        Dim blnIsMidYear As Boolean
        Dim blnNeedsSecondaryDocCode As Boolean

        Dim objAccount As clsGXAccounts = bizOffsetAccountID.AEGetAccount()

        mgrGXTransactions.CanEditOpeningBalance(objAccount, blnCanDelete, blnNeedsPrimaryDocCode, blnIsMidYear, blnNeedsSecondaryDocCode)

        ' And binds tighter than Or, so the account is rejected when it needs no action (cannot
        ' delete and needs neither doc code), or is mid-year, or has type "V". For example, a
        ' deletable account with blnIsMidYear True is still rejected.
        If Not blnCanDelete And Not blnNeedsPrimaryDocCode And Not blnNeedsSecondaryDocCode Or blnIsMidYear Or objAccount.TypeCode = "V" Then
            utlMsg.ShowInformation(-1378588766, "", "")
            SetDefaultOffSet()
            Return
        End If

        ' The offset cannot be the account being edited, so that choice is also reset to the
        ' default.
        If (objAccount.AccountID = mobjAccount.AccountID) Then
            utlMsg.ShowErrorMessage(750572292, "", "")
            SetDefaultOffSet()
        End If
    End Sub

#End Region


End Class

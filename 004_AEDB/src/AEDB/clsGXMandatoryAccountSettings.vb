' Holds one record of mandatory account settings: a row ID, the setting's own ID and eleven
' account IDs, each kept as a string that the property setters trim and turn from Nothing into
' String.Empty. Before insert or update, IsValidForInsertUpdateGen walks the eleven account IDs in
' declaration order. For each one it checks the length and that a value is present, looks the
' account up through the matching Get...Account function in prvGXAccounts, and then checks the
' account's type code and that it is postable. Delete validation only requires that
' prvGXMandatoryAccountSettings already holds the setting ID. A failed check records one error
' through glbError, tagged with a menmFields code where a field applies, and validation stops at
' that first failure.
Option Strict On
Option Explicit On
Option Infer Off

Namespace AEDB
Friend Class clsGXMandatoryAccountSettings

  ''' <summary>
  ''' Backing fields start as String.Empty, so an unset ID reads as empty rather than Nothing; the
  ''' validator and the Get...Account functions treat empty as "not set".
  ''' </summary>
  Protected mstrRowID As String = String.Empty
  Protected mstrMandatoryAccountSettingID As String = String.Empty
  Protected mstrRetainedEarningsAccountID As String = String.Empty
  Protected mstrCurrentEarningsAccountID As String = String.Empty
  Protected mstrCapitalGainsAccountID As String = String.Empty
  Protected mstrCapitalLossAccountID As String = String.Empty
  Protected mstrGSTReceivedAccountID As String = String.Empty
  Protected mstrGSTPaidAccountID As String = String.Empty
  Protected mstrPSTReceivedAccountID As String = String.Empty
  Protected mstrPSTPaidAccountID As String = String.Empty
  Protected mstrAccountsReceivableAccountID As String = String.Empty
  Protected mstrAccountsPayableAccountID As String = String.Empty
  Protected mstrDepreciationExpenseAccountID As String = String.Empty

  Public Property RowID As String
    Get
      Return mstrRowID
    End Get
    Set(value As String)
      ' Nothing becomes String.Empty and surrounding spaces are removed, so a 36-character ID
      ' padded to 38 characters is stored as 36 and passes the later length check; every setter in
      ' this class applies the same rule.
      mstrRowID = If(value Is Nothing, String.Empty, value.Trim)
    End Set
  End Property

  ''' <summary>
  ''' This ID is the record's key: GetListKey returns it and delete validation looks it up in
  ''' prvGXMandatoryAccountSettings.
  ''' </summary>
  Public Property MandatoryAccountSettingID As String
    Get
      Return mstrMandatoryAccountSettingID
    End Get
    Set(value As String)
      mstrMandatoryAccountSettingID = If(value Is Nothing, String.Empty, value.Trim)
    End Set
  End Property

  ''' <summary>
  ''' Each of the eleven account-ID properties from here on follows RowID's trimming rule and has a
  ''' matching Get...Account lookup and its own block in IsValidForInsertUpdateGen.
  ''' </summary>
  Public Property RetainedEarningsAccountID As String
    Get
      Return mstrRetainedEarningsAccountID
    End Get
    Set(value As String)
      mstrRetainedEarningsAccountID = If(value Is Nothing, String.Empty, value.Trim)
    End Set
  End Property

  Public Property CurrentEarningsAccountID As String
    Get
      Return mstrCurrentEarningsAccountID
    End Get
    Set(value As String)
      mstrCurrentEarningsAccountID = If(value Is Nothing, String.Empty, value.Trim)
    End Set
  End Property

  Public Property CapitalGainsAccountID As String
    Get
      Return mstrCapitalGainsAccountID
    End Get
    Set(value As String)
      mstrCapitalGainsAccountID = If(value Is Nothing, String.Empty, value.Trim)
    End Set
  End Property

  Public Property CapitalLossAccountID As String
    Get
      Return mstrCapitalLossAccountID
    End Get
    Set(value As String)
      mstrCapitalLossAccountID = If(value Is Nothing, String.Empty, value.Trim)
    End Set
  End Property

  Public Property GSTReceivedAccountID As String
    Get
      Return mstrGSTReceivedAccountID
    End Get
    Set(value As String)
      mstrGSTReceivedAccountID = If(value Is Nothing, String.Empty, value.Trim)
    End Set
  End Property

  Public Property GSTPaidAccountID As String
    Get
      Return mstrGSTPaidAccountID
    End Get
    Set(value As String)
      mstrGSTPaidAccountID = If(value Is Nothing, String.Empty, value.Trim)
    End Set
  End Property

  Public Property PSTReceivedAccountID As String
    Get
      Return mstrPSTReceivedAccountID
    End Get
    Set(value As String)
      mstrPSTReceivedAccountID = If(value Is Nothing, String.Empty, value.Trim)
    End Set
  End Property

  Public Property PSTPaidAccountID As String
    Get
      Return mstrPSTPaidAccountID
    End Get
    Set(value As String)
      mstrPSTPaidAccountID = If(value Is Nothing, String.Empty, value.Trim)
    End Set
  End Property

  Public Property AccountsReceivableAccountID As String
    Get
      Return mstrAccountsReceivableAccountID
    End Get
    Set(value As String)
      mstrAccountsReceivableAccountID = If(value Is Nothing, String.Empty, value.Trim)
    End Set
  End Property

  Public Property AccountsPayableAccountID As String
    Get
      Return mstrAccountsPayableAccountID
    End Get
    Set(value As String)
      mstrAccountsPayableAccountID = If(value Is Nothing, String.Empty, value.Trim)
    End Set
  End Property

  Public Property DepreciationExpenseAccountID As String
    Get
      Return mstrDepreciationExpenseAccountID
    End Get
    Set(value As String)
      mstrDepreciationExpenseAccountID = If(value Is Nothing, String.Empty, value.Trim)
    End Set
  End Property

  ''' <summary>
  ''' Numeric field codes passed to glbError.SetError to name the field that failed; they run
  ''' consecutively from RowID to DepreciationExpenseAccountID, in the same order as the properties.
  ''' </summary>
  Friend Enum menmFields As Integer
    RowID = 419
    MandatoryAccountSettingID = 420
    RetainedEarningsAccountID = 421
    CurrentEarningsAccountID = 422
    CapitalGainsAccountID = 423
    CapitalLossAccountID = 424
    GSTReceivedAccountID = 425
    GSTPaidAccountID = 426
    PSTReceivedAccountID = 427
    PSTPaidAccountID = 428
    AccountsReceivableAccountID = 429
    AccountsPayableAccountID = 430
    DepreciationExpenseAccountID = 431
  End Enum

  ''' <summary>
  ''' Returns True only when all eleven account IDs pass, and returns False at the first failure, so
  ''' at most one error is recorded per call. RowID and MandatoryAccountSettingID are only
  ''' length-checked and may be empty. Each account goes through five steps in order: length 0 or 36
  ''' (4754), non-empty (3033), account found (3018), TypeCode matches (4765) and postable (4764).
  ''' </summary>
  Public Function IsValidForInsertUpdateGen() As Boolean
  
    'RowID: The length must be 0 or 36 characters
    If Len(mstrRowID) <> 0 And Len(mstrRowID) <> 36 Then
      ' An empty ID passes this test, while a 10-character ID fails here with 4754 before the
      ' empty check is reached.
      glbError.SetError(4754, menmFields.RowID, "RowID", "", "")
      Return False
    End If
    
    'MandatoryAccountSettingID: The length must be 0 or 36 characters
    If Len(mstrMandatoryAccountSettingID) <> 0 And Len(mstrMandatoryAccountSettingID) <> 36 Then
      glbError.SetError(4754, menmFields.MandatoryAccountSettingID, "MandatoryAccountSettingID", "", "")
      Return False
    End If
    
    'RetainedEarningsAccountID: The length must be 0 or 36 characters
    If Len(mstrRetainedEarningsAccountID) <> 0 And Len(mstrRetainedEarningsAccountID) <> 36 Then
      glbError.SetError(4754, menmFields.RetainedEarningsAccountID, "RetainedEarningsAccountID", "", "")
      Return False
    End If
    
    ' The length test lets an empty ID through, so this separate check is what makes the field
    ' required: "" passes the length test and fails here with 3033. A field left at Nothing by the
    ' eleven-argument constructor also ends up here, because VB treats Nothing as equal to
    ' String.Empty and Len(Nothing) is 0.
    If mstrRetainedEarningsAccountID = String.Empty Then
      glbError.SetError(3033, menmFields.RetainedEarningsAccountID, "RetainedEarningsAccountID", "", "")
      Return False
    End If
    
    ' The ID is known to be non-empty at this point, so a Nothing result means
    ' prvGXAccounts.GetByKey returned no account for it.
    Dim objRetainedEarningsAccount As clsGXAccounts = GetRetainedEarningsAccount()
    If objRetainedEarningsAccount Is Nothing Then
      glbError.SetError(3018, menmFields.RetainedEarningsAccountID, "RetainedEarningsAccountID", "", "")
      Return False
    End If
    
    ' InStr searches for the account's TypeCode inside the literal "Q". A TypeCode of "Q" gives
    ' position 1 and passes, while "I" or a longer code such as "QX" gives 0 and fails with 4765.
    If InStr("Q", objRetainedEarningsAccount.TypeCode) = 0 Then
      glbError.SetError(4765, menmFields.RetainedEarningsAccountID, "RetainedEarningsAccountID", "", "")
      Return False
    End If
    
    ' Postability is checked last, only after the account exists and has the required type.
    If Not objRetainedEarningsAccount.IsPostable Then
      glbError.SetError(4764, menmFields.RetainedEarningsAccountID, "RetainedEarningsAccountID", "", "")
      Return False
    End If
   
    'CurrentEarningsAccountID: The length must be 0 or 36 characters
    If Len(mstrCurrentEarningsAccountID) <> 0 And Len(mstrCurrentEarningsAccountID) <> 36 Then
      glbError.SetError(4754, menmFields.CurrentEarningsAccountID, "CurrentEarningsAccountID", "", "")
      Return False
    End If
    
    ' Current earnings repeats the retained-earnings sequence step for step, including the
    ' required TypeCode "Q".
    If mstrCurrentEarningsAccountID = String.Empty Then
      glbError.SetError(3033, menmFields.CurrentEarningsAccountID, "CurrentEarningsAccountID", "", "")
      Return False
    End If
    
    Dim objCurrentEarningsAccount As clsGXAccounts = GetCurrentEarningsAccount()
    If objCurrentEarningsAccount Is Nothing Then
      glbError.SetError(3018, menmFields.CurrentEarningsAccountID, "CurrentEarningsAccountID", "", "")
      Return False
    End If
    
    If InStr("Q", objCurrentEarningsAccount.TypeCode) = 0 Then
      glbError.SetError(4765, menmFields.CurrentEarningsAccountID, "CurrentEarningsAccountID", "", "")
      Return False
    End If
    
    If Not objCurrentEarningsAccount.IsPostable Then
      glbError.SetError(4764, menmFields.CurrentEarningsAccountID, "CurrentEarningsAccountID", "", "")
      Return False
    End If
   
    'CapitalGainsAccountID: The length must be 0 or 36 characters
    If Len(mstrCapitalGainsAccountID) <> 0 And Len(mstrCapitalGainsAccountID) <> 36 Then
      glbError.SetError(4754, menmFields.CapitalGainsAccountID, "CapitalGainsAccountID", "", "")
      Return False
    End If
    
    If mstrCapitalGainsAccountID = String.Empty Then
      glbError.SetError(3033, menmFields.CapitalGainsAccountID, "CapitalGainsAccountID", "", "")
      Return False
    End If
    
    Dim objCapitalGainsAccount As clsGXAccounts = GetCapitalGainsAccount()
    If objCapitalGainsAccount Is Nothing Then
      glbError.SetError(3018, menmFields.CapitalGainsAccountID, "CapitalGainsAccountID", "", "")
      Return False
    End If
    
    ' Capital gains requires TypeCode "I"; from here on the blocks differ from the earnings blocks
    ' only in this letter and the field they name.
    If InStr("I", objCapitalGainsAccount.TypeCode) = 0 Then
      glbError.SetError(4765, menmFields.CapitalGainsAccountID, "CapitalGainsAccountID", "", "")
      Return False
    End If
    
    If Not objCapitalGainsAccount.IsPostable Then
      glbError.SetError(4764, menmFields.CapitalGainsAccountID, "CapitalGainsAccountID", "", "")
      Return False
    End If
   
    'CapitalLossAccountID: The length must be 0 or 36 characters
    If Len(mstrCapitalLossAccountID) <> 0 And Len(mstrCapitalLossAccountID) <> 36 Then
      glbError.SetError(4754, menmFields.CapitalLossAccountID, "CapitalLossAccountID", "", "")
      Return False
    End If
    
    If mstrCapitalLossAccountID = String.Empty Then
      glbError.SetError(3033, menmFields.CapitalLossAccountID, "CapitalLossAccountID", "", "")
      Return False
    End If
    
    Dim objCapitalLossAccount As clsGXAccounts = GetCapitalLossAccount()
    If objCapitalLossAccount Is Nothing Then
      glbError.SetError(3018, menmFields.CapitalLossAccountID, "CapitalLossAccountID", "", "")
      Return False
    End If
    
    ' Capital loss requires "E", the same letter the depreciation expense block requires at the
    ' end.
    If InStr("E", objCapitalLossAccount.TypeCode) = 0 Then
      glbError.SetError(4765, menmFields.CapitalLossAccountID, "CapitalLossAccountID", "", "")
      Return False
    End If
    
    If Not objCapitalLossAccount.IsPostable Then
      glbError.SetError(4764, menmFields.CapitalLossAccountID, "CapitalLossAccountID", "", "")
      Return False
    End If
   
    'GSTReceivedAccountID: The length must be 0 or 36 characters
    If Len(mstrGSTReceivedAccountID) <> 0 And Len(mstrGSTReceivedAccountID) <> 36 Then
      glbError.SetError(4754, menmFields.GSTReceivedAccountID, "GSTReceivedAccountID", "", "")
      Return False
    End If
    
    If mstrGSTReceivedAccountID = String.Empty Then
      glbError.SetError(3033, menmFields.GSTReceivedAccountID, "GSTReceivedAccountID", "", "")
      Return False
    End If
    
    Dim objGSTReceivedAccount As clsGXAccounts = GetGSTReceivedAccount()
    If objGSTReceivedAccount Is Nothing Then
      glbError.SetError(3018, menmFields.GSTReceivedAccountID, "GSTReceivedAccountID", "", "")
      Return False
    End If
    
    ' GST received requires "L", while GST paid in the next block requires "A"; the PST pair
    ' repeats this same split.
    If InStr("L", objGSTReceivedAccount.TypeCode) = 0 Then
      glbError.SetError(4765, menmFields.GSTReceivedAccountID, "GSTReceivedAccountID", "", "")
      Return False
    End If
    
    If Not objGSTReceivedAccount.IsPostable Then
      glbError.SetError(4764, menmFields.GSTReceivedAccountID, "GSTReceivedAccountID", "", "")
      Return False
    End If
   
    'GSTPaidAccountID: The length must be 0 or 36 characters
    If Len(mstrGSTPaidAccountID) <> 0 And Len(mstrGSTPaidAccountID) <> 36 Then
      glbError.SetError(4754, menmFields.GSTPaidAccountID, "GSTPaidAccountID", "", "")
      Return False
    End If
    
    If mstrGSTPaidAccountID = String.Empty Then
      glbError.SetError(3033, menmFields.GSTPaidAccountID, "GSTPaidAccountID", "", "")
      Return False
    End If
    
    Dim objGSTPaidAccount As clsGXAccounts = GetGSTPaidAccount()
    If objGSTPaidAccount Is Nothing Then
      glbError.SetError(3018, menmFields.GSTPaidAccountID, "GSTPaidAccountID", "", "")
      Return False
    End If
    
    ' GST paid must have TypeCode "A".
    If InStr("A", objGSTPaidAccount.TypeCode) = 0 Then
      glbError.SetError(4765, menmFields.GSTPaidAccountID, "GSTPaidAccountID", "", "")
      Return False
    End If
    
    If Not objGSTPaidAccount.IsPostable Then
      glbError.SetError(4764, menmFields.GSTPaidAccountID, "GSTPaidAccountID", "", "")
      Return False
    End If
   
    'PSTReceivedAccountID: The length must be 0 or 36 characters
    If Len(mstrPSTReceivedAccountID) <> 0 And Len(mstrPSTReceivedAccountID) <> 36 Then
      glbError.SetError(4754, menmFields.PSTReceivedAccountID, "PSTReceivedAccountID", "", "")
      Return False
    End If
    
    If mstrPSTReceivedAccountID = String.Empty Then
      glbError.SetError(3033, menmFields.PSTReceivedAccountID, "PSTReceivedAccountID", "", "")
      Return False
    End If
    
    Dim objPSTReceivedAccount As clsGXAccounts = GetPSTReceivedAccount()
    If objPSTReceivedAccount Is Nothing Then
      glbError.SetError(3018, menmFields.PSTReceivedAccountID, "PSTReceivedAccountID", "", "")
      Return False
    End If
    
    ' PST received requires "L", matching GST received.
    If InStr("L", objPSTReceivedAccount.TypeCode) = 0 Then
      glbError.SetError(4765, menmFields.PSTReceivedAccountID, "PSTReceivedAccountID", "", "")
      Return False
    End If
    
    If Not objPSTReceivedAccount.IsPostable Then
      glbError.SetError(4764, menmFields.PSTReceivedAccountID, "PSTReceivedAccountID", "", "")
      Return False
    End If
   
    'PSTPaidAccountID: The length must be 0 or 36 characters
    If Len(mstrPSTPaidAccountID) <> 0 And Len(mstrPSTPaidAccountID) <> 36 Then
      glbError.SetError(4754, menmFields.PSTPaidAccountID, "PSTPaidAccountID", "", "")
      Return False
    End If
    
    If mstrPSTPaidAccountID = String.Empty Then
      glbError.SetError(3033, menmFields.PSTPaidAccountID, "PSTPaidAccountID", "", "")
      Return False
    End If
    
    Dim objPSTPaidAccount As clsGXAccounts = GetPSTPaidAccount()
    If objPSTPaidAccount Is Nothing Then
      glbError.SetError(3018, menmFields.PSTPaidAccountID, "PSTPaidAccountID", "", "")
      Return False
    End If
    
    ' PST paid requires "A", matching GST paid.
    If InStr("A", objPSTPaidAccount.TypeCode) = 0 Then
      glbError.SetError(4765, menmFields.PSTPaidAccountID, "PSTPaidAccountID", "", "")
      Return False
    End If
    
    If Not objPSTPaidAccount.IsPostable Then
      glbError.SetError(4764, menmFields.PSTPaidAccountID, "PSTPaidAccountID", "", "")
      Return False
    End If
   
    'AccountsReceivableAccountID: The length must be 0 or 36 characters
    If Len(mstrAccountsReceivableAccountID) <> 0 And Len(mstrAccountsReceivableAccountID) <> 36 Then
      glbError.SetError(4754, menmFields.AccountsReceivableAccountID, "AccountsReceivableAccountID", "", "")
      Return False
    End If
    
    If mstrAccountsReceivableAccountID = String.Empty Then
      glbError.SetError(3033, menmFields.AccountsReceivableAccountID, "AccountsReceivableAccountID", "", "")
      Return False
    End If
    
    Dim objAccountsReceivableAccount As clsGXAccounts = GetAccountsReceivableAccount()
    If objAccountsReceivableAccount Is Nothing Then
      glbError.SetError(3018, menmFields.AccountsReceivableAccountID, "AccountsReceivableAccountID", "", "")
      Return False
    End If
    
    ' Accounts receivable requires "A", the same code as the two paid-tax accounts.
    If InStr("A", objAccountsReceivableAccount.TypeCode) = 0 Then
      glbError.SetError(4765, menmFields.AccountsReceivableAccountID, "AccountsReceivableAccountID", "", "")
      Return False
    End If
    
    If Not objAccountsReceivableAccount.IsPostable Then
      glbError.SetError(4764, menmFields.AccountsReceivableAccountID, "AccountsReceivableAccountID", "", "")
      Return False
    End If
   
    'AccountsPayableAccountID: The length must be 0 or 36 characters
    If Len(mstrAccountsPayableAccountID) <> 0 And Len(mstrAccountsPayableAccountID) <> 36 Then
      glbError.SetError(4754, menmFields.AccountsPayableAccountID, "AccountsPayableAccountID", "", "")
      Return False
    End If
    
    If mstrAccountsPayableAccountID = String.Empty Then
      glbError.SetError(3033, menmFields.AccountsPayableAccountID, "AccountsPayableAccountID", "", "")
      Return False
    End If
    
    Dim objAccountsPayableAccount As clsGXAccounts = GetAccountsPayableAccount()
    If objAccountsPayableAccount Is Nothing Then
      glbError.SetError(3018, menmFields.AccountsPayableAccountID, "AccountsPayableAccountID", "", "")
      Return False
    End If
    
    ' Accounts payable requires "L", the same code as the two received-tax accounts.
    If InStr("L", objAccountsPayableAccount.TypeCode) = 0 Then
      glbError.SetError(4765, menmFields.AccountsPayableAccountID, "AccountsPayableAccountID", "", "")
      Return False
    End If
    
    If Not objAccountsPayableAccount.IsPostable Then
      glbError.SetError(4764, menmFields.AccountsPayableAccountID, "AccountsPayableAccountID", "", "")
      Return False
    End If
   
    'DepreciationExpenseAccountID: The length must be 0 or 36 characters
    If Len(mstrDepreciationExpenseAccountID) <> 0 And Len(mstrDepreciationExpenseAccountID) <> 36 Then
      glbError.SetError(4754, menmFields.DepreciationExpenseAccountID, "DepreciationExpenseAccountID", "", "")
      Return False
    End If
    
    If mstrDepreciationExpenseAccountID = String.Empty Then
      glbError.SetError(3033, menmFields.DepreciationExpenseAccountID, "DepreciationExpenseAccountID", "", "")
      Return False
    End If
    
    Dim objDepreciationExpenseAccount As clsGXAccounts = GetDepreciationExpenseAccount()
    If objDepreciationExpenseAccount Is Nothing Then
      glbError.SetError(3018, menmFields.DepreciationExpenseAccountID, "DepreciationExpenseAccountID", "", "")
      Return False
    End If
    
    ' Depreciation expense is the last block and requires "E", the same as capital loss.
    If InStr("E", objDepreciationExpenseAccount.TypeCode) = 0 Then
      glbError.SetError(4765, menmFields.DepreciationExpenseAccountID, "DepreciationExpenseAccountID", "", "")
      Return False
    End If
    
    If Not objDepreciationExpenseAccount.IsPostable Then
      glbError.SetError(4764, menmFields.DepreciationExpenseAccountID, "DepreciationExpenseAccountID", "", "")
      Return False
    End If
   
    ' Reached only when all eleven account blocks have passed; no error is recorded on this path.
    Return True
    
  End Function
 

  ''' <summary>
  ''' Checks only existence: the record must already be present in prvGXMandatoryAccountSettings
  ''' under its MandatoryAccountSettingID. Otherwise error 3017 is set through the four-argument
  ''' SetError, which passes no menmFields code.
  ''' </summary>
  Protected Function IsValidForDeleteGen() As Boolean
  
    'Prevent delete of missing record
    If Not prvGXMandatoryAccountSettings.Exists(mstrMandatoryAccountSettingID) Then
      glbError.SetError(3017, "", "", "")
      Return False
    End If
    
    Return True
    
  End Function

  ''' <summary>
  ''' Returns Nothing without a lookup when the ID is empty, and otherwise the result of
  ''' prvGXAccounts.GetByKey for the stored ID. The validator tests for an empty ID before calling
  ''' this, so in that caller a Nothing result comes from GetByKey.
  ''' </summary>
  Public Function GetRetainedEarningsAccount() As clsGXAccounts
    If mstrRetainedEarningsAccountID = String.Empty Then
      Return Nothing
    End If
     
    Return prvGXAccounts.GetByKey(mstrRetainedEarningsAccountID)
    
  End Function
 
  ''' <summary>
  ''' This and the remaining Get...Account functions repeat the retained-earnings pattern, each for
  ''' its own field.
  ''' </summary>
  Public Function GetCurrentEarningsAccount() As clsGXAccounts
    If mstrCurrentEarningsAccountID = String.Empty Then
      Return Nothing
    End If
     
    Return prvGXAccounts.GetByKey(mstrCurrentEarningsAccountID)
    
  End Function
 
  Public Function GetCapitalGainsAccount() As clsGXAccounts
    If mstrCapitalGainsAccountID = String.Empty Then
      Return Nothing
    End If
     
    Return prvGXAccounts.GetByKey(mstrCapitalGainsAccountID)
    
  End Function
 
  Public Function GetCapitalLossAccount() As clsGXAccounts
    If mstrCapitalLossAccountID = String.Empty Then
      Return Nothing
    End If
     
    Return prvGXAccounts.GetByKey(mstrCapitalLossAccountID)
    
  End Function
 
  Public Function GetGSTReceivedAccount() As clsGXAccounts
    If mstrGSTReceivedAccountID = String.Empty Then
      Return Nothing
    End If
     
    Return prvGXAccounts.GetByKey(mstrGSTReceivedAccountID)
    
  End Function
 
  Public Function GetGSTPaidAccount() As clsGXAccounts
    If mstrGSTPaidAccountID = String.Empty Then
      Return Nothing
    End If
     
    Return prvGXAccounts.GetByKey(mstrGSTPaidAccountID)
    
  End Function
 
  Public Function GetPSTReceivedAccount() As clsGXAccounts
    If mstrPSTReceivedAccountID = String.Empty Then
      Return Nothing
    End If
     
    Return prvGXAccounts.GetByKey(mstrPSTReceivedAccountID)
    
  End Function
 
  Public Function GetPSTPaidAccount() As clsGXAccounts
    If mstrPSTPaidAccountID = String.Empty Then
      Return Nothing
    End If
     
    Return prvGXAccounts.GetByKey(mstrPSTPaidAccountID)
    
  End Function
 
  Public Function GetAccountsReceivableAccount() As clsGXAccounts
    If mstrAccountsReceivableAccountID = String.Empty Then
      Return Nothing
    End If
     
    Return prvGXAccounts.GetByKey(mstrAccountsReceivableAccountID)
    
  End Function
 
  Public Function GetAccountsPayableAccount() As clsGXAccounts
    If mstrAccountsPayableAccountID = String.Empty Then
      Return Nothing
    End If
     
    Return prvGXAccounts.GetByKey(mstrAccountsPayableAccountID)
    
  End Function
 
  Public Function GetDepreciationExpenseAccount() As clsGXAccounts
    If mstrDepreciationExpenseAccountID = String.Empty Then
      Return Nothing
    End If
     
    Return prvGXAccounts.GetByKey(mstrDepreciationExpenseAccountID)
    
  End Function
 
  ''' <summary>
  ''' The eleven-argument constructor leaves this ID empty, so it has to be assigned through
  ''' MandatoryAccountSettingID before this key identifies a record.
  ''' </summary>
  Public Function GetListKey() As String
    Return mstrMandatoryAccountSettingID
  End Function

  ''' <summary>
  ''' MemberwiseClone makes a shallow copy. Every field is a String, and strings are immutable, so
  ''' setting a property on the copy leaves the original unchanged.
  ''' </summary>
  Public Function Clone() As clsGXMandatoryAccountSettings
     
    Dim cloneGXMandatoryAccountSettings As clsGXMandatoryAccountSettings = DirectCast(MemberwiseClone(), clsGXMandatoryAccountSettings)
    
    Return cloneGXMandatoryAccountSettings
  
  End Function

  ''' <summary>
  ''' Assigns the eleven account IDs straight to the fields, bypassing the setters' trimming and
  ''' Nothing-to-empty mapping, so a padded ID keeps its spaces and is measured with them by the
  ''' 36-character check. RowID and MandatoryAccountSettingID stay String.Empty.
  ''' </summary>
  Public Sub New(strRetainedEarningsAccountID As String, strCurrentEarningsAccountID As String, strCapitalGainsAccountID As String, strCapitalLossAccountID As String, strGSTReceivedAccountID As String, strGSTPaidAccountID As String, strPSTReceivedAccountID As String, strPSTPaidAccountID As String, strAccountsReceivableAccountID As String, strAccountsPayableAccountID As String, strDepreciationExpenseAccountID As String)

    MyBase.New

    mstrRetainedEarningsAccountID = strRetainedEarningsAccountID
    mstrCurrentEarningsAccountID = strCurrentEarningsAccountID
    mstrCapitalGainsAccountID = strCapitalGainsAccountID
    mstrCapitalLossAccountID = strCapitalLossAccountID
    mstrGSTReceivedAccountID = strGSTReceivedAccountID
    mstrGSTPaidAccountID = strGSTPaidAccountID
    mstrPSTReceivedAccountID = strPSTReceivedAccountID
    mstrPSTPaidAccountID = strPSTPaidAccountID
    mstrAccountsReceivableAccountID = strAccountsReceivableAccountID
    mstrAccountsPayableAccountID = strAccountsPayableAccountID
    mstrDepreciationExpenseAccountID = strDepreciationExpenseAccountID

  End Sub

  ''' <summary>
  ''' Leaves every field at its String.Empty default. A record built this way passes the RowID and
  ''' setting-ID checks but fails insert validation at the retained-earnings block with 3033 until
  ''' the account IDs are set.
  ''' </summary>
  Public Sub New()
  
    MyBase.New
  
  End Sub

   
  ''' <summary>
  ''' Adds nothing to IsValidForInsertUpdateGen, so its result and any recorded error are exactly
  ''' that method's.
  ''' </summary>
  Public Function IsValidForInsert() As Boolean
    
    If Not IsValidForInsertUpdateGen() Then
      Return False
    End If
    
    Return True
    
  End Function
  
  ''' <summary>
  ''' Update uses the insert rules unchanged, so an update is not checked against
  ''' prvGXMandatoryAccountSettings the way a delete is.
  ''' </summary>
  Public Function IsValidForUpdate() As Boolean
    
    Return IsValidForInsert()
    
  End Function
  
  ''' <summary>
  ''' Delete validation is only the existence check in IsValidForDeleteGen; the account IDs are not
  ''' examined.
  ''' </summary>
  Public Function IsValidForDelete() As Boolean
    
    If Not IsValidForDeleteGen() Then
      Return False
    End If
    
    Return True
    
  End Function
  
End Class
End Namespace

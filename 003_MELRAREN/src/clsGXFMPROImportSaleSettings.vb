''' <summary>
''' Holds one set of import sale settings, keyed by an FMPRO database ID and crop ID pair. It stores
''' string IDs for a transaction type, a main account, a contact, six sale deduction accounts, two
''' sale rebate accounts and an inventory adjustment account. Every property setter turns Nothing
''' into an empty string and trims other input, while the constructors and subclasses write the
''' Protected fields directly. IsValidForInsertUpdateGen checks the fields in a fixed order, using
''' the Get methods to look up each referenced account or contact. It stops at the first failure,
''' after recording one error through glbError.SetError with a menmFields value that names the
''' field. Delete validation and GetListKey both rely on the database ID and crop ID pair.
''' </summary>
Friend Class clsGXFMPROImportSaleSettings

#Region "Variables"

   ''' <summary>
   ''' Every field except mstrTransactionType starts as String.Empty, so a fresh object reads empty
   ''' rather than Nothing through its getters.
   ''' </summary>
   Protected mstrRowID As String = String.Empty
   Protected mstrFMPRODatabaseID As String = String.Empty
   Protected mstrFMPROCropID As String = String.Empty
   ''' <summary>
   ''' Has no initializer, so it stays Nothing until the setter or the parameterised constructor
   ''' assigns it; until then the TransactionType getter returns Nothing, not an empty string.
   ''' </summary>
   Protected mstrTransactionType As String
   Protected mstrAccountID As String = String.Empty
   Protected mstrContactID As String = String.Empty
   ''' <summary>
   ''' The six deduction fields and the two rebate fields after them are validated one after another
   ''' in numeric order, each by the same length, lookup, type and postable checks.
   ''' </summary>
   Protected mstrSaleDeduction1AccountID As String = String.Empty
   Protected mstrSaleDeduction2AccountID As String = String.Empty
   Protected mstrSaleDeduction3AccountID As String = String.Empty
   Protected mstrSaleDeduction4AccountID As String = String.Empty
   Protected mstrSaleDeduction5AccountID As String = String.Empty
   Protected mstrSaleDeduction6AccountID As String = String.Empty
   Protected mstrSaleRebate1AccountID As String = String.Empty
   Protected mstrSaleRebate2AccountID As String = String.Empty
   Protected mstrInventoryAdjustmentAccountID As String = String.Empty

#End Region 'Variables

#Region "Properties"

   ''' <summary>
   ''' Every setter in this region follows one rule: Nothing is stored as String.Empty and any other
   ''' value is trimmed, so "  X  " is stored as "X" and the 36-character length check in validation
   ''' runs on the trimmed text.
   ''' </summary>
   Public Property RowID() As String
      Get
         Return mstrRowID
      End Get
      Set(strRowID As String)
         If strRowID Is Nothing Then
            mstrRowID = String.Empty
            ' Exit Property skips the Trim call, which would throw on a Nothing value because it
            ' is an instance call.
            Exit Property
         End If
         mstrRowID = strRowID.Trim
      End Set
   End Property

   Public Property FMPRODatabaseID() As String
      Get
         Return mstrFMPRODatabaseID
      End Get
      Set(strFMPRODatabaseID As String)
         If strFMPRODatabaseID Is Nothing Then
            mstrFMPRODatabaseID = String.Empty
            Exit Property
         End If
         mstrFMPRODatabaseID = strFMPRODatabaseID.Trim
      End Set
   End Property

   Public Property FMPROCropID() As String
      Get
         Return mstrFMPROCropID
      End Get
      Set(strFMPROCropID As String)
         If strFMPROCropID Is Nothing Then
            mstrFMPROCropID = String.Empty
            Exit Property
         End If
         mstrFMPROCropID = strFMPROCropID.Trim
      End Set
   End Property

   Public Property TransactionType() As String
      Get
         ' Assigning to the property name returns the field just as Return would; the setter below
         ' uses If/Else instead of Exit Property with the same effect as the other setters.
         TransactionType = mstrTransactionType
      End Get
      Set(value As String)
         If value Is Nothing Then
            mstrTransactionType = String.Empty
         Else
            mstrTransactionType = value.Trim
         End If
      End Set
   End Property

   Public Property AccountID() As String
      Get
         Return mstrAccountID
      End Get
      Set(strAccountID As String)
         If strAccountID Is Nothing Then
            mstrAccountID = String.Empty
            Exit Property
         End If
         mstrAccountID = strAccountID.Trim
      End Set
   End Property

   Public Property ContactID() As String
      Get
         Return mstrContactID
      End Get
      Set(strContactID As String)
         If strContactID Is Nothing Then
            mstrContactID = String.Empty
            Exit Property
         End If
         mstrContactID = strContactID.Trim
      End Set
   End Property

   Public Property SaleDeduction1AccountID() As String
      Get
         Return mstrSaleDeduction1AccountID
      End Get
      Set(strSaleDeduction1AccountID As String)
         If strSaleDeduction1AccountID Is Nothing Then
            mstrSaleDeduction1AccountID = String.Empty
            Exit Property
         End If
         mstrSaleDeduction1AccountID = strSaleDeduction1AccountID.Trim
      End Set
   End Property

   Public Property SaleDeduction2AccountID() As String
      Get
         Return mstrSaleDeduction2AccountID
      End Get
      Set(strSaleDeduction2AccountID As String)
         If strSaleDeduction2AccountID Is Nothing Then
            mstrSaleDeduction2AccountID = String.Empty
            Exit Property
         End If
         mstrSaleDeduction2AccountID = strSaleDeduction2AccountID.Trim
      End Set
   End Property

   Public Property SaleDeduction3AccountID() As String
      Get
         Return mstrSaleDeduction3AccountID
      End Get
      Set(strSaleDeduction3AccountID As String)
         If strSaleDeduction3AccountID Is Nothing Then
            mstrSaleDeduction3AccountID = String.Empty
            Exit Property
         End If
         mstrSaleDeduction3AccountID = strSaleDeduction3AccountID.Trim
      End Set
   End Property

   Public Property SaleDeduction4AccountID() As String
      Get
         Return mstrSaleDeduction4AccountID
      End Get
      Set(strSaleDeduction4AccountID As String)
         If strSaleDeduction4AccountID Is Nothing Then
            mstrSaleDeduction4AccountID = String.Empty
            Exit Property
         End If
         mstrSaleDeduction4AccountID = strSaleDeduction4AccountID.Trim
      End Set
   End Property

   Public Property SaleDeduction5AccountID() As String
      Get
         Return mstrSaleDeduction5AccountID
      End Get
      Set(strSaleDeduction5AccountID As String)
         If strSaleDeduction5AccountID Is Nothing Then
            mstrSaleDeduction5AccountID = String.Empty
            Exit Property
         End If
         mstrSaleDeduction5AccountID = strSaleDeduction5AccountID.Trim
      End Set
   End Property

   Public Property SaleDeduction6AccountID() As String
      Get
         Return mstrSaleDeduction6AccountID
      End Get
      Set(strSaleDeduction6AccountID As String)
         If strSaleDeduction6AccountID Is Nothing Then
            mstrSaleDeduction6AccountID = String.Empty
            Exit Property
         End If
         mstrSaleDeduction6AccountID = strSaleDeduction6AccountID.Trim
      End Set
   End Property

   Public Property SaleRebate1AccountID() As String
      Get
         Return mstrSaleRebate1AccountID
      End Get
      Set(strSaleRebate1AccountID As String)
         If strSaleRebate1AccountID Is Nothing Then
            mstrSaleRebate1AccountID = String.Empty
            Exit Property
         End If
         mstrSaleRebate1AccountID = strSaleRebate1AccountID.Trim
      End Set
   End Property

   Public Property SaleRebate2AccountID() As String
      Get
         Return mstrSaleRebate2AccountID
      End Get
      Set(strSaleRebate2AccountID As String)
         If strSaleRebate2AccountID Is Nothing Then
            mstrSaleRebate2AccountID = String.Empty
            Exit Property
         End If
         mstrSaleRebate2AccountID = strSaleRebate2AccountID.Trim
      End Set
   End Property

   Public Property InventoryAdjustmentAccountID() As String
      Get
         Return mstrInventoryAdjustmentAccountID
      End Get
      Set(strInventoryAdjustmentAccountID As String)
         If strInventoryAdjustmentAccountID Is Nothing Then
            mstrInventoryAdjustmentAccountID = String.Empty
            Exit Property
         End If
         mstrInventoryAdjustmentAccountID = strInventoryAdjustmentAccountID.Trim
      End Set
   End Property

#End Region 'Properties

#Region "Valid"

   ''' <summary>
   ''' Insert and update validation run the same shared checks, so any change to
   ''' IsValidForInsertUpdateGen affects both; on failure the error has already been recorded there
   ''' and callers only see False.
   ''' </summary>
   Public Function IsValidForInsert() As Boolean

      If Not IsValidForInsertUpdateGen() Then Return False

      Return True

   End Function

   ''' <summary>
   ''' Returns the shared result unchanged, exactly as IsValidForInsert does.
   ''' </summary>
   Public Function IsValidForUpdate() As Boolean

      If Not IsValidForInsertUpdateGen() Then Return False

      Return True

   End Function

   ''' <summary>
   ''' Checks fields in declaration order and returns False at the first failure, so only one error
   ''' is recorded per call and later fields go unchecked; it is Public, so callers can also run it
   ''' without the insert or update wrappers.
   ''' </summary>
   Public Function IsValidForInsertUpdateGen() As Boolean

      ' An ID may be empty or exactly 36 characters long, so a 35-character value fails here; And
      ' evaluates both Len calls, and Len of Nothing is 0 in Visual Basic, so a Nothing field
      ' passes as empty. Every length failure uses this same error code.
      If Len(mstrRowID) <> 0 And Len(mstrRowID) <> 36 Then
         Call glbError.SetError(-1175107497, CInt(menmFields.RowID), "RowID", "", "")
         Return False
      End If

      If Len(mstrFMPRODatabaseID) <> 0 And Len(mstrFMPRODatabaseID) <> 36 Then
         Call glbError.SetError(-1175107497, CInt(menmFields.FMPRODatabaseID), "FMPRODatabaseID", "", "")
         Return False
      End If

      If Len(mstrFMPROCropID) <> 0 And Len(mstrFMPROCropID) <> 36 Then
         Call glbError.SetError(-1175107497, CInt(menmFields.FMPROCropID), "FMPROCropID", "", "")
         Return False
      End If

      ' TransactionType has no empty-allowed branch: its value goes straight to StExists with
      ' genmSStatic.DocumentTypeFMPRO, and a False result records its own error code rather than
      ' the length code.
      If Not StExists(genmSStatic.DocumentTypeFMPRO, mstrTransactionType) Then
         Call glbError.SetError(-1443298289, CInt(menmFields.TransactionType), "TransactionType", "", "")
         Return False
      End If

      ' The length check runs before the required check, so a 10-character AccountID fails on
      ' length, while an empty one passes this step only to fail on the next.
      If Len(mstrAccountID) <> 0 And Len(mstrAccountID) <> 36 Then
         Call glbError.SetError(-1175107497, CInt(menmFields.AccountID), "AccountID", "", "")
         Return False
      End If

      ' AccountID is the only ID here that must be non-empty; because Visual Basic string
      ' comparison treats Nothing as equal to String.Empty, a Nothing left by the constructor also
      ' fails here.
      If mstrAccountID = String.Empty Then
         Call glbError.SetError(1067296858, CInt(menmFields.AccountID), "AccountID", "", "")
         Return False
      End If
      ' The ID is known to be non-empty at this point, so a Nothing result comes from
      ' prvGXAccounts.GetByKey; it is reported with code 888933933, which every failed lookup
      ' below also uses.
      Dim objGXAccount As clsGXAccounts = GetAccount()
      If objGXAccount Is Nothing Then
         Call glbError.SetError(888933933, CInt(menmFields.AccountID), "AccountID", "", "")
         Return False
      End If
      ' InStr searches for TypeCode inside the literal "I", not the other way round: a TypeCode of
      ' "I" gives 1 and passes, "IX" or "E" gives 0 and fails, and an empty TypeCode gives 1
      ' because InStr returns the start position for an empty search string.
      If InStr("I", objGXAccount.TypeCode) = 0 Then
         Call glbError.SetError(1296435713, CInt(menmFields.AccountID), "AccountID", "", "")
         Return False
      End If
      ' A matching type alone is not enough; the account must also report IsPostable as True.
      If objGXAccount.IsPostable = False Then
         Call glbError.SetError(7373719, CInt(menmFields.AccountID), "AccountID", "", "")
         Return False
      End If

      ' ContactID is optional, so an empty value passes both this length check and the lookup
      ' block below.
      If Len(mstrContactID) <> 0 And Len(mstrContactID) <> 36 Then
         Call glbError.SetError(-1175107497, CInt(menmFields.ContactID), "ContactID", "", "")
         Return False
      End If

      If mstrContactID <> String.Empty Then
         ' Only a non-empty ContactID reaches this lookup, so a Nothing here comes from
         ' prvGXContacts.GetByKey rather than from the empty guard in GetContact.
         If GetContact() Is Nothing Then
            Call glbError.SetError(888933933, CInt(menmFields.ContactID), "ContactID", "", "")
            Return False
         End If
      End If

      ' Length is checked before the lookup block, so a malformed ID is reported with the length
      ' code and never reaches GetByKey.
      If Len(mstrSaleDeduction1AccountID) <> 0 And Len(mstrSaleDeduction1AccountID) <> 36 Then
         Call glbError.SetError(-1175107497, CInt(menmFields.SaleDeduction1AccountID), "SaleDeduction1AccountID", "", "")
         Return False
      End If
      ' Each optional account reuses objGXAccount, and its lookup runs only when the ID is
      ' non-empty; deduction accounts must have TypeCode "E" under the same reversed InStr test
      ' that AccountID uses with "I".
      If mstrSaleDeduction1AccountID <> String.Empty Then
         objGXAccount = GetSaleDeduction1Account()
         If objGXAccount Is Nothing Then
            Call glbError.SetError(888933933, CInt(menmFields.SaleDeduction1AccountID), "SaleDeduction1AccountID", "", "")
            Return False
         End If
         If InStr("E", objGXAccount.TypeCode) = 0 Then
            Call glbError.SetError(1296435713, CInt(menmFields.SaleDeduction1AccountID), "SaleDeduction1AccountID", "", "")
            Return False
         End If
         If objGXAccount.IsPostable = False Then
            Call glbError.SetError(7373719, CInt(menmFields.SaleDeduction1AccountID), "SaleDeduction1AccountID", "", "")
            Return False
         End If
      End If

      If Len(mstrSaleDeduction2AccountID) <> 0 And Len(mstrSaleDeduction2AccountID) <> 36 Then
         Call glbError.SetError(-1175107497, CInt(menmFields.SaleDeduction2AccountID), "SaleDeduction2AccountID", "", "")
         Return False
      End If
      If mstrSaleDeduction2AccountID <> String.Empty Then
         objGXAccount = GetSaleDeduction2Account()
         If objGXAccount Is Nothing Then
            Call glbError.SetError(888933933, CInt(menmFields.SaleDeduction2AccountID), "SaleDeduction2AccountID", "", "")
            Return False
         End If
         If InStr("E", objGXAccount.TypeCode) = 0 Then
            Call glbError.SetError(1296435713, CInt(menmFields.SaleDeduction2AccountID), "SaleDeduction2AccountID", "", "")
            Return False
         End If
         If objGXAccount.IsPostable = False Then
            Call glbError.SetError(7373719, CInt(menmFields.SaleDeduction2AccountID), "SaleDeduction2AccountID", "", "")
            Return False
         End If
      End If

      If Len(mstrSaleDeduction3AccountID) <> 0 And Len(mstrSaleDeduction3AccountID) <> 36 Then
         Call glbError.SetError(-1175107497, CInt(menmFields.SaleDeduction3AccountID), "SaleDeduction3AccountID", "", "")
         Return False
      End If
      If mstrSaleDeduction3AccountID <> String.Empty Then
         objGXAccount = GetSaleDeduction3Account()
         If objGXAccount Is Nothing Then
            Call glbError.SetError(888933933, CInt(menmFields.SaleDeduction3AccountID), "SaleDeduction3AccountID", "", "")
            Return False
         End If
         If InStr("E", objGXAccount.TypeCode) = 0 Then
            Call glbError.SetError(1296435713, CInt(menmFields.SaleDeduction3AccountID), "SaleDeduction3AccountID", "", "")
            Return False
         End If
         If objGXAccount.IsPostable = False Then
            Call glbError.SetError(7373719, CInt(menmFields.SaleDeduction3AccountID), "SaleDeduction3AccountID", "", "")
            Return False
         End If
      End If

      If Len(mstrSaleDeduction4AccountID) <> 0 And Len(mstrSaleDeduction4AccountID) <> 36 Then
         Call glbError.SetError(-1175107497, CInt(menmFields.SaleDeduction4AccountID), "SaleDeduction4AccountID", "", "")
         Return False
      End If
      If mstrSaleDeduction4AccountID <> String.Empty Then
         objGXAccount = GetSaleDeduction4Account()
         If objGXAccount Is Nothing Then
            Call glbError.SetError(888933933, CInt(menmFields.SaleDeduction4AccountID), "SaleDeduction4AccountID", "", "")
            Return False
         End If
         If InStr("E", objGXAccount.TypeCode) = 0 Then
            Call glbError.SetError(1296435713, CInt(menmFields.SaleDeduction4AccountID), "SaleDeduction4AccountID", "", "")
            Return False
         End If
         If objGXAccount.IsPostable = False Then
            Call glbError.SetError(7373719, CInt(menmFields.SaleDeduction4AccountID), "SaleDeduction4AccountID", "", "")
            Return False
         End If
      End If

      If Len(mstrSaleDeduction5AccountID) <> 0 And Len(mstrSaleDeduction5AccountID) <> 36 Then
         Call glbError.SetError(-1175107497, CInt(menmFields.SaleDeduction5AccountID), "SaleDeduction5AccountID", "", "")
         Return False
      End If
      If mstrSaleDeduction5AccountID <> String.Empty Then
         objGXAccount = GetSaleDeduction5Account()
         If objGXAccount Is Nothing Then
            Call glbError.SetError(888933933, CInt(menmFields.SaleDeduction5AccountID), "SaleDeduction5AccountID", "", "")
            Return False
         End If
         If InStr("E", objGXAccount.TypeCode) = 0 Then
            Call glbError.SetError(1296435713, CInt(menmFields.SaleDeduction5AccountID), "SaleDeduction5AccountID", "", "")
            Return False
         End If
         If objGXAccount.IsPostable = False Then
            Call glbError.SetError(7373719, CInt(menmFields.SaleDeduction5AccountID), "SaleDeduction5AccountID", "", "")
            Return False
         End If
      End If

      If Len(mstrSaleDeduction6AccountID) <> 0 And Len(mstrSaleDeduction6AccountID) <> 36 Then
         Call glbError.SetError(-1175107497, CInt(menmFields.SaleDeduction6AccountID), "SaleDeduction6AccountID", "", "")
         Return False
      End If
      If mstrSaleDeduction6AccountID <> String.Empty Then
         objGXAccount = GetSaleDeduction6Account()
         If objGXAccount Is Nothing Then
            Call glbError.SetError(888933933, CInt(menmFields.SaleDeduction6AccountID), "SaleDeduction6AccountID", "", "")
            Return False
         End If
         If InStr("E", objGXAccount.TypeCode) = 0 Then
            Call glbError.SetError(1296435713, CInt(menmFields.SaleDeduction6AccountID), "SaleDeduction6AccountID", "", "")
            Return False
         End If
         If objGXAccount.IsPostable = False Then
            Call glbError.SetError(7373719, CInt(menmFields.SaleDeduction6AccountID), "SaleDeduction6AccountID", "", "")
            Return False
         End If
      End If

      ' Rebate accounts, like the inventory adjustment account below, must pass the "I" type test
      ' rather than the "E" test used for deductions.
      If Len(mstrSaleRebate1AccountID) <> 0 And Len(mstrSaleRebate1AccountID) <> 36 Then
         Call glbError.SetError(-1175107497, CInt(menmFields.SaleRebate1AccountID), "SaleRebate1AccountID", "", "")
         Return False
      End If
      If mstrSaleRebate1AccountID <> String.Empty Then
         objGXAccount = GetSaleRebate1Account()
         If objGXAccount Is Nothing Then
            Call glbError.SetError(888933933, CInt(menmFields.SaleRebate1AccountID), "SaleRebate1AccountID", "", "")
            Return False
         End If
         If InStr("I", objGXAccount.TypeCode) = 0 Then
            Call glbError.SetError(1296435713, CInt(menmFields.SaleRebate1AccountID), "SaleRebate1AccountID", "", "")
            Return False
         End If
         If objGXAccount.IsPostable = False Then
            Call glbError.SetError(7373719, CInt(menmFields.SaleRebate1AccountID), "SaleRebate1AccountID", "", "")
            Return False
         End If
      End If

      If Len(mstrSaleRebate2AccountID) <> 0 And Len(mstrSaleRebate2AccountID) <> 36 Then
         Call glbError.SetError(-1175107497, CInt(menmFields.SaleRebate2AccountID), "SaleRebate2AccountID", "", "")
         Return False
      End If
      If mstrSaleRebate2AccountID <> String.Empty Then
         objGXAccount = GetSaleRebate2Account()
         If objGXAccount Is Nothing Then
            Call glbError.SetError(888933933, CInt(menmFields.SaleRebate2AccountID), "SaleRebate2AccountID", "", "")
            Return False
         End If
         If InStr("I", objGXAccount.TypeCode) = 0 Then
            Call glbError.SetError(1296435713, CInt(menmFields.SaleRebate2AccountID), "SaleRebate2AccountID", "", "")
            Return False
         End If
         If objGXAccount.IsPostable = False Then
            Call glbError.SetError(7373719, CInt(menmFields.SaleRebate2AccountID), "SaleRebate2AccountID", "", "")
            Return False
         End If
      End If

      If Len(mstrInventoryAdjustmentAccountID) <> 0 And Len(mstrInventoryAdjustmentAccountID) <> 36 Then
         Call glbError.SetError(-1175107497, CInt(menmFields.InventoryAdjustmentAccountID), "InventoryAdjustmentAccountID", "", "")
         Return False
      End If
      If mstrInventoryAdjustmentAccountID <> String.Empty Then
         objGXAccount = GetInventoryAdjustmentAccount()
         If objGXAccount Is Nothing Then
            Call glbError.SetError(888933933, CInt(menmFields.InventoryAdjustmentAccountID), "InventoryAdjustmentAccountID", "", "")
            Return False
         End If
         If InStr("I", objGXAccount.TypeCode) = 0 Then
            Call glbError.SetError(1296435713, CInt(menmFields.InventoryAdjustmentAccountID), "InventoryAdjustmentAccountID", "", "")
            Return False
         End If
         If objGXAccount.IsPostable = False Then
            Call glbError.SetError(7373719, CInt(menmFields.InventoryAdjustmentAccountID), "InventoryAdjustmentAccountID", "", "")
            Return False
         End If
      End If

      ' Reached only when all fifteen fields have passed, and in that case no error has been
      ' recorded.
      Return True

   End Function

   ''' <summary>
   ''' Delete validation ignores RowID and every account field: it only needs the FMPRODatabaseID
   ''' and FMPROCropID pair to pass prvGXFMPROImportSaleSettings.Exists, and on failure it calls
   ''' SetError with no menmFields value, because no single field is named.
   ''' </summary>
   Protected Function IsValidForDeleteGen() As Boolean

      If Not prvGXFMPROImportSaleSettings.Exists(mstrFMPRODatabaseID, mstrFMPROCropID) Then
         Call glbError.SetError(-1498521962, "", "", "")
         Return False
      End If

      Return True

   End Function

   ''' <summary>
   ''' Public entry point that only wraps the Protected IsValidForDeleteGen.
   ''' </summary>
   Public Function IsValidForDelete() As Boolean

      If Not IsValidForDeleteGen() Then Return False

      Return True

   End Function

#End Region 'Valid

#Region "Object"

   ''' <summary>
   ''' Every Get method returns Nothing without a lookup when its ID is empty, so the result alone
   ''' cannot tell an unset ID from a failed GetByKey; validation checks the ID before calling to
   ''' keep the two cases apart.
   ''' </summary>
   Public Function GetAccount() As clsGXAccounts

      If mstrAccountID = String.Empty Then Return Nothing
      Return prvGXAccounts.GetByKey(mstrAccountID)

   End Function

   ''' <summary>
   ''' Follows the same pattern against prvGXContacts and returns a contact instead of an account.
   ''' </summary>
   Public Function GetContact() As clsGXContacts

      If mstrContactID = String.Empty Then Return Nothing
      Return prvGXContacts.GetByKey(mstrContactID)

   End Function

   ''' <summary>
   ''' The deduction, rebate and inventory adjustment getters differ only in which field they pass
   ''' to prvGXAccounts.GetByKey, and the object keeps no reference to any result, so each call
   ''' performs its own lookup.
   ''' </summary>
   Public Function GetSaleDeduction1Account() As clsGXAccounts

      If mstrSaleDeduction1AccountID = String.Empty Then Return Nothing
      Return prvGXAccounts.GetByKey(mstrSaleDeduction1AccountID)

   End Function

   Public Function GetSaleDeduction2Account() As clsGXAccounts

      If mstrSaleDeduction2AccountID = String.Empty Then Return Nothing
      Return prvGXAccounts.GetByKey(mstrSaleDeduction2AccountID)

   End Function

   Public Function GetSaleDeduction3Account() As clsGXAccounts

      If mstrSaleDeduction3AccountID = String.Empty Then Return Nothing
      Return prvGXAccounts.GetByKey(mstrSaleDeduction3AccountID)

   End Function

   Public Function GetSaleDeduction4Account() As clsGXAccounts

      If mstrSaleDeduction4AccountID = String.Empty Then Return Nothing
      Return prvGXAccounts.GetByKey(mstrSaleDeduction4AccountID)

   End Function

   Public Function GetSaleDeduction5Account() As clsGXAccounts

      If mstrSaleDeduction5AccountID = String.Empty Then Return Nothing
      Return prvGXAccounts.GetByKey(mstrSaleDeduction5AccountID)

   End Function

   Public Function GetSaleDeduction6Account() As clsGXAccounts

      If mstrSaleDeduction6AccountID = String.Empty Then Return Nothing
      Return prvGXAccounts.GetByKey(mstrSaleDeduction6AccountID)

   End Function

   Public Function GetSaleRebate1Account() As clsGXAccounts

      If mstrSaleRebate1AccountID = String.Empty Then Return Nothing
      Return prvGXAccounts.GetByKey(mstrSaleRebate1AccountID)

   End Function

   Public Function GetSaleRebate2Account() As clsGXAccounts

      If mstrSaleRebate2AccountID = String.Empty Then Return Nothing
      Return prvGXAccounts.GetByKey(mstrSaleRebate2AccountID)

   End Function

   Public Function GetInventoryAdjustmentAccount() As clsGXAccounts

      If mstrInventoryAdjustmentAccountID = String.Empty Then Return Nothing
      Return prvGXAccounts.GetByKey(mstrInventoryAdjustmentAccountID)

   End Function

#End Region 'Object

#Region "Other"

   ''' <summary>
   ''' Joins the database ID and crop ID with a comma, the same pair IsValidForDeleteGen checks: IDs
   ''' "A" and "B" give "A,B", and two empty IDs give ",".
   ''' </summary>
   Public Function GetListKey() As String

      Return mstrFMPRODatabaseID & "," & mstrFMPROCropID

   End Function

   ''' <summary>
   ''' MemberwiseClone copies every field, and all fields are immutable strings, so setting a
   ''' property on the clone never changes the original.
   ''' </summary>
   Public Function Clone() As clsGXFMPROImportSaleSettings

      Return CType(MemberwiseClone(), clsGXFMPROImportSaleSettings)

   End Function

#End Region 'Other

#Region "Methods - Constructors"

   ''' <summary>
   ''' Assigns the fields directly instead of through the setters, so arguments are neither trimmed
   ''' nor turned from Nothing into String.Empty; RowID, FMPRODatabaseID and FMPROCropID are not
   ''' parameters and keep their empty defaults.
   ''' </summary>
   Public Sub New(
                strTransactionType As String,
                strAccountID As String,
                strContactID As String,
                strSaleDeduction1AccountID As String,
                strSaleDeduction2AccountID As String,
                strSaleDeduction3AccountID As String,
                strSaleDeduction4AccountID As String,
                strSaleDeduction5AccountID As String,
                strSaleDeduction6AccountID As String,
                strSaleRebate1AccountID As String,
                strSaleRebate2AccountID As String,
                strInventoryAdjustmentAccountID As String)

      ' An untrimmed transaction type is stored as given, so it later reaches StExists with any
      ' surrounding spaces still in place.
      mstrTransactionType = strTransactionType

      mstrAccountID = strAccountID
      mstrContactID = strContactID
      mstrSaleDeduction1AccountID = strSaleDeduction1AccountID
      mstrSaleDeduction2AccountID = strSaleDeduction2AccountID
      mstrSaleDeduction3AccountID = strSaleDeduction3AccountID
      mstrSaleDeduction4AccountID = strSaleDeduction4AccountID
      mstrSaleDeduction5AccountID = strSaleDeduction5AccountID
      mstrSaleDeduction6AccountID = strSaleDeduction6AccountID
      mstrSaleRebate1AccountID = strSaleRebate1AccountID
      mstrSaleRebate2AccountID = strSaleRebate2AccountID
      mstrInventoryAdjustmentAccountID = strInventoryAdjustmentAccountID

   End Sub

   ''' <summary>
   ''' Leaves every field at its initializer, so TransactionType stays Nothing, and
   ''' IsValidForInsertUpdateGen passes Nothing to StExists unless the property is set first.
   ''' </summary>
   Public Sub New()

   End Sub

#End Region 'Methods - Constructors

#Region "Enumerations"

   ''' <summary>
   ''' Field numbers passed as the second argument of glbError.SetError to name the failing
   ''' property; they run consecutively from 399 for RowID to 413 for InventoryAdjustmentAccountID,
   ''' in the same order as the fields and the validation checks.
   ''' </summary>
   Friend Enum menmFields

      RowID = 399
      FMPRODatabaseID = 400
      FMPROCropID = 401
      TransactionType = 402
      AccountID = 403
      ContactID = 404
      SaleDeduction1AccountID = 405
      SaleDeduction2AccountID = 406
      SaleDeduction3AccountID = 407
      SaleDeduction4AccountID = 408
      SaleDeduction5AccountID = 409
      SaleDeduction6AccountID = 410
      SaleRebate1AccountID = 411
      SaleRebate2AccountID = 412
      InventoryAdjustmentAccountID = 413

   End Enum

#End Region 'Enumerations

End Class

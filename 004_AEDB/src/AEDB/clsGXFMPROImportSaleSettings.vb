' Holds one set of sale-import settings, keyed by an FMPRO database ID and an FMPRO crop ID. The
' settings map an import onto a transaction type, a main account, an optional contact, a UsePSA
' flag, six deduction accounts, two rebate accounts and an inventory-adjustment account. String
' setters trim their input and turn Nothing into an empty string, so the validators can treat "not
' set" as an empty value. IsValidForInsert and IsValidForUpdate run one shared chain of checks
' that stops at the first failure and records it through glbError; IsValidForDelete only checks
' that the key pair exists. The Get...Account and GetContact methods resolve stored IDs through
' prvGXAccounts and prvGXContacts, and validation reuses them to confirm each reference exists and
' has the right type.
Namespace AEDB
Friend Class clsGXFMPROImportSaleSettings

    ''' <summary>
    ''' Being Protected, these fields can be written by derived classes without going through the
    ''' property setters, which skips the trimming and Nothing handling the setters apply.
    ''' </summary>
    Protected mstrRowID As String
    Protected mstrFMPRODatabaseID As String
    Protected mstrFMPROCropID As String
    Protected mstrTransactionType As String
    Protected mstrAccountID As String
    Protected mstrContactID As String
    ''' <summary>
    ''' UsePSA is the only Boolean setting; it is stored as given and no validation rule reads it.
    ''' </summary>
    Protected mblnUsePSA As Boolean
    ''' <summary>
    ''' Each of the six deduction IDs is optional, but when set it must name an existing, postable
    ''' account whose TypeCode passes the "E" check in IsValidForInsertUpdateGen.
    ''' </summary>
    Protected mstrSaleDeduction1AccountID As String
    Protected mstrSaleDeduction2AccountID As String
    Protected mstrSaleDeduction3AccountID As String
    Protected mstrSaleDeduction4AccountID As String
    Protected mstrSaleDeduction5AccountID As String
    Protected mstrSaleDeduction6AccountID As String
    ''' <summary>
    ''' The rebate IDs, like the inventory-adjustment ID below, are optional, and when set they are
    ''' checked against type "I" rather than "E".
    ''' </summary>
    Protected mstrSaleRebate1AccountID As String
    Protected mstrSaleRebate2AccountID As String
    Protected mstrInventoryAdjustmentAccountID As String

    ''' <summary>
    ''' Passed as the field argument of glbError.SetError so that a failure can be tied to one
    ''' setting; the values run consecutively from 372 to 387, one per backing field in declaration
    ''' order.
    ''' </summary>
    Friend Enum menmFields As Integer
        RowID = 372
        FMPRODatabaseID = 373
        FMPROCropID = 374
        TransactionType = 375
        AccountID = 376
        ContactID = 377
        UsePSA = 378
        SaleDeduction1AccountID = 379
        SaleDeduction2AccountID = 380
        SaleDeduction3AccountID = 381
        SaleDeduction4AccountID = 382
        SaleDeduction5AccountID = 383
        SaleDeduction6AccountID = 384
        SaleRebate1AccountID = 385
        SaleRebate2AccountID = 386
        InventoryAdjustmentAccountID = 387
    End Enum

    ''' <summary>
    ''' Each string setter stores Nothing as String.Empty and otherwise trims surrounding
    ''' whitespace, so " ABC " is kept as "ABC"; the getter returns the stored value unchanged.
    ''' </summary>
    Public Property RowID As String
        Get
            Return mstrRowID
        End Get

        Set(value As String)
            ' Without this branch value.Trim would throw on Nothing; storing String.Empty keeps
            ' the later "= String.Empty" tests meaningful.
            If value Is Nothing Then
                mstrRowID = String.Empty
            Else
                mstrRowID = value.Trim
            End If
        End Set
    End Property

    Public Property FMPRODatabaseID As String
        Get
            Return mstrFMPRODatabaseID
        End Get

        Set(value As String)
            If value Is Nothing Then
                mstrFMPRODatabaseID = String.Empty
            Else
                mstrFMPRODatabaseID = value.Trim
            End If
        End Set
    End Property

    Public Property FMPROCropID As String
        Get
            Return mstrFMPROCropID
        End Get

        Set(value As String)
            If value Is Nothing Then
                mstrFMPROCropID = String.Empty
            Else
                mstrFMPROCropID = value.Trim
            End If
        End Set
    End Property

    ''' <summary>
    ''' TransactionType is not checked for length; instead, validation requires it to exist in the
    ''' DocumentTypeFMPRO static list.
    ''' </summary>
    Public Property TransactionType As String
        Get
            Return mstrTransactionType
        End Get

        Set(value As String)
            If value Is Nothing Then
                mstrTransactionType = String.Empty
            Else
                mstrTransactionType = value.Trim
            End If
        End Set
    End Property

    Public Property AccountID As String
        Get
            Return mstrAccountID
        End Get

        Set(value As String)
            If value Is Nothing Then
                mstrAccountID = String.Empty
            Else
                mstrAccountID = value.Trim
            End If
        End Set
    End Property

    Public Property ContactID As String
        Get
            Return mstrContactID
        End Get

        Set(value As String)
            If value Is Nothing Then
                mstrContactID = String.Empty
            Else
                mstrContactID = value.Trim
            End If
        End Set
    End Property

    Public Property UsePSA As Boolean
        Get
            Return mblnUsePSA
        End Get

        Set(value As Boolean)
            mblnUsePSA = value
        End Set
    End Property

    Public Property SaleDeduction1AccountID As String
        Get
            Return mstrSaleDeduction1AccountID
        End Get

        Set(value As String)
            If value Is Nothing Then
                mstrSaleDeduction1AccountID = String.Empty
            Else
                mstrSaleDeduction1AccountID = value.Trim
            End If
        End Set
    End Property

    Public Property SaleDeduction2AccountID As String
        Get
            Return mstrSaleDeduction2AccountID
        End Get

        Set(value As String)
            If value Is Nothing Then
                mstrSaleDeduction2AccountID = String.Empty
            Else
                mstrSaleDeduction2AccountID = value.Trim
            End If
        End Set
    End Property

    Public Property SaleDeduction3AccountID As String
        Get
            Return mstrSaleDeduction3AccountID
        End Get

        Set(value As String)
            If value Is Nothing Then
                mstrSaleDeduction3AccountID = String.Empty
            Else
                mstrSaleDeduction3AccountID = value.Trim
            End If
        End Set
    End Property

    Public Property SaleDeduction4AccountID As String
        Get
            Return mstrSaleDeduction4AccountID
        End Get

        Set(value As String)
            If value Is Nothing Then
                mstrSaleDeduction4AccountID = String.Empty
            Else
                mstrSaleDeduction4AccountID = value.Trim
            End If
        End Set
    End Property

    Public Property SaleDeduction5AccountID As String
        Get
            Return mstrSaleDeduction5AccountID
        End Get

        Set(value As String)
            If value Is Nothing Then
                mstrSaleDeduction5AccountID = String.Empty
            Else
                mstrSaleDeduction5AccountID = value.Trim
            End If
        End Set
    End Property

    Public Property SaleDeduction6AccountID As String
        Get
            Return mstrSaleDeduction6AccountID
        End Get

        Set(value As String)
            If value Is Nothing Then
                mstrSaleDeduction6AccountID = String.Empty
            Else
                mstrSaleDeduction6AccountID = value.Trim
            End If
        End Set
    End Property

    Public Property SaleRebate1AccountID As String
        Get
            Return mstrSaleRebate1AccountID
        End Get

        Set(value As String)
            If value Is Nothing Then
                mstrSaleRebate1AccountID = String.Empty
            Else
                mstrSaleRebate1AccountID = value.Trim
            End If
        End Set
    End Property

    Public Property SaleRebate2AccountID As String
        Get
            Return mstrSaleRebate2AccountID
        End Get

        Set(value As String)
            If value Is Nothing Then
                mstrSaleRebate2AccountID = String.Empty
            Else
                mstrSaleRebate2AccountID = value.Trim
            End If
        End Set
    End Property

    Public Property InventoryAdjustmentAccountID As String
        Get
            Return mstrInventoryAdjustmentAccountID
        End Get

        Set(value As String)
            If value Is Nothing Then
                mstrInventoryAdjustmentAccountID = String.Empty
            Else
                mstrInventoryAdjustmentAccountID = value.Trim
            End If
        End Set
    End Property

    ''' <summary>
    ''' Checks run strictly in field order and return False at the first problem, after
    ''' glbError.SetError has recorded an error code, the failing menmFields value and the field
    ''' name, so only one error is reported per call. A True result means every length, existence,
    ''' type and postability rule below held.
    ''' </summary>
    Public Function IsValidForInsertUpdateGen() As Boolean
        Dim objAccounts As clsGXAccounts
        Dim objContacts As clsGXContacts

        ' An ID is accepted when it is empty or exactly 36 characters long. Because setters trim,
        ' a 38-character input with one leading and one trailing space is stored as 36 characters
        ' and passes. VB's And evaluates both sides, which is harmless here because Len returns 0
        ' for Nothing rather than throwing.
        If (Len(mstrRowID) <> 0 And Len(mstrRowID) <> 36) Then
            glbError.SetError(4754, menmFields.RowID, "RowID", "", "")
            Return False
        End If
        If (Len(mstrFMPRODatabaseID) <> 0 And Len(mstrFMPRODatabaseID) <> 36) Then
            glbError.SetError(4754, menmFields.FMPRODatabaseID, "FMPRODatabaseID", "", "")
            Return False
        End If
        ' The two key IDs may both be empty here; insert and update impose no further rule on
        ' them.
        If (Len(mstrFMPROCropID) <> 0 And Len(mstrFMPROCropID) <> 36) Then
            glbError.SetError(4754, menmFields.FMPROCropID, "FMPROCropID", "", "")
            Return False
        End If
        ' The transaction type must be a value known to mgrGXStatic under DocumentTypeFMPRO; an
        ' empty or unknown value fails with 3029 before any account lookup happens.
        If Not mgrGXStatic.StExists(mgrGXStatic.genmSStatic.DocumentTypeFMPRO, mstrTransactionType) Then
            glbError.SetError(3029, menmFields.TransactionType, "TransactionType", "", "")
            Return False
        End If
        ' AccountID is the only mandatory account. This length test lets an empty value through so
        ' that the next test can report it with its own code, 3033.
        If Len(mstrAccountID) <> 0 And Len(mstrAccountID) <> 36 Then
            glbError.SetError(4754, menmFields.AccountID, "AccountID", "", "")
            Return False
        End If
        If mstrAccountID = String.Empty Then
            glbError.SetError(3033, menmFields.AccountID, "AccountID", "", "")
            Return False
        End If
        ' GetAccount returns Nothing only when the ID is empty or when prvGXAccounts.GetByKey
        ' finds nothing; the empty case is already ruled out, so Nothing here means the account
        ' was not found.
        objAccounts = GetAccount()
        If objAccounts Is Nothing Then
            glbError.SetError(3018, menmFields.AccountID, "AccountID", "", "")
            Return False
        End If
        ' InStr searches for TypeCode inside the literal "I", so the test passes when TypeCode is
        ' "I". A longer code such as "IE" cannot be found in the one-letter string and fails with
        ' 4765.
        If InStr("I", objAccounts.TypeCode) = 0 Then
            glbError.SetError(4765, menmFields.AccountID, "AccountID", "", "")
            Return False
        End If
        ' A found account of the right type must also be postable; otherwise 4764 is recorded.
        If Not objAccounts.IsPostable Then
            glbError.SetError(4764, menmFields.AccountID, "AccountID", "", "")
            Return False
        End If
        ' The contact is optional: an empty ContactID skips the lookup entirely, while a non-empty
        ' one must be 36 characters long and resolve through GetContact. No type or postability
        ' rule applies to contacts.
        If Len(mstrContactID) <> 0 And Len(mstrContactID) <> 36 Then
            glbError.SetError(4754, menmFields.ContactID, "ContactID", "", "")
            Return False
        End If
        If mstrContactID <> String.Empty Then
            objContacts = GetContact()
            If objContacts Is Nothing Then
                glbError.SetError(3018, menmFields.ContactID, "ContactID", "", "")
                Return False
            End If
        End If
        ' Each deduction account follows the same pattern: a length check, then, only if the ID is
        ' non-empty, existence, type "E" and postability. The six blocks are written out
        ' separately, so changing the rule for one slot means editing that block alone.
        If Len(mstrSaleDeduction1AccountID) <> 0 And Len(mstrSaleDeduction1AccountID) <> 36 Then
            glbError.SetError(4754, menmFields.SaleDeduction1AccountID, "SaleDeduction1AccountID", "", "")
            Return False
        End If
        ' objAccounts is reused for every lookup, so after this point it no longer holds the main
        ' account.
        If mstrSaleDeduction1AccountID <> String.Empty Then
            objAccounts = GetSaleDeduction1Account()
            If objAccounts Is Nothing Then
                glbError.SetError(3018, menmFields.SaleDeduction1AccountID, "SaleDeduction1AccountID", "", "")
                Return False
            End If
            ' Same InStr rule as for the main account but against "E", so only a TypeCode of "E"
            ' passes for deduction accounts.
            If InStr("E", objAccounts.TypeCode) = 0 Then
                glbError.SetError(4765, menmFields.SaleDeduction1AccountID, "SaleDeduction1AccountID", "", "")
                Return False
            End If
            If Not objAccounts.IsPostable Then
                glbError.SetError(4764, menmFields.SaleDeduction1AccountID, "SaleDeduction1AccountID", "", "")
                Return False
            End If
        End If
        If Len(mstrSaleDeduction2AccountID) <> 0 And Len(mstrSaleDeduction2AccountID) <> 36 Then
            glbError.SetError(4754, menmFields.SaleDeduction2AccountID, "SaleDeduction2AccountID", "", "")
            Return False
        End If
        If mstrSaleDeduction2AccountID <> String.Empty Then
            objAccounts = GetSaleDeduction2Account()
            If objAccounts Is Nothing Then
                glbError.SetError(3018, menmFields.SaleDeduction2AccountID, "SaleDeduction2AccountID", "", "")
                Return False
            End If
            If InStr("E", objAccounts.TypeCode) = 0 Then
                glbError.SetError(4765, menmFields.SaleDeduction2AccountID, "SaleDeduction2AccountID", "", "")
                Return False
            End If
            If Not objAccounts.IsPostable Then
                glbError.SetError(4764, menmFields.SaleDeduction2AccountID, "SaleDeduction2AccountID", "", "")
                Return False
            End If
        End If
        If Len(mstrSaleDeduction3AccountID) <> 0 And Len(mstrSaleDeduction3AccountID) <> 36 Then
            glbError.SetError(4754, menmFields.SaleDeduction3AccountID, "SaleDeduction3AccountID", "", "")
            Return False
        End If
        If mstrSaleDeduction3AccountID <> String.Empty Then
            objAccounts = GetSaleDeduction3Account()
            If objAccounts Is Nothing Then
                glbError.SetError(3018, menmFields.SaleDeduction3AccountID, "SaleDeduction3AccountID", "", "")
                Return False
            End If
            If InStr("E", objAccounts.TypeCode) = 0 Then
                glbError.SetError(4765, menmFields.SaleDeduction3AccountID, "SaleDeduction3AccountID", "", "")
                Return False
            End If
            If Not objAccounts.IsPostable Then
                glbError.SetError(4764, menmFields.SaleDeduction3AccountID, "SaleDeduction3AccountID", "", "")
                Return False
            End If
        End If
        If Len(mstrSaleDeduction4AccountID) <> 0 And Len(mstrSaleDeduction4AccountID) <> 36 Then
            glbError.SetError(4754, menmFields.SaleDeduction4AccountID, "SaleDeduction4AccountID", "", "")
            Return False
        End If
        If mstrSaleDeduction4AccountID <> String.Empty Then
            objAccounts = GetSaleDeduction4Account()
            If objAccounts Is Nothing Then
                glbError.SetError(3018, menmFields.SaleDeduction4AccountID, "SaleDeduction4AccountID", "", "")
                Return False
            End If
            If InStr("E", objAccounts.TypeCode) = 0 Then
                glbError.SetError(4765, menmFields.SaleDeduction4AccountID, "SaleDeduction4AccountID", "", "")
                Return False
            End If
            If Not objAccounts.IsPostable Then
                glbError.SetError(4764, menmFields.SaleDeduction4AccountID, "SaleDeduction4AccountID", "", "")
                Return False
            End If
        End If
        If Len(mstrSaleDeduction5AccountID) <> 0 And Len(mstrSaleDeduction5AccountID) <> 36 Then
            glbError.SetError(4754, menmFields.SaleDeduction5AccountID, "SaleDeduction5AccountID", "", "")
            Return False
        End If
        If mstrSaleDeduction5AccountID <> String.Empty Then
            objAccounts = GetSaleDeduction5Account()
            If objAccounts Is Nothing Then
                glbError.SetError(3018, menmFields.SaleDeduction5AccountID, "SaleDeduction5AccountID", "", "")
                Return False
            End If
            If InStr("E", objAccounts.TypeCode) = 0 Then
                glbError.SetError(4765, menmFields.SaleDeduction5AccountID, "SaleDeduction5AccountID", "", "")
                Return False
            End If
            If Not objAccounts.IsPostable Then
                glbError.SetError(4764, menmFields.SaleDeduction5AccountID, "SaleDeduction5AccountID", "", "")
                Return False
            End If
        End If
        If Len(mstrSaleDeduction6AccountID) <> 0 And Len(mstrSaleDeduction6AccountID) <> 36 Then
            glbError.SetError(4754, menmFields.SaleDeduction6AccountID, "SaleDeduction6AccountID", "", "")
            Return False
        End If
        If mstrSaleDeduction6AccountID <> String.Empty Then
            objAccounts = GetSaleDeduction6Account()
            If objAccounts Is Nothing Then
                glbError.SetError(3018, menmFields.SaleDeduction6AccountID, "SaleDeduction6AccountID", "", "")
                Return False
            End If
            If InStr("E", objAccounts.TypeCode) = 0 Then
                glbError.SetError(4765, menmFields.SaleDeduction6AccountID, "SaleDeduction6AccountID", "", "")
                Return False
            End If
            If Not objAccounts.IsPostable Then
                glbError.SetError(4764, menmFields.SaleDeduction6AccountID, "SaleDeduction6AccountID", "", "")
                Return False
            End If
        End If
        ' Rebate accounts use the same pattern as the deductions but require type "I", matching
        ' the main account rather than the deduction accounts.
        If Len(mstrSaleRebate1AccountID) <> 0 And Len(mstrSaleRebate1AccountID) <> 36 Then
            glbError.SetError(4754, menmFields.SaleRebate1AccountID, "SaleRebate1AccountID", "", "")
            Return False
        End If
        If mstrSaleRebate1AccountID <> String.Empty Then
            objAccounts = GetSaleRebate1Account()
            If objAccounts Is Nothing Then
                glbError.SetError(3018, menmFields.SaleRebate1AccountID, "SaleRebate1AccountID", "", "")
                Return False
            End If
            If InStr("I", objAccounts.TypeCode) = 0 Then
                glbError.SetError(4765, menmFields.SaleRebate1AccountID, "SaleRebate1AccountID", "", "")
                Return False
            End If
            If Not objAccounts.IsPostable Then
                glbError.SetError(4764, menmFields.SaleRebate1AccountID, "SaleRebate1AccountID", "", "")
                Return False
            End If
        End If
        If Len(mstrSaleRebate2AccountID) <> 0 And Len(mstrSaleRebate2AccountID) <> 36 Then
            glbError.SetError(4754, menmFields.SaleRebate2AccountID, "SaleRebate2AccountID", "", "")
            Return False
        End If
        If mstrSaleRebate2AccountID <> String.Empty Then
            objAccounts = GetSaleRebate2Account()
            If objAccounts Is Nothing Then
                glbError.SetError(3018, menmFields.SaleRebate2AccountID, "SaleRebate2AccountID", "", "")
                Return False
            End If
            If InStr("I", objAccounts.TypeCode) = 0 Then
                glbError.SetError(4765, menmFields.SaleRebate2AccountID, "SaleRebate2AccountID", "", "")
                Return False
            End If
            If Not objAccounts.IsPostable Then
                glbError.SetError(4764, menmFields.SaleRebate2AccountID, "SaleRebate2AccountID", "", "")
                Return False
            End If
        End If
        ' The inventory-adjustment account is the last check, and when set it also requires type
        ' "I".
        If Len(mstrInventoryAdjustmentAccountID) <> 0 And Len(mstrInventoryAdjustmentAccountID) <> 36 Then
            glbError.SetError(4754, menmFields.InventoryAdjustmentAccountID, "InventoryAdjustmentAccountID", "", "")
            Return False
        End If
        If mstrInventoryAdjustmentAccountID <> String.Empty Then
            objAccounts = GetInventoryAdjustmentAccount()
            If objAccounts Is Nothing Then
                glbError.SetError(3018, menmFields.InventoryAdjustmentAccountID, "InventoryAdjustmentAccountID", "", "")
                Return False
            End If
            If InStr("I", objAccounts.TypeCode) = 0 Then
                glbError.SetError(4765, menmFields.InventoryAdjustmentAccountID, "InventoryAdjustmentAccountID", "", "")
                Return False
            End If
            If Not objAccounts.IsPostable Then
                glbError.SetError(4764, menmFields.InventoryAdjustmentAccountID, "InventoryAdjustmentAccountID", "", "")
                Return False
            End If
        End If
        ' Reached only when every rule above passed; glbError is not touched on this path.
        Return True
    End Function

    ''' <summary>
    ''' Deletion needs only the FMPRO database and crop IDs, the same pair that GetListKey joins.
    ''' Other settings are not checked, so an entry with invalid accounts can still be deleted.
    ''' </summary>
    Protected Function IsValidForDeleteGen() As Boolean

        ' prvGXFMPROImportSaleSettings.Exists looks up the stored entry by the key pair; if it is
        ' absent, 3017 is recorded without a field reference.
        If Not prvGXFMPROImportSaleSettings.Exists(mstrFMPRODatabaseID, mstrFMPROCropID) Then
            glbError.SetError(3017, "", "", "")
            Return False
        End If
        Return True
    End Function

    ''' <summary>
    ''' Returns Nothing without a lookup when AccountID is empty; otherwise it returns whatever
    ''' prvGXAccounts.GetByKey gives for that ID, and IsValidForInsertUpdateGen treats Nothing as
    ''' not found.
    ''' </summary>
    Public Function GetAccount() As clsGXAccounts
        If mstrAccountID = String.Empty Then
            Return Nothing
        Else
            Return prvGXAccounts.GetByKey(mstrAccountID)
        End If
    End Function


    ''' <summary>
    ''' Same pattern as GetAccount, but resolves the contact through prvGXContacts.
    ''' </summary>
    Public Function GetContact() As clsGXContacts
        If mstrContactID = String.Empty Then
            Return Nothing
        Else
            Return prvGXContacts.GetByKey(mstrContactID)
        End If
    End Function


    ''' <summary>
    ''' The eight account getters from here on are identical apart from the field they read. Each
    ''' short-circuits on an empty ID, so callers get Nothing for an unset slot as well as for an
    ''' unknown one.
    ''' </summary>
    Public Function GetSaleDeduction1Account() As clsGXAccounts
        If mstrSaleDeduction1AccountID = String.Empty Then
            Return Nothing
        Else
            Return prvGXAccounts.GetByKey(mstrSaleDeduction1AccountID)
        End If
    End Function


    Public Function GetSaleDeduction2Account() As clsGXAccounts
        If mstrSaleDeduction2AccountID = String.Empty Then
            Return Nothing
        Else
            Return prvGXAccounts.GetByKey(mstrSaleDeduction2AccountID)
        End If
    End Function


    Public Function GetSaleDeduction3Account() As clsGXAccounts
        If mstrSaleDeduction3AccountID = String.Empty Then
            Return Nothing
        Else
            Return prvGXAccounts.GetByKey(mstrSaleDeduction3AccountID)
        End If
    End Function


    Public Function GetSaleDeduction4Account() As clsGXAccounts
        If mstrSaleDeduction4AccountID = String.Empty Then
            Return Nothing
        Else
            Return prvGXAccounts.GetByKey(mstrSaleDeduction4AccountID)
        End If
    End Function


    Public Function GetSaleDeduction5Account() As clsGXAccounts
        If mstrSaleDeduction5AccountID = String.Empty Then
            Return Nothing
        Else
            Return prvGXAccounts.GetByKey(mstrSaleDeduction5AccountID)
        End If
    End Function


    Public Function GetSaleDeduction6Account() As clsGXAccounts
        If mstrSaleDeduction6AccountID = String.Empty Then
            Return Nothing
        Else
            Return prvGXAccounts.GetByKey(mstrSaleDeduction6AccountID)
        End If
    End Function


    Public Function GetSaleRebate1Account() As clsGXAccounts
        If mstrSaleRebate1AccountID = String.Empty Then
            Return Nothing
        Else
            Return prvGXAccounts.GetByKey(mstrSaleRebate1AccountID)
        End If
    End Function


    Public Function GetSaleRebate2Account() As clsGXAccounts
        If mstrSaleRebate2AccountID = String.Empty Then
            Return Nothing
        Else
            Return prvGXAccounts.GetByKey(mstrSaleRebate2AccountID)
        End If
    End Function


    ''' <summary>
    ''' Used by the last block of IsValidForInsertUpdateGen.
    ''' </summary>
    Public Function GetInventoryAdjustmentAccount() As clsGXAccounts
        If mstrInventoryAdjustmentAccountID = String.Empty Then
            Return Nothing
        Else
            Return prvGXAccounts.GetByKey(mstrInventoryAdjustmentAccountID)
        End If
    End Function

    ''' <summary>
    ''' Joins the two key IDs with a comma: database "A" and crop "B" give "A,B", and an entry with
    ''' both IDs empty yields ",".
    ''' </summary>
    Public Function GetListKey() As String
        Return mstrFMPRODatabaseID & "," & mstrFMPROCropID
    End Function

    ''' <summary>
    ''' MemberwiseClone makes a shallow copy; every field is a String or a Boolean and strings are
    ''' immutable, so changing a property on the copy does not alter the original.
    ''' </summary>
    Public Function Clone() As clsGXFMPROImportSaleSettings
        Return CType(Me.MemberwiseClone, clsGXFMPROImportSaleSettings)
    End Function

    ''' <summary>
    ''' Sets every setting except RowID and the two FMPRO key IDs, which stay empty from the
    ''' parameterless constructor and must be set through their properties.
    ''' </summary>
    Public Sub New(strTransactionType As String, strAccountID As String, strContactID As String, blnUsePSA As Boolean, strSaleDeduction1AccountID As String, strSaleDeduction2AccountID As String, strSaleDeduction3AccountID As String, strSaleDeduction4AccountID As String, strSaleDeduction5AccountID As String, strSaleDeduction6AccountID As String, strSaleRebate1AccountID As String, strSaleRebate2AccountID As String, strInventoryAdjustmentAccountID As String)

        ' Runs the parameterless constructor first so that the key IDs start as String.Empty
        ' rather than Nothing.
        MyClass.New()
        ' These assignments write the backing fields directly, so unlike the property setters they
        ' neither trim nor replace Nothing. A Nothing argument stays Nothing, and a padded ID then
        ' fails the 36-character check.
        mstrTransactionType = strTransactionType
        mstrAccountID = strAccountID
        mstrContactID = strContactID
        mblnUsePSA = blnUsePSA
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
    ''' Leaves every ID empty and UsePSA False, so a new instance fails validation until at least
    ''' TransactionType and AccountID are set.
    ''' </summary>
    Public Sub New()

        MyBase.New()
        ' mstrTransactionType is not assigned here, so it stays Nothing until set, and the
        ' TransactionType getter returns Nothing rather than an empty string.
        mstrRowID = String.Empty
        mstrFMPRODatabaseID = String.Empty
        mstrFMPROCropID = String.Empty
        mstrAccountID = String.Empty
        mstrContactID = String.Empty
        mstrSaleDeduction1AccountID = String.Empty
        mstrSaleDeduction2AccountID = String.Empty
        mstrSaleDeduction3AccountID = String.Empty
        mstrSaleDeduction4AccountID = String.Empty
        mstrSaleDeduction5AccountID = String.Empty
        mstrSaleDeduction6AccountID = String.Empty
        mstrSaleRebate1AccountID = String.Empty
        mstrSaleRebate2AccountID = String.Empty
        mstrInventoryAdjustmentAccountID = String.Empty

    End Sub

    ''' <summary>
    ''' Insert and update share the same rules; this wrapper adds nothing beyond
    ''' IsValidForInsertUpdateGen.
    ''' </summary>
    Public Function IsValidForInsert() As Boolean

        If Not IsValidForInsertUpdateGen() Then Return False
        Return True
    End Function

    ''' <summary>
    ''' Identical to IsValidForInsert; neither method checks whether the key pair already exists.
    ''' </summary>
    Public Function IsValidForUpdate() As Boolean

        If Not IsValidForInsertUpdateGen() Then Return False
        Return True
    End Function

    ''' <summary>
    ''' Returns the result of IsValidForDeleteGen, which is Protected, so external callers go
    ''' through this method.
    ''' </summary>
    Public Function IsValidForDelete() As Boolean

        If Not IsValidForDeleteGen() Then Return False
        Return True
    End Function

End Class
End Namespace

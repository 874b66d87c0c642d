''' <summary>
''' Holds one planted-acres figure tied to a fiscal year and optionally to a commodity and an
''' account, and checks it before it is inserted, updated or deleted. String setters trim input and
''' turn Nothing into an empty string, and Acres is rounded to three places, so the validation
''' methods see normalized values. IsValidForInsert and IsValidForUpdate run the field checks in
''' IsValidForInsertUpdateGen and then the uniqueness checks in UserCheck, stopping at the first
''' failure. Each failure is recorded through glbError before False is returned. Related records are
''' looked up through the prvGX members, keyed by the stored IDs.
''' </summary>
Friend Class clsGXAgriStabilityAcresPlanted
   Protected mstrRowID As String = String.Empty
   Protected mstrAgriStabilityAcresPlantedID As String = String.Empty
   Protected mstrAgriStabilityCommodityID As String = String.Empty
   Protected mstrAccountID As String = String.Empty
   Protected mstrFiscalYearID As String = String.Empty
   Protected mdecAcres As Decimal

   ''' <summary>
   ''' Field codes passed to glbError.SetError to name the failing field; they count up from 30, so
   ''' AgriStabilityAcresPlantedID is 31 and Acres is 35.
   ''' </summary>
   Friend Enum menmFields
      RowID = 30
      AgriStabilityAcresPlantedID
      AgriStabilityCommodityID
      AccountID
      FiscalYearID
      Acres
   End Enum

   Public Property RowID() As String
      Get
         Return mstrRowID
      End Get
      Set
         ' Nothing becomes an empty string and other values are trimmed, so later checks can treat
         ' an empty ID as not set and measure lengths without padding; every string property here
         ' follows the same pattern.
         If Value Is Nothing Then
            mstrRowID = String.Empty
         Else
            mstrRowID = Value.Trim()
         End If
      End Set
   End Property

   Public Property AgriStabilityAcresPlantedID() As String
      Get
         Return mstrAgriStabilityAcresPlantedID
      End Get
      Set
         If Value Is Nothing Then
            mstrAgriStabilityAcresPlantedID = String.Empty
         Else
            mstrAgriStabilityAcresPlantedID = Value.Trim()
         End If
      End Set
   End Property

   Public Property AgriStabilityCommodityID() As String
      Get
         Return mstrAgriStabilityCommodityID
      End Get
      Set
         If Value Is Nothing Then
            mstrAgriStabilityCommodityID = String.Empty
         Else
            mstrAgriStabilityCommodityID = Value.Trim()
         End If
      End Set
   End Property

   Public Property AccountID() As String
      Get
         Return mstrAccountID
      End Get
      Set
         If Value Is Nothing Then
            mstrAccountID = String.Empty
         Else
            mstrAccountID = Value.Trim()
         End If
      End Set
   End Property

   Public Property FiscalYearID() As String
      Get
         Return mstrFiscalYearID
      End Get
      Set
         If Value Is Nothing Then
            mstrFiscalYearID = String.Empty
         Else
            mstrFiscalYearID = Value.Trim()
         End If
      End Set
   End Property

   Public Property Acres() As Decimal
      Get
         Return mdecAcres
      End Get
      Set
         ' Decimal rounding to three places uses banker's rounding by default, so 1.0005 is stored
         ' as 1.000 while 1.0015 becomes 1.002.
         mdecAcres = Math.Round(Value, 3)
      End Set
   End Property

   ''' <summary>
   ''' Inclusive range enforced by IsValidForInsertUpdateGen; both bounds are also passed into the
   ''' error message.
   ''' </summary>
   Friend Const mcdecAcresMinValue As Decimal = 0
   Friend Const mcdecAcresMaxValue As Decimal = 100000

   Public Function IsValidForInsertUpdateGen() As Boolean

      ' An ID must be empty or exactly 36 characters, the length of a hyphenated GUID string; only
      ' the length is tested, so a 35-character value fails here.
      If Len(mstrRowID) <> 0 And Len(mstrRowID) <> 36 Then
         Call glbError.SetError(utlMsgBase.DatagenNew.GuidValueInvalid, menmFields.RowID, "RowID")
         Return False
      End If

      If Len(mstrAgriStabilityAcresPlantedID) <> 0 And Len(mstrAgriStabilityAcresPlantedID) <> 36 Then
         Call glbError.SetError(utlMsgBase.DatagenNew.GuidValueInvalid, menmFields.AgriStabilityAcresPlantedID, "AgriStabilityAcresPlantedID")
         Return False
      End If

      If Len(mstrAgriStabilityCommodityID) <> 0 And Len(mstrAgriStabilityCommodityID) <> 36 Then
         Call glbError.SetError(utlMsgBase.DatagenNew.GuidValueInvalid, menmFields.AgriStabilityCommodityID, "AgriStabilityCommodityID")
         Return False
      End If
      ' The commodity is optional: an empty ID skips the lookup, but a filled one must resolve to
      ' an existing commodity record.
      If mstrAgriStabilityCommodityID <> String.Empty Then
         If GetAgriStabilityCommodity() Is Nothing Then
            Call glbError.SetError(utlMsgBase.DatagenNew.ForeignRecordMissing, menmFields.AgriStabilityCommodityID, "AgriStabilityCommodityID")
            Return False
         End If
      End If

      If Len(mstrAccountID) <> 0 And Len(mstrAccountID) <> 36 Then
         Call glbError.SetError(utlMsgBase.DatagenNew.GuidValueInvalid, menmFields.AccountID, "AccountID")
         Return False
      End If
      ' An optional account must exist, must have a type code found within "V", and must be
      ' postable; each failure reports its own message against AccountID.
      If mstrAccountID <> String.Empty Then
         Dim oAccount As clsGXAccounts = GetAccount()
         If oAccount Is Nothing Then
            Call glbError.SetError(utlMsgBase.DatagenNew.ForeignRecordMissing, menmFields.AccountID, "AccountID")
            Return False
         End If
         ' InStr searches for TypeCode inside the string "V" and returns 0 when it is not found,
         ' so a code of "V" passes and "E" fails.
         If InStr("V", oAccount.TypeCode) = 0 Then
            Call glbError.SetError(utlMsgBase.DatagenNew.AccountWrongTypeCode, menmFields.AccountID, "AccountID")
            Return False
         End If
         If Not oAccount.IsPostable Then
            Call glbError.SetError(utlMsgBase.DatagenNew.AccountWrongClassCode, menmFields.AccountID, "AccountID")
            Return False
         End If
      End If

      If Len(mstrFiscalYearID) <> 0 And Len(mstrFiscalYearID) <> 36 Then
         Call glbError.SetError(utlMsgBase.DatagenNew.GuidValueInvalid, menmFields.FiscalYearID, "FiscalYearID")
         Return False
      End If
      ' Unlike the commodity and the account, the fiscal year is required: empty fails with
      ' ForeignKeyRequired, and a filled ID must resolve to an existing fiscal year.
      If mstrFiscalYearID = String.Empty Then
         Call glbError.SetError(utlMsgBase.DatagenNew.ForeignKeyRequired, menmFields.FiscalYearID, "FiscalYearID")
         Return False
      ElseIf GetFiscalYear() Is Nothing Then
         Call glbError.SetError(utlMsgBase.DatagenNew.ForeignRecordMissing, menmFields.FiscalYearID, "FiscalYearID")
         Return False
      End If

      ' Acres must lie between 0 and 100000 inclusive, so negatives fail; when set through Acres,
      ' 100000.0004 is stored as 100000.000 and passes.
      If mdecAcres < mcdecAcresMinValue Or mdecAcres > mcdecAcresMaxValue Then
         Call glbError.SetError(utlMsgBase.DatagenNew.NumericValueInvalid, menmFields.Acres, "Acres", mcdecAcresMinValue.ToString(), mcdecAcresMaxValue.ToString())
         Return False
      End If


      Return True

   End Function

   ''' <summary>
   ''' Delete is allowed only when the provider finds a record with this
   ''' AgriStabilityAcresPlantedID; RowID is not consulted.
   ''' </summary>
   Protected Function IsValidForDeleteGen() As Boolean

      If Not prvGXAgriStabilityAcresPlanted.Exists(mstrAgriStabilityAcresPlantedID) Then
         Call glbError.SetError(utlMsgBase.DatagenNew.RecordToDeleteDoesNotExist)
         Return False
      End If

      Return True

   End Function

   ''' <summary>
   ''' Returns Nothing without a lookup when no commodity ID is set, otherwise whatever the provider
   ''' returns for that key; IsValidForInsertUpdateGen treats a Nothing result as a missing record.
   ''' </summary>
   Public Function GetAgriStabilityCommodity() As clsGXAgriStabilityCommodities

      If mstrAgriStabilityCommodityID = String.Empty Then
         Return Nothing
      Else
         Return prvGXAgriStabilityCommodities.GetByKey(mstrAgriStabilityCommodityID)
      End If

   End Function

   Public Function GetAccount() As clsGXAccounts

      If mstrAccountID = String.Empty Then
         Return Nothing
      Else
         Return prvGXAccounts.GetByKey(mstrAccountID)
      End If

   End Function

   Public Function GetFiscalYear() As clsGXFiscalYears

      If mstrFiscalYearID = String.Empty Then
         Return Nothing
      Else
         Return prvGXFiscalYears.GetByKey(mstrFiscalYearID)
      End If

   End Function

   ''' <summary>
   ''' AgriStabilityAcresPlantedID alone identifies the record in lists, the same key the delete
   ''' check uses.
   ''' </summary>
   Public Function GetListKey() As String

      Return mstrAgriStabilityAcresPlantedID

   End Function

   ''' <summary>
   ''' MemberwiseClone makes a shallow copy; the fields here are strings and a Decimal, so assigning
   ''' new values on the copy leaves the original's fields unchanged.
   ''' </summary>
   Public Function Clone() As clsGXAgriStabilityAcresPlanted

      Return CType(MemberwiseClone(), clsGXAgriStabilityAcresPlanted)

   End Function

   ''' <summary>
   ''' Assigns the fields directly rather than through the properties, so values passed here are not
   ''' trimmed, Nothing stays Nothing, and Acres is not rounded; RowID and
   ''' AgriStabilityAcresPlantedID stay empty.
   ''' </summary>
   Public Sub New(ByVal strAgriStabilityCommodityID As String, ByVal strAccountID As String, ByVal strFiscalYearID As String, ByVal decAcres As Decimal)

      mstrAgriStabilityCommodityID = strAgriStabilityCommodityID
      mstrAccountID = strAccountID
      mstrFiscalYearID = strFiscalYearID
      mdecAcres = decAcres

   End Sub

   Public Sub New()
      ' Used for New objects, while the above constructor is used to re-create existing objects.

   End Sub

   ''' <summary>
   ''' Insert and update run the same two stages, field checks first and uniqueness second, so a
   ''' record with a malformed ID never reaches the duplicate queries.
   ''' </summary>
   Public Function IsValidForInsert() As Boolean

      If Not IsValidForInsertUpdateGen() Then
         Return False
      End If

      If Not UserCheck() Then
         Return False
      End If

      Return True

   End Function

   Public Function IsValidForUpdate() As Boolean

      If Not IsValidForInsertUpdateGen() Then
         Return False
      End If

      If Not UserCheck() Then
         Return False
      End If

      Return True

   End Function

   Public Function IsValidForDelete() As Boolean

      If Not IsValidForDeleteGen() Then
         Return False
      End If

      Return True

   End Function

   ''' <summary>
   ''' Enforces two uniqueness rules within a fiscal year: one record per account and one per
   ''' commodity. Each rule is checked only when its ID is filled in, so a record with an empty
   ''' account or commodity never conflicts on that rule.
   ''' </summary>
   Public Function UserCheck() As Boolean

      Dim oTemp As clsGXAgriStabilityAcresPlanted

      If mstrAccountID <> String.Empty Then
         oTemp = prvGXAgriStabilityAcresPlanted.GetByAccountIDFiscalYearID(mstrAccountID, mstrFiscalYearID)
         ' A match is a conflict only when it is a different row. For a new record with an empty
         ' RowID, any match conflicts, while an update of the same row finds itself and passes.
         If oTemp IsNot Nothing AndAlso oTemp.RowID <> mstrRowID Then
            Call glbError.SetError(utlMsgBase.DatagenNew.UniqueUsedByAnotherRecord, menmFields.AccountID, "AccountID, FiscalYearID")
            Return False
         End If
      End If

      If mstrAgriStabilityCommodityID <> String.Empty Then
         oTemp = prvGXAgriStabilityAcresPlanted.GetByAgriStabilityCommodityIDFiscalYearID(mstrAgriStabilityCommodityID, mstrFiscalYearID)
         If oTemp IsNot Nothing AndAlso oTemp.RowID <> mstrRowID Then
            Call glbError.SetError(utlMsgBase.DatagenNew.UniqueUsedByAnotherRecord, menmFields.AgriStabilityCommodityID, "AgriStabilityCommodityID, FiscalYearID")
            Return False
         End If
      End If

      Return True

   End Function

End Class

''' <summary>
''' Holds one unharvested-acres figure for a commodity in a fiscal year and checks it before insert,
''' update or delete. Setters trim strings, map Nothing to empty and round Acres to three places.
''' IsValidForInsert and IsValidForUpdate both run only IsValidForInsertUpdateGen, which records the
''' first failed check through glbError and stops there. The commodity and fiscal-year pair serves
''' as the record's key for delete checks and list keys.
''' </summary>
Friend Class clsGXAgriStabilityAcresUnharvested
   Protected mstrRowID As String = String.Empty
   Protected mstrAgriStabilityCommodityID As String = String.Empty
   Protected mstrFiscalYearID As String = String.Empty
   Protected mdecAcres As Decimal

   ''' <summary>
   ''' Field codes for glbError count up from 36, so FiscalYearID is 38 and Acres is 39.
   ''' </summary>
   Friend Enum menmFields
      RowID = 36
      AgriStabilityCommodityID
      FiscalYearID
      Acres
   End Enum

   Public Property RowID() As String
      Get
         Return mstrRowID
      End Get
      Set
         If Value Is Nothing Then
            mstrRowID = String.Empty
         Else
            mstrRowID = Value.Trim()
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
         ' Rounded to three decimal places with banker's rounding, so 2.0125 is stored as 2.012.
         mdecAcres = Math.Round(Value, 3)
      End Set
   End Property

   Friend Const mcdecAcresMinValue As Decimal = 0
   Friend Const mcdecAcresMaxValue As Decimal = 100000

   Public Function IsValidForInsertUpdateGen() As Boolean

      ' An ID must be empty or exactly 36 characters, the length of a hyphenated GUID string; any
      ' other length fails before any foreign key is looked up.
      If Len(mstrRowID) <> 0 And Len(mstrRowID) <> 36 Then
         Call glbError.SetError(utlMsgBase.DatagenNew.GuidValueInvalid, menmFields.RowID, "RowID")
         Return False
      End If

      If Len(mstrAgriStabilityCommodityID) <> 0 And Len(mstrAgriStabilityCommodityID) <> 36 Then
         Call glbError.SetError(utlMsgBase.DatagenNew.GuidValueInvalid, menmFields.AgriStabilityCommodityID, "AgriStabilityCommodityID")
         Return False
      End If
      ' Both the commodity and the fiscal year are required here: an empty ID fails with
      ' ForeignKeyRequired, and a filled one must resolve through its lookup.
      If mstrAgriStabilityCommodityID = String.Empty Then
         Call glbError.SetError(utlMsgBase.DatagenNew.ForeignKeyRequired, menmFields.AgriStabilityCommodityID, "AgriStabilityCommodityID")
         Return False
      ElseIf GetAgriStabilityCommodity() Is Nothing Then
         Call glbError.SetError(utlMsgBase.DatagenNew.ForeignRecordMissing, menmFields.AgriStabilityCommodityID, "AgriStabilityCommodityID")
         Return False
      End If

      If Len(mstrFiscalYearID) <> 0 And Len(mstrFiscalYearID) <> 36 Then
         Call glbError.SetError(utlMsgBase.DatagenNew.GuidValueInvalid, menmFields.FiscalYearID, "FiscalYearID")
         Return False
      End If
      If mstrFiscalYearID = String.Empty Then
         Call glbError.SetError(utlMsgBase.DatagenNew.ForeignKeyRequired, menmFields.FiscalYearID, "FiscalYearID")
         Return False
      ElseIf GetFiscalYear() Is Nothing Then
         Call glbError.SetError(utlMsgBase.DatagenNew.ForeignRecordMissing, menmFields.FiscalYearID, "FiscalYearID")
         Return False
      End If

      ' Accepts 0 to 100000 inclusive, the same bounds as planted acres; both bounds are passed
      ' into the error text.
      If mdecAcres < mcdecAcresMinValue Or mdecAcres > mcdecAcresMaxValue Then
         Call glbError.SetError(utlMsgBase.DatagenNew.NumericValueInvalid, menmFields.Acres, "Acres", mcdecAcresMinValue.ToString(), mcdecAcresMaxValue.ToString())
         Return False
      End If


      Return True

   End Function

   ''' <summary>
   ''' The existence check uses the commodity and fiscal-year pair rather than RowID, so a delete
   ''' passes only when a row with both IDs is found.
   ''' </summary>
   Protected Function IsValidForDeleteGen() As Boolean

      If Not prvGXAgriStabilityAcresUnharvested.Exists(mstrAgriStabilityCommodityID, mstrFiscalYearID) Then
         Call glbError.SetError(utlMsgBase.DatagenNew.RecordToDeleteDoesNotExist)
         Return False
      End If

      Return True

   End Function

   Public Function GetAgriStabilityCommodity() As clsGXAgriStabilityCommodities

      If mstrAgriStabilityCommodityID = String.Empty Then
         Return Nothing
      Else
         Return prvGXAgriStabilityCommodities.GetByKey(mstrAgriStabilityCommodityID)
      End If

   End Function

   Public Function GetFiscalYear() As clsGXFiscalYears

      If mstrFiscalYearID = String.Empty Then
         Return Nothing
      Else
         Return prvGXFiscalYears.GetByKey(mstrFiscalYearID)
      End If

   End Function

   Public Function GetListKey() As String

      ' Joins the two key IDs with a comma; two 36-character IDs give a 73-character key, and two
      ' empty IDs give just ",".
      Return mstrAgriStabilityCommodityID & "," & mstrFiscalYearID

   End Function

   Public Function Clone() As clsGXAgriStabilityAcresUnharvested

      Return CType(MemberwiseClone(), clsGXAgriStabilityAcresUnharvested)

   End Function

   ''' <summary>
   ''' Fields are set directly, so no trimming, null mapping or rounding is applied; RowID is left
   ''' empty.
   ''' </summary>
   Public Sub New(ByVal strAgriStabilityCommodityID As String, ByVal strFiscalYearID As String, ByVal decAcres As Decimal)

      mstrAgriStabilityCommodityID = strAgriStabilityCommodityID
      mstrFiscalYearID = strFiscalYearID
      mdecAcres = decAcres

   End Sub

   Public Sub New()
      ' Used for New objects, while the above constructor is used to re-create existing objects.

   End Sub

   ''' <summary>
   ''' Only the field checks run here; no uniqueness check follows, and insert and update validation
   ''' are identical.
   ''' </summary>
   Public Function IsValidForInsert() As Boolean

      If Not IsValidForInsertUpdateGen() Then
         Return False
      End If

      Return True

   End Function

   Public Function IsValidForUpdate() As Boolean

      If Not IsValidForInsertUpdateGen() Then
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

End Class

''' <summary>
''' Holds a perishable-sales entry tied to one transaction detail and one fiscal year, carrying a
''' payment date, and checks it before insert, update or delete. Both foreign keys are required and
''' must resolve through their lookups, and the payment date must not fall before 1 January 1900.
''' The transaction detail ID serves both as the list key and as the key for the delete existence
''' check. Failures are recorded through glbError, and validation stops at the first one.
''' </summary>
Friend Class clsGXAgriStabilityPEIPerishableSales
   Protected mstrRowID As String = String.Empty
   Protected mstrTransactionDetailID As String = String.Empty
   Protected mstrFiscalYearID As String = String.Empty
   ''' <summary>
   ''' Nothing for a Date is its minimum value, midnight on 1 January of year 1, so a payment date
   ''' that is never set fails the 1900 check.
   ''' </summary>
   Protected mdtmPaymentDate As Date = Nothing

   ''' <summary>
   ''' Field codes for glbError count up from 45, so TransactionDetailID is 46 and PaymentDate is
   ''' 48.
   ''' </summary>
   Friend Enum menmFields
      RowID = 45
      TransactionDetailID
      FiscalYearID
      PaymentDate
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

   Public Property TransactionDetailID() As String
      Get
         Return mstrTransactionDetailID
      End Get
      Set
         If Value Is Nothing Then
            mstrTransactionDetailID = String.Empty
         Else
            mstrTransactionDetailID = Value.Trim()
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

   Public Property PaymentDate() As Date
      Get
         Return mdtmPaymentDate
      End Get
      Set
         mdtmPaymentDate = Value
      End Set
   End Property

   Public Function IsValidForInsertUpdateGen() As Boolean

      ' Each ID must be empty or exactly 36 characters, the length of a hyphenated GUID string;
      ' this is checked before the lookups run.
      If Len(mstrRowID) <> 0 And Len(mstrRowID) <> 36 Then
         Call glbError.SetError(utlMsgBase.DatagenNew.GuidValueInvalid, menmFields.RowID, "RowID")
         Return False
      End If

      If Len(mstrTransactionDetailID) <> 0 And Len(mstrTransactionDetailID) <> 36 Then
         Call glbError.SetError(utlMsgBase.DatagenNew.GuidValueInvalid, menmFields.TransactionDetailID, "TransactionDetailID")
         Return False
      End If
      ' The transaction detail is required: empty fails with ForeignKeyRequired, and a filled ID
      ' must resolve to an existing detail.
      If mstrTransactionDetailID = String.Empty Then
         Call glbError.SetError(utlMsgBase.DatagenNew.ForeignKeyRequired, menmFields.TransactionDetailID, "TransactionDetailID")
         Return False
      ElseIf GetTransactionDetail() Is Nothing Then
         Call glbError.SetError(utlMsgBase.DatagenNew.ForeignRecordMissing, menmFields.TransactionDetailID, "TransactionDetailID")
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

      ' Only a lower bound is enforced: any date on or after 1 January 1900 passes, with no upper
      ' limit.
      If mdtmPaymentDate < #1/1/1900# Then
         Call glbError.SetError(utlMsgBase.DatagenNew.DateTooLow, menmFields.PaymentDate, "PaymentDate")
         Return False
      End If


      Return True

   End Function

   ''' <summary>
   ''' The record is identified for deletion by TransactionDetailID alone; RowID and FiscalYearID
   ''' are not part of this check.
   ''' </summary>
   Protected Function IsValidForDeleteGen() As Boolean

      If Not prvGXAgriStabilityPEIPerishableSales.Exists(mstrTransactionDetailID) Then
         Call glbError.SetError(utlMsgBase.DatagenNew.RecordToDeleteDoesNotExist)
         Return False
      End If

      Return True

   End Function

   Public Function GetTransactionDetail() As clsGXTransactionDetails

      If mstrTransactionDetailID = String.Empty Then
         Return Nothing
      Else
         Return prvGXTransactionDetails.GetByKey(mstrTransactionDetailID)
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

      Return mstrTransactionDetailID

   End Function

   Public Function Clone() As clsGXAgriStabilityPEIPerishableSales

      Return CType(MemberwiseClone(), clsGXAgriStabilityPEIPerishableSales)

   End Function

   ''' <summary>
   ''' Sets the fields directly, so the IDs are not trimmed or null-mapped, and RowID stays empty.
   ''' </summary>
   Public Sub New(ByVal strTransactionDetailID As String, ByVal strFiscalYearID As String, ByVal dtmPaymentDate As Date)

      mstrTransactionDetailID = strTransactionDetailID
      mstrFiscalYearID = strFiscalYearID
      mdtmPaymentDate = dtmPaymentDate

   End Sub

   Public Sub New()
      ' Used for New objects, while the above constructor is used to re-create existing objects.

   End Sub

   ''' <summary>
   ''' Insert and update apply the same field checks; no separate uniqueness check runs.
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

''' <summary>
''' Holds one tax remittance record in memory and decides whether it may be inserted, updated or
''' deleted. When IDs are assigned through the properties, the setters turn Nothing into an empty
''' string and trim the rest, so the validation methods see normalised values. IsValidForInsert runs
''' the shared field checks and then a duplicate lookup. IsValidForUpdate runs only the shared field
''' checks. IsValidForDelete checks that the row exists and that no transaction details point at it.
''' Each check stops at the first failure and records it through SetError, passing a menmFields
''' value and a field name so the caller can tell which input was rejected.
''' </summary>
Friend Class clsGXTaxRemittances

  Protected mstrRowID As String = String.Empty
  Protected mstrTaxRemittanceID As String = String.Empty
  Protected mintTaxRemittanceNumber As Integer
  ''' <summary>
  ''' Nothing for a Date is 1 January 0001, so a remittance whose dates are never set fails the 1900
  ''' check in IsValidForInsertUpdateGen.
  ''' </summary>
  Protected mdtmStartDate As Date = Nothing
  Protected mdtmStopDate As Date = Nothing
  Protected mintRemittanceType As Integer
  Protected mstrTransactionID As String = String.Empty

  ' <Generated>
  Friend Const mcintTaxRemittanceNumberMinValue As Integer = 1
  ''' <summary>
  ''' Together with the minimum above, this limits TaxRemittanceNumber to 1 through 99999999, so the
  ''' default 0 is outside the range.
  ''' </summary>
  Friend Const mcintTaxRemittanceNumberMaxValue As Integer = 99999999
  ' </Generated>

  Friend Enum menmFields As Integer
    ''' <summary>
    ''' Field codes passed to SetError to identify the failing field; the numbers are used as they
    ''' stand and nothing here computes them.
    ''' </summary>
    RowID = 709
    TaxRemittanceID = 710
    TaxRemittanceNumber = 711
    StartDate = 712
    StopDate = 713
    RemittanceType = 714
    TransactionID = 715
  End Enum

  ''' <summary>
  ''' The shared field checks come first, so the duplicate query only runs for a record whose
  ''' number, dates and type have already passed. The method returns False at the first failing
  ''' step.
  ''' </summary>
  Public Function IsValidForInsert() As Boolean

    ' <Generated>
    If Not IsValidForInsertUpdateGen() Then Return False
    ' </Generated>

    If Not UserCheckInsert() Then Return False

    Return True

  End Function

  ''' <summary>
  ''' Runs only the shared field checks; the number, type and date duplicate lookup in
  ''' UserCheckInsert is not applied on update.
  ''' </summary>
  Public Function IsValidForUpdate() As Boolean

    ' <Generated>
    If Not IsValidForInsertUpdateGen() Then Return False
    ' </Generated>

    Return True

  End Function

  ''' <summary>
  ''' Delete needs only the key and the absence of dependent rows; fields other than TaxRemittanceID
  ''' are not checked.
  ''' </summary>
  Public Function IsValidForDelete() As Boolean

    ' <Generated>
    If Not IsValidForDeleteGen() Then Return False
    ' </Generated>

    Return True

  End Function

  ''' <summary>
  ''' Asks the manager whether a remittance with the same number, type, start date and stop date
  ''' already exists. If one does, the error carries the tax name looked up from RemittanceType as
  ''' its argument.
  ''' </summary>
  Private Function UserCheckInsert() As Boolean

    'tax type/year must be unique
    If mgrGXTaxRemittances.GetExistsByTaxRemittanceNumberTaxTypeDate(TaxRemittanceNumber, RemittanceType, StartDate, StopDate) Then
      SetError(-1781548501, mgrGXBusinessInformation.GetTaxName(RemittanceType), "", "")
      Return False
    End If

    Return True

  End Function

  Public Property RowID() As String
    Get
      Return mstrRowID
    End Get
    Set(ByVal Value As String)
      ' Nothing becomes empty and surrounding spaces are dropped, so " abc " is stored as "abc";
      ' the later 36-character check counts the trimmed length.
      If Value Is Nothing Then
        mstrRowID = String.Empty
      Else
        mstrRowID = Value.Trim
      End If
    End Set
  End Property

  Public Property TaxRemittanceID() As String
    Get
      Return mstrTaxRemittanceID
    End Get
    Set(ByVal Value As String)
      If Value Is Nothing Then
        mstrTaxRemittanceID = String.Empty
      Else
        mstrTaxRemittanceID = Value.Trim
      End If
    End Set
  End Property

  Public Property TaxRemittanceNumber() As Integer
    Get
      Return mintTaxRemittanceNumber
    End Get
    Set(ByVal Value As Integer)
      mintTaxRemittanceNumber = Value
    End Set
  End Property

  Public Property StartDate() As Date
    Get
      Return mdtmStartDate
    End Get
    Set(ByVal Value As Date)
      mdtmStartDate = Value
    End Set
  End Property

  Public Property StopDate() As Date
    Get
      Return mdtmStopDate
    End Get
    Set(ByVal Value As Date)
      mdtmStopDate = Value
    End Set
  End Property

  Public Property RemittanceType() As Integer
    Get
      Return mintRemittanceType
    End Get
    Set(ByVal Value As Integer)
      mintRemittanceType = Value
    End Set
  End Property

  Public Property TransactionID() As String
    Get
      Return mstrTransactionID
    End Get
    Set(ByVal Value As String)
      If Value Is Nothing Then
        mstrTransactionID = String.Empty
      Else
        mstrTransactionID = Value.Trim
      End If
    End Set
  End Property

  Public Function IsValidForInsertUpdateGen() As Boolean

    ' An ID may be empty or exactly 36 characters long, so a length of 0 or 36 passes and 35
    ' fails.
    If Len(mstrRowID) <> 0 And Len(mstrRowID) <> 36 Then
      SetError(-1175107497, menmFields.RowID, "RowID", "", "")
      Return False
    End If

    If Len(mstrTaxRemittanceID) <> 0 And Len(mstrTaxRemittanceID) <> 36 Then
      SetError(-1175107497, menmFields.TaxRemittanceID, "TaxRemittanceID", "", "")
      Return False
    End If

    ' With the constants, 0 and 100000000 fail while 1 and 99999999 pass; the bounds are sent as
    ' the error's extra arguments.
    If mintTaxRemittanceNumber < mcintTaxRemittanceNumberMinValue _
    Or mintTaxRemittanceNumber > mcintTaxRemittanceNumberMaxValue Then
      SetError(-272612277, menmFields.TaxRemittanceNumber, "TaxRemittanceNumber", mcintTaxRemittanceNumberMinValue.ToString, mcintTaxRemittanceNumberMaxValue.ToString)
      Return False
    End If

    ' An unset Date (year 1) fails here. Start and stop dates are each checked against 1900, not
    ' against each other.
    If mdtmStartDate < #1/1/1900# Then
      SetError(-336118012, menmFields.StartDate, "StartDate", "", "")
      Return False
    End If

    If mdtmStopDate < #1/1/1900# Then
      SetError(-336118012, menmFields.StopDate, "StopDate", "", "")
      Return False
    End If

    ' RemittanceType must be one of the values held in the TaxRemittanceType static list.
    If Not mgrGXStatic.StExists(mgrGXStatic.genmIStatic.TaxRemittanceType, mintRemittanceType) Then
      SetError(-1443298289, menmFields.RemittanceType, "RemittanceType", "", "")
      Return False
    End If

    If Len(mstrTransactionID) <> 0 And Len(mstrTransactionID) <> 36 Then
      SetError(-1175107497, menmFields.TransactionID, "TransactionID", "", "")
      Return False
    End If

    ' Runs after the length check, so only a non-empty TransactionID of the right length triggers
    ' the database lookup; an empty one is accepted without a query.
    If mstrTransactionID <> String.Empty AndAlso GetTransaction() Is Nothing Then
      SetError(888933933, menmFields.TransactionID, "TransactionID", "", "")
      Return False
    End If

    Return True

  End Function

  Protected Function IsValidForDeleteGen() As Boolean

    ' The record must still be stored under its TaxRemittanceID before a delete is allowed.
    If Not prvGXTaxRemittances.Exists(mstrTaxRemittanceID) Then
      SetError(-1498521962, "", "", "")
      Return False
    End If

    ' Transaction details can reference a remittance through either a PST or a GST column. A
    ' reference in either one blocks the delete, with the same error code and the
    ' TransactionDetails table description.
    If prvGXTransactionDetails.CountByPSTRemittanceID(mstrTaxRemittanceID) > 0 Then
      SetError(-505307653, menmFields.TaxRemittanceID, mgrDbCommon.GetTableNameDescription(mgrDbCommon.genmTable.TransactionDetails), "", "")
      Return False
    End If

    If prvGXTransactionDetails.CountByGSTRemittanceID(mstrTaxRemittanceID) > 0 Then
      SetError(-505307653, menmFields.TaxRemittanceID, mgrDbCommon.GetTableNameDescription(mgrDbCommon.genmTable.TransactionDetails), "", "")
      Return False
    End If

    Return True

  End Function

  Public Function GetTransaction() As clsGXTransactions

    ' An empty ID means there is no linked transaction, so the method returns Nothing without a
    ' query.
    If mstrTransactionID = String.Empty Then
      Return Nothing
    End If

    Return prvGXTransactions.GetByKey(mstrTransactionID)

  End Function

  ''' <summary>
  ''' TaxRemittanceID serves as the key when records are gathered into keyed collections.
  ''' </summary>
  Public Function GetListKey() As String

    ' <Generated>
    Return mstrTaxRemittanceID
    ' </Generated>

  End Function

  ''' <summary>
  ''' MemberwiseClone copies every field, and all of them are strings, integers or dates, so the
  ''' copy shares no mutable state with the original.
  ''' </summary>
  Public Function Clone() As clsGXTaxRemittances

    ' <Generated>
    Return DirectCast(MemberwiseClone(), clsGXTaxRemittances)
    ' </Generated>

  End Function

  ' <Generated>
  Public Sub New(ByVal intTaxRemittanceNumber As Integer, ByVal dtmStartDate As Date, ByVal dtmStopDate As Date, ByVal intRemittanceType As Integer, ByVal strTransactionID As String)

    ' Assigns the fields directly and bypasses the setters, so the transaction ID is kept exactly
    ' as passed, without trimming or Nothing-to-empty conversion. RowID and TaxRemittanceID stay
    ' empty.
    mintTaxRemittanceNumber = intTaxRemittanceNumber
    mdtmStartDate = dtmStartDate
    mdtmStopDate = dtmStopDate
    mintRemittanceType = intRemittanceType
    mstrTransactionID = strTransactionID

  End Sub

  ''' <summary>
  ''' Leaves every field at its declared default, such as number 0 and year-1 dates, which
  ''' IsValidForInsertUpdateGen rejects until the number, dates and type are set.
  ''' </summary>
  Public Sub New()

  End Sub
  ' </Generated>

End Class

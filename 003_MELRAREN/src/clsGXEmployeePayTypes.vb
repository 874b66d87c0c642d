''' <summary>
''' Holds one employee pay-type record and validates it for insert, update and delete. Setters trim
''' text, map Nothing to an empty string, round Quantity to three places and round Rate to four. The
''' five-argument constructor stores raw values. IsValidForInsert and IsValidForUpdate both run only
''' IsValidForInsertUpdateGen, while IsValidForDelete runs IsValidForDeleteGen. Each validator stops
''' at the first failing rule after one glbError.SetError call. The employee and pay-type pair
''' identifies the record for both the delete check and GetListKey.
''' </summary>
Friend Class clsGXEmployeePayTypes

   Protected mstrRowID As String = String.Empty
   Protected mstrEmployeeID As String = String.Empty
   Protected mstrPayTypeID As String = String.Empty
   Protected mdecQuantity As Decimal
   Protected mdecRate As Decimal
   ''' <summary>
   ''' This field has no initializer, so the parameterless constructor leaves it Nothing. The
   ''' comparison with String.Empty in validation treats Nothing as empty.
   ''' </summary>
   Protected mstrRL1BoxOSource As String

   ''' <summary>
   ''' Numbers 330 to 335 are repeated as literals in SetError below and must stay in step with this
   ''' enum.
   ''' </summary>
   Friend Enum menmFields As Integer
      RowID = 330
      EmployeeID = 331
      PayTypeID = 332
      Quantity = 333
      Rate = 334
      RL1BoxOSource = 335
   End Enum

   Public Property RowID() As String
      Get
         Return mstrRowID
      End Get
      Set(ByVal Value As String)
         If Value Is Nothing Then mstrRowID = String.Empty Else mstrRowID = Value.Trim
      End Set
   End Property

   Public Property EmployeeID() As String
      Get
         Return mstrEmployeeID
      End Get
      Set(ByVal Value As String)
         If Value Is Nothing Then mstrEmployeeID = String.Empty Else mstrEmployeeID = Value.Trim
      End Set
   End Property

   Public Property PayTypeID() As String
      Get
         Return mstrPayTypeID
      End Get
      Set(ByVal Value As String)
         If Value Is Nothing Then mstrPayTypeID = String.Empty Else mstrPayTypeID = Value.Trim
      End Set
   End Property

   Public Property Quantity() As Decimal
      Get
         Return mdecQuantity
      End Get
      Set(ByVal Value As Decimal)
         ' Midpoint-to-even at three places: 2.0005 becomes 2.000 and 2.0015 becomes 2.002.
         mdecQuantity = Math.Round(Value, 3)
      End Set
   End Property
   ''' <summary>
   ''' Quantity is the only bounded value here that may be negative, down to -99999999.999.
   ''' </summary>
   Friend Const mcdecQuantityMinValue As Decimal = -99999999.999D
   Friend Const mcdecQuantityMaxValue As Decimal = 99999999.999D

   Public Property Rate() As Decimal
      Get
         Return mdecRate
      End Get
      Set(ByVal Value As Decimal)
         ' Rate keeps four places, matching the four-place maximum 99999999.9999, and no separate
         ' decimals check exists for it.
         mdecRate = Math.Round(Value, 4)
      End Set
   End Property
   Friend Const mcdecRateMinValue As Decimal = 0D
   Friend Const mcdecRateMaxValue As Decimal = 99999999.9999D

   Public Property RL1BoxOSource() As String
      Get
         Return mstrRL1BoxOSource
      End Get
      Set(ByVal Value As String)
         ' Trimming lets a padded code still match the static list check in validation.
         If Value Is Nothing Then mstrRL1BoxOSource = String.Empty Else mstrRL1BoxOSource = Value.Trim
      End Set
   End Property

   Public Function IsValidForInsertUpdateGen() As Boolean

      If Len(Me.mstrRowID) <> 0 _
            And Len(Me.mstrRowID) <> 36 Then
         glbError.SetError(-1175107497I, 330, "RowID", "", "")
         Return False
      End If
      If Len(Me.mstrEmployeeID) <> 0 _
            And Len(Me.mstrEmployeeID) <> 36 Then
         glbError.SetError(-1175107497I, 331, "EmployeeID", "", "")
         Return False
      End If
      If Me.mstrEmployeeID = String.Empty Then
         glbError.SetError(1067296858I, 331, "EmployeeID", "", "")
         Return False
      End If
      If Me.GetEmployee Is Nothing Then
         glbError.SetError(888933933I, 331, "EmployeeID", "", "")
         Return False
      End If
      ' An empty PayTypeID passes the length test and is then caught by the required-field test
      ' that follows.
      If Len(Me.mstrPayTypeID) <> 0 _
            And Len(Me.mstrPayTypeID) <> 36 Then
         glbError.SetError(-1175107497I, 332, "PayTypeID", "", "")
         Return False
      End If
      If Me.mstrPayTypeID = String.Empty Then
         glbError.SetError(1067296858I, 332, "PayTypeID", "", "")
         Return False
      End If
      ' The pay type must resolve through prvGXPayTypes.GetByKey, just as the employee must
      ' through prvGXEmployees.
      If Me.GetPayType Is Nothing Then
         glbError.SetError(888933933I, 332, "PayTypeID", "", "")
         Return False
      End If
      ' Quantity and Rate are checked only against their ranges; no utlCmn.CheckDecimals call
      ' follows either one.
      If Me.mdecQuantity < clsGXEmployeePayTypes.mcdecQuantityMinValue _
            Or Me.mdecQuantity > clsGXEmployeePayTypes.mcdecQuantityMaxValue Then
         glbError.SetError(-272612277I, 333, "Quantity", clsGXEmployeePayTypes.mcdecQuantityMinValue.ToString, clsGXEmployeePayTypes.mcdecQuantityMaxValue.ToString)
         Return False
      End If
      If Me.mdecRate < clsGXEmployeePayTypes.mcdecRateMinValue _
            Or Me.mdecRate > clsGXEmployeePayTypes.mcdecRateMaxValue Then
         glbError.SetError(-272612277I, 334, "Rate", clsGXEmployeePayTypes.mcdecRateMinValue.ToString, clsGXEmployeePayTypes.mcdecRateMaxValue.ToString)
         Return False
      End If
      ' An empty source is optional and skips the list check.
      If Me.mstrRL1BoxOSource <> String.Empty Then
         ' A non-empty value must appear in the RL1BoxOSource list held by mgrGXStatic.
         If mgrGXStatic.StExists(mgrGXStatic.genmSStatic.RL1BoxOSource, Me.mstrRL1BoxOSource) = False Then
            glbError.SetError(-1443298289I, 335, "RL1BoxOSource", "", "")
            Return False
         End If
      End If
      Return True

   End Function

   Protected Function IsValidForDeleteGen() As Boolean

      ' Existence is tested by the employee and pay-type pair, and RowID is not passed.
      If prvGXEmployeePayTypes.Exists(Me.mstrEmployeeID, Me.mstrPayTypeID) = False Then
         glbError.SetError(-1498521962I, "", "", "")
         Return False
      End If
      Return True

   End Function

   Public Function GetEmployee() As clsGXEmployees

      If Me.mstrEmployeeID = String.Empty Then Return Nothing
      Return prvGXEmployees.GetByKey(Me.mstrEmployeeID)

   End Function

   Public Function GetPayType() As clsGXPayTypes

      ' An empty ID returns Nothing without a provider call.
      If Me.mstrPayTypeID = String.Empty Then Return Nothing
      Return prvGXPayTypes.GetByKey(Me.mstrPayTypeID)

   End Function

   Public Function GetListKey() As String
      ' Builds the comma-joined employee and pay-type IDs, the same pair the delete check uses.
      Return Me.mstrEmployeeID & "," & Me.mstrPayTypeID
   End Function

   Public Function Clone() As clsGXEmployeePayTypes

      Return DirectCast(Me.MemberwiseClone, clsGXEmployeePayTypes)

   End Function

   Public Sub New(ByVal strEmployeeID As String, ByVal strPayTypeID As String, ByVal decQuantity As Decimal, ByVal decRate As Decimal, ByVal strRL1BoxOSource As String)

      ' Arguments are stored untrimmed and unrounded, so a quantity with four places stays that
      ' way until a setter is used.
      Me.mstrEmployeeID = strEmployeeID
      Me.mstrPayTypeID = strPayTypeID
      Me.mdecQuantity = decQuantity
      Me.mdecRate = decRate
      Me.mstrRL1BoxOSource = strRL1BoxOSource

   End Sub

   Public Sub New()

   End Sub

   Public Function IsValidForInsert() As Boolean

      ' Insert and update apply the same rules, and no extra record-level check is added here.
      If IsValidForInsertUpdateGen() = False Then Return False

      Return True

   End Function

   Public Function IsValidForUpdate() As Boolean

      If IsValidForInsertUpdateGen() = False Then Return False

      Return True

   End Function

   Public Function IsValidForDelete() As Boolean

      If IsValidForDeleteGen() = False Then Return False

      Return True

   End Function

End Class

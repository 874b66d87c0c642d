''' <summary>
''' Holds one employee-deduction record and decides whether it may be inserted, updated or deleted.
''' Property setters normalize input: they trim text, turn Nothing into an empty string and round
''' decimals. The four-argument constructor writes the fields directly and skips that normalization.
''' IsValidForInsert and IsValidForUpdate run IsValidForInsertUpdateGen and then UserCheck, while
''' IsValidForDelete runs only IsValidForDeleteGen. Every check stops at its first failure, records
''' one error through glbError.SetError and returns False, so a caller gets one reason at a time.
''' </summary>
Friend Class clsGXEmployeeDeductions

   Protected mstrRowID As String = String.Empty
   Protected mstrEmployeeID As String = String.Empty
   Protected mstrDeductionID As String = String.Empty
   Protected mdecAmount As Decimal
   Protected mdecPercent As Decimal

   ''' <summary>
   ''' The validation code passes numbers 314 to 318 to SetError as literals instead of reading this
   ''' enum, so renumbering a member here means changing the matching literal too.
   ''' </summary>
   Friend Enum menmFields As Integer
      RowID = 314
      EmployeeID = 315
      DeductionID = 316
      Amount = 317
      Percent = 318
   End Enum

   Public Property RowID() As String
      Get
         Return mstrRowID
      End Get
      Set(ByVal Value As String)
         ' Surrounding spaces are dropped here, so the later length and empty checks see the
         ' trimmed text.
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

   Public Property DeductionID() As String
      Get
         Return mstrDeductionID
      End Get
      Set(ByVal Value As String)
         If Value Is Nothing Then mstrDeductionID = String.Empty Else mstrDeductionID = Value.Trim
      End Set
   End Property

   Public Property Amount() As Decimal
      Get
         Return mdecAmount
      End Get
      Set(ByVal Value As Decimal)
         ' Math.Round uses midpoint-to-even rounding by default, so 1.23455 is stored as 1.2346
         ' and 1.23445 as 1.2344. Four places survive here, even though validation passes 2 to
         ' utlCmn.CheckDecimals.
         mdecAmount = Math.Round(Value, 4)
      End Set
   End Property
   Friend Const mcdecAmountMinValue As Decimal = 0D
   Friend Const mcdecAmountMaxValue As Decimal = 99999999.99D

   Public Property Percent() As Decimal
      Get
         Return mdecPercent
      End Get
      Set(ByVal Value As Decimal)
         ' Same midpoint-to-even rule at two places: 12.345 becomes 12.34 and 12.355 becomes
         ' 12.36.
         mdecPercent = Math.Round(Value, 2)
      End Set
   End Property
   Friend Const mcdecPercentMinValue As Decimal = 0D
   Friend Const mcdecPercentMaxValue As Decimal = 100D

   Public Function IsValidForInsertUpdateGen() As Boolean

      ' An empty RowID passes, and any other value must be exactly 36 characters; only the length
      ' is tested, not the content. Len returns 0 for Nothing.
      If Len(Me.mstrRowID) <> 0 _
            And Len(Me.mstrRowID) <> 36 Then
         glbError.SetError(-1175107497I, 314, "RowID", "", "")
         Return False
      End If
      If Len(Me.mstrEmployeeID) <> 0 _
            And Len(Me.mstrEmployeeID) <> 36 Then
         glbError.SetError(-1175107497I, 315, "EmployeeID", "", "")
         Return False
      End If
      ' Runs after the length test, so an empty EmployeeID gets its own required-field error
      ' instead of reaching the lookup.
      If Me.mstrEmployeeID = String.Empty Then
         glbError.SetError(1067296858I, 315, "EmployeeID", "", "")
         Return False
      End If
      ' A well-formed ID that prvGXEmployees.GetByKey cannot resolve fails here.
      If Me.GetEmployee Is Nothing Then
         glbError.SetError(888933933I, 315, "EmployeeID", "", "")
         Return False
      End If
      If Len(Me.mstrDeductionID) <> 0 _
            And Len(Me.mstrDeductionID) <> 36 Then
         glbError.SetError(-1175107497I, 316, "DeductionID", "", "")
         Return False
      End If
      If Me.mstrDeductionID = String.Empty Then
         glbError.SetError(1067296858I, 316, "DeductionID", "", "")
         Return False
      End If
      If Me.GetDeduction Is Nothing Then
         glbError.SetError(888933933I, 316, "DeductionID", "", "")
         Return False
      End If
      If Me.mdecAmount < clsGXEmployeeDeductions.mcdecAmountMinValue _
            Or Me.mdecAmount > clsGXEmployeeDeductions.mcdecAmountMaxValue Then
         glbError.SetError(-272612277I, 317, "Amount", clsGXEmployeeDeductions.mcdecAmountMinValue.ToString, clsGXEmployeeDeductions.mcdecAmountMaxValue.ToString)
         Return False
      End If
      ' Runs only after the range check passes, so an out-of-range amount is reported as a range
      ' error and not a decimals error.
      If utlCmn.CheckDecimals(Me.mdecAmount, 2) = False Then
         glbError.SetError(112174595I, 317, "Amount", clsGXEmployeeDeductions.mcdecAmountMinValue.ToString, clsGXEmployeeDeductions.mcdecAmountMaxValue.ToString)
         Return False
      End If
      ' Percent gets a range check only; no decimal-places check follows it.
      If Me.mdecPercent < clsGXEmployeeDeductions.mcdecPercentMinValue _
            Or Me.mdecPercent > clsGXEmployeeDeductions.mcdecPercentMaxValue Then
         glbError.SetError(-272612277I, 318, "Percent", clsGXEmployeeDeductions.mcdecPercentMinValue.ToString, clsGXEmployeeDeductions.mcdecPercentMaxValue.ToString)
         Return False
      End If
      Return True

   End Function

   Protected Function IsValidForDeleteGen() As Boolean

      ' Existence is tested by the employee and deduction pair, and RowID is not passed.
      If prvGXEmployeeDeductions.Exists(Me.mstrEmployeeID, Me.mstrDeductionID) = False Then
         glbError.SetError(-1498521962I, "", "", "")
         Return False
      End If
      Return True

   End Function

   Public Function GetEmployee() As clsGXEmployees

      ' An empty ID returns Nothing without calling the provider.
      If Me.mstrEmployeeID = String.Empty Then Return Nothing
      Return prvGXEmployees.GetByKey(Me.mstrEmployeeID)

   End Function

   Public Function GetDeduction() As clsGXDeductions

      If Me.mstrDeductionID = String.Empty Then Return Nothing
      Return prvGXDeductions.GetByKey(Me.mstrDeductionID)

   End Function

   Public Function GetListKey() As String
      ' Joins the same pair the delete check uses, with a comma between them. For example, "E1"
      ' and "D1" give "E1,D1", and an empty employee ID gives ",D1".
      Return Me.mstrEmployeeID & "," & Me.mstrDeductionID
   End Function

   Public Function Clone() As clsGXEmployeeDeductions

      ' Every field is a String or a Decimal, so the shallow copy can be changed without affecting
      ' the original.
      Return DirectCast(Me.MemberwiseClone, clsGXEmployeeDeductions)

   End Function

   Public Sub New(ByVal strEmployeeID As String, ByVal strDeductionID As String, ByVal decAmount As Decimal, ByVal decPercent As Decimal)

      ' The arguments are neither trimmed nor rounded here, and a Nothing ID stays Nothing. The
      ' Len and empty-string comparisons in validation still treat Nothing as empty.
      Me.mstrEmployeeID = strEmployeeID
      Me.mstrDeductionID = strDeductionID
      Me.mdecAmount = decAmount
      Me.mdecPercent = decPercent

   End Sub

   Public Sub New()

   End Sub

   Public Function IsValidForInsert() As Boolean

      ' Field checks come first, so UserCheck only sees an amount and a percent that are already
      ' in range.
      If IsValidForInsertUpdateGen() = False Then Return False
      If UserCheck() = False Then Return False
      Return True

   End Function

   Public Function IsValidForUpdate() As Boolean

      If IsValidForInsertUpdateGen() = False Then Return False
      If UserCheck() = False Then Return False
      Return True

   End Function

   Public Function IsValidForDelete() As Boolean

      If IsValidForDeleteGen() = False Then Return False

      Return True

   End Function

   Private Function UserCheck() As Boolean

      ' Amount and percent may not both be positive. An amount of 0 with a percent of 5 passes, 10
      ' with 5 fails, and 0 with 0 passes. The error is raised against field 317, the Amount
      ' field.
      If Me.Percent > 0 And Me.Amount > 0 Then
         glbError.SetError(860357712I, 317, "", "", "")
         Return False
      End If

      Return True

   End Function

End Class

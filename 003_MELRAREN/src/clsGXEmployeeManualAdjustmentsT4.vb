''' <summary>
''' Holds one employee adjustment record, identified by employee and tax year, with three decimal
''' box amounts, and checks it before saving or deleting. Setters trim the IDs, turn Nothing into an
''' empty string and round each box to four places. The five-argument constructor assigns raw values
''' instead. IsValidForInsertUpdateGen validates the row ID, then the employee, then the year, then
''' each box in turn, and stops at the first failure after one glbError.SetError call.
''' IsValidForDeleteGen only confirms that the stored record exists.
''' </summary>
Friend Class clsGXEmployeeManualAdjustmentsT4

   Protected mstrRowID As String = String.Empty
   Protected mstrEmployeeID As String = String.Empty
   Protected mintTaxYear As Integer
   Protected mdecBox24 As Decimal
   Protected mdecBox26 As Decimal
   Protected mdecBox56 As Decimal

   ''' <summary>
   ''' The SetError calls below pass numbers 324 to 329 as literals, so a change here must be
   ''' repeated there.
   ''' </summary>
   Friend Enum menmFields As Integer
      RowID = 324
      EmployeeID = 325
      TaxYear = 326
      Box24 = 327
      Box26 = 328
      Box56 = 329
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

   ''' <summary>
   ''' These are inclusive year bounds for the range check; the setter stores any integer without
   ''' clamping.
   ''' </summary>
   Friend Const mcintTaxYearMinValue As Int32 = 1900
   Friend Const mcintTaxYearMaxValue As Int32 = 2999

   Public Property TaxYear() As Integer
      Get
         Return mintTaxYear
      End Get
      Set(ByVal Value As Integer)
         ' There is no limit here, and a fresh instance holds 0, which fails the range check.
         mintTaxYear = Value
      End Set
   End Property

   Public Property Box24() As Decimal
      Get
         Return mdecBox24
      End Get
      Set(ByVal Value As Decimal)
         ' Midpoint-to-even at four places: 7.12345 becomes 7.1234 and 7.12355 becomes 7.1236.
         mdecBox24 = Math.Round(Value, 4)
      End Set
   End Property
   Friend Const mcdecBox24MinValue As Decimal = 0D
   Friend Const mcdecBox24MaxValue As Decimal = 99999999.99D

   Public Property Box26() As Decimal
      Get
         Return mdecBox26
      End Get
      Set(ByVal Value As Decimal)
         ' This box rounds the same way as Box24, keeping four places, while validation checks it
         ' against two.
         mdecBox26 = Math.Round(Value, 4)
      End Set
   End Property
   Friend Const mcdecBox26MinValue As Decimal = 0D
   Friend Const mcdecBox26MaxValue As Decimal = 99999999.99D

   Public Property Box56() As Decimal
      Get
         Return mdecBox56
      End Get
      Set(ByVal Value As Decimal)
         ' This box follows the same rounding as the other two boxes.
         mdecBox56 = Math.Round(Value, 4)
      End Set
   End Property
   Friend Const mcdecBox56MinValue As Decimal = 0D
   Friend Const mcdecBox56MaxValue As Decimal = 99999999.99D

   Public Function IsValidForInsertUpdateGen() As Boolean

      ' An empty RowID passes, and any other length except 36 fails; the characters themselves are
      ' not examined.
      If Len(Me.mstrRowID) <> 0 _
            And Len(Me.mstrRowID) <> 36 Then
         glbError.SetError(-1175107497I, 324, "RowID", "", "")
         Return False
      End If
      If Len(Me.mstrEmployeeID) <> 0 _
            And Len(Me.mstrEmployeeID) <> 36 Then
         glbError.SetError(-1175107497I, 325, "EmployeeID", "", "")
         Return False
      End If
      ' An empty EmployeeID is caught here with a required-field error before the lookup runs.
      If Me.mstrEmployeeID = String.Empty Then
         glbError.SetError(1067296858I, 325, "EmployeeID", "", "")
         Return False
      End If
      ' An ID of the right length that prvGXEmployees.GetByKey does not resolve is rejected here.
      If Me.GetEmployee Is Nothing Then
         glbError.SetError(888933933I, 325, "EmployeeID", "", "")
         Return False
      End If
      ' The year must lie from 1900 to 2999 inclusive, and 0 from the parameterless constructor is
      ' rejected.
      If Me.mintTaxYear < clsGXEmployeeManualAdjustmentsT4.mcintTaxYearMinValue _
            Or Me.mintTaxYear > clsGXEmployeeManualAdjustmentsT4.mcintTaxYearMaxValue Then
         glbError.SetError(-272612277I, 326, "TaxYear", clsGXEmployeeManualAdjustmentsT4.mcintTaxYearMinValue.ToString, clsGXEmployeeManualAdjustmentsT4.mcintTaxYearMaxValue.ToString)
         Return False
      End If
      If Me.mdecBox24 < clsGXEmployeeManualAdjustmentsT4.mcdecBox24MinValue _
            Or Me.mdecBox24 > clsGXEmployeeManualAdjustmentsT4.mcdecBox24MaxValue Then
         glbError.SetError(-272612277I, 327, "Box24", clsGXEmployeeManualAdjustmentsT4.mcdecBox24MinValue.ToString, clsGXEmployeeManualAdjustmentsT4.mcdecBox24MaxValue.ToString)
         Return False
      End If
      ' Each box gets a range test first and the decimals test second, so a negative value is
      ' always reported as a range error.
      If utlCmn.CheckDecimals(Me.mdecBox24, 2) = False Then
         glbError.SetError(112174595I, 327, "Box24", clsGXEmployeeManualAdjustmentsT4.mcdecBox24MinValue.ToString, clsGXEmployeeManualAdjustmentsT4.mcdecBox24MaxValue.ToString)
         Return False
      End If
      If Me.mdecBox26 < clsGXEmployeeManualAdjustmentsT4.mcdecBox26MinValue _
            Or Me.mdecBox26 > clsGXEmployeeManualAdjustmentsT4.mcdecBox26MaxValue Then
         glbError.SetError(-272612277I, 328, "Box26", clsGXEmployeeManualAdjustmentsT4.mcdecBox26MinValue.ToString, clsGXEmployeeManualAdjustmentsT4.mcdecBox26MaxValue.ToString)
         Return False
      End If
      If utlCmn.CheckDecimals(Me.mdecBox26, 2) = False Then
         glbError.SetError(112174595I, 328, "Box26", clsGXEmployeeManualAdjustmentsT4.mcdecBox26MinValue.ToString, clsGXEmployeeManualAdjustmentsT4.mcdecBox26MaxValue.ToString)
         Return False
      End If
      ' Box56 is checked last, so it is judged only when the earlier fields are valid.
      If Me.mdecBox56 < clsGXEmployeeManualAdjustmentsT4.mcdecBox56MinValue _
            Or Me.mdecBox56 > clsGXEmployeeManualAdjustmentsT4.mcdecBox56MaxValue Then
         glbError.SetError(-272612277I, 329, "Box56", clsGXEmployeeManualAdjustmentsT4.mcdecBox56MinValue.ToString, clsGXEmployeeManualAdjustmentsT4.mcdecBox56MaxValue.ToString)
         Return False
      End If
      If utlCmn.CheckDecimals(Me.mdecBox56, 2) = False Then
         glbError.SetError(112174595I, 329, "Box56", clsGXEmployeeManualAdjustmentsT4.mcdecBox56MinValue.ToString, clsGXEmployeeManualAdjustmentsT4.mcdecBox56MaxValue.ToString)
         Return False
      End If
      Return True

   End Function

   Protected Function IsValidForDeleteGen() As Boolean

      ' Existence is tested with the employee ID and tax year pair; RowID is not consulted.
      If prvGXEmployeeManualAdjustmentsT4.Exists(Me.mstrEmployeeID, Me.mintTaxYear) = False Then
         glbError.SetError(-1498521962I, "", "", "")
         Return False
      End If
      Return True

   End Function

   Public Function GetEmployee() As clsGXEmployees

      ' An empty ID short-circuits to Nothing without calling the provider.
      If Me.mstrEmployeeID = String.Empty Then Return Nothing
      Return prvGXEmployees.GetByKey(Me.mstrEmployeeID)

   End Function

   Public Function GetListKey() As String
      ' Builds the comma-joined pair of employee ID and year, the same pair the delete check
      ' relies on.
      Return Me.mstrEmployeeID & "," & Me.mintTaxYear
   End Function

   Public Function Clone() As clsGXEmployeeManualAdjustmentsT4

      ' All fields are value types or strings, so the clone can be edited independently of the
      ' original.
      Return DirectCast(Me.MemberwiseClone, clsGXEmployeeManualAdjustmentsT4)

   End Function

   Public Sub New(ByVal strEmployeeID As String, ByVal intTaxYear As Integer, ByVal decBox24 As Decimal, ByVal decBox26 As Decimal, ByVal decBox56 As Decimal)

      ' Values bypass the setters here: IDs keep surrounding spaces and boxes keep every decimal
      ' place until validation.
      Me.mstrEmployeeID = strEmployeeID
      Me.mintTaxYear = intTaxYear
      Me.mdecBox24 = decBox24
      Me.mdecBox26 = decBox26
      Me.mdecBox56 = decBox56

   End Sub

   Public Sub New()

   End Sub

End Class

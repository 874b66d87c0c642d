''' <summary>
''' Holds one employee adjustment record, identified by employee and tax year and carrying two
''' decimal amounts, and validates it before saving or deleting. Setters trim the IDs, map Nothing
''' to an empty string and round the amounts to four places, while the four-argument constructor
''' stores its arguments as given. IsValidForInsertUpdateGen checks the fields in a fixed order and
''' stops after the first glbError.SetError call. The Protected IsValidForDeleteGen confirms that
''' the stored record exists.
''' </summary>
Friend Class clsGXEmployeeManualAdjustmentsRL1

   Protected mstrRowID As String = String.Empty
   Protected mstrEmployeeID As String = String.Empty
   Protected mintTaxYear As Integer
   Protected mdecBoxG As Decimal
   Protected mdecBoxI As Decimal

   ''' <summary>
   ''' Numbers 319 to 323 appear again as literals in the SetError calls below, so the enum and
   ''' those calls must be kept in step.
   ''' </summary>
   Friend Enum menmFields As Integer
      RowID = 319
      EmployeeID = 320
      TaxYear = 321
      BoxG = 322
      BoxI = 323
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
   ''' The setter does not clamp to these bounds, so an out-of-range year is stored and is rejected
   ''' only at validation.
   ''' </summary>
   Friend Const mcintTaxYearMinValue As Int32 = 1900
   Friend Const mcintTaxYearMaxValue As Int32 = 2999

   Public Property TaxYear() As Integer
      Get
         Return mintTaxYear
      End Get
      Set(ByVal Value As Integer)
         ' An instance built with the parameterless constructor holds 0 here and fails the range
         ' check until a year is set.
         mintTaxYear = Value
      End Set
   End Property

   Public Property BoxG() As Decimal
      Get
         Return mdecBoxG
      End Get
      Set(ByVal Value As Decimal)
         ' Midpoint-to-even at four places: 100.00005 becomes 100.0000 and 100.00015 becomes
         ' 100.0002.
         mdecBoxG = Math.Round(Value, 4)
      End Set
   End Property
   Friend Const mcdecBoxGMinValue As Decimal = 0D
   Friend Const mcdecBoxGMaxValue As Decimal = 99999999.99D

   Public Property BoxI() As Decimal
      Get
         Return mdecBoxI
      End Get
      Set(ByVal Value As Decimal)
         mdecBoxI = Math.Round(Value, 4)
      End Set
   End Property
   Friend Const mcdecBoxIMinValue As Decimal = 0D
   Friend Const mcdecBoxIMaxValue As Decimal = 99999999.99D

   Public Function IsValidForInsertUpdateGen() As Boolean

      ' An empty RowID is allowed; otherwise only a length of exactly 36 characters passes.
      If Len(Me.mstrRowID) <> 0 _
            And Len(Me.mstrRowID) <> 36 Then
         glbError.SetError(-1175107497I, 319, "RowID", "", "")
         Return False
      End If
      If Len(Me.mstrEmployeeID) <> 0 _
            And Len(Me.mstrEmployeeID) <> 36 Then
         glbError.SetError(-1175107497I, 320, "EmployeeID", "", "")
         Return False
      End If
      If Me.mstrEmployeeID = String.Empty Then
         glbError.SetError(1067296858I, 320, "EmployeeID", "", "")
         Return False
      End If
      ' This check is reached only with a non-empty 36-character ID, so a failure here means the
      ' lookup found no employee.
      If Me.GetEmployee Is Nothing Then
         glbError.SetError(888933933I, 320, "EmployeeID", "", "")
         Return False
      End If
      ' The range is inclusive at both ends: 1900 and 2999 pass, while 1899 and 3000 fail.
      If Me.mintTaxYear < clsGXEmployeeManualAdjustmentsRL1.mcintTaxYearMinValue _
            Or Me.mintTaxYear > clsGXEmployeeManualAdjustmentsRL1.mcintTaxYearMaxValue Then
         glbError.SetError(-272612277I, 321, "TaxYear", clsGXEmployeeManualAdjustmentsRL1.mcintTaxYearMinValue.ToString, clsGXEmployeeManualAdjustmentsRL1.mcintTaxYearMaxValue.ToString)
         Return False
      End If
      If Me.mdecBoxG < clsGXEmployeeManualAdjustmentsRL1.mcdecBoxGMinValue _
            Or Me.mdecBoxG > clsGXEmployeeManualAdjustmentsRL1.mcdecBoxGMaxValue Then
         glbError.SetError(-272612277I, 322, "BoxG", clsGXEmployeeManualAdjustmentsRL1.mcdecBoxGMinValue.ToString, clsGXEmployeeManualAdjustmentsRL1.mcdecBoxGMaxValue.ToString)
         Return False
      End If
      ' Runs after the range check, so the decimal-places rule only sees in-range values.
      If utlCmn.CheckDecimals(Me.mdecBoxG, 2) = False Then
         glbError.SetError(112174595I, 322, "BoxG", clsGXEmployeeManualAdjustmentsRL1.mcdecBoxGMinValue.ToString, clsGXEmployeeManualAdjustmentsRL1.mcdecBoxGMaxValue.ToString)
         Return False
      End If
      If Me.mdecBoxI < clsGXEmployeeManualAdjustmentsRL1.mcdecBoxIMinValue _
            Or Me.mdecBoxI > clsGXEmployeeManualAdjustmentsRL1.mcdecBoxIMaxValue Then
         glbError.SetError(-272612277I, 323, "BoxI", clsGXEmployeeManualAdjustmentsRL1.mcdecBoxIMinValue.ToString, clsGXEmployeeManualAdjustmentsRL1.mcdecBoxIMaxValue.ToString)
         Return False
      End If
      If utlCmn.CheckDecimals(Me.mdecBoxI, 2) = False Then
         glbError.SetError(112174595I, 323, "BoxI", clsGXEmployeeManualAdjustmentsRL1.mcdecBoxIMinValue.ToString, clsGXEmployeeManualAdjustmentsRL1.mcdecBoxIMaxValue.ToString)
         Return False
      End If
      Return True

   End Function

   Protected Function IsValidForDeleteGen() As Boolean

      ' The existence lookup uses employee ID plus tax year, and RowID plays no part.
      If prvGXEmployeeManualAdjustmentsRL1.Exists(Me.mstrEmployeeID, Me.mintTaxYear) = False Then
         glbError.SetError(-1498521962I, "", "", "")
         Return False
      End If
      Return True

   End Function

   Public Function GetEmployee() As clsGXEmployees

      If Me.mstrEmployeeID = String.Empty Then Return Nothing
      Return prvGXEmployees.GetByKey(Me.mstrEmployeeID)

   End Function

   Public Function GetListKey() As String
      ' Appends the integer year after a comma, giving the same pair the delete check uses.
      Return Me.mstrEmployeeID & "," & Me.mintTaxYear
   End Function

   Public Function Clone() As clsGXEmployeeManualAdjustmentsRL1

      ' Every field is a String, Decimal or Integer, so the shallow copy shares nothing mutable.
      Return DirectCast(Me.MemberwiseClone, clsGXEmployeeManualAdjustmentsRL1)

   End Function

   Public Sub New(ByVal strEmployeeID As String, ByVal intTaxYear As Integer, ByVal decBoxG As Decimal, ByVal decBoxI As Decimal)

      ' These assignments skip trimming and rounding, so a box value with five or more places is
      ' kept as given and left for validation to judge.
      Me.mstrEmployeeID = strEmployeeID
      Me.mintTaxYear = intTaxYear
      Me.mdecBoxG = decBoxG
      Me.mdecBoxI = decBoxI

   End Sub

   Public Sub New()

   End Sub

End Class

' Gemstone generated business object class: clsGXDeductions 
'
' A class to wrap a record of DB table Deductions; in addition to values which 
' match the columns of Deductions, the class also holds values for 
' rows from related tables: Accounts 
'

Friend Class clsGXDeductions
Implements GARDENIA.IAEPickerData

   'member variables for each of the columns in Deductions
   '
   Protected mstrRowID As String = String.Empty
   Protected mstrDeductionID As String = String.Empty
   Protected mstrDescription As String = String.Empty
   Protected mstrT4Box As String = String.Empty
   Protected mstrRL1Box As String = String.Empty
   ''' <summary>
   ''' Unlike the other string fields this one has no initializer, so it stays Nothing until the
   ''' DeductionType setter or the parameterized constructor assigns it. The setter turns Nothing
   ''' into an empty string, but the constructor stores its argument as given.
   ''' </summary>
   Protected mstrDeductionType As String
   Protected mstrTag As String = String.Empty
   ''' <summary>
   ''' Rounded to four places by its setter and 0 until set.
   ''' </summary>
   Protected mdecMaxAnnualContribution As Decimal
   Protected mdecEmployerShareRate As Decimal
   Protected mstrEmployerShareExpenseAccountID As String = String.Empty
   Protected mstrLiabilityAccountID As String = String.Empty
   Protected mstrExpenseAccountID As String = String.Empty
   Protected mstrIncomeAccountID As String = String.Empty
   ''' <summary>
   ''' IsActive is not tested by any validation in this class.
   ''' </summary>
   Protected mblnIsActive As Boolean

	''' <summary>
	''' Each member is passed as the field argument of glbError.SetError. IsValidForInsert also
	''' compares glbError.ErrorField against menmFields.Description to recognise a
	''' duplicate-description failure, so renumbering a member changes both the reported message and
	''' that match.
	''' </summary>
	Friend Enum menmFields    'Identical to db column names and values are error message IDs.
		RowID = 296
		DeductionID = 297
		Description = 298
		T4Box = 299
		RL1Box = 300
		DeductionType = 301
		Tag = 302
		MaxAnnualContribution = 303
		EmployerShareRate = 304
		EmployerShareExpenseAccountID = 305
		LiabilityAccountID = 306
		ExpenseAccountID = 307
		IncomeAccountID = 308
		IsActive = 309
	End Enum

	''' <summary>
	''' Length limits are compared against the trimmed value the setters store, so a Description of
	''' "  Dental  " counts as 6 characters. The minimum of 1 makes an empty Description fail
	''' IsValidForInsertUpdateGen.
	''' </summary>
	Friend Const mcintDescriptionMinLength As Integer = 1
	Friend Const mcintDescriptionMaxLength As Integer = 50
	Friend Const mcintT4BoxMinLength As Integer = 0
	Friend Const mcintT4BoxMaxLength As Integer = 2
	Friend Const mcintRL1BoxMinLength As Integer = 0
	Friend Const mcintRL1BoxMaxLength As Integer = 3
	Friend Const mcintTagMinLength As Integer = 0
	Friend Const mcintTagMaxLength As Integer = 3
	''' <summary>
	''' Range bounds used by IsValidForInsertUpdateGen and also passed to SetError as text for the
	''' message. The maximum 99999999.99 allows eight whole digits and two decimal places.
	''' </summary>
	Friend Const mcdecMaxAnnualContributionMinValue As Decimal = 0
	Friend Const mcdecMaxAnnualContributionMaxValue As Decimal = 99999999.99D
	''' <summary>
	''' The maximum 999.999 has three decimal places, matching the rounding the EmployerShareRate
	''' setter applies.
	''' </summary>
	Friend Const mcdecEmployerShareRateMinValue As Decimal = 0
	Friend Const mcdecEmployerShareRateMaxValue As Decimal = 999.999D

#Region "Class 'Set' Property Methods"

    ''' <summary>
    ''' Implements the picker interface's RowID. Like every string setter in this class it maps
    ''' Nothing to an empty string and trims, so later Len checks and comparisons with String.Empty
    ''' never see Nothing or padding.
    ''' </summary>
    Public Property RowID() As String Implements GARDENIA.IAEPickerData.RowID
        Get
            RowID = mstrRowID
        End Get
        Set(ByVal strRowID As String)
            If strRowID Is Nothing Then
                mstrRowID = String.Empty
            Else
                mstrRowID = strRowID.Trim()
            End If
        End Set
    End Property

   Public Property DeductionID() As String
      Get
         DeductionID = mstrDeductionID
      End Get
      Set(ByVal strDeductionID As String)
         If strDeductionID Is Nothing Then
            mstrDeductionID = String.Empty
         Else
            mstrDeductionID = strDeductionID.Trim()
         End If
      End Set
   End Property

   Public Property Description() As String
      Get
         Description = mstrDescription
      End Get
      Set(ByVal strDescription As String)
         If strDescription Is Nothing Then
            mstrDescription = String.Empty
         Else
            mstrDescription = strDescription.Trim()
         End If
      End Set
   End Property

   Public Property T4Box() As String
      Get
         T4Box = mstrT4Box
      End Get
      Set(ByVal strT4Box As String)
         If strT4Box Is Nothing Then
            mstrT4Box = String.Empty
         Else
            mstrT4Box = strT4Box.Trim()
         End If
      End Set
   End Property

   Public Property RL1Box() As String
      Get
         RL1Box = mstrRL1Box
      End Get
      Set(ByVal strRL1Box As String)
         If strRL1Box Is Nothing Then
            mstrRL1Box = String.Empty
         Else
            mstrRL1Box = strRL1Box.Trim()
         End If
      End Set
   End Property

   Public Property DeductionType() As String
      Get
         DeductionType = mstrDeductionType
      End Get
      Set(ByVal strDeductionType As String)
         If strDeductionType Is Nothing Then
            mstrDeductionType = String.Empty
         Else
            mstrDeductionType = strDeductionType.Trim()
         End If
      End Set
   End Property

   Public Property Tag() As String
      Get
         Tag = mstrTag
      End Get
      Set(ByVal strTag As String)
         If strTag Is Nothing Then
            mstrTag = String.Empty
         Else
            mstrTag = strTag.Trim()
         End If
      End Set
   End Property

   Public Property MaxAnnualContribution() As Decimal
      Get
         MaxAnnualContribution = mdecMaxAnnualContribution
      End Get
      Set(ByVal decMaxAnnualContribution As Decimal)
         ' Math.Round keeps four places with banker's rounding, so 1.23455 becomes 1.2346 and
         ' 1.23445 becomes 1.2344. A value such as 12.345 is kept unchanged and reaches the
         ' CheckDecimals(..., 2) test in IsValidForInsertUpdateGen.
         mdecMaxAnnualContribution = Math.Round(decMaxAnnualContribution, 4)
      End Set
   End Property

   Public Property EmployerShareRate() As Decimal
      Get
         EmployerShareRate = mdecEmployerShareRate
      End Get
      Set(ByVal decEmployerShareRate As Decimal)
         ' Rounds to three places, the precision of mcdecEmployerShareRateMaxValue, so 5.1236 is
         ' stored as 5.124. There is no separate decimal-places check for this rate.
         mdecEmployerShareRate = Math.Round(decEmployerShareRate, 3)
      End Set
   End Property

   Public Property EmployerShareExpenseAccountID() As String
      Get
         EmployerShareExpenseAccountID = mstrEmployerShareExpenseAccountID
      End Get
      Set(ByVal strEmployerShareExpenseAccountID As String)
         If strEmployerShareExpenseAccountID Is Nothing Then
            mstrEmployerShareExpenseAccountID = String.Empty
         Else
            mstrEmployerShareExpenseAccountID = strEmployerShareExpenseAccountID.Trim()
         End If
      End Set
   End Property

   Public Property LiabilityAccountID() As String
      Get
         LiabilityAccountID = mstrLiabilityAccountID
      End Get
      Set(ByVal strLiabilityAccountID As String)
         If strLiabilityAccountID Is Nothing Then
            mstrLiabilityAccountID = String.Empty
         Else
            mstrLiabilityAccountID = strLiabilityAccountID.Trim()
         End If
      End Set
   End Property

   Public Property ExpenseAccountID() As String
      Get
         ExpenseAccountID = mstrExpenseAccountID
      End Get
      Set(ByVal strExpenseAccountID As String)
         If strExpenseAccountID Is Nothing Then
            mstrExpenseAccountID = String.Empty
         Else
            mstrExpenseAccountID = strExpenseAccountID.Trim()
         End If
      End Set
   End Property

   Public Property IncomeAccountID() As String
      Get
         IncomeAccountID = mstrIncomeAccountID
      End Get
      Set(ByVal strIncomeAccountID As String)
         If strIncomeAccountID Is Nothing Then
            mstrIncomeAccountID = String.Empty
         Else
            mstrIncomeAccountID = strIncomeAccountID.Trim()
         End If
      End Set
   End Property

   Public Property IsActive() As Boolean
      Get
         IsActive = mblnIsActive
      End Get
      Set(ByVal blnIsActive As Boolean)
         mblnIsActive = blnIsActive
      End Set
   End Property

   ''' <summary>
   ''' Applies the column-level rules in a fixed order and records the error for the first failure
   ''' only. The order is key lengths, text lengths, the static DeductionType lookup, numeric ranges
   ''' and precision, then each account reference, and last a uniqueness test on Description. It
   ''' reads stored data through the account getters and prvGXDeductions, so every property should
   ''' be set before calling it.
   ''' </summary>
   Public Function IsValidForInsertUpdateGen() As Boolean

      Dim objDuplicate As clsGXDeductions = Nothing

      ' A key must be either empty or exactly 36 characters long; only the length is tested, not
      ' the content.
      If Len(mstrRowID) <> 0 And Len(mstrRowID) <> 36 Then
         glbError.SetError(-1175107497, menmFields.RowID, "RowID", "", "")
         IsValidForInsertUpdateGen = False

      ElseIf Len(mstrDeductionID) <> 0 And Len(mstrDeductionID) <> 36 Then
         glbError.SetError(-1175107497, menmFields.DeductionID, "DeductionID", "", "")
         IsValidForInsertUpdateGen = False

      ElseIf Len(mstrDescription) > mcintDescriptionMaxLength Then
         'Description is longer than the maximum
         glbError.SetError(1183093767, menmFields.Description, "Description", "", "")
         IsValidForInsertUpdateGen = False

      ElseIf Len(mstrDescription) < mcintDescriptionMinLength Then
         'Description is less than the minimum
         glbError.SetError(-474765871, menmFields.Description, "Description", "", "")
         IsValidForInsertUpdateGen = False

      ElseIf Len(mstrT4Box) > mcintT4BoxMaxLength Then
         'T4Box is longer than the maximum
         glbError.SetError(1183093767, menmFields.T4Box, "T4Box", "", "")
         IsValidForInsertUpdateGen = False

      ElseIf Len(mstrT4Box) < mcintT4BoxMinLength Then
         'T4Box is less than the minimum
         glbError.SetError(-474765871, menmFields.T4Box, "T4Box", "", "")
         IsValidForInsertUpdateGen = False

      ElseIf Len(mstrRL1Box) > mcintRL1BoxMaxLength Then
         'RL1Box is longer than the maximum
         glbError.SetError(1183093767, menmFields.RL1Box, "RL1Box", "", "")
         IsValidForInsertUpdateGen = False

      ElseIf Len(mstrRL1Box) < mcintRL1BoxMinLength Then
         'RL1Box is less than the minimum
         glbError.SetError(-474765871, menmFields.RL1Box, "RL1Box", "", "")
         IsValidForInsertUpdateGen = False

      ElseIf Not StExists(genmSStatic.CRASource, mstrDeductionType) Then
         'Deduction type does not exist in static tables
         glbError.SetError(-1443298289, menmFields.DeductionType, "DeductionType", "", "")
         IsValidForInsertUpdateGen = False

      ElseIf Len(mstrTag) > mcintTagMaxLength Then
         'Tag is longer than the maximum
         glbError.SetError(1183093767, menmFields.Tag, "Tag", "", "")
         IsValidForInsertUpdateGen = False

      ElseIf Len(mstrTag) < mcintTagMinLength Then
         'Tag is less than the minimum
         glbError.SetError(-474765871, menmFields.Tag, "Tag", "", "")
         IsValidForInsertUpdateGen = False

      ElseIf mdecMaxAnnualContribution < mcdecMaxAnnualContributionMinValue Or mdecMaxAnnualContribution > mcdecMaxAnnualContributionMaxValue Then
         glbError.SetError(-272612277, menmFields.MaxAnnualContribution, "MaxAnnualContribution", mcdecMaxAnnualContributionMinValue.ToString, mcdecMaxAnnualContributionMaxValue.ToString)
         IsValidForInsertUpdateGen = False

      ElseIf Not utlCmn.CheckDecimals(mdecMaxAnnualContribution, 2) Then
         glbError.SetError(112174595, menmFields.MaxAnnualContribution, "MaxAnnualContribution", mcdecMaxAnnualContributionMinValue.ToString, mcdecMaxAnnualContributionMaxValue.ToString)
         IsValidForInsertUpdateGen = False

      ElseIf mdecEmployerShareRate < mcdecEmployerShareRateMinValue Or mdecEmployerShareRate > mcdecEmployerShareRateMaxValue Then
         glbError.SetError(-272612277, menmFields.EmployerShareRate, "EmployerShareRate", mcdecEmployerShareRateMinValue.ToString, mcdecEmployerShareRateMaxValue.ToString)
         IsValidForInsertUpdateGen = False

      ElseIf Len(mstrEmployerShareExpenseAccountID) <> 0 And Len(mstrEmployerShareExpenseAccountID) <> 36 Then
         glbError.SetError(-1175107497, menmFields.EmployerShareExpenseAccountID, "EmployerShareExpenseAccountID", "", "")
         IsValidForInsertUpdateGen = False

      Else

         ' From here the checks are nested, so each account ID is checked for length and, when
         ' present, looked up before the next account is considered. The duplicate-description
         ' test is reached only if every account passes. An empty ID is allowed and skips the
         ' lookup; whether an account is required is decided by Validate.
         If mstrEmployerShareExpenseAccountID <> String.Empty Then

            Dim objEmployerShareExpenseAccount As clsGXAccounts = GetEmployerShareExpenseAccount()

            If objEmployerShareExpenseAccount Is Nothing Then
               glbError.SetError(888933933, menmFields.EmployerShareExpenseAccountID, "EmployerShareExpenseAccountID", "", "")
               IsValidForInsertUpdateGen = False
               ' Account failures return False at once. Length failures further down instead set
               ' False and let the nested If fall through to the end, which gives the same result.
               Exit Function

            ElseIf InStr("E", objEmployerShareExpenseAccount.TypeCode) = 0 Then
               glbError.SetError(1296435713, menmFields.EmployerShareExpenseAccountID, "EmployerShareExpenseAccountID", "", "")
               IsValidForInsertUpdateGen = False
               Exit Function

            ElseIf objEmployerShareExpenseAccount.IsPostable = False Then
               glbError.SetError(7373719, menmFields.EmployerShareExpenseAccountID, "EmployerShareExpenseAccountID", "", "")
               IsValidForInsertUpdateGen = False
               Exit Function

            End If

         End If

         'Check foreign key is within string length
         If Len(mstrLiabilityAccountID) <> 0 And Len(mstrLiabilityAccountID) <> 36 Then
            glbError.SetError(-1175107497, menmFields.LiabilityAccountID, "LiabilityAccountID", "", "")
            IsValidForInsertUpdateGen = False

            'Check selection in CAC field list
         Else

            If mstrLiabilityAccountID <> String.Empty Then

               Dim objLiabilityAccount As clsGXAccounts = GetLiabilityAccount()

               If objLiabilityAccount Is Nothing Then
                  glbError.SetError(888933933, menmFields.LiabilityAccountID, "LiabilityAccountID", "", "")
                  IsValidForInsertUpdateGen = False
                  Exit Function

               ElseIf InStr("L", objLiabilityAccount.TypeCode) = 0 Then
                  glbError.SetError(1296435713, menmFields.LiabilityAccountID, "LiabilityAccountID", "", "")
                  IsValidForInsertUpdateGen = False
                  Exit Function

               ElseIf objLiabilityAccount.IsUserPostable = False Then
                  glbError.SetError(7373719, menmFields.LiabilityAccountID, "LiabilityAccountID", "", "")
                  IsValidForInsertUpdateGen = False
                  Exit Function

               End If

            End If

            'Check foreign key is within string length
            If Len(mstrExpenseAccountID) <> 0 And Len(mstrExpenseAccountID) <> 36 Then
               glbError.SetError(-1175107497, menmFields.ExpenseAccountID, "ExpenseAccountID", "", "")
               IsValidForInsertUpdateGen = False

               'Check selection in CAC field list
            Else

               If mstrExpenseAccountID <> String.Empty Then

                  Dim objExpenseAccount As clsGXAccounts = GetExpenseAccount()

                  If objExpenseAccount Is Nothing Then
                     glbError.SetError(888933933, menmFields.ExpenseAccountID, "ExpenseAccountID", "", "")
                     IsValidForInsertUpdateGen = False
                     Exit Function

                  ElseIf InStr("E", objExpenseAccount.TypeCode) = 0 Then
                     glbError.SetError(1296435713, menmFields.ExpenseAccountID, "ExpenseAccountID", "", "")
                     IsValidForInsertUpdateGen = False
                     Exit Function

                  ElseIf objExpenseAccount.IsPostable = False Then
                     glbError.SetError(7373719, menmFields.ExpenseAccountID, "ExpenseAccountID", "", "")
                     IsValidForInsertUpdateGen = False
                     Exit Function

                  End If

               End If

               'Check foreign key is within string length
               If Len(mstrIncomeAccountID) <> 0 And Len(mstrIncomeAccountID) <> 36 Then
                  glbError.SetError(-1175107497, menmFields.IncomeAccountID, "IncomeAccountID", "", "")
                  IsValidForInsertUpdateGen = False

                  'Check selection in CAC field list
               Else

                  If mstrIncomeAccountID <> String.Empty Then

                     Dim objIncomeAccount As clsGXAccounts = GetIncomeAccount()

                     If objIncomeAccount Is Nothing Then
                        glbError.SetError(888933933, menmFields.IncomeAccountID, "IncomeAccountID", "", "")
                        IsValidForInsertUpdateGen = False
                        Exit Function

                     ElseIf InStr("I", objIncomeAccount.TypeCode) = 0 Then
                        glbError.SetError(1296435713, menmFields.IncomeAccountID, "IncomeAccountID", "", "")
                        IsValidForInsertUpdateGen = False
                        Exit Function

                     ElseIf objIncomeAccount.IsPostable = False Then
                        glbError.SetError(7373719, menmFields.IncomeAccountID, "IncomeAccountID", "", "")
                        IsValidForInsertUpdateGen = False
                        Exit Function

                     End If

                  End If

                  ' Reached only when every earlier check has passed; looks up any stored
                  ' deduction with the same trimmed Description.
                  objDuplicate = prvGXDeductions.GetByDescription(mstrDescription)

                  ' A match with the same RowID is this record being updated and is allowed. While
                  ' mstrRowID is empty, any stored row with a nonempty RowID and this Description
                  ' is reported as a duplicate.
                  If Not objDuplicate Is Nothing AndAlso objDuplicate.RowID <> mstrRowID Then
                     glbError.SetError(591887139, menmFields.Description, "Description", "", "")
                     IsValidForInsertUpdateGen = False
                  Else
                     IsValidForInsertUpdateGen = True
                  End If

               End If

            End If

         End If

      End If

   End Function

   ''' <summary>
   ''' Runs in order and records the first failure. The deduction must exist by DeductionID and have
   ''' no referencing rows in EmployeeDeductions, then PayChequeDetails. The description of the
   ''' blocking table is passed to SetError so the message can name it.
   ''' </summary>
   Protected Function IsValidForDeleteGen() As Boolean

      ' Looks up by DeductionID, not RowID, so DeductionID must be set before calling.
      If Not prvGXDeductions.Exists(mstrDeductionID) Then
         glbError.SetError(-1498521962, "", "", "")
         IsValidForDeleteGen = False

      ElseIf prvGXEmployeeDeductions.CountByDeductionID(mstrDeductionID) > 0 Then
         glbError.SetError(-505307653, menmFields.DeductionID, GetTableNameDescription(genmTable.EmployeeDeductions), "", "")
         IsValidForDeleteGen = False

      ElseIf prvGXPayChequeDetails.CountByDeductionID(mstrDeductionID) > 0 Then
         glbError.SetError(-505307653, menmFields.DeductionID, GetTableNameDescription(genmTable.PayChequeDetails), "", "")
         IsValidForDeleteGen = False

      Else
         IsValidForDeleteGen = True
      End If

   End Function

#End Region

#Region "  Foreign Key Load Functions"

   ''' <summary>
   ''' Returns Nothing without a lookup when no ID is set, otherwise the result of
   ''' prvGXAccounts.GetByKey. IsValidForInsertUpdateGen treats a Nothing result for a set ID as
   ''' "not found". The other three getters follow the same rule for their own IDs.
   ''' </summary>
   Public Function GetEmployerShareExpenseAccount() As clsGXAccounts

      If mstrEmployerShareExpenseAccountID = String.Empty Then
         GetEmployerShareExpenseAccount = Nothing
      Else
         GetEmployerShareExpenseAccount = prvGXAccounts.GetByKey(mstrEmployerShareExpenseAccountID)
      End If

   End Function

   Public Function GetLiabilityAccount() As clsGXAccounts

      If mstrLiabilityAccountID = String.Empty Then
         GetLiabilityAccount = Nothing
      Else
         GetLiabilityAccount = prvGXAccounts.GetByKey(mstrLiabilityAccountID)
      End If

   End Function

   Public Function GetExpenseAccount() As clsGXAccounts

      If mstrExpenseAccountID = String.Empty Then
         GetExpenseAccount = Nothing
      Else
         GetExpenseAccount = prvGXAccounts.GetByKey(mstrExpenseAccountID)
      End If

   End Function

   Public Function GetIncomeAccount() As clsGXAccounts

      If mstrIncomeAccountID = String.Empty Then
         GetIncomeAccount = Nothing
      Else
         GetIncomeAccount = prvGXAccounts.GetByKey(mstrIncomeAccountID)
      End If

   End Function

#End Region

#Region "  Class Utility Functions"

   ''' <summary>
   ''' The picker identifies an item by DeductionID, not RowID; AEToListItem pairs the same key with
   ''' Description.
   ''' </summary>
   Public Function GetListKey() As String Implements GARDENIA.IAEPickerData.GetListKey

      GetListKey = mstrDeductionID

   End Function

   ''' <summary>
   ''' MemberwiseClone makes a shallow copy. Every field is a String, Decimal or Boolean, so
   ''' changing a property on the copy leaves the original unchanged.
   ''' </summary>
   Public Function Clone() As clsGXDeductions
      Clone = DirectCast(Me.MemberwiseClone, clsGXDeductions)
   End Function

   ''' <summary>
   ''' Assigns the fields directly instead of through the properties. Arguments are therefore not
   ''' trimmed, Nothing is not replaced by an empty string and the decimals are not rounded. RowID
   ''' and DeductionID stay empty.
   ''' </summary>
   Public Sub New( _
       ByVal strDescription As String, _
       ByVal strT4Box As String, _
       ByVal strRL1Box As String, _
       ByVal strDeductionType As String, _
       ByVal strTag As String, _
       ByVal decMaxAnnualContribution As Decimal, _
       ByVal decEmployerShareRate As Decimal, _
       ByVal strEmployerShareExpenseAccountID As String, _
       ByVal strLiabilityAccountID As String, _
       ByVal strExpenseAccountID As String, _
       ByVal strIncomeAccountID As String, _
       ByVal blnIsActive As Boolean)

      mstrDescription = strDescription
      mstrT4Box = strT4Box
      mstrRL1Box = strRL1Box
      mstrDeductionType = strDeductionType
      mstrTag = strTag
      mdecMaxAnnualContribution = decMaxAnnualContribution
      mdecEmployerShareRate = decEmployerShareRate
      mstrEmployerShareExpenseAccountID = strEmployerShareExpenseAccountID
      mstrLiabilityAccountID = strLiabilityAccountID
      mstrExpenseAccountID = strExpenseAccountID
      mstrIncomeAccountID = strIncomeAccountID
      mblnIsActive = blnIsActive
   End Sub

   ''' <summary>
   ''' Leaves every field at its initializer: empty strings, zero decimals, IsActive False, and
   ''' DeductionType Nothing.
   ''' </summary>
   Public Sub New()
   End Sub


#End Region

#Region " Additional Properties "

#End Region

#Region " Additional Methods "

   ''' <summary>
   ''' Runs Validate first, so its more specific errors win over the overlapping generic ones; an
   ''' empty Description reports Validate's error rather than the minimum-length error. Only then
   ''' are the column rules of IsValidForInsertUpdateGen applied. The three flags choose which
   ''' accounts Validate requires.
   ''' </summary>
   Public Function IsValidForInsert(ByVal blnIsRemittance As Boolean, ByVal blnIsExpense As Boolean, ByVal blnIsIncome As Boolean) As Boolean

      If Not Validate(blnIsRemittance, blnIsExpense, blnIsIncome) Then

         Return False

      ElseIf Not IsValidForInsertUpdateGen() Then

         ' A duplicate Description from the generic check is replaced by a different message with
         ' no field, so callers see that code instead of 591887139. Any other generic error is
         ' left as set.
         If glbError.ErrorCode = 591887139 AndAlso glbError.ErrorField = clsGXDeductions.menmFields.Description Then
            glbError.SetError(-175649086, "", "", "")
         End If

         Return False

      End If

      Return True

   End Function

   Public Function IsValidForUpdate(ByVal blnIsRemittance As Boolean, ByVal blnIsExpense As Boolean, ByVal blnIsIncome As Boolean) As Boolean
      ' Update uses the same rules as insert; the duplicate test in IsValidForInsertUpdateGen
      ' already lets a record keep its own Description.
      Return IsValidForInsert(blnIsRemittance, blnIsExpense, blnIsIncome)
   End Function

   ''' <summary>
   ''' The picker's form of the insert and update checks, with the flags read from the stored
   ''' accounts as the deduction edit form reads them: remitted when a liability account is set,
   ''' income when an income account is set, otherwise expense when an expense account is set.
   ''' </summary>
   Public Function IsValidForInsert() As Boolean Implements GARDENIA.IAEPickerData.IsValidForInsert
      ' With Liability and Expense set and Income empty, the flags are (True, True, False), and
      ' Validate takes the remittance branch without consulting the expense flag. With Expense and
      ' Income set and Liability empty, the flags are (False, False, True), so only the income
      ' account is required.
      Return IsValidForInsert(LiabilityAccountID <> "", ExpenseAccountID <> "" AndAlso IncomeAccountID = "", IncomeAccountID <> "")
   End Function

   Public Function IsValidForUpdate() As Boolean Implements GARDENIA.IAEPickerData.IsValidForUpdate
      Return IsValidForInsert()
   End Function

   ''' <summary>
   ''' Delegates to IsValidForDeleteGen; any error is left in glbError for the caller.
   ''' </summary>
   Public Function IsValidForDelete() As Boolean Implements GARDENIA.IAEPickerData.IsValidForDelete

      If Not IsValidForDeleteGen() Then

         IsValidForDelete = False

      Else

         IsValidForDelete = True

      End If

   End Function

   ''' <summary>
   ''' Checks the rules that depend on the deduction's kind and returns at the first failure. A
   ''' remittance needs a liability account, a non-negative employer share rate, and an
   ''' employer-share expense account whenever that rate is above zero. Otherwise the expense and
   ''' income flags each require their own account. Every kind then needs a non-negative maximum and
   ''' a Tag.
   ''' </summary>
   Private Function Validate(ByVal blnIsRemittance As Boolean, ByVal blnIsExpense As Boolean, ByVal blnIsIncome As Boolean) As Boolean

      If Description = String.Empty Then

         glbError.SetError(1100659199, menmFields.Description, "", "", "")
         Return False

      End If

      If blnIsRemittance Then

         If LiabilityAccountID = "" Then

            glbError.SetError(-1927030564, menmFields.LiabilityAccountID, "", "", "")
            Return False

         ElseIf EmployerShareRate < 0 Then

            glbError.SetError(-331733946, menmFields.EmployerShareRate, "", "", "")
            Return False

         ElseIf EmployerShareRate > 0 And EmployerShareExpenseAccountID = "" Then

            glbError.SetError(-772298945, menmFields.EmployerShareExpenseAccountID, "", "", "")
            Return False

         End If

      Else

         ' Both flags can be true at once; the expense account is then checked first and only its
         ' error is reported.
         If blnIsExpense And ExpenseAccountID = "" Then

            glbError.SetError(-772298945, menmFields.ExpenseAccountID, "", "", "")
            Return False

         ElseIf blnIsIncome And IncomeAccountID = "" Then

            glbError.SetError(-937075271, menmFields.IncomeAccountID, "", "", "")
            Return False

         End If

      End If

      If MaxAnnualContribution < 0 Then

         glbError.SetError(1530778467, menmFields.MaxAnnualContribution, "", "", "")
         Return False

      ElseIf Tag = String.Empty Then

         glbError.SetError(1932484710, menmFields.Tag, "", "", "")
         Return False

      ElseIf (Me.DeductionType = "F" Or Me.DeductionType = "P" Or Me.DeductionType = "Q" Or Me.DeductionType = "A" Or Me.DeductionType = "B") _
             And (EmployerShareRate <> 0 Or EmployerShareExpenseAccountID <> String.Empty) Then

         glbError.SetError(-1845666878, menmFields.DeductionType, "", "", "")
         Return False

      End If

      Return True

   End Function

   ''' <summary>
   ''' Builds the picker's list entry with DeductionID as key and Description as display text.
   ''' </summary>
   Public Function AEToListItem() As GARDENIA.AEListItemString Implements GARDENIA.IAEPickerData.AEToListItem
         Return New GARDENIA.AEListItemString(DeductionID, Description)
   End Function

#End Region

End Class

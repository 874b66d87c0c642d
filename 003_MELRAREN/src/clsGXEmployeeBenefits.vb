' Gemstone generated business object class: clsGXEmployeeBenefits 
'
' A class to wrap a record of DB table EmployeeBenefits; in addition to values which 
' match the columns of EmployeeBenefits, the class also holds values for 
' rows from related tables: Employees, Benefits 
'

Friend Class clsGXEmployeeBenefits


   'member variables for each of the columns in EmployeeBenefits
   '
   Protected mstrRowID As String = String.Empty
   Protected mstrEmployeeID As String = String.Empty
   Protected mstrBenefitID As String = String.Empty
   ''' <summary>
   ''' Rounded to four places by its setter and then tested by CheckDecimals(..., 2) in
   ''' IsValidForInsertUpdateGen.
   ''' </summary>
   Protected mdecAmount As Decimal

	Friend Enum menmFields    'Identical to db column names and values are error message IDs.
		RowID = 310
		EmployeeID = 311
		BenefitID = 312
		Amount = 313
	End Enum

	''' <summary>
	''' Bounds tested by IsValidForInsertUpdateGen and passed as text into the range message.
	''' 99999999.99 allows eight whole digits and two decimals.
	''' </summary>
	Friend Const mcdecAmountMinValue As Decimal = 0
	Friend Const mcdecAmountMaxValue As Decimal = 99999999.99D

#Region "Class 'Set' Property Methods"

    ''' <summary>
    ''' Like the other string setters here, it maps Nothing to an empty string and trims, so the Len
    ''' and String.Empty tests never see Nothing.
    ''' </summary>
    Public Property RowID() As String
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

   Public Property EmployeeID() As String
      Get
         EmployeeID = mstrEmployeeID
      End Get
      Set(ByVal strEmployeeID As String)
         If strEmployeeID Is Nothing Then
            mstrEmployeeID = String.Empty
         Else
            mstrEmployeeID = strEmployeeID.Trim()
         End If
      End Set
   End Property

   Public Property BenefitID() As String
      Get
         BenefitID = mstrBenefitID
      End Get
      Set(ByVal strBenefitID As String)
         If strBenefitID Is Nothing Then
            mstrBenefitID = String.Empty
         Else
            mstrBenefitID = strBenefitID.Trim()
         End If
      End Set
   End Property

   Public Property Amount() As Decimal
      Get
         Amount = mdecAmount
      End Get
      Set(ByVal decAmount As Decimal)
         ' Math.Round keeps four places with banker's rounding, so 7.12345 becomes 7.1234. A value
         ' with three or four places survives to the CheckDecimals step.
         mdecAmount = Math.Round(decAmount, 4)
      End Set
   End Property

   ''' <summary>
   ''' Stops at the first failing rule and records its error. The order is the RowID length, then
   ''' the length, presence and existence of EmployeeID, then the same three for BenefitID, then the
   ''' Amount range and precision. Both IDs are required, and each existence test performs a lookup.
   ''' </summary>
   Public Function IsValidForInsertUpdateGen() As Boolean

      If Len(mstrRowID) <> 0 And Len(mstrRowID) <> 36 Then
         glbError.SetError(-1175107497, menmFields.RowID, "RowID", "", "")
         IsValidForInsertUpdateGen = False

      ElseIf Len(mstrEmployeeID) <> 0 And Len(mstrEmployeeID) <> 36 Then
         glbError.SetError(-1175107497, menmFields.EmployeeID, "EmployeeID", "", "")
         IsValidForInsertUpdateGen = False

      ElseIf mstrEmployeeID = String.Empty Then
         glbError.SetError(1067296858, menmFields.EmployeeID, "EmployeeID", "", "")
         IsValidForInsertUpdateGen = False

      ElseIf GetEmployee() Is Nothing Then
         glbError.SetError(888933933, menmFields.EmployeeID, "EmployeeID", "", "")
         IsValidForInsertUpdateGen = False

      ElseIf Len(mstrBenefitID) <> 0 And Len(mstrBenefitID) <> 36 Then
         glbError.SetError(-1175107497, menmFields.BenefitID, "BenefitID", "", "")
         IsValidForInsertUpdateGen = False

      ElseIf mstrBenefitID = String.Empty Then
         glbError.SetError(1067296858, menmFields.BenefitID, "BenefitID", "", "")
         IsValidForInsertUpdateGen = False

      ElseIf GetBenefit() Is Nothing Then
         glbError.SetError(888933933, menmFields.BenefitID, "BenefitID", "", "")
         IsValidForInsertUpdateGen = False

      ElseIf mdecAmount < mcdecAmountMinValue Or mdecAmount > mcdecAmountMaxValue Then
         glbError.SetError(-272612277, menmFields.Amount, "Amount", mcdecAmountMinValue.ToString, mcdecAmountMaxValue.ToString)
         IsValidForInsertUpdateGen = False

      ElseIf Not utlCmn.CheckDecimals(mdecAmount, 2) Then
         glbError.SetError(112174595, menmFields.Amount, "Amount", mcdecAmountMinValue.ToString, mcdecAmountMaxValue.ToString)
         IsValidForInsertUpdateGen = False

      Else

         IsValidForInsertUpdateGen = True

      End If

   End Function

   Protected Function IsValidForDeleteGen() As Boolean

      ' Existence is checked by the EmployeeID and BenefitID pair, not RowID; no other table is
      ' checked before deletion.
      If Not prvGXEmployeeBenefits.Exists(mstrEmployeeID, mstrBenefitID) Then
         glbError.SetError(-1498521962, "", "", "")
         IsValidForDeleteGen = False

      Else
         IsValidForDeleteGen = True
      End If

   End Function

#End Region

#Region " Foreign Key Load Functions "

   Public Function GetEmployee() As clsGXEmployees

      If mstrEmployeeID = String.Empty Then
         GetEmployee = Nothing
      Else
         GetEmployee = prvGXEmployees.GetByKey(mstrEmployeeID)
      End If

   End Function

   Public Function GetBenefit() As clsGXBenefits

      If mstrBenefitID = String.Empty Then
         GetBenefit = Nothing
      Else
         GetBenefit = prvGXBenefits.GetByKey(mstrBenefitID)
      End If

   End Function

#End Region

#Region " Class Utility Functions "

   Public Function GetListKey() As String
      ' Joins the two IDs with a comma, so EmployeeID "A" and BenefitID "B" give "A,B".
      GetListKey = mstrEmployeeID & "," & mstrBenefitID
   End Function

   Public Function Clone() As clsGXEmployeeBenefits
      Clone = DirectCast(Me.MemberwiseClone, clsGXEmployeeBenefits)
   End Function

   ''' <summary>
   ''' Assigns the fields directly, bypassing trimming, the Nothing replacement and rounding; RowID
   ''' stays empty.
   ''' </summary>
   Public Sub New( _
       ByVal strEmployeeID As String, _
       ByVal strBenefitID As String, _
       ByVal decAmount As Decimal)

      mstrEmployeeID = strEmployeeID
      mstrBenefitID = strBenefitID
      mdecAmount = decAmount
   End Sub

   Public Sub New()
   End Sub

#End Region

#Region " Additional Methods "

   ''' <summary>
   ''' Insert and update apply the same rules, both taken from IsValidForInsertUpdateGen.
   ''' </summary>
   Public Function IsValidForInsert() As Boolean

      If Not IsValidForInsertUpdateGen() Then

         Return False

      Else
         Return True
      End If

   End Function

   Public Function IsValidForUpdate() As Boolean

      If Not IsValidForInsertUpdateGen() Then

         Return False

      Else
         Return True
      End If

   End Function

   Public Function IsValidForDelete() As Boolean

      If Not IsValidForDeleteGen() Then

         IsValidForDelete = False

      Else

         IsValidForDelete = True

      End If

   End Function

#End Region

End Class

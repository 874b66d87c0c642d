' Holds one link between an employee and a deduction, made of an optional row ID, the employee ID,
' the deduction ID and an amount, and checks it before an insert, update or delete. The property
' setters tidy input: strings are trimmed, Nothing becomes an empty string, and amounts are
' rounded to four decimals. Validation runs a fixed chain of checks that stops at the first
' failure. It reports that failure through glbError with the field's enum value, and it looks up
' the referenced employee and deduction through prvGXEmployees and prvGXDeductions.
Namespace AEDB
	Friend Class clsGXEmployeeDeductions

#Region "Property Events Enumeration"

		''' <summary>
		''' These values are passed to glbError.SetError to name the field that failed validation.
		''' </summary>
		Friend Enum menmFields As Integer
			RowID = 305
			EmployeeID = 306
			DeductionID = 307
			Amount = 308
		End Enum
#End Region

#Region "Fields"

		Protected mstrRowID As String = String.Empty
		Protected mstrEmployeeID As String = String.Empty
		Protected mstrDeductionID As String = String.Empty
		Protected mdecAmount As Decimal
		''' <summary>
		''' Inclusive bounds for Amount, enforced only in IsValidForInsertUpdateGen and not in the
		''' setter.
		''' </summary>
		Friend Const mcdecAmountMinValue As Decimal = 0D
		Friend Const mcdecAmountMaxValue As Decimal = 99999999.99D

#End Region

#Region "Property Definitions"

		Public Property RowID() As String
			Get
				Return mstrRowID
			End Get
			Set(ByVal Value As String)
				If Value Is Nothing Then
					mstrRowID = String.Empty
				Else
					mstrRowID = Value.Trim
				End If
			End Set
		End Property

		Public Property EmployeeID() As String
			Get
				Return mstrEmployeeID
			End Get
			Set(ByVal Value As String)
				If Value Is Nothing Then
					mstrEmployeeID = String.Empty
				Else
					mstrEmployeeID = Value.Trim
				End If
			End Set
		End Property

		Public Property DeductionID() As String
			Get
				Return mstrDeductionID
			End Get
			Set(ByVal Value As String)
				If Value Is Nothing Then
					mstrDeductionID = String.Empty
				Else
					mstrDeductionID = Value.Trim
				End If
			End Set
		End Property

		Public Property Amount() As Decimal
			Get
				Return mdecAmount
			End Get
			Set(ByVal Value As Decimal)
				' Default rounding sends midpoints to the even digit, so 1.23455 becomes 1.2346
				' while 1.23445 becomes 1.2344.
				mdecAmount = Math.Round(Value, 4)
			End Set
		End Property

#End Region

#Region "Validation and Database Interaction"
		Public Function IsValidForInsertUpdateGen() As Boolean
			' Each ID must be empty or exactly 36 characters long. The length check runs before
			' the emptiness check, so only a non-empty 36-character ID reaches its lookup.
			If Len(mstrRowID) <> 0 And Len(mstrRowID) <> 36 Then
				glbError.SetError(4754, menmFields.RowID, "RowID", "", "")
				Return False
			ElseIf Len(mstrEmployeeID) <> 0 And Len(mstrEmployeeID) <> 36 Then
				glbError.SetError(4754, menmFields.EmployeeID, "EmployeeID", "", "")
				Return False
			ElseIf mstrEmployeeID = String.Empty Then
				glbError.SetError(3033, menmFields.EmployeeID, "EmployeeID", "", "")
				Return False
			ElseIf GetEmployee() Is Nothing Then
				glbError.SetError(3018, menmFields.EmployeeID, "EmployeeID", "", "")
				Return False
			ElseIf Len(mstrDeductionID) <> 0 And Len(mstrDeductionID) <> 36 Then
				glbError.SetError(4754, menmFields.DeductionID, "DeductionID", "", "")
				Return False
			ElseIf mstrDeductionID = String.Empty Then
				glbError.SetError(3033, menmFields.DeductionID, "DeductionID", "", "")
				Return False
			ElseIf GetDeduction() Is Nothing Then
				glbError.SetError(3018, menmFields.DeductionID, "DeductionID", "", "")
				Return False
			ElseIf mdecAmount < mcdecAmountMinValue Or mdecAmount > mcdecAmountMaxValue Then
				glbError.SetError(4752, menmFields.Amount, "Amount", mcdecAmountMinValue.ToString, mcdecAmountMaxValue.ToString)
				Return False
			Else
				Return True
			End If
		End Function

		Protected Function IsValidForDeleteGen() As Boolean
			' Existence is checked by the employee and deduction pair, not by RowID.
			If Not prvGXEmployeeDeductions.Exists(mstrEmployeeID, mstrDeductionID) Then
				glbError.SetError(3017, "", "", "")
				Return False
			Else
				Return True
			End If
		End Function

		Public Function GetEmployee() As clsGXEmployees
			If mstrEmployeeID = String.Empty Then
				Return Nothing
			Else
				Return prvGXEmployees.GetByKey(mstrEmployeeID)
			End If
		End Function

		Public Function GetDeduction() As clsGXDeductions
			If mstrDeductionID = String.Empty Then
				Return Nothing
			Else
				Return prvGXDeductions.GetByKey(mstrDeductionID)
			End If
		End Function

		''' <summary>
		''' Joins the two IDs with a comma, so IDs "A" and "B" give "A,B".
		''' </summary>
		Public Function GetListKey() As String
			Return mstrEmployeeID & "," & mstrDeductionID
		End Function

		Public Function Clone() As clsGXEmployeeDeductions
			' Shallow copy; every field is a String or a Decimal, so setting properties on the
			' clone leaves the original unchanged.
			Return DirectCast(MemberwiseClone(), clsGXEmployeeDeductions)
		End Function

		''' <summary>
		''' Fields are assigned directly, so the setters' trimming, Nothing handling and rounding
		''' are skipped. A Nothing ID still fails the emptiness check, because VB compares Nothing
		''' as equal to an empty string.
		''' </summary>
		Public Sub New(ByVal strEmployeeID As String, ByVal strDeductionID As String, ByVal decAmount As Decimal)
			mstrEmployeeID = strEmployeeID
			mstrDeductionID = strDeductionID
			mdecAmount = decAmount
		End Sub
		Public Sub New()
		End Sub

		''' <summary>
		''' Insert and update run the same checks.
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
				Return False
			Else
				Return True
			End If
		End Function

#End Region

	End Class
End Namespace

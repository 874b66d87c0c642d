' Holds one link between an employee and a pay type, made of an optional row ID, the employee ID,
' the pay type ID, a quantity and a rate, and checks it before an insert, update or delete. The
' setters trim strings and turn Nothing into an empty string. They round the quantity to three
' decimals and the rate to four. Validation stops at the first failing check and reports it
' through glbError with the field's enum value. The employee and the pay type must both resolve
' through prvGXEmployees and prvGXPayTypes.
Namespace AEDB
	Friend Class clsGXEmployeePayTypes

#Region "Property Events Enumeration"

		''' <summary>
		''' These values are passed to glbError.SetError to name the field that failed validation.
		''' </summary>
		Friend Enum menmFields As Integer
			RowID = 309
			EmployeeID = 310
			PayTypeID = 311
			Quantity = 312
			Rate = 313
		End Enum
#End Region

#Region "Fields"

		Protected mstrRowID As String = String.Empty
		Protected mstrEmployeeID As String = String.Empty
		Protected mstrPayTypeID As String = String.Empty
		Protected mdecQuantity As Decimal
		''' <summary>
		''' Quantity may be negative, down to the negative of its maximum, while Rate has a floor of
		''' zero; all bounds are inclusive.
		''' </summary>
		Friend Const mcdecQuantityMinValue As Decimal = -99999999.999D
		Friend Const mcdecQuantityMaxValue As Decimal = 99999999.999D
		Protected mdecRate As Decimal
		Friend Const mcdecRateMinValue As Decimal = 0D
		Friend Const mcdecRateMaxValue As Decimal = 99999999.9999D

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

		Public Property PayTypeID() As String
			Get
				Return mstrPayTypeID
			End Get
			Set(ByVal Value As String)
				If Value Is Nothing Then
					mstrPayTypeID = String.Empty
				Else
					mstrPayTypeID = Value.Trim
				End If
			End Set
		End Property

		Public Property Quantity() As Decimal
			Get
				Return mdecQuantity
			End Get
			Set(ByVal Value As Decimal)
				' Midpoints go to the even digit: 2.0005 becomes 2.000 and 2.0015 becomes 2.002.
				mdecQuantity = Math.Round(Value, 3)
			End Set
		End Property

		Public Property Rate() As Decimal
			Get
				Return mdecRate
			End Get
			Set(ByVal Value As Decimal)
				' Rounded to four decimals, one more than Quantity, matching the extra decimal
				' place in its maximum.
				mdecRate = Math.Round(Value, 4)
			End Set
		End Property

#End Region

#Region "Validation and Database Interaction"
		Public Function IsValidForInsertUpdateGen() As Boolean
			' Each ID must be empty or exactly 36 characters long. The length check runs before
			' the emptiness check, so a lookup only ever receives a non-empty 36-character ID.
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
			ElseIf Len(mstrPayTypeID) <> 0 And Len(mstrPayTypeID) <> 36 Then
				glbError.SetError(4754, menmFields.PayTypeID, "PayTypeID", "", "")
				Return False
			ElseIf mstrPayTypeID = String.Empty Then
				glbError.SetError(3033, menmFields.PayTypeID, "PayTypeID", "", "")
				Return False
			ElseIf GetPayType() Is Nothing Then
				glbError.SetError(3018, menmFields.PayTypeID, "PayTypeID", "", "")
				Return False
			ElseIf mdecQuantity < mcdecQuantityMinValue Or mdecQuantity > mcdecQuantityMaxValue Then
				glbError.SetError(4752, menmFields.Quantity, "Quantity", mcdecQuantityMinValue.ToString, mcdecQuantityMaxValue.ToString)
				Return False
			ElseIf mdecRate < mcdecRateMinValue Or mdecRate > mcdecRateMaxValue Then
				glbError.SetError(4752, menmFields.Rate, "Rate", mcdecRateMinValue.ToString, mcdecRateMaxValue.ToString)
				Return False
			Else
				Return True
			End If
		End Function

		Protected Function IsValidForDeleteGen() As Boolean
			' Existence is checked by the employee and pay type pair, not by RowID.
			If Not prvGXEmployeePayTypes.Exists(mstrEmployeeID, mstrPayTypeID) Then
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

		Public Function GetPayType() As clsGXPayTypes
			If mstrPayTypeID = String.Empty Then
				Return Nothing
			Else
				Return prvGXPayTypes.GetByKey(mstrPayTypeID)
			End If
		End Function

		Public Function GetListKey() As String
			' Joins the two IDs with a comma, so IDs "A" and "B" give "A,B".
			Return mstrEmployeeID & "," & mstrPayTypeID
		End Function

		Public Function Clone() As clsGXEmployeePayTypes
			' Shallow copy; every field is a String or a Decimal, so setting properties on the
			' clone leaves the original unchanged.
			Return DirectCast(MemberwiseClone(), clsGXEmployeePayTypes)
		End Function

		''' <summary>
		''' Fields are assigned directly, so the setters' trimming, Nothing handling and rounding
		''' are skipped; an unrounded quantity such as 1.2345 is stored as given. A Nothing ID still
		''' fails the emptiness check, because VB compares Nothing as equal to an empty string.
		''' </summary>
		Public Sub New(ByVal strEmployeeID As String, ByVal strPayTypeID As String, ByVal decQuantity As Decimal, ByVal decRate As Decimal)
			mstrEmployeeID = strEmployeeID
			mstrPayTypeID = strPayTypeID
			mdecQuantity = decQuantity
			mdecRate = decRate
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

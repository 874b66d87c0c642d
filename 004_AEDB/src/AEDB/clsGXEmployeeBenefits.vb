Option Strict On
Option Explicit On

Namespace AEDB
''' <summary>
''' Amount held for one employee and one benefit. The pair EmployeeID and BenefitID is the record's
''' key, and both must name existing parents.
''' </summary>
Friend Class clsGXEmployeeBenefits
#Region " Fields "
	'If any of the following instance variables are changed then ValidateField may need to be changed for the
	'appropriate field and ValidateKey may need to be changed as well
	Protected mstrRowID As String = String.Empty
	Protected mstrEmployeeID As String = String.Empty
	Protected mstrBenefitID As String = String.Empty
	Protected mdecAmount As Decimal
#End Region 'Fields
#Region " Constants "
	Friend Const mcdecAmountMinValue As Decimal = 0D
	Friend Const mcdecAmountMaxValue As Decimal = 99999999.99D
#End Region 'Constants
#Region " Properties "
	'If any of the following properties return a GX instance variable instance, the property is a reference
	'type so it is possible for a client to modify the object returned by the property, even though the 
	'property is read-only. To avoid this make a copy of the object before returning it from the property.
	'If ever a type such as a structure (e.g. Point) or string type (e.g. String) is used for an instance
	'variable a wrapper class is required so that is type is required because it can be changed by the client.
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
	Public Property BenefitID() As String
		Get
			Return mstrBenefitID
		End Get
		Set(ByVal Value As String)
			If Value Is Nothing Then mstrBenefitID = String.Empty Else mstrBenefitID = Value.Trim
		End Set
	End Property
	Public Property Amount() As Decimal
		Get
			Return mdecAmount
		End Get
		Set(ByVal Value As Decimal)
			' Rounded to four decimals with banker's rounding. For example, 5.00005 becomes 5.0000
			' and 5.00015 becomes 5.0002.
			mdecAmount = System.Math.Round(Value, 4)
		End Set
	End Property
#End Region 'Properties
#Region " ValidForInsertUpdateGen "
	Public Function IsValidForInsertUpdateGen() As Boolean
		'Check for a null reference value
		If (Len(mstrRowID) <> 0) And (Len(mstrRowID) <> 36) Then
			glbError.SetError(utlMsgBase.DatagenNew.GuidValueInvalid, menmFields.RowID, "RowID")
			Return False
		End If
		'Check for a null reference value
		If (Len(mstrEmployeeID) <> 0) And (Len(mstrEmployeeID) <> 36) Then
			glbError.SetError(utlMsgBase.DatagenNew.GuidValueInvalid, menmFields.EmployeeID, "EmployeeID")
			Return False
		End If
		' The blank check comes before the parent lookup because GetEmployee returns Nothing for a
		' blank ID, which would otherwise be reported as a missing parent.
		If mstrEmployeeID = String.Empty Then
			'Key can't be blank
			glbError.SetError(utlMsgBase.DatagenNew.ForeignKeyRequired, menmFields.EmployeeID, "EmployeeID")
			Return False
		End If
		'Validate existence of the parent
		If GetEmployee() Is Nothing Then
			glbError.SetError(utlMsgBase.DatagenNew.ForeignRecordMissing _
				, menmFields.EmployeeID, "EmployeeID")
			Return False
		End If
		'Check for a null reference value
		If (Len(mstrBenefitID) <> 0) And (Len(mstrBenefitID) <> 36) Then
			glbError.SetError(utlMsgBase.DatagenNew.GuidValueInvalid, menmFields.BenefitID, "BenefitID")
			Return False
		End If
		If mstrBenefitID = String.Empty Then
			'Key can't be blank
			glbError.SetError(utlMsgBase.DatagenNew.ForeignKeyRequired, menmFields.BenefitID, "BenefitID")
			Return False
		End If
		'Validate existence of the parent
		If GetBenefit() Is Nothing Then
			glbError.SetError(utlMsgBase.DatagenNew.ForeignRecordMissing _
				, menmFields.BenefitID, "BenefitID")
			Return False
		End If
		' The range is inclusive, from 0 to 99999999.99; negative amounts are rejected.
		If (mdecAmount < mcdecAmountMinValue) Or (mdecAmount > mcdecAmountMaxValue) Then
			'Value out of range
			glbError.SetError(utlMsgBase.DatagenNew.NumericValueInvalid, menmFields.Amount, "Amount", CStr(mcdecAmountMinValue), CStr(mcdecAmountMaxValue))
			Return False
		End If
		Return True
	End Function
#End Region 'ValidForInsertUpdateGen
#Region " ValidForDeleteGen "
	''' <summary>
	''' Delete checks only that the pair exists; no other table is checked for references.
	''' </summary>
	Protected Function IsValidForDeleteGen() As Boolean
		If Not prvGXEmployeeBenefits.Exists(mstrEmployeeID, mstrBenefitID) Then
			glbError.SetError(utlMsgBase.DatagenNew.RecordToDeleteDoesNotExist)
			Return False
		End If
		Return True
	End Function
#End Region 'ValidForDeleteGen
#Region " Accessors "
	Public Function GetEmployee() As clsGXEmployees
		If mstrEmployeeID = String.Empty Then Return Nothing
		Return prvGXEmployees.GetByKey(mstrEmployeeID)
	End Function
	Public Function GetBenefit() As clsGXBenefits
		If mstrBenefitID = String.Empty Then Return Nothing
		Return prvGXBenefits.GetByKey(mstrBenefitID)
	End Function
	Public Function GetListKey() As String
		' The list key joins the two IDs with a comma, EmployeeID first and BenefitID second.
		Return (mstrEmployeeID & "," & mstrBenefitID)
	End Function
	Public Function Clone() As clsGXEmployeeBenefits
		Return CType(MemberwiseClone(), clsGXEmployeeBenefits)
	End Function
#End Region 'Accessors 
#Region " Constructors "
	''' <summary>
	''' Arguments are stored as given and bypass the setters, so they are not trimmed and the amount
	''' is not rounded.
	''' </summary>
	Public Sub New(ByVal strEmployeeID As String, ByVal strBenefitID As String, ByVal decAmount As Decimal)
		mstrEmployeeID = strEmployeeID
		mstrBenefitID = strBenefitID
		mdecAmount = decAmount
	End Sub
	Public Sub New()
	End Sub
#End Region 'Constructors
#Region " ValidateRecord "
	Public Function IsValidForInsert() As Boolean
		If Not IsValidForInsertUpdateGen() Then Return False
		Return True
	End Function
	''' <summary>
	''' Update applies exactly the insert rules.
	''' </summary>
	Public Function IsValidForUpdate() As Boolean
		If Not IsValidForInsertUpdateGen() Then Return False
		Return True
	End Function
	Public Function IsValidForDelete() As Boolean
		If Not IsValidForDeleteGen() Then Return False
		Return True
	End Function
#End Region 'ValidateRecord
#Region " Enumerated Types "
	Friend Enum menmFields
		RowID = 301
		EmployeeID = 302
		BenefitID = 303
		Amount = 304
	End Enum
#End Region
End Class
End Namespace

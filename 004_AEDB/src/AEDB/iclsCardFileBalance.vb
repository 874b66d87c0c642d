' Holds the charges, payments and balance of one card file entry keyed by card number. The three
' amounts are stored as set and returned rounded to two places.
Namespace AEDB
Friend Class iclsCardFileBalance

	'****************************************************************************************************
	'Interface:			iclsCardFileBalance
	'Table:				CardFileBalance
	'Description:		CardFileBalance database table representation
	'Date:				07/15/2005
	'****************************************************************************************************


	'****************************************************************************************************
	'Declarations
	'****************************************************************************************************

	'Field Variables
	Protected miCardNo As Integer
	Protected mdCharges As Decimal
	Protected mdPayments As Decimal
	''' <summary>
	''' Balance is set on its own; nothing here derives it from Charges and Payments.
	''' </summary>
	Protected mdBalance As Decimal


	'****************************************************************************************************
	'Public Properties
	'****************************************************************************************************

    Public Property CardNo() As Integer
        Set(ByVal Value As Integer)
            miCardNo = Value
        End Set
        Get
            Return miCardNo
        End Get
    End Property

	''' <summary>
	''' The unrounded value stays in mdCharges, so the value read back can differ from what was set;
	''' the same holds for Payments and Balance.
	''' </summary>
	Public Property Charges() As Decimal
		Set(ByVal Value As Decimal)
			mdCharges = Value
		End Set
		Get
			'** Be sure to always Round
			Return utlCmn.Round(mdCharges, 2)
		End Get
	End Property

	Public Property Payments() As Decimal
		Set(ByVal Value As Decimal)
			mdPayments = Value
		End Set
		Get
			'** Be sure to always Round
			Return utlCmn.Round(mdPayments, 2)
		End Get
	End Property

	Public Property Balance() As Decimal
		Set(ByVal Value As Decimal)
			mdBalance = Value
		End Set
		Get
			'** Be sure to always Round
			Return utlCmn.Round(mdBalance, 2)
		End Get
	End Property

End Class
End Namespace

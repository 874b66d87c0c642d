' Holds one account's balance record: account number, class and type codes, quantity label,
' quantity, balance, fair market value, net-worth balance and commodity ID. The account number
' packs a base number and a two-digit sub-account, which AcctNoBase and AcctNoSub read and write
' separately. The category is looked up from the full number. Quantity and Balance are stored as
' set and rounded on every read.
Namespace AEDB
Friend Class iclsAccountBalance

	'********************************************************************************************
	'Interface:			iclsAccountBalance
	'Base Table:		Account
	'Description:		AccountBalance database table representation
	'Date:				07/15/2005
	'********************************************************************************************


#Region "Declarations"
	'Field Variables
	Protected miAcctNo As Integer
	Protected msClassCode As String
	Protected msTypeCode As String
	Protected msQuantityLabel As String
	Protected mdFairMarketValue As Decimal
	Protected mdQuantity As Decimal
	Protected mdBalance As Decimal
	Protected mdNetWorthBalance As Decimal
	Protected miCommodityID As Integer
#End Region

    Public Property AcctNo() As Integer
        Set(ByVal Value As Integer)
            miAcctNo = Value
        End Set
        Get
            Return miAcctNo
        End Get
    End Property

    ''' <summary>
    ''' The number is base * 100 + sub, so 123405 reads as base 1234, sub 5. Setting the base
    ''' overwrites the whole number and drops the sub-account, so set AcctNoBase before AcctNoSub.
    ''' </summary>
    Public Property AcctNoBase() As Integer
        Set(ByVal Value As Integer)
            miAcctNo = Value * 100
        End Set
        Get
            Return miAcctNo \ 100
        End Get
    End Property

    Public Property AcctNoSub() As Integer
        Set(ByVal Value As Integer)
            ' Keeps the base and replaces the last two digits. Value is not limited to 0-99, so
            ' 150 on 123400 gives 123550 and changes the base.
            miAcctNo = (miAcctNo - (miAcctNo Mod 100)) + Value
        End Set
        Get
            Return miAcctNo Mod 100
        End Get
    End Property

    Public ReadOnly Property AccountCategory() As mgrGXStatic.genmAccountCategory
        Get
            Return mgrGXAccounts.GetCategoryForAccountNumber(miAcctNo)
        End Get
    End Property

    Public Property ClassCode() As String
        Set(ByVal Value As String)
            ' At most one character; Len of Nothing is 0, so Nothing is accepted.
            If Len(Value) > 1 Then Throw New expBusinessModelStringTooLong
            msClassCode = Value
        End Set
        Get
            Return msClassCode
        End Get
    End Property

    Public Property TypeCode() As String
        Set(ByVal Value As String)
            If Len(Value) > 1 Then Throw New expBusinessModelStringTooLong
            msTypeCode = Value
        End Set
        Get
            Return msTypeCode
        End Get
    End Property

    Public Property QuantityLabel() As String
        Set(ByVal Value As String)
            ' Up to ten characters, checked the same way as the codes.
            If Len(Value) > 10 Then Throw New expBusinessModelStringTooLong
            msQuantityLabel = Value
        End Set
        Get
            Return msQuantityLabel
        End Get
    End Property

	Public Property Quantity() As Decimal
		Set(ByVal Value As Decimal)
			mdQuantity = Value
		End Set
		Get
			'' Be sure to round
			Return utlCmn.Round(mdQuantity, 3)
		End Get
	End Property

	Public Property Balance() As Decimal
		Set(ByVal Value As Decimal)
			mdBalance = Value
		End Set
		Get
			'' Be sure to round
			Return utlCmn.Round(mdBalance, 2)
		End Get
	End Property

	Public Property CommodityID() As Integer
		Set(ByVal Value As Integer)
			miCommodityID = Value
		End Set
		Get
			Return miCommodityID
		End Get
	End Property

    ''' <summary>
    ''' Unlike Quantity and Balance, this property and NetWorthBalance are returned unrounded.
    ''' </summary>
    Public Property FairMarketValue() As Decimal
        Set(ByVal Value As Decimal)
            mdFairMarketValue = Value
        End Set
        Get
            Return mdFairMarketValue
        End Get
    End Property

    Public Property NetWorthBalance() As Decimal
        Set(ByVal Value As Decimal)
            mdNetWorthBalance = Value
        End Set
        Get
            Return mdNetWorthBalance
        End Get
    End Property

	'Calculated, read-only property returns average unit value for Quantities
	Public ReadOnly Property AvgUnitValue() As Decimal
		Get
			'********************************************************************************************
			'Property:	        AvgUnitValue
			'Type:		        Get
			'Description:		Returns the average value per unit based on quantity and balance
			'Modification history:
			'
			' Date      Reason
			' 02/23/06	Use mdQuantity and mdBalance rather than Quantity and Balance
			'********************************************************************************************
			If utlCmn.Round(mdQuantity, 3) = 0 Then
				' A quantity that rounds to zero, such as 0.0004, gives 0 instead of dividing by
				' zero.
				AvgUnitValue = 0
			Else
				' Uses the same rounding as the Quantity and Balance getters, e.g. a Balance of
				' 1500 over a Quantity of 12 gives 125.
				AvgUnitValue = utlCmn.Round(mdBalance, 2) / utlCmn.Round(mdQuantity, 3)
			End If
		End Get
	End Property

End Class
End Namespace

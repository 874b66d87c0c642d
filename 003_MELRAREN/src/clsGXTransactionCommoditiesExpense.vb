''' <summary>
''' Holds one commodity expense line for a transaction detail, with a crop year and an amount,
''' identified by the pair of transaction detail ID and commodity ID. The setters trim the IDs and
''' round the amount to four places, while the parameterised constructor stores values as given.
''' Insert and update share one validation chain: ID format, loading both referenced records through
''' GetTransactionDetail and GetCommodity, numeric ranges, decimals, and finally that no other row
''' uses the same pair. Delete only checks that the pair exists, and each failure is recorded
''' through glbError.SetError with a menmFields value.
''' </summary>
Friend Class clsGXTransactionCommoditiesExpense
	
#Region " Private/Internal Member Variables "
	
    Protected mstrRowID As String = String.Empty
    Protected mstrTransactionDetailID As String = String.Empty
    Protected mstrCommodityID As String = String.Empty
	Protected mintCropYear As Integer
	Protected mdecAmount As Decimal

#End Region 'Private/Internal Member Variables

#Region " Public Properties "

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
        End Set 'Value
    End Property 'RowID

    Public Property TransactionDetailID() As String
        Get
            Return mstrTransactionDetailID
        End Get
        Set(ByVal Value As String)
            If Value Is Nothing Then
                mstrTransactionDetailID = String.Empty
            Else
                mstrTransactionDetailID = Value.Trim
            End If
        End Set 'Value
    End Property 'TransactionDetailID

    Public Property CommodityID() As String
        Get
            Return mstrCommodityID
        End Get
        Set(ByVal Value As String)
            If Value Is Nothing Then
                mstrCommodityID = String.Empty
            Else
                mstrCommodityID = Value.Trim
            End If
        End Set 'Value
    End Property 'CommodityID

    Public Property CropYear() As Integer
		Get
			Return mintCropYear
		End Get
		Set(ByVal Value As Integer)
			mintCropYear = Value
		End Set 'Value
	End Property 'CropYear

	Public Property Amount() As Decimal
		Get
			Return mdecAmount
		End Get
		Set(ByVal Value As Decimal)
			' Math.Round with two arguments rounds half to even, so 1.23445 is stored as 1.2344
			' and 1.23455 as 1.2346. Four places are kept here, though validation later passes the
			' value to utlCmn.CheckDecimals with 2.
			mdecAmount = Math.Round(Value, 4)
		End Set 'Value
	End Property 'Amount

#End Region 'Properties

#Region " Validation "

	Public Function IsValidForInsertUpdateGen() As Boolean
		Dim Colitem As clsGXTransactionCommoditiesExpense = Nothing
		' The first failing check records one error and returns False. Each ID must be empty or
		' exactly 36 characters long, and because an empty value passes that test, the following
		' empty checks are what make both IDs required.
		If Len(mstrRowID) <> 0 And Len(mstrRowID) <> 36 Then
			glbError.SetError(-1175107497, menmFields.RowID, "RowID", "", "")
			Return False
        ElseIf Len(mstrTransactionDetailID) <> 0 And Len(mstrTransactionDetailID) <> 36 Then
            glbError.SetError(-1175107497, menmFields.TransactionDetailID, "TransactionDetailID", "", "")
			Return False
		ElseIf mstrTransactionDetailID = String.Empty Then
            glbError.SetError(1067296858, menmFields.TransactionDetailID, "TransactionDetailID", "", "")
			Return False
		ElseIf GetTransactionDetail() Is Nothing Then
            glbError.SetError(888933933, menmFields.TransactionDetailID, "TransactionDetailID", "", "")
			Return False
        ElseIf Len(mstrCommodityID) <> 0 And Len(mstrCommodityID) <> 36 Then
            glbError.SetError(-1175107497, menmFields.CommodityID, "CommodityID", "", "")
			Return False
		ElseIf mstrCommodityID = String.Empty Then
            glbError.SetError(1067296858, menmFields.CommodityID, "CommodityID", "", "")
			Return False
		ElseIf GetCommodity() Is Nothing Then
            glbError.SetError(888933933, menmFields.CommodityID, "CommodityID", "", "")
			Return False
        ElseIf mintCropYear < mcintCropYearMinValue Or mintCropYear > mcintCropYearMaxValue Then
            glbError.SetError(-272612277, menmFields.CropYear, "CropYear", mcintCropYearMinValue.ToString, mcintCropYearMaxValue.ToString)
			Return False
        ElseIf mdecAmount < mcdecAmountMinValue Or mdecAmount > mcdecAmountMaxValue Then
            glbError.SetError(-272612277, menmFields.Amount, "Amount", mcdecAmountMinValue.ToString, mcdecAmountMaxValue.ToString)
            Return False
        ElseIf Not utlCmn.CheckDecimals(mdecAmount, 2) Then
            glbError.SetError(112174595, menmFields.Amount, "Amount", mcdecAmountMinValue.ToString, mcdecAmountMaxValue.ToString)
            Return False
        Else
            ' The final check looks for duplicates on the pair: a found row with a different RowID
            ' means another record already holds it. A new object with an empty RowID is rejected
            ' whenever a row exists for the pair, while an update carrying that same row's RowID
            ' passes.
            Colitem = prvGXTransactionCommoditiesExpense.GetByTransactionDetailIDCommodityID(mstrTransactionDetailID, mstrCommodityID)
            If Not Colitem Is Nothing AndAlso Colitem.RowID <> mstrRowID Then
                glbError.SetError(1120009984, menmFields.TransactionDetailID, "TransactionDetailID, CommodityID", "", "")
                Return False
			Else
				Return True
			End If
		End If
    End Function

	Protected Function IsValidForDeleteGen() As Boolean
        ' Existence is checked by the transaction detail and commodity pair, not by RowID.
        If Not prvGXTransactionCommoditiesExpense.Exists(mstrTransactionDetailID, mstrCommodityID) Then
			glbError.SetError(-1498521962, "", "", "")
			Return False
		Else
			Return True
		End If
	End Function

#End Region 'Validation

#Region " Navigation Services "

	Public Function GetTransactionDetail() As clsGXTransactionDetails
        ' An empty ID returns Nothing without a lookup.
        If mstrTransactionDetailID = String.Empty Then Return Nothing
        Return prvGXTransactionDetails.GetByKey(mstrTransactionDetailID)
    End Function

	Public Function GetCommodity() As clsGXCommodities
        If mstrCommodityID = String.Empty Then Return Nothing
        Return prvGXCommodities.GetByKey(mstrCommodityID)
    End Function

#End Region 'Navigation Services

#Region " Manager Services "

    Public Function GetListKey() As String
        ' Joins the two IDs with a comma, giving the same pair the duplicate check uses, so two
        ' 36-character IDs make a 73-character key.
        Return mstrTransactionDetailID & "," & mstrCommodityID
    End Function
	
	Public Function Clone() As clsGXTransactionCommoditiesExpense
		Return CType(MemberwiseClone, clsGXTransactionCommoditiesExpense)
	End Function

    ''' <summary>
    ''' Stores values directly, bypassing the setters, so the amount is not rounded, the IDs are not
    ''' trimmed and RowID stays empty.
    ''' </summary>
    Public Sub New(ByVal strTransactionDetailID As String, ByVal strCommodityID As String, ByVal intCropYear As Integer, ByVal decAmount As Decimal)
        MyBase.New()
        mstrTransactionDetailID = strTransactionDetailID
        mstrCommodityID = strCommodityID
        mintCropYear = intCropYear
        mdecAmount = decAmount
    End Sub 'New

	Public Sub New()
		MyBase.New()
	End Sub 'New
	
	Friend Enum menmFields
		RowID = 716
        TransactionDetailID = 717
        CommodityID = 718
		CropYear = 719
		Amount = 720
	End Enum 'menmFields
	
#End Region 'Manager Services

    ''' <summary>
    ''' TempPercent is a plain value with no validation, no field identifier and no part in the list
    ''' key; Clone copies it along with the other fields.
    ''' </summary>
    Protected mdecTempPercent As Decimal

    Public Property TempPercent() As Decimal
        Get
            Return mdecTempPercent
        End Get
        Set(ByVal Value As Decimal)
            mdecTempPercent = Value
        End Set 'Value
    End Property 'TempPercent

#Region " Shared Members "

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

	Friend Const mcintCropYearMinValue As Integer = 1900
	Friend Const mcintCropYearMaxValue As Integer = 2999
    Friend Const mcdecAmountMinValue As Decimal = -99999999.99D
    Friend Const mcdecAmountMaxValue As Decimal = 99999999.99D

#End Region 'Shared Members

End Class 'clsGXTransactionCommoditiesExpense

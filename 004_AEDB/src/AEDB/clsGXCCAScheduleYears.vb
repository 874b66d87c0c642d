' Holds one yearly row of a CCA schedule, identified by the pair of CCAScheduleID and
' FiscalYearID, with a beginning balance and two depreciation rates. IsValidForInsert and
' IsValidForUpdate both run IsValidForInsertUpdateGen, then IsValidForInsertUpdate. The first
' checks ID format, that the schedule and fiscal year exist through prvGXCCASchedule and
' prvGXFiscalYears, and the value ranges; the second keeps the user rate at or below the maximum
' rate. Validation stops at the first failed rule after recording it with glbError.SetError, and
' delete only requires that the pair still exists.
Option Strict On
Option Explicit On
Imports System.Data.SqlServerCe
Namespace AEDB
Friend Class clsGXCCAScheduleYears
    Protected mstrRowID As String = String.Empty
    Protected mstrCCAScheduleID As String = String.Empty
    Protected mstrFiscalYearID As String = String.Empty
    ''' <summary>
    ''' Decimal fields default to 0, which lies inside every allowed range below.
    ''' </summary>
    Protected mdecBeginningBalance As Decimal
    Protected mdecUserDepreciationRate As Decimal
    Protected mdecMaximumCCADepreciationRate As Decimal

    Friend Enum menmFields
        RowID = 210
        CCAScheduleID = 211
        FiscalYearID = 212
        BeginningBalance = 213
        UserDepreciationRate = 214
        MaximumCCADepreciationRate = 215
    End Enum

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
    Public Property CCAScheduleID() As String
        Get
            Return mstrCCAScheduleID
        End Get
        Set(ByVal Value As String)
            If Value Is Nothing Then
                mstrCCAScheduleID = String.Empty
            Else
                mstrCCAScheduleID = Value.Trim
            End If
        End Set
    End Property
    Public Property FiscalYearID() As String
        Get
            Return mstrFiscalYearID
        End Get
        Set(ByVal Value As String)
            If Value Is Nothing Then
                mstrFiscalYearID = String.Empty
            Else
                mstrFiscalYearID = Value.Trim
            End If
        End Set
    End Property
    Public Property BeginningBalance() As Decimal
        Get
            Return mdecBeginningBalance
        End Get
        Set(ByVal Value As Decimal)
            ' Stored to 4 decimal places with Math.Round's default to-even rounding, so 12.34565
            ' becomes 12.3456 and 12.34575 becomes 12.3458.
            mdecBeginningBalance = Math.Round(Value, 4)
        End Set
    End Property
    ''' <summary>
    ''' Allowed range for BeginningBalance is zero up to 99999999.99, so a negative balance is
    ''' rejected.
    ''' </summary>
    Friend Const mcdecBeginningBalanceMinValue As Decimal = CDec(0)
    Friend Const mcdecBeginningBalanceMaxValue As Decimal = CDec(99999999.99)
    Public Property UserDepreciationRate() As Decimal
        Get
            Return mdecUserDepreciationRate
        End Get
        Set(ByVal Value As Decimal)
            ' Rounded to one decimal place with to-even rounding: 30.25 becomes 30.2 and 30.35
            ' becomes 30.4. MaximumCCADepreciationRate rounds the same way.
            mdecUserDepreciationRate = Math.Round(Value, 1)
        End Set
    End Property
    ''' <summary>
    ''' Both rates are bounded to 0 through 100 inclusive.
    ''' </summary>
    Friend Const mcdecUserDepreciationRateMinValue As Decimal = CDec(0)
    Friend Const mcdecUserDepreciationRateMaxValue As Decimal = CDec(100)
    Public Property MaximumCCADepreciationRate() As Decimal
        Get
            Return mdecMaximumCCADepreciationRate
        End Get
        Set(ByVal Value As Decimal)
            mdecMaximumCCADepreciationRate = Math.Round(Value, 1)
        End Set
    End Property
    Friend Const mcdecMaximumCCADepreciationRateMinValue As Decimal = CDec(0)
    Friend Const mcdecMaximumCCADepreciationRateMaxValue As Decimal = CDec(100)

    ''' <summary>
    ''' Shared checks run in order and stop at the first failure. Each ID must be empty or 36
    ''' characters, and both IDs are required and must resolve to an existing schedule and fiscal
    ''' year. The three decimal values must then lie within their constants.
    ''' </summary>
    Public Function IsValidForInsertUpdateGen() As Boolean
        If Len(mstrRowID) <> 0 And Len(mstrRowID) <> 36 Then
            glbError.SetError(4754, menmFields.RowID, "RowID")
            Return False
        End If
        If Len(mstrCCAScheduleID) <> 0 And Len(mstrCCAScheduleID) <> 36 Then
            glbError.SetError(4754, menmFields.CCAScheduleID, "CCAScheduleID")
            Return False
        End If
        ' Needed because the format check above accepts an empty ID.
        If mstrCCAScheduleID = String.Empty Then
            glbError.SetError(3033, menmFields.CCAScheduleID, "CCAScheduleID")
            Return False
        End If
        If GetCCASchedule() Is Nothing Then
            glbError.SetError(3018, menmFields.CCAScheduleID, "CCAScheduleID")
            Return False
        End If
        If Len(mstrFiscalYearID) <> 0 And Len(mstrFiscalYearID) <> 36 Then
            glbError.SetError(4754, menmFields.FiscalYearID, "FiscalYearID")
            Return False
        End If
        If mstrFiscalYearID = String.Empty Then
            glbError.SetError(3033, menmFields.FiscalYearID, "FiscalYearID")
            Return False
        End If
        If GetFiscalYear() Is Nothing Then
            glbError.SetError(3018, menmFields.FiscalYearID, "FiscalYearID")
            Return False
        End If
        ' The balance passes only within 0 through 99999999.99 inclusive, so -0.01 or 100000000
        ' fails.
        If mdecBeginningBalance < mcdecBeginningBalanceMinValue _
         Or mdecBeginningBalance > mcdecBeginningBalanceMaxValue Then
            ' The bounds shown in the message are literals equal to the constants, not the
            ' constants themselves.
            glbError.SetError(4752, menmFields.BeginningBalance, _
             "BeginningBalance", CType(0, Decimal).ToString, CType(99999999.99, Decimal).ToString)
            Return False
        End If
        If mdecUserDepreciationRate < mcdecUserDepreciationRateMinValue _
         Or mdecUserDepreciationRate > mcdecUserDepreciationRateMaxValue Then
            glbError.SetError(4752, menmFields.UserDepreciationRate, _
             "UserDepreciationRate", CType(0, Decimal).ToString, CType(100, Decimal).ToString)
            Return False
        End If
        If mdecMaximumCCADepreciationRate < mcdecMaximumCCADepreciationRateMinValue _
         Or mdecMaximumCCADepreciationRate > mcdecMaximumCCADepreciationRateMaxValue Then
            glbError.SetError(4752, menmFields.MaximumCCADepreciationRate, _
             "MaximumCCADepreciationRate", CType(0, Decimal).ToString, CType(100, Decimal).ToString)
            Return False
        End If
        Return True
    End Function

    Protected Function IsValidForDeleteGen() As Boolean
        ' The pair of CCAScheduleID and FiscalYearID identifies the row here, not RowID.
        If Not prvGXCCAScheduleYears.Exists(mstrCCAScheduleID, mstrFiscalYearID) Then
            glbError.SetError(3017)
            Return False
        End If
        Return True
    End Function

    ''' <summary>
    ''' Returns Nothing without a lookup when no ID is set, otherwise the provider's GetByKey
    ''' result; the same holds for GetFiscalYear.
    ''' </summary>
    Public Function GetCCASchedule() As clsGXCCASchedule
        If mstrCCAScheduleID = String.Empty Then
            Return Nothing
        End If
        Return prvGXCCASchedule.GetByKey(mstrCCAScheduleID)
    End Function
    Public Function GetFiscalYear() As clsGXFiscalYears
        If mstrFiscalYearID = String.Empty Then
            Return Nothing
        End If
        Return prvGXFiscalYears.GetByKey(mstrFiscalYearID)
    End Function
    ''' <summary>
    ''' Composite list key: the schedule ID, a comma, then the fiscal year ID, matching the pair
    ''' used by IsValidForDeleteGen.
    ''' </summary>
    Public Function GetListKey() As String
        GetListKey = mstrCCAScheduleID _
        & "," _
        & mstrFiscalYearID
    End Function

    ''' <summary>
    ''' Shallow copy; the fields are strings and decimals, so the copy shares nothing that can
    ''' change.
    ''' </summary>
    Public Function Clone() As clsGXCCAScheduleYears
        Return CType(Me.MemberwiseClone, clsGXCCAScheduleYears)
    End Function
    ''' <summary>
    ''' Assigns the fields directly, so strings are not trimmed and decimals are not rounded as the
    ''' property setters would do.
    ''' </summary>
    Public Sub New(ByVal strCCAScheduleID As String, _
    ByVal strFiscalYearID As String, _
    ByVal decBeginningBalance As Decimal, _
    ByVal decUserDepreciationRate As Decimal, _
    ByVal decMaximumCCADepreciationRate As Decimal)
        mstrCCAScheduleID = strCCAScheduleID
        mstrFiscalYearID = strFiscalYearID
        mdecBeginningBalance = decBeginningBalance
        mdecUserDepreciationRate = decUserDepreciationRate
        mdecMaximumCCADepreciationRate = decMaximumCCADepreciationRate
    End Sub
    Public Sub New()
    End Sub
    ''' <summary>
    ''' The user rate must not exceed the maximum rate: with a maximum of 25.0, a user rate of 25.0
    ''' passes and 30.0 fails. This runs after the range checks, so both rates are already within 0
    ''' to 100.
    ''' </summary>
    Private Function IsValidForInsertUpdate(ByVal strClassNumber As String) As Boolean
        If mdecUserDepreciationRate > mdecMaximumCCADepreciationRate Then
            glbError.SetError(124, menmFields.UserDepreciationRate)
            Return False
        End If
        Return True
    End Function
    ''' <summary>
    ''' Insert and update apply the same two checks in the same order.
    ''' </summary>
    Public Function IsValidForInsert(ByVal strClassNumber As String) As Boolean
        Dim blnReturn As Boolean

        blnReturn = IsValidForInsertUpdateGen()
        If blnReturn = False Then
            Return False
        End If
        blnReturn = IsValidForInsertUpdate(strClassNumber)
        If blnReturn = False Then
            Return False
        End If
        Return True
    End Function
    Public Function IsValidForUpdate(ByVal strClassNumber As String) As Boolean
        Dim blnReturn As Boolean

        blnReturn = IsValidForInsertUpdateGen()
        If blnReturn = False Then
            Return False
        End If
        blnReturn = IsValidForInsertUpdate(strClassNumber)
        If blnReturn = False Then
            Return False
        End If
        Return True
    End Function
    Public Function IsValidForDelete() As Boolean
        If IsValidForDeleteGen() = False Then
            Return False
        End If
        Return True
    End Function

End Class
End Namespace

' Holds the beginning cash amount for one fiscal year and validates it before saving or deleting.
' IsValidForInsert and IsValidForUpdate both defer to IsValidForInsertUpdateGen. That method
' checks ID format, that the fiscal year exists through prvGXFiscalYears, the cash range, and that
' no other row already holds the same fiscal year. Checks stop at the first failure after
' recording an error through glbError.SetError.
Option Strict On
Option Explicit On
Imports System.Data.SqlServerCe
Namespace AEDB
Friend Class clsGXCashFlowBeginningCash
    Protected mstrRowID As String = String.Empty
    Protected mstrCashFlowBeginningCashID As String = String.Empty
    Protected mstrFiscalYearID As String = String.Empty
    Protected mdecBeginningCash As Decimal

    Friend Enum menmFields
        RowID = 201
        CashFlowBeginningCashID = 202
        FiscalYearID = 203
        BeginningCash = 204
    End Enum

    Public Property RowID() As String
        Get
            Return mstrRowID
        End Get
        Set(ByVal Value As String)
            ' Nothing becomes String.Empty and other values are trimmed; all three string setters
            ' here behave the same way.
            If Value Is Nothing Then
                mstrRowID = String.Empty
            Else
                mstrRowID = Value.Trim
            End If
        End Set
    End Property
    Public Property CashFlowBeginningCashID() As String
        Get
            Return mstrCashFlowBeginningCashID
        End Get
        Set(ByVal Value As String)
            If Value Is Nothing Then
                mstrCashFlowBeginningCashID = String.Empty
            Else
                mstrCashFlowBeginningCashID = Value.Trim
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
    Public Property BeginningCash() As Decimal
        Get
            Return mdecBeginningCash
        End Get
        Set(ByVal Value As Decimal)
            ' Rounded to 4 decimal places, and the range check later compares this rounded value.
            mdecBeginningCash = Math.Round(Value, 4)
        End Set
    End Property
    ''' <summary>
    ''' Negative beginning cash is allowed: anything from -99999999.99 to 99999999.99 inclusive
    ''' passes.
    ''' </summary>
    Friend Const mcdecBeginningCashMinValue As Decimal = CDec(-99999999.99)
    Friend Const mcdecBeginningCashMaxValue As Decimal = CDec(99999999.99)

    ''' <summary>
    ''' Shared checks in order: ID formats, a required and existing fiscal year, the cash range,
    ''' then one row per fiscal year.
    ''' </summary>
    Public Function IsValidForInsertUpdateGen() As Boolean
        Dim objTable As clsGXCashFlowBeginningCash = Nothing
        If Len(mstrRowID) <> 0 And Len(mstrRowID) <> 36 Then
            glbError.SetError(4754, menmFields.RowID, "RowID")
            Return False
        End If
        If Len(mstrCashFlowBeginningCashID) <> 0 And Len(mstrCashFlowBeginningCashID) <> 36 Then
            glbError.SetError(4754, menmFields.CashFlowBeginningCashID, "CashFlowBeginningCashID")
            Return False
        End If
        If Len(mstrFiscalYearID) <> 0 And Len(mstrFiscalYearID) <> 36 Then
            glbError.SetError(4754, menmFields.FiscalYearID, "FiscalYearID")
            Return False
        End If
        ' The format check above accepts an empty ID, so this check makes FiscalYearID required.
        If mstrFiscalYearID = String.Empty Then
            glbError.SetError(3033, menmFields.FiscalYearID, "FiscalYearID")
            Return False
        End If
        If GetFiscalYear() Is Nothing Then
            glbError.SetError(3018, menmFields.FiscalYearID, "FiscalYearID")
            Return False
        End If
        If mdecBeginningCash < mcdecBeginningCashMinValue _
         Or mdecBeginningCash > mcdecBeginningCashMaxValue Then
            glbError.SetError(4752, menmFields.BeginningCash, _
             "BeginningCash", mcdecBeginningCashMinValue.ToString, mcdecBeginningCashMaxValue.ToString)
            Return False
        End If
        ' One row per fiscal year: an existing row for the same year is acceptable only when its
        ' RowID matches this record's. A new record with an empty RowID fails if its year already
        ' has a row, while an update of that row carrying its own RowID passes.
        objTable = prvGXCashFlowBeginningCash.GetByFiscalYearID(mstrFiscalYearID)
        If objTable IsNot Nothing _
        AndAlso objTable.RowID <> mstrRowID Then
            glbError.SetError(4876, menmFields.FiscalYearID, "FiscalYearID")
            Return False
        End If

        Return True
    End Function

    Protected Function IsValidForDeleteGen() As Boolean
        ' Existence is checked by CashFlowBeginningCashID, which is also the list key.
        If Not prvGXCashFlowBeginningCash.Exists(mstrCashFlowBeginningCashID) Then
            glbError.SetError(3017)
            Return False
        End If
        Return True
    End Function

    Public Function GetFiscalYear() As clsGXFiscalYears
        If mstrFiscalYearID = String.Empty Then
            Return Nothing
        End If
        Return prvGXFiscalYears.GetByKey(mstrFiscalYearID)
    End Function
    Public Function GetListKey() As String
        GetListKey = mstrCashFlowBeginningCashID
    End Function
    ''' <summary>
    ''' Shallow copy; the fields are strings and a decimal, so the copy shares nothing that can
    ''' change.
    ''' </summary>
    Public Function Clone() As clsGXCashFlowBeginningCash
        Return CType(Me.MemberwiseClone, clsGXCashFlowBeginningCash)
    End Function
    ''' <summary>
    ''' Assigns the fields directly, so the fiscal year ID is not trimmed and the cash is not
    ''' rounded.
    ''' </summary>
    Public Sub New(ByVal strFiscalYearID As String, _
    ByVal decBeginningCash As Decimal)
        mstrFiscalYearID = strFiscalYearID
        mdecBeginningCash = decBeginningCash
    End Sub
    Public Sub New()
    End Sub
    Public Function IsValidForInsert() As Boolean
        Dim blnReturn As Boolean

        blnReturn = IsValidForInsertUpdateGen()
        If blnReturn = False Then
            Return False
        End If
        Return True
    End Function
    Public Function IsValidForUpdate() As Boolean
        Dim blnReturn As Boolean
        blnReturn = IsValidForInsertUpdateGen()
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

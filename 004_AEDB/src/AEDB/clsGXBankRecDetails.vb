' Holds one detail line of a bank reconciliation and validates it before insert, update or delete.
' The property setters trim strings and round Amount, and IsValidForInsertUpdateGen checks the
' IDs, the parent BankRec, the optional transaction detail, the date, text lengths, the Column
' code and the Amount range. Each check stops at its first failure with a code passed to
' glbError.SetError. Deletion needs an existing row found by BankRecDetailID. AuditNumber and
' IsOldTransaction are carried alongside the data without any validation.
#Region ""

Option Explicit On
Option Strict On

Namespace AEDB
Friend Class clsGXBankRecDetails

    'Local variable(s) to hold property value(s)
    Protected mstrRowID As String = String.Empty
    Protected mstrBankRecDetailID As String = String.Empty
    Protected mstrBankRecID As String = String.Empty
    Protected mstrTransactionDetailID As String = String.Empty
    ''' <summary>
    ''' A Date left at Nothing holds 1/1/0001, which fails the 1900 check in validation unless the
    ''' caller sets TransactionDate.
    ''' </summary>
    Protected mdtmTransactionDate As Date = Nothing
    Protected mstrReference As String = String.Empty
    Protected mstrDescription As String = String.Empty
    Protected mblnItemCleared As Boolean
    ''' <summary>
    ''' There is no initializer, so Column stays Nothing until the property or the full constructor
    ''' assigns it.
    ''' </summary>
    Protected mstrColumn As String
    Protected mdecAmount As Decimal

    ''' <summary>
    ''' Length limits for Reference (0 to 20) and Description (1 to 50). Only the maximum of
    ''' Reference and both Description limits are compared in validation.
    ''' </summary>
    Friend Const mcintReferenceMinLength As Integer = 0
    Friend Const mcintReferenceMaxLength As Integer = 20
    Friend Const mcintDescriptionMinLength As Integer = 1
    Friend Const mcintDescriptionMaxLength As Integer = 50
    ''' <summary>
    ''' Amount must lie between 0 and 99999999.99 inclusive, so a negative amount is rejected.
    ''' </summary>
    Friend Const mcdecAmountMinValue As Decimal = 0D
    Friend Const mcdecAmountMaxValue As Decimal = 99999999.99D

    ''' <summary>
    ''' Audit values are stored as given through AuditNumber and IsOldTransaction. The flag starts
    ''' False.
    ''' </summary>
    Private mintAuditNumber As Integer
    Private mblnOldTransaction As Boolean = False

#Region " Properties "

    Public Property RowID() As String
        Get
            Return (mstrRowID)
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then
                mstrRowID = String.Empty
            Else
                mstrRowID = value.Trim()
            End If
        End Set
    End Property

    Public Property BankRecDetailID() As String
        Get
            Return (mstrBankRecDetailID)
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then
                mstrBankRecDetailID = String.Empty
            Else
                mstrBankRecDetailID = value.Trim()
            End If
        End Set
    End Property

    Public Property BankRecID() As String
        Get
            Return (mstrBankRecID)
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then
                mstrBankRecID = String.Empty
            Else
                mstrBankRecID = value.Trim()
            End If
        End Set
    End Property

    Public Property TransactionDetailID() As String
        Get
            Return (mstrTransactionDetailID)
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then
                mstrTransactionDetailID = String.Empty
            Else
                mstrTransactionDetailID = value.Trim()
            End If
        End Set
    End Property

    Public Property TransactionDate() As Date
        Get
            Return (mdtmTransactionDate)
        End Get
        Set(ByVal value As Date)
            mdtmTransactionDate = value
        End Set
    End Property

    Public Property Reference() As String
        Get
            Return (mstrReference)
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then
                mstrReference = String.Empty
            Else
                mstrReference = value.Trim()
            End If
        End Set
    End Property

    Public Property Description() As String
        Get
            Return (mstrDescription)
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then
                mstrDescription = String.Empty
            Else
                mstrDescription = value.Trim()
            End If
        End Set
    End Property

    Public Property ItemCleared() As Boolean
        Get
            Return (mblnItemCleared)
        End Get
        Set(ByVal value As Boolean)
            mblnItemCleared = value
        End Set
    End Property

    Public Property Column() As String
        Get
            Return (mstrColumn)
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then
                mstrColumn = String.Empty
            Else
                mstrColumn = value.Trim()
            End If
        End Set
    End Property

    Public Property Amount() As Decimal
        Get
            Return (mdecAmount)
        End Get
        Set(ByVal value As Decimal)
            ' Math.Round with no mode uses round-half-to-even, so 1.23456 becomes 1.2346 and
            ' 1.23445 becomes 1.2344.
            mdecAmount = Math.Round(value, 4)
        End Set
    End Property

#End Region

#Region " Validation "

    ''' <summary>
    ''' The checks run in order and stop at the first failure. Insert and update both call this
    ''' method with no extra checks.
    ''' </summary>
    Public Function IsValidForInsertUpdateGen() As Boolean
        'This function does not verify uniqueness of primary keys or alternate keys.
        'That would require a visit to the DB.

        'Validate primary key(s)
        '-----------------------
        If Len(Me.mstrRowID) <> 0 And Len(Me.mstrRowID) <> 36 Then
            glbError.SetError(4754, menmFields.RowID, "RowID", "", "")
            Return False
        End If
        If Len(Me.mstrBankRecDetailID) <> 0 And Len(Me.mstrBankRecDetailID) <> 36 Then
            glbError.SetError(4754, menmFields.BankRecDetailID, "BankRecDetailID", "", "")
            Return False
        End If

        'Validate other column(s)
        '-------------------------
        If Len(Me.mstrBankRecID) <> 0 And Len(Me.mstrBankRecID) <> 36 Then
            glbError.SetError(4754, menmFields.BankRecID, "BankRecID", "", "")
            Return False
        End If
        ' BankRecID is required and must resolve to an existing bank reconciliation through
        ' GetBankRec, or 3033 or 3018 is reported.
        If Me.mstrBankRecID = String.Empty Then
            glbError.SetError(3033, menmFields.BankRecID, "BankRecID", "", "")
            Return False
        Else
            Dim clsParentItem As Object = Me.GetBankRec()
            If clsParentItem Is Nothing Then
                glbError.SetError(3018, menmFields.BankRecID, "BankRecID", "", "")
                Return False
            End If

        End If
        If Len(Me.mstrTransactionDetailID) <> 0 And Len(Me.mstrTransactionDetailID) <> 36 Then
            glbError.SetError(4754, menmFields.TransactionDetailID, "TransactionDetailID", "", "")
            Return False
        End If
        ' TransactionDetailID is optional: empty skips the lookup, but a non-empty value must
        ' resolve through GetTransactionDetail.
        If Me.mstrTransactionDetailID <> String.Empty Then
            Dim clsParentItem As Object = Me.GetTransactionDetail()
            If clsParentItem Is Nothing Then
                glbError.SetError(3018, menmFields.TransactionDetailID, "TransactionDetailID", "", "")
                Return False
            End If

        End If
        ' Dates before 1/1/1900 fail with 3362, including the default 1/1/0001 of an unset date.
        If Me.mdtmTransactionDate < #1/1/1900# Then
            glbError.SetError(3362, menmFields.TransactionDate, "TransactionDate", "", "")
            Return False
        End If
        ' A Reference of 21 or more characters fails with 3014. Lengths are measured after the
        ' setter's trim.
        If Len(Me.mstrReference) > mcintReferenceMaxLength Then
            glbError.SetError(3014, menmFields.Reference, "Reference", "", "")
            Return False
        ElseIf Len(Me.mstrReference) < 0 Then
            glbError.SetError(4751, menmFields.Reference, "Reference", "", "")
            Return False
        End If
        ' A Description must hold 1 to 50 characters: an empty one fails with 4751, and one of 51
        ' characters fails with 3014.
        If Len(Me.mstrDescription) > mcintDescriptionMaxLength Then
            glbError.SetError(3014, menmFields.Description, "Description", "", "")
            Return False
        ElseIf Len(Me.mstrDescription) < 1 Then
            glbError.SetError(4751, menmFields.Description, "Description", "", "")
            Return False
        End If
        ' Column must be a value that mgrGXStatic lists in its Column static set, or 3029 is
        ' reported.
        If Not mgrGXStatic.StExists(mgrGXStatic.genmSStatic.Column, Me.mstrColumn) Then
            glbError.SetError(3029, menmFields.Column, "Column", "", "")
            Return False
        End If
        ' The error passes the minimum and maximum as strings, so the message can show the allowed
        ' range, for example for an amount of -5.
        If Not (Me.mdecAmount >= mcdecAmountMinValue And Me.mdecAmount <= mcdecAmountMaxValue) Then
            glbError.SetError(4752, menmFields.Amount, "Amount", mcdecAmountMinValue.ToString, mcdecAmountMaxValue.ToString)
            Return False
        End If

        Return True
    End Function
    ''' <summary>
    ''' Delete requires that a detail with this BankRecDetailID already exists; otherwise 3017 is
    ''' reported.
    ''' </summary>
    Protected Function IsValidForDeleteGen() As Boolean

        ' Callable from Children
        ' Foreign Keys dependant on This:

        If prvGXBankRecDetails.Exists(Me.mstrBankRecDetailID) = False Then
            glbError.SetError(3017, "", "", "")
            Return False
        End If

        Return True
    End Function

#End Region

#Region " Relatives "

    ''' <summary>
    ''' Both lookups return Nothing without a query when their ID is empty, which validation relies
    ''' on for the optional transaction detail.
    ''' </summary>
    Public Function GetBankRec() As clsGXBankRecs
        If Me.mstrBankRecID = String.Empty Then Return Nothing
        Return prvGXBankRecs.GetByKey(Me.mstrBankRecID)
    End Function

    Public Function GetTransactionDetail() As clsGXTransactionDetails
        If Me.mstrTransactionDetailID = String.Empty Then Return Nothing
        Return prvGXTransactionDetails.GetByKey(Me.mstrTransactionDetailID)
    End Function

#End Region

#Region " ListAndSearch "

    ''' <summary>
    ''' Entries are keyed by BankRecDetailID alone.
    ''' </summary>
    Public Function GetListKey() As String
        Return (Me.mstrBankRecDetailID)
    End Function

    Public Function Clone() As clsGXBankRecDetails

        Return CType(Me.MemberwiseClone, clsGXBankRecDetails)

    End Function

#End Region

#Region " Construction "

    ''' <summary>
    ''' Assigns the fields directly, so the setters' trimming and Amount rounding do not apply. For
    ''' example, 1.234567 stays unrounded until Amount is set again. The constructor never sets
    ''' BankRecDetailID or RowID, so both stay empty.
    ''' </summary>
    Public Sub New(ByVal strBankRecID As String, _
                   ByVal strTransactionDetailID As String, _
                   ByVal dtmTransactionDate As Date, _
                   ByVal strReference As String, _
                   ByVal strDescription As String, _
                   ByVal blnItemCleared As Boolean, _
                   ByVal strColumn As String, _
                   ByVal decAmount As Decimal)
        MyBase.New()

        Me.mstrBankRecID = strBankRecID
        Me.mstrTransactionDetailID = strTransactionDetailID
        Me.mdtmTransactionDate = dtmTransactionDate
        Me.mstrReference = strReference
        Me.mstrDescription = strDescription
        Me.mblnItemCleared = blnItemCleared
        Me.mstrColumn = strColumn
        Me.mdecAmount = decAmount

    End Sub

    Public Sub New()
        MyBase.New()

    End Sub

#End Region

#Region " Audit and concurrency control "

    ''' <summary>
    ''' Kept with the row for concurrency handling. It is never compared or validated here.
    ''' </summary>
    Public Property AuditNumber() As Integer
        Get
            Return mintAuditNumber
        End Get
        Set(ByVal value As Integer)
            mintAuditNumber = value
        End Set
    End Property

    Public Property IsOldTransaction() As Boolean
        Get
            Return mblnOldTransaction
        End Get
        Set(ByVal Value As Boolean)
            mblnOldTransaction = Value
        End Set
    End Property

#End Region

#Region " Validation Overrides "

    Public Overloads Function IsValidForInsert() As Boolean
        If Me.IsValidForInsertUpdateGen() = False Then Return (False)

        Return (True)
    End Function


    Public Overloads Function IsValidForUpdate() As Boolean
        If Me.IsValidForInsertUpdateGen() = False Then Return (False)

        Return (True)
    End Function

    Public Overloads Function IsValidForDelete() As Boolean

        If Me.IsValidForDeleteGen() = False Then Return False

        Return True
    End Function

#End Region

#Region " Private "

    ''' <summary>
    ''' Numbering starts at 64, giving Amount the value 73. [Column] is bracketed because Column is
    ''' also a property name in this class.
    ''' </summary>
    Friend Enum menmFields
        RowID = 64
        BankRecDetailID
        BankRecID
        TransactionDetailID
        TransactionDate
        Reference
        Description
        ItemCleared
        [Column]
        Amount
    End Enum

#End Region

End Class
End Namespace
#End Region

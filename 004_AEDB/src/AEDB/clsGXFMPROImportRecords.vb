' Holds one import record keyed by database ID, record type and row ID, and validates it before it
' is written. Every property setter normalises its input. Insert and update validation stops at
' the first failing field and reports it through glbError with that field's menmFields code.
' Delete validation only confirms that the three-part key exists.
Imports System.Data.SqlServerCe

Namespace AEDB
Partial Friend Class clsGXFMPROImportRecords
    Protected mstrRowID As String
    Protected mstrFMPRODatabaseID As String 
    Protected mstrFMPRORecordType As String 
    Protected mstrFMPRORowID As String 
    Protected mstrTransactionID As String 
    Public Property RowID As String
        Get
            Return mstrRowID
        End Get
        Set(ByVal strRowID As String)
            ' Nothing becomes an empty string and other values are trimmed, so the length checks
            ' below never count surrounding spaces.
            If strRowID Is Nothing Then
                mstrRowID = String.Empty
            Else
                mstrRowID = strRowID.Trim()
            End If
        End Set
    End Property
    Public Property FMPRODatabaseID As String
        Get
            Return mstrFMPRODatabaseID
        End Get
        Set(ByVal strFMPRODatabaseID As String)
            If strFMPRODatabaseID Is Nothing Then
                mstrFMPRODatabaseID = String.Empty
            Else
                mstrFMPRODatabaseID = strFMPRODatabaseID.Trim()
            End If
        End Set
    End Property
    Public Property FMPRORecordType As String
        Get
            Return mstrFMPRORecordType
        End Get
        Set(ByVal strFMPRORecordType As String)
            If strFMPRORecordType Is Nothing Then
                mstrFMPRORecordType = String.Empty
            Else
                mstrFMPRORecordType = strFMPRORecordType.Trim()
            End If
        End Set
    End Property
    Public Property FMPRORowID As String
        Get
            Return mstrFMPRORowID
        End Get
        Set(ByVal strFMPRORowID As String)
            If strFMPRORowID Is Nothing Then
                mstrFMPRORowID = String.Empty
            Else
                mstrFMPRORowID = strFMPRORowID.Trim()
            End If
        End Set
    End Property
    Public Property TransactionID As String
        Get
            Return mstrTransactionID
        End Get
        Set(ByVal strTransactionID As String)
            If strTransactionID Is Nothing Then
                mstrTransactionID = String.Empty
            Else
                mstrTransactionID = strTransactionID.Trim()
            End If
        End Set
    End Property
    Public Function IsValidForInsertUpdateGen() As Boolean
        ' Each ID must be empty or exactly 36 characters long; a 35-character value, for example,
        ' sets error 4754 for that field and ends validation.
        If Len(mstrRowID) <> 0 And Len(mstrRowID) <> 36 Then
            glbError.SetError(4754, menmFields.RowID, "RowID", "", "")
            Return False
        End If
        If Len(mstrFMPRODatabaseID) <> 0 And Len(mstrFMPRODatabaseID) <> 36 Then
            glbError.SetError(4754, menmFields.FMPRODatabaseID, "FMPRODatabaseID", "", "")
            Return False
        End If
        ' The record type is checked against a static lookup instead of by length.
        If Not mgrGXStatic.StExists(mgrGXStatic.genmSStatic.FMPRORecordType, mstrFMPRORecordType) Then
            glbError.SetError(3029, menmFields.FMPRORecordType, "FMPRORecordType", "", "")
            Return False
        End If
        If Len(mstrFMPRORowID) <> 0 And Len(mstrFMPRORowID) <> 36 Then
            glbError.SetError(4754, menmFields.FMPRORowID, "FMPRORowID", "", "")
            Return False
        End If
        If Len(mstrTransactionID) <> 0 And Len(mstrTransactionID) <> 36 Then
            glbError.SetError(4754, menmFields.TransactionID, "TransactionID", "", "")
            Return False
        End If
        ' The transaction ID is the one required ID: an empty value fails here with 3033, and a
        ' 36-character ID with no stored transaction fails next with 3018.
        If mstrTransactionID = String.Empty Then
            glbError.SetError(3033, menmFields.TransactionID, "TransactionID", "", "")
            Return False
        End If
        If GetTransaction() Is Nothing Then
            glbError.SetError(3018, menmFields.TransactionID, "TransactionID", "", "")
            Return False
        End If
        Return True
    End Function
    Protected Function IsValidForDeleteGen() As Boolean
        ' Deletion needs only an existing stored record with this three-part key; field formats
        ' are not checked again.
        If Not prvGXFMPROImportRecords.Exists(mstrFMPRODatabaseID, mstrFMPRORecordType, mstrFMPRORowID) Then
            glbError.SetError(3017, "", "", "")
            Return False
        End If
        Return True
    End Function
    ''' <summary>
    ''' Returns Nothing without a lookup when no transaction ID is set; otherwise it returns the
    ''' result of the key lookup.
    ''' </summary>
    Public Function GetTransaction() As clsGXTransactions
        If mstrTransactionID = String.Empty Then
            Return Nothing
        Else
            Return prvGXTransactions.GetByKey(mstrTransactionID)
        End If
    End Function
    ''' <summary>
    ''' These values are passed to glbError so that an error can name the field that failed.
    ''' </summary>
    Friend Enum menmFields As Integer
        RowID = 367
        FMPRODatabaseID = 368
        FMPRORecordType = 369
        FMPRORowID = 370
        TransactionID = 371
    End Enum
    Public Function GetListKey() As String
        ' Joins the key fields with commas, so database ID A, type T and row ID C give "A,T,C".
        Return mstrFMPRODatabaseID & "," & mstrFMPRORecordType & "," & mstrFMPRORowID
    End Function
    Public Function Clone() As clsGXFMPROImportRecords
        ' All fields are strings, so setting a property on the copy leaves the original unchanged.
        Return CType(Me.MemberwiseClone(), clsGXFMPROImportRecords)
    End Function
End Class
End Namespace

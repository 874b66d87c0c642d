' Holds one record with an ID, a transaction date and a reference, and validates it before insert,
' update or delete. Setters trim strings and store Nothing as empty. IsValidForInsertUpdateGen
' checks the IDs, the date and the reference in order, stops at the first failure and records one
' error in glbError. Insert and update apply the same checks, while delete only confirms through
' prvGXOldBankRecTransactions that the OldTransactionID exists.
Namespace AEDB
Friend Class clsGXOldBankRecTransactions

    'Primary key fields
    Protected mstrRowID As String = String.Empty
    Protected mstrOldTransactionID As String = String.Empty
    'Other fields
    Protected mdtmTransactionDate As Date
    Protected mstrReference As String = String.Empty

    'Constants
    Friend Const mcintReferenceMinLength As Integer = 0
    Friend Const mcintReferenceMaxLength As Integer = 20

    'Enumerations
    Friend Enum menmFields
        ''' <summary>
        ''' Field ids for glbError, numbered consecutively from 475: OldTransactionID is 476,
        ''' TransactionDate 477 and Reference 478.
        ''' </summary>
        RowID = 475
        OldTransactionID
        TransactionDate
        Reference
    End Enum

#Region "Gen properties"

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

    Public Property OldTransactionID() As String
        Get
            Return mstrOldTransactionID
        End Get
        Set(ByVal Value As String)

            If Value Is Nothing Then

                mstrOldTransactionID = String.Empty

            Else

                mstrOldTransactionID = Value.Trim

            End If

        End Set
    End Property

    Public Property TransactionDate() As Date
        Get
            Return mdtmTransactionDate
        End Get
        Set(ByVal Value As Date)

            mdtmTransactionDate = Value

        End Set
    End Property

    Public Property Reference() As String
        Get
            Return mstrReference
        End Get
        Set(ByVal Value As String)

            If Value Is Nothing Then

                mstrReference = String.Empty

            Else

                mstrReference = Value.Trim

            End If

        End Set
    End Property

    Public Function IsValidForInsertUpdateGen() As Boolean


        ' Both IDs are optional for validation: empty passes, and anything else must be exactly 36
        ' characters.
        If Len(mstrRowID) <> 0 And Len(mstrRowID) <> 36 Then

            glbError.SetError(utlMsgBase.DatagenNew.GuidValueInvalid, menmFields.RowID, "RowID", "", "")

            Return False

        End If

        If Len(mstrOldTransactionID) <> 0 And Len(mstrOldTransactionID) <> 36 Then

            glbError.SetError(utlMsgBase.DatagenNew.GuidValueInvalid, menmFields.OldTransactionID, "OldTransactionID", "", "")

            Return False

        End If

        ' A Date left at its default value is earlier than this limit, so a record whose date was
        ' never set fails here with DateTooLow.
        If mdtmTransactionDate < #1/1/1900# Then

            glbError.SetError(utlMsgBase.DatagenNew.DateTooLow, menmFields.TransactionDate, "TransactionDate", "", "")

            Return False

        End If

        If Len(mstrReference) > mcintReferenceMaxLength Then

            glbError.SetError(utlMsgBase.DatagenNew.StringTooLargeForField, menmFields.Reference, "Reference", "", "")

            Return False

        End If

        If Len(mstrReference) < mcintReferenceMinLength Then

            glbError.SetError(utlMsgBase.DatagenNew.StringTooSmallForField, menmFields.Reference, "Reference", "", "")

            Return False

        End If

        Return True

    End Function

    Protected Function IsValidForDeleteGen() As Boolean

        ' Delete checks existence by OldTransactionID; RowID is not consulted.
        If Not prvGXOldBankRecTransactions.Exists(mstrOldTransactionID) Then

            glbError.SetError(utlMsgBase.DatagenNew.RecordToDeleteDoesNotExist, "", "", "")

            Return False

        End If

        Return True

    End Function


    Public Function GetListKey() As String

        Return (mstrOldTransactionID)

    End Function

    Public Function Clone() As clsGXOldBankRecTransactions

        ' Shallow copy; all fields are strings or a Date, so the copy can be changed without
        ' affecting the original.
        Return (Me.MemberwiseClone)

    End Function

#End Region

#Region "Constructors"
    ''' <summary>
    ''' Stores the reference as passed, without the setter's trimming or its Nothing-to-empty
    ''' mapping; both IDs stay empty.
    ''' </summary>
    Public Sub New(ByVal dtmTransactionDate As Date, ByVal strReference As String)

        mdtmTransactionDate = dtmTransactionDate
        mstrReference = strReference

    End Sub

    Public Sub New()


    End Sub

#End Region

#Region "Methods"

    Public Function IsValidForInsert() As Boolean

        If Not IsValidForInsertUpdateGen() Then Return False

        Return True

    End Function

    ''' <summary>
    ''' Same checks as insert, with no extra rule for a record that already exists.
    ''' </summary>
    Public Function IsValidForUpdate() As Boolean

        If Not IsValidForInsertUpdateGen() Then Return False

        Return True

    End Function

    Public Function IsValidForDelete() As Boolean

        If Not IsValidForDeleteGen() Then Return False

        Return True

    End Function


#End Region

End Class
End Namespace

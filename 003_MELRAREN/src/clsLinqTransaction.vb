''' <summary>
''' One detail line of a transaction, with the transaction's header fields repeated on each line.
''' The fields are Private, so a derived class reaches them only through the properties.
''' </summary>
Public Class clsLinqTransaction

    ''' <summary>
    ''' Plain Integer, so a missing audit number reads as 0, not Nothing as in the inventory and
    ''' retained earnings rows.
    ''' </summary>
    Private mintAuditNumber As Integer
    ''' <summary>
    ''' Both Date fields start at the Date default, midnight on 1 January of year 1, so an unset
    ''' transaction or entry date reads as that value and not as Nothing.
    ''' </summary>
    Private mdteTransactionDate As Date
    Private mstrTransactionType As String
    Private mstrTransactionId As String
    Private mstrReference As String
    Private mstrDescription As String
    ''' <summary>
    ''' Starts at 0, so rows whose order was never set all share DetailRowOrder 0.
    ''' </summary>
    Private mintDetailRowOrder As Integer
    Private mstrDetailDescription As String
    Private mstrTransactionDetailType As String
    Private mstrColumn As String
    ''' <summary>
    ''' The amount, the quantity and both tax amounts are separate Decimals, each starting at 0;
    ''' nothing in this class adds GST or PST to Amount or checks them against it.
    ''' </summary>
    Private mdecAmount As Decimal
    Private mdecQuantity As Decimal
    Private mstrQuantityLabel As String
    Private mdecGSTAmount As Decimal
    Private mdecPSTAmount As Decimal
    ''' <summary>
    ''' GSTUsed and PSTUsed are held as text alongside the Decimal tax amounts, and no rule here
    ''' ties their content to those amounts.
    ''' </summary>
    Private mstrGSTUsed As String
    Private mstrPSTUsed As String
    Private mstrGSTRemittanceID As String
    Private mstrGSTRemittanceNo As String
    Private mstrPSTRemittanceID As String
    Private mstrPSTRemittanceNo As String
    ''' <summary>
    ''' An Integer, so an unset account number reads as 0 while AccountName stays Nothing.
    ''' </summary>
    Private mintAccountNumber As Integer
    Private mstrAccountName As String
    ''' <summary>
    ''' PSAContactID and PSAContact are separate strings; setting one does not look up or change the
    ''' other.
    ''' </summary>
    Private mstrPSAContactID As String
    Private mstrPSAContact As String
    Private mstrInternalNote As String
    Private mstrExternalNote As String
    Private mstrCapitalAssetID As String
    Private mdteEntryDate As Date

    ''' <summary>
    ''' Numbered from 0: AuditNumber is 0 and EntryDate is 25. EntryDate follows PSAContact here
    ''' even though its field comes last, and InternalNote, ExternalNote and CapitalAssetID have no
    ''' member.
    ''' </summary>
    Public Enum enmCols
        ''' <summary>
        ''' Each member after AuditNumber is one more than the one before: TransactionDate is 1,
        ''' Column 9, Amount 10, GSTAmount 13, AccountNumber 21 and PSAContact 24.
        ''' </summary>
        AuditNumber = 0
        TransactionDate
        TransactionType
        TransactionId
        Reference
        Description
        DetailRowOrder
        DetailDescription
        TransactionDetailType
        ''' <summary>
        ''' The brackets escape the identifier, so callers write enmCols.Column with no brackets;
        ''' the property of the same name is escaped the same way.
        ''' </summary>
        [Column]
        Amount
        Quantity
        QuantityLabel
        GSTAmount
        PSTAmount
        GSTUsed
        PSTUsed
        ''' <summary>
        ''' The four remittance members run from 17 to 20, GST before PST and ID before No in each
        ''' pair, matching the order of their fields.
        ''' </summary>
        GSTRemittanceID
        GSTRemittanceNo
        PSTRemittanceID
        PSTRemittanceNo
        AccountNumber
        AccountName
        PSAContactID
        PSAContact
        EntryDate
    End Enum

    ''' <summary>
    ''' Explicit so that New() stays available if a constructor with parameters is added.
    ''' </summary>
    Public Sub New()
    End Sub

    ''' <summary>
    ''' Like every property in this class, it stores and returns its field with no validation or
    ''' conversion, so any value, including Nothing for the Strings, is kept as given.
    ''' </summary>
    Public Property AuditNumber() As Integer
        Get
            Return (mintAuditNumber)
        End Get
        Set(ByVal Value As Integer)
            mintAuditNumber = Value
        End Set
    End Property

    ''' <summary>
    ''' The value is kept exactly as given; no time of day is stripped, so a date set with a time
    ''' keeps that time.
    ''' </summary>
    Public Property TransactionDate() As Date
        Get
            Return (mdteTransactionDate)
        End Get
        Set(ByVal Value As Date)
            mdteTransactionDate = Value
        End Set
    End Property

    Public Property TransactionType() As String
        Get
            Return (mstrTransactionType)
        End Get
        Set(ByVal Value As String)
            mstrTransactionType = Value
        End Set
    End Property

    Public Property TransactionId() As String
        Get
            Return (mstrTransactionId)
        End Get
        Set(ByVal Value As String)
            mstrTransactionId = Value
        End Set
    End Property

    Public Property Reference() As String
        Get
            Return (mstrReference)
        End Get
        Set(ByVal Value As String)
            mstrReference = Value
        End Set
    End Property

    Public Property Description() As String
        Get
            Return (mstrDescription)
        End Get
        Set(ByVal Value As String)
            mstrDescription = Value
        End Set
    End Property

    ''' <summary>
    ''' There is no check for duplicates or gaps, so lines of one transaction can share the same
    ''' order value.
    ''' </summary>
    Public Property DetailRowOrder() As Integer
        Get
            Return (mintDetailRowOrder)
        End Get
        Set(ByVal Value As Integer)
            mintDetailRowOrder = Value
        End Set
    End Property

    Public Property DetailDescription() As String
        Get
            Return (mstrDetailDescription)
        End Get
        Set(ByVal Value As String)
            mstrDetailDescription = Value
        End Set
    End Property

    Public Property TransactionDetailType() As String
        Get
            Return (mstrTransactionDetailType)
        End Get
        Set(ByVal Value As String)
            mstrTransactionDetailType = Value
        End Set
    End Property

    ''' <summary>
    ''' Escaped with brackets like its enum member; from outside it is read and set as Column.
    ''' </summary>
    Public Property [Column]() As String
        Get
            Return (mstrColumn)
        End Get
        Set(ByVal Value As String)
            mstrColumn = Value
        End Set
    End Property

    Public Property Amount() As Decimal
        Get
            Return (mdecAmount)
        End Get
        Set(ByVal Value As Decimal)
            mdecAmount = Value
        End Set
    End Property

    Public Property Quantity() As Decimal
        Get
            Return (mdecQuantity)
        End Get
        Set(ByVal Value As Decimal)
            mdecQuantity = Value
        End Set
    End Property

    ''' <summary>
    ''' QuantityLabel is independent text; it is not derived from Quantity or changed when Quantity
    ''' is set.
    ''' </summary>
    Public Property QuantityLabel() As String
        Get
            Return (mstrQuantityLabel)
        End Get
        Set(ByVal Value As String)
            mstrQuantityLabel = Value
        End Set
    End Property

    ''' <summary>
    ''' Set separately from Amount, so a line can hold a tax amount with a zero Amount, or the
    ''' reverse.
    ''' </summary>
    Public Property GSTAmount() As Decimal
        Get
            Return (mdecGSTAmount)
        End Get
        Set(ByVal Value As Decimal)
            mdecGSTAmount = Value
        End Set
    End Property

    Public Property PSTAmount() As Decimal
        Get
            Return (mdecPSTAmount)
        End Get
        Set(ByVal Value As Decimal)
            mdecPSTAmount = Value
        End Set
    End Property

    Public Property GSTUsed() As String
        Get
            Return (mstrGSTUsed)
        End Get
        Set(ByVal Value As String)
            mstrGSTUsed = Value
        End Set
    End Property

    Public Property PSTUsed() As String
        Get
            Return (mstrPSTUsed)
        End Get
        Set(ByVal Value As String)
            mstrPSTUsed = Value
        End Set
    End Property

    Public Property GSTRemittanceID() As String
        Get
            Return (mstrGSTRemittanceID)
        End Get
        Set(ByVal Value As String)
            mstrGSTRemittanceID = Value
        End Set
    End Property

    Public Property GSTRemittanceNo() As String
        Get
            Return (mstrGSTRemittanceNo)
        End Get
        Set(ByVal Value As String)
            mstrGSTRemittanceNo = Value
        End Set
    End Property

    Public Property PSTRemittanceID() As String
        Get
            Return (mstrPSTRemittanceID)
        End Get
        Set(ByVal Value As String)
            mstrPSTRemittanceID = Value
        End Set
    End Property

    Public Property PSTRemittanceNo() As String
        Get
            Return (mstrPSTRemittanceNo)
        End Get
        Set(ByVal Value As String)
            mstrPSTRemittanceNo = Value
        End Set
    End Property

    Public Property AccountNumber() As Integer
        Get
            Return (mintAccountNumber)
        End Get
        Set(ByVal Value As Integer)
            mintAccountNumber = Value
        End Set
    End Property

    Public Property AccountName() As String
        Get
            Return (mstrAccountName)
        End Get
        Set(ByVal Value As String)
            mstrAccountName = Value
        End Set
    End Property

    Public Property PSAContactID() As String
        Get
            Return (mstrPSAContactID)
        End Get
        Set(ByVal Value As String)
            mstrPSAContactID = Value
        End Set
    End Property

    Public Property PSAContact() As String
        Get
            Return (mstrPSAContact)
        End Get
        Set(ByVal Value As String)
            mstrPSAContact = Value
        End Set
    End Property

    Public Property InternalNote() As String
        Get
            Return (mstrInternalNote)
        End Get
        Set(ByVal Value As String)
            mstrInternalNote = Value
        End Set
    End Property

    Public Property ExternalNote() As String
        Get
            Return (mstrExternalNote)
        End Get
        Set(ByVal Value As String)
            mstrExternalNote = Value
        End Set
    End Property

    Public Property CapitalAssetID() As String
        Get
            Return (mstrCapitalAssetID)
        End Get
        Set(ByVal Value As String)
            mstrCapitalAssetID = Value
        End Set
    End Property

    Public Property EntryDate() As Date
        Get
            Return (mdteEntryDate)
        End Get
        Set(ByVal Value As Date)
            mdteEntryDate = Value
        End Set
    End Property

End Class
''' <summary>
''' Writes one synchronization log row per call, and only in an accountant's copy.
''' </summary>
Friend Class mgrGXSynchronizationLog

    ''' <summary>
    ''' Returns True when nothing needs logging or the row was inserted. Returns False when the row
    ''' fails validation or Insert returns 0 or less.
    ''' </summary>
    Public Shared Function Log(intTransactionType As mgrGXStatic.genmSyncTransactionType, intTableID As mgrDbCommon.genmTable, strRowID As String) As Boolean
        ' Other copies keep no log, so in them every call does nothing and reports success.
        If Not mgrGXSystemSettings.Settings.IsAccountantCopy Then
            ' Returning here means no row object is built and the connection is never asked for a
            ' transaction ID.
            Return True
        End If
        ' A new row object is built on each call and filled from the three arguments plus the
        ' connection's current transaction ID.
        Dim objNew As New clsGXSynchronizationLog
        With objNew
            ' Rows logged while the shared connection reports the same transaction ID get the same
            ' BatchID.
            .BatchID = glbConnections.Connection.GetTransactionID
            .TransactionType = intTransactionType
            .DBTableID = intTableID
            ' The row key is stored as text, so callers pass any key type converted to a String.
            .RowID = strRowID
        End With
        ' Checked before Insert so that an invalid row is never written, and the caller gets False
        ' instead.
        If Not objNew.IsValidForInsert Then
            ' objNew is dropped without being passed to Insert.
            Return False
        End If
        ' Insert's count becomes the Boolean result, so an insert reporting one row gives True.
        ' Exceptions from Insert or from GetTransactionID are not caught here and reach the
        ' caller.
        Return prvGXSynchronizationLog.Insert(objNew) > 0
    End Function
End Class

' Holds one contact record in memory and checks it before the data layer writes or deletes it. Two
' constructors fill the shared fields that the partial class's validation reads. The property
' setters normalise strings by trimming them and turning Nothing into String.Empty, and they round
' the credit limit. IsValidForInsert runs the required-name and credit-limit checks before the
' shared length, range and uniqueness checks, and leaves the first failure in glbError;
' IsValidForUpdate reuses it, and IsValidForDelete checks for references in other tables.
' Read-only properties build display text from the stored fields, and Balance loads the contact's
' balance on first read and keeps it.
Option Explicit On
Option Strict On

Imports AEDB

Namespace AEDB
Partial Friend Class clsGXContacts

#Region "  ** Constructors **  "

#Region "Constructor by Parameters"
    ''' <summary>
    ''' Assigns straight to the backing fields rather than through the properties. So these values
    ''' are not trimmed, a Nothing argument stays Nothing instead of becoming String.Empty, and
    ''' decCreditLimit is not rounded to four places. RowID and ContactID keep the String.Empty set
    ''' by the default constructor until a caller sets them.
    ''' </summary>
    Public Sub New(ByVal strFirstName As String, _
                   ByVal strLastName As String, _
                   ByVal strGeneralDisplayName As String, _
                   ByVal strCompanyName As String, _
                   ByVal strChequeDisplayName As String, _
                   ByVal strAddress1 As String, _
                   ByVal strAddress2 As String, _
                   ByVal strCity As String, _
                   ByVal strProvince As String, _
                   ByVal strPostalCode As String, _
                   ByVal strPhoneNumber As String, _
                   ByVal strCellPhoneNumber As String, _
                   ByVal strFaxNumber As String, _
                   ByVal strEMail As String, _
                   ByVal strContactName As String, _
                   ByVal strNotes As String, _
                   ByVal decCreditLimit As Decimal, _
                   ByVal dtmLastReceivablesStatementDate As Date, _
                   ByVal blnIsActiveCustomer As Boolean, _
                   ByVal blnIsActiveSupplier As Boolean, _
                   ByVal blnIsActivePersonal As Boolean)

        ' Runs the default constructor first, so every field not passed in, including RowID,
        ' ContactID and both balance slots, starts from its empty value before the arguments
        ' overwrite the rest.
        Call Me.New()

        mstrFirstName = strFirstName
        mstrLastName = strLastName
        mstrGeneralDisplayName = strGeneralDisplayName
        mstrCompanyName = strCompanyName
        mstrChequeDisplayName = strChequeDisplayName
        mstrAddress1 = strAddress1
        mstrAddress2 = strAddress2
        mstrCity = strCity
        mstrProvince = strProvince
        mstrPostalCode = strPostalCode
        mstrPhoneNumber = strPhoneNumber
        mstrCellPhoneNumber = strCellPhoneNumber
        mstrFaxNumber = strFaxNumber
        mstrEMail = strEMail
        mstrContactName = strContactName
        mstrNotes = strNotes
        mdecCreditLimit = decCreditLimit
        mdtmLastReceivablesStatementDate = dtmLastReceivablesStatementDate
        mblnIsActiveCustomer = blnIsActiveCustomer
        mblnIsActiveSupplier = blnIsActiveSupplier
        mblnIsActivePersonal = blnIsActivePersonal

    End Sub
#End Region

#Region "Constructor by Default"
    ''' <summary>
    ''' Puts every string field at String.Empty so that the Len checks in IsValidForInsertUpdateGen
    ''' and the comparisons with String.Empty need no null handling. The credit limit and the three
    ''' flags are not set here and keep their type defaults of 0 and False.
    ''' </summary>
    Public Sub New()
        MyBase.New()

        '' Initialize all private string variables.
        mstrRowID = String.Empty
        mstrContactID = String.Empty
        mstrFirstName = String.Empty
        mstrLastName = String.Empty
        mstrCompanyName = String.Empty
        mstrGeneralDisplayName = String.Empty
        mstrChequeDisplayName = String.Empty
        mstrAddress1 = String.Empty
        mstrAddress2 = String.Empty
        mstrCity = String.Empty
        mstrProvince = String.Empty
        mstrPostalCode = String.Empty
        mstrPhoneNumber = String.Empty
        mstrCellPhoneNumber = String.Empty
        mstrFaxNumber = String.Empty
        mstrEMail = String.Empty
        mstrContactName = String.Empty
        mstrNotes = String.Empty

        '' Initialize all other variables to the default value.
        mdtmLastReceivablesStatementDate = Nothing

        '' Initialize all other object variables.
        mobjBalance = Nothing
        ' Balance fills its own slot on first read, while BalanceReport stays Nothing until a
        ' caller assigns it.
        mobjBalanceReport = Nothing

    End Sub
#End Region

#End Region

#Region "  ** Properties **  "

#Region " General Properties "
    ''' <summary>
    ''' Like every string property below, the setter turns Nothing into String.Empty and trims
    ''' surrounding white space, so length limits apply to the trimmed text: " Smith " is stored as
    ''' "Smith", length 5. The uniqueness checks compare a found record's RowID with this value to
    ''' tell the record itself apart from another one.
    ''' </summary>
    Public Property RowID() As String
        Get
            Return mstrRowID
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then
                mstrRowID = String.Empty
            Else
                mstrRowID = value.Trim
            End If
        End Set
    End Property

    ''' <summary>
    ''' Key for the Balance lookup, GetListKey and the delete reference checks. Balance is cached,
    ''' so changing this after the first Balance read does not reload it.
    ''' </summary>
    Public Property ContactID() As String
        Get
            Return mstrContactID
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then
                mstrContactID = String.Empty
            Else
                mstrContactID = value.Trim
            End If
        End Set
    End Property

    Public Property FirstName() As String
        Get
            Return mstrFirstName
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then
                mstrFirstName = String.Empty
            Else
                mstrFirstName = value.Trim
            End If
        End Set
    End Property

    Public Property LastName() As String
        Get
            Return mstrLastName
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then
                mstrLastName = String.Empty
            Else
                mstrLastName = value.Trim
            End If
        End Set
    End Property

    Public Property CompanyName() As String
        Get
            Return mstrCompanyName
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then
                mstrCompanyName = String.Empty
            Else
                mstrCompanyName = value.Trim
            End If
        End Set
    End Property

    Public Property GeneralDisplayName() As String
        Get
            Return mstrGeneralDisplayName
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then
                mstrGeneralDisplayName = String.Empty
            Else
                mstrGeneralDisplayName = value.Trim
            End If
        End Set
    End Property

    Public Property ChequeDisplayName() As String
        Get
            Return mstrChequeDisplayName
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then
                mstrChequeDisplayName = String.Empty
            Else
                mstrChequeDisplayName = value.Trim
            End If
        End Set
    End Property

    Public Property Address1() As String
        Get
            Return mstrAddress1
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then
                mstrAddress1 = String.Empty
            Else
                mstrAddress1 = value.Trim
            End If
        End Set
    End Property

    Public Property Address2() As String
        Get
            Return mstrAddress2
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then
                mstrAddress2 = String.Empty
            Else
                mstrAddress2 = value.Trim
            End If
        End Set
    End Property

    Public Property City() As String
        Get
            Return mstrCity
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then
                mstrCity = String.Empty
            Else
                mstrCity = value.Trim
            End If
        End Set
    End Property

    Public Property Province() As String
        Get
            Return mstrProvince
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then
                mstrProvince = String.Empty
            Else
                mstrProvince = value.Trim
            End If
        End Set
    End Property

    Public Property PostalCode() As String
        Get
            Return mstrPostalCode
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then
                mstrPostalCode = String.Empty
            Else
                mstrPostalCode = value.Trim
            End If
        End Set
    End Property

    Public Property PhoneNumber() As String
        Get
            Return mstrPhoneNumber
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then
                mstrPhoneNumber = String.Empty
            Else
                mstrPhoneNumber = value.Trim
            End If
        End Set
    End Property

    Public Property CellPhoneNumber() As String
        Get
            Return mstrCellPhoneNumber
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then
                mstrCellPhoneNumber = String.Empty
            Else
                mstrCellPhoneNumber = value.Trim
            End If
        End Set
    End Property

    Public Property FaxNumber() As String
        Get
            Return mstrFaxNumber
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then
                mstrFaxNumber = String.Empty
            Else
                mstrFaxNumber = value.Trim
            End If
        End Set
    End Property

    Public Property EMail() As String
        Get
            Return mstrEMail
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then
                mstrEMail = String.Empty
            Else
                mstrEMail = value.Trim
            End If
        End Set
    End Property

    Public Property ContactName() As String
        Get
            Return mstrContactName
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then
                mstrContactName = String.Empty
            Else
                mstrContactName = value.Trim
            End If
        End Set
    End Property

    Public Property Notes() As String
        Get
            Return mstrNotes
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then
                mstrNotes = String.Empty
            Else
                mstrNotes = value.Trim
            End If
        End Set
    End Property

    ''' <summary>
    ''' Decimal.Round with no mode uses banker's rounding to four places, so 12.34565 is stored as
    ''' 12.3456 and 12.34575 as 12.3458. CheckCreditLimit and the range check therefore see the
    ''' rounded value.
    ''' </summary>
    Public Property CreditLimit() As Decimal
        Get
            Return mdecCreditLimit
        End Get
        Set(ByVal value As Decimal)
            mdecCreditLimit = Decimal.Round(value, 4)
        End Set
    End Property

    ''' <summary>
    ''' Returns the stored value as is, including the empty-date sentinel;
    ''' LastReceivablesStatementDateNullable gives Nothing for it instead.
    ''' </summary>
    Public Property LastReceivablesStatementDate() As Date
        Get
            LastReceivablesStatementDate = mdtmLastReceivablesStatementDate
        End Get
        Set(ByVal value As Date)
            mdtmLastReceivablesStatementDate = value
        End Set
    End Property

    ''' <summary>
    ''' Translates between glbConstants.cndtEmptyDate and Nothing in both directions, so setting
    ''' Nothing stores the same sentinel that IsValidForInsertUpdateGen skips in its 1900 check. The
    ''' default constructor stores the Date default rather than that constant, so whether a new
    ''' object reads back as Nothing depends on what the constant holds.
    ''' </summary>
    Public Property LastReceivablesStatementDateNullable() As Date?
        Get
            If mdtmLastReceivablesStatementDate = glbConstants.cndtEmptyDate Then
                Return Nothing
            Else
                Return mdtmLastReceivablesStatementDate
            End If
        End Get
        Set(ByVal value As Date?)
            If value.HasValue Then
                mdtmLastReceivablesStatementDate = value.Value
            Else
                mdtmLastReceivablesStatementDate = glbConstants.cndtEmptyDate
            End If
        End Set
    End Property

    Public Property IsActiveCustomer() As Boolean
        Get
            Return mblnIsActiveCustomer
        End Get
        Set(ByVal value As Boolean)
            mblnIsActiveCustomer = value
        End Set
    End Property

    Public Property IsActiveSupplier() As Boolean
        Get
            Return mblnIsActiveSupplier
        End Get
        Set(ByVal value As Boolean)
            mblnIsActiveSupplier = value
        End Set
    End Property

    Public Property IsActivePersonal() As Boolean
        Get
            Return mblnIsActivePersonal
        End Get
        Set(ByVal value As Boolean)
            mblnIsActivePersonal = value
        End Set
    End Property

#End Region

#Region "   Other Properties  "
    ''' <summary>
    ''' Looks up the balance for the current ContactID through mgrGXBalances.
    ''' </summary>
    Private Function GetBalance() As clsGXContactBalance
        Return mgrGXBalances.GetContactBalance(Me.ContactID)
    End Function

    ''' <summary>
    ''' The first read queries and later reads return the same object. If the lookup returns
    ''' Nothing, the field stays Nothing and the next read queries again. Clone copies members
    ''' shallowly, so a clone shares this cached object.
    ''' </summary>
    Public ReadOnly Property Balance() As clsGXContactBalance
        Get
            If mobjBalance Is Nothing Then
                mobjBalance = GetBalance()
            End If
            Return mobjBalance
        End Get
    End Property

    ''' <summary>
    ''' Plain holder with no loading of its own, independent of Balance.
    ''' </summary>
    Public Property BalanceReport() As clsGXContactBalance
        Get
            Return mobjBalanceReport
        End Get
        Set(ByVal value As clsGXContactBalance)
            mobjBalanceReport = value
        End Set
    End Property

    ''' <summary>
    ''' Builds a mailing block: the cheque display name, then each non-empty address line, each
    ''' ending in a line break. City, province and postal code share one last line with no trailing
    ''' break, joined by two spaces, and that line is written if any one of them is set; City "Town"
    ''' with the others empty gives "Town    ".
    ''' </summary>
    Public ReadOnly Property ShipTo() As String
        Get
            Dim objStr As New System.Text.StringBuilder

            ' LTrim still matters for values stored by the parameterized constructor, which
            ' bypasses the trimming setters.
            objStr.AppendLine(LTrim(ChequeDisplayName))

            If Not Me.Address1 = String.Empty Then _
                objStr.AppendLine(Me.Address1)
            If Not Me.Address2 = String.Empty Then _
                objStr.AppendLine(Me.Address2)
            If Not Me.City = String.Empty Or Not Me.Province = String.Empty Or Not Me.PostalCode = String.Empty Then _
                objStr.AppendFormat("{0}  {1}  {2}", Me.City, Me.Province, Me.PostalCode)

            Return objStr.ToString
        End Get
    End Property

    ''' <summary>
    ''' Prefers the company name and otherwise joins first and last name with a space. CheckRequired
    ''' demands both names when the company is empty, but an unvalidated object with all three empty
    ''' returns a single space.
    ''' </summary>
    Public ReadOnly Property FullName() As String
        Get
            If Me.CompanyName = String.Empty Then
                Return Me.FirstName & " " & Me.LastName
            Else
                Return Me.CompanyName
            End If
        End Get
    End Property

    ''' <summary>
    ''' Trimming after the join removes the separator when one line is empty: Address1 empty and
    ''' Address2 "Unit 4" gives "Unit 4".
    ''' </summary>
    Public ReadOnly Property FullAddress() As String
        Get
            Return CStr(Me.Address1 & " " & Me.Address2).Trim
        End Get
    End Property
#End Region

#End Region

#Region "  ** Public Method Declarations **  "

#Region " Generic Methods "
#Region "   IsValidForInsert    "
    ''' <summary>
    ''' CheckRequired runs before the shared checks so that an empty GeneralDisplayName or
    ''' ChequeDisplayName reports the contact-specific required message rather than the generic
    ''' minimum-length error, whose minimum is 1 for both. In the same way a negative credit limit
    ''' gets the account message before the generic range error. Each step stops at its first
    ''' failure.
    ''' </summary>
    Public Function IsValidForInsert() As Boolean

        '' Check if required values were provided.
        If Not CheckRequired() Then
            Return False
        End If
        '' Check Credit Limit
        If Not CheckCreditLimit() Then
            Return False
        End If
        '' Perform all common validations.
        If Not IsValidForInsertUpdateGen() Then
            ' A DatagenNew.UniqueUsedByAnotherRecord error on CompanyName or GeneralDisplayName is replaced with a
            ' field-specific message. Every other error code from the common checks is left as
            ' set.
            Select Case glbError.ErrorCode
                'Duplicate Keys
                Case utlMsgBase.DatagenNew.UniqueUsedByAnotherRecord
                    If glbError.ErrorField = clsGXContacts.menmFields.CompanyName Then
                        glbError.SetError(utlMsgBase.Contacts.DuplicateName, "", "", "")
                    ElseIf glbError.ErrorField = clsGXContacts.menmFields.GeneralDisplayName Then
                        glbError.SetError(utlMsgBase.Contacts.DuplicateGeneralDisplayName, "", "", "")
                    End If
            End Select
            ' Returns False whether or not the message was replaced; callers read the final
            ' message from glbError.
            Return False
        End If
        Return True
    End Function
#End Region

#Region "   IsValidForUpdate    "
    ''' <summary>
    ''' Updates use exactly the insert rules. The uniqueness checks ignore a match whose RowID
    ''' equals this record's, so saving an unchanged record does not clash with its own display name
    ''' or name combination.
    ''' </summary>
    Public Function IsValidForUpdate() As Boolean
        Return IsValidForInsert()
    End Function
#End Region

#Region "   IsValidForDelete    "
    ''' <summary>
    ''' Fails if the ContactID is not found or if any checked table still refers to it; glbError
    ''' names the first table found.
    ''' </summary>
    Public Function IsValidForDelete() As Boolean

        '' Perform all common validations.
        If Not IsValidForDeleteGen() Then
            Return False
        End If

        '' Everything are OK, then return TRUE.
        Return True
    End Function
#End Region

#End Region

#Region " Specific  Methods "

    ''' <summary>
    ''' For type codes G or H, puts the Contacts.AR message text and a space before the display
    ''' name, and for X or Y the Contacts.AP text. Any other code, including an empty one, returns
    ''' the name alone. Code "X" with name "Example" returns the AP text, a space, then "Example".
    ''' </summary>
    Public Function GeneralDisplayNameARAP(ByVal strType As String) As String
        Select Case strType
            Case "G", "H"
                Return utlMsg.GetString(utlMsgBase.Contacts.AR, "", "", "") & " " & GeneralDisplayName
            Case "X", "Y"
                Return utlMsg.GetString(utlMsgBase.Contacts.AP, "", "", "") & " " & GeneralDisplayName
            Case Else
                Return GeneralDisplayName
        End Select
    End Function

#End Region

#End Region

End Class
End Namespace

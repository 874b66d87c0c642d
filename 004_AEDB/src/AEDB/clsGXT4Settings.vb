' Holds one T4 settings record as thirteen string fields and decides whether that record may be
' inserted, updated or deleted. Callers fill it in one of two ways: through the property setters,
' which turn Nothing into an empty string and trim, or through the argument constructor, which
' stores its arguments unchanged. IsValidForInsert and IsValidForUpdate run the same chain in a
' fixed order: length limits, required fields, the two SIN checks, then the account number format.
' Each check stops at the first failure, records one error code and field through
' glbError.SetError, and returns False, so a caller sees only the first problem. Deletion is
' allowed only when prvGXT4Settings reports the record's T4SettingID as existing.
Namespace AEDB
Friend Class clsGXT4Settings
    ''' <summary>
    ''' The backing fields are Protected, so a derived class can write them directly and skip the
    ''' trimming and Nothing handling the setters do. Both constructors start every field at
    ''' String.Empty.
    ''' </summary>
    Protected mstrRowID As String
    Protected mstrT4SettingID As String
    Protected mstrSubmissionReferenceID As String
    Protected mstrTransmitterNumber As String
    Protected mstrLanguageOfCommunication As String
    Protected mstrContactName As String
    Protected mstrContactAreaCode As String
    Protected mstrContactTelephoneNumber As String
    Protected mstrContactExtensionNumber As String
    Protected mstrContactEmailAddress As String
    Protected mstrProprietor1SIN As String
    Protected mstrProprietor2SIN As String
    Protected mstrAccountNumber As String
    ''' <summary>
    ''' Each member's value is passed to glbError.SetError as the second argument to mark which
    ''' field an error belongs to. Changing a number changes the identifier that every error for
    ''' that field carries.
    ''' </summary>
    Friend Enum menmFields
        RowID = 665
        T4SettingID = 666
        SubmissionReferenceID = 667
        TransmitterNumber = 668
        LanguageOfCommunication = 669
        ContactName = 670
        ContactAreaCode = 671
        ContactTelephoneNumber = 672
        ContactExtensionNumber = 673
        ContactEmailAddress = 674
        Proprietor1SIN = 675
        Proprietor2SIN = 676
        AccountNumber = 677
    End Enum
    ''' <summary>
    ''' In this class these limits are read only by IsValidForInsertUpdateGen. Every minimum is 0
    ''' and Len never returns less than 0, so the minimum branches there can fail only if a minimum
    ''' is raised above 0. RowID and T4SettingID have no constants and are held to 0 or 36
    ''' characters instead.
    ''' </summary>
    Friend Const mcintSubmissionReferenceIDMinLength As Integer = 0
    Friend Const mcintSubmissionReferenceIDMaxLength As Integer = 8
    Friend Const mcintTransmitterNumberMinLength As Integer = 0
    Friend Const mcintTransmitterNumberMaxLength As Integer = 8
    Friend Const mcintLanguageOfCommunicationMinLength As Integer = 0
    Friend Const mcintLanguageOfCommunicationMaxLength As Integer = 1
    Friend Const mcintContactNameMinLength As Integer = 0
    Friend Const mcintContactNameMaxLength As Integer = 22
    Friend Const mcintContactAreaCodeMinLength As Integer = 0
    Friend Const mcintContactAreaCodeMaxLength As Integer = 3
    Friend Const mcintContactTelephoneNumberMinLength As Integer = 0
    Friend Const mcintContactTelephoneNumberMaxLength As Integer = 8
    Friend Const mcintContactExtensionNumberMinLength As Integer = 0
    Friend Const mcintContactExtensionNumberMaxLength As Integer = 5
    Friend Const mcintContactEmailAddressMinLength As Integer = 0
    Friend Const mcintContactEmailAddressMaxLength As Integer = 60
    Friend Const mcintProprietor1SINMinLength As Integer = 0
    Friend Const mcintProprietor1SINMaxLength As Integer = 9
    Friend Const mcintProprietor2SINMinLength As Integer = 0
    Friend Const mcintProprietor2SINMaxLength As Integer = 9
    Friend Const mcintAccountNumberMinLength As Integer = 0
    Friend Const mcintAccountNumberMaxLength As Integer = 16

    ''' <summary>
    ''' All thirteen properties follow this pattern. The getter returns the stored field as is, and
    ''' the setter maps Nothing to String.Empty and trims surrounding whitespace. For example, " 12
    ''' " is stored as "12", and Len then counts 2 characters against the limits.
    ''' </summary>
    Public Property RowID() As String
        Get
            RowID = mstrRowID
        End Get
        Set(ByVal Value As String)
            If Value Is Nothing Then
                mstrRowID = String.Empty
            Else
                mstrRowID = Value.Trim
            End If
        End Set
    End Property

    ''' <summary>
    ''' T4SettingID serves as the record's key: GetListKey returns it and IsValidForDeleteGen looks
    ''' it up, so trimming here also shapes those lookups.
    ''' </summary>
    Public Property T4SettingID() As String
        Get
            T4SettingID = mstrT4SettingID
        End Get
        Set(ByVal Value As String)
            If Value Is Nothing Then
                mstrT4SettingID = String.Empty
            Else
                mstrT4SettingID = Value.Trim
            End If
        End Set
    End Property

    Public Property SubmissionReferenceID() As String
        Get
            SubmissionReferenceID = mstrSubmissionReferenceID
        End Get
        Set(ByVal Value As String)
            If Value Is Nothing Then
                mstrSubmissionReferenceID = String.Empty
            Else
                mstrSubmissionReferenceID = Value.Trim
            End If
        End Set
    End Property

    Public Property TransmitterNumber() As String
        Get
            TransmitterNumber = mstrTransmitterNumber
        End Get
        Set(ByVal Value As String)
            If Value Is Nothing Then
                mstrTransmitterNumber = String.Empty
            Else
                mstrTransmitterNumber = Value.Trim
            End If
        End Set
    End Property

    Public Property LanguageOfCommunication() As String
        Get
            LanguageOfCommunication = mstrLanguageOfCommunication
        End Get
        Set(ByVal Value As String)
            If Value Is Nothing Then
                mstrLanguageOfCommunication = String.Empty
            Else
                mstrLanguageOfCommunication = Value.Trim
            End If
        End Set
    End Property

    Public Property ContactName() As String
        Get
            ContactName = mstrContactName
        End Get
        Set(ByVal Value As String)
            If Value Is Nothing Then
                mstrContactName = String.Empty
            Else
                mstrContactName = Value.Trim
            End If
        End Set
    End Property

    Public Property ContactAreaCode() As String
        Get
            ContactAreaCode = mstrContactAreaCode
        End Get
        Set(ByVal Value As String)
            If Value Is Nothing Then
                mstrContactAreaCode = String.Empty
            Else
                mstrContactAreaCode = Value.Trim
            End If
        End Set
    End Property

    Public Property ContactTelephoneNumber() As String
        Get
            ContactTelephoneNumber = mstrContactTelephoneNumber
        End Get
        Set(ByVal Value As String)
            If Value Is Nothing Then
                mstrContactTelephoneNumber = String.Empty
            Else
                mstrContactTelephoneNumber = Value.Trim
            End If
        End Set
    End Property

    Public Property ContactExtensionNumber() As String
        Get
            ContactExtensionNumber = mstrContactExtensionNumber
        End Get
        Set(ByVal Value As String)
            If Value Is Nothing Then
                mstrContactExtensionNumber = String.Empty
            Else
                mstrContactExtensionNumber = Value.Trim
            End If
        End Set
    End Property

    Public Property ContactEmailAddress() As String
        Get
            ContactEmailAddress = mstrContactEmailAddress
        End Get
        Set(ByVal Value As String)
            If Value Is Nothing Then
                mstrContactEmailAddress = String.Empty
            Else
                mstrContactEmailAddress = Value.Trim
            End If
        End Set
    End Property

    Public Property Proprietor1SIN() As String
        Get
            Proprietor1SIN = mstrProprietor1SIN
        End Get
        Set(ByVal Value As String)
            If Value Is Nothing Then
                mstrProprietor1SIN = String.Empty
            Else
                mstrProprietor1SIN = Value.Trim
            End If
        End Set
    End Property

    Public Property Proprietor2SIN() As String
        Get
            Proprietor2SIN = mstrProprietor2SIN
        End Get
        Set(ByVal Value As String)
            If Value Is Nothing Then
                mstrProprietor2SIN = String.Empty
            Else
                mstrProprietor2SIN = Value.Trim
            End If
        End Set
    End Property

    Public Property AccountNumber() As String
        Get
            AccountNumber = mstrAccountNumber
        End Get
        Set(ByVal Value As String)
            If Value Is Nothing Then
                mstrAccountNumber = String.Empty
            Else
                mstrAccountNumber = Value.Trim
            End If
        End Set
    End Property

    Public Function IsValidForInsertUpdateGen() As Boolean

        ' RowID passes when it is empty or exactly 36 characters long. A 35- or 37-character value
        ' fails with code 4754, and T4SettingID is then not checked.
        If Len(mstrRowID) <> 0 And Len(mstrRowID) <> 36 Then
            glbError.SetError(4754, menmFields.RowID, "RowID", "", "")
            Return False
        End If
        If Len(mstrT4SettingID) <> 0 And Len(mstrT4SettingID) <> 36 Then
            glbError.SetError(4754, menmFields.T4SettingID, "T4SettingID", "", "")
            Return False
        End If
        ' Each field from here on gets the same pair of checks: code 3014 when Len exceeds the
        ' maximum constant, and code 4751 when it is below the minimum. Len returns 0 for Nothing,
        ' so a field the argument constructor left as Nothing passes these checks.
        If Len(mstrSubmissionReferenceID) > mcintSubmissionReferenceIDMaxLength Then
            glbError.SetError(3014, menmFields.SubmissionReferenceID, "SubmissionReferenceID", "", "")
            Return False
        ElseIf Len(mstrSubmissionReferenceID) < mcintSubmissionReferenceIDMinLength Then
            glbError.SetError(4751, menmFields.SubmissionReferenceID, "SubmissionReferenceID", "", "")
            Return False
        End If
        If Len(mstrTransmitterNumber) > mcintTransmitterNumberMaxLength Then
            glbError.SetError(3014, menmFields.TransmitterNumber, "TransmitterNumber", "", "")
            Return False
        ElseIf Len(mstrTransmitterNumber) < mcintTransmitterNumberMinLength Then
            glbError.SetError(4751, menmFields.TransmitterNumber, "TransmitterNumber", "", "")
            Return False
        End If
        If Len(mstrLanguageOfCommunication) > mcintLanguageOfCommunicationMaxLength Then
            glbError.SetError(3014, menmFields.LanguageOfCommunication, "LanguageOfCommunication", "", "")
            Return False
        ElseIf Len(mstrLanguageOfCommunication) < mcintLanguageOfCommunicationMinLength Then
            glbError.SetError(4751, menmFields.LanguageOfCommunication, "LanguageOfCommunication", "", "")
            Return False
        End If
        ' For example, a 23-character ContactName exceeds 22. It records 3014 with
        ' menmFields.ContactName and returns False before the later fields are checked.
        If Len(mstrContactName) > mcintContactNameMaxLength Then
            glbError.SetError(3014, menmFields.ContactName, "ContactName", "", "")
            Return False
        ElseIf Len(mstrContactName) < mcintContactNameMinLength Then
            glbError.SetError(4751, menmFields.ContactName, "ContactName", "", "")
            Return False
        End If
        If Len(mstrContactAreaCode) > mcintContactAreaCodeMaxLength Then
            glbError.SetError(3014, menmFields.ContactAreaCode, "ContactAreaCode", "", "")
            Return False
        ElseIf Len(mstrContactAreaCode) < mcintContactAreaCodeMinLength Then
            glbError.SetError(4751, menmFields.ContactAreaCode, "ContactAreaCode", "", "")
            Return False
        End If
        If Len(mstrContactTelephoneNumber) > mcintContactTelephoneNumberMaxLength Then
            glbError.SetError(3014, menmFields.ContactTelephoneNumber, "ContactTelephoneNumber", "", "")
            Return False
        ElseIf Len(mstrContactTelephoneNumber) < mcintContactTelephoneNumberMinLength Then
            glbError.SetError(4751, menmFields.ContactTelephoneNumber, "ContactTelephoneNumber", "", "")
            Return False
        End If
        If Len(mstrContactExtensionNumber) > mcintContactExtensionNumberMaxLength Then
            glbError.SetError(3014, menmFields.ContactExtensionNumber, "ContactExtensionNumber", "", "")
            Return False
        ElseIf Len(mstrContactExtensionNumber) < mcintContactExtensionNumberMinLength Then
            glbError.SetError(4751, menmFields.ContactExtensionNumber, "ContactExtensionNumber", "", "")
            Return False
        End If
        If Len(mstrContactEmailAddress) > mcintContactEmailAddressMaxLength Then
            glbError.SetError(3014, menmFields.ContactEmailAddress, "ContactEmailAddress", "", "")
            Return False
        ElseIf Len(mstrContactEmailAddress) < mcintContactEmailAddressMinLength Then
            glbError.SetError(4751, menmFields.ContactEmailAddress, "ContactEmailAddress", "", "")
            Return False
        End If
        If Len(mstrProprietor1SIN) > mcintProprietor1SINMaxLength Then
            glbError.SetError(3014, menmFields.Proprietor1SIN, "Proprietor1SIN", "", "")
            Return False
        ElseIf Len(mstrProprietor1SIN) < mcintProprietor1SINMinLength Then
            glbError.SetError(4751, menmFields.Proprietor1SIN, "Proprietor1SIN", "", "")
            Return False
        End If
        If Len(mstrProprietor2SIN) > mcintProprietor2SINMaxLength Then
            glbError.SetError(3014, menmFields.Proprietor2SIN, "Proprietor2SIN", "", "")
            Return False
        ElseIf Len(mstrProprietor2SIN) < mcintProprietor2SINMinLength Then
            glbError.SetError(4751, menmFields.Proprietor2SIN, "Proprietor2SIN", "", "")
            Return False
        End If
        ' AccountNumber may be up to 16 characters here, but CheckAccountNumber later accepts a
        ' non-empty value only at exactly 15.
        If Len(mstrAccountNumber) > mcintAccountNumberMaxLength Then
            glbError.SetError(3014, menmFields.AccountNumber, "AccountNumber", "", "")
            Return False
        ElseIf Len(mstrAccountNumber) < mcintAccountNumberMinLength Then
            glbError.SetError(4751, menmFields.AccountNumber, "AccountNumber", "", "")
            Return False
        End If
        ' This is reached only when every field is within its length limits. Presence and format
        ' are not tested here; the callers check them afterwards.
        Return True
    End Function

    Protected Function IsValidForDeleteGen() As Boolean

        ' Existence is looked up by T4SettingID alone. This SetError call passes no field
        ' identifier, so code 3017 is not tied to any menmFields member.
        If Not prvGXT4Settings.Exists(mstrT4SettingID) Then
            glbError.SetError(3017, "", "", "")
            Return False
        End If
        Return True
    End Function

    ''' <summary>
    ''' The key is the trimmed T4SettingID. An object whose key was never set returns String.Empty.
    ''' </summary>
    Public Function GetListKey() As String
        Return mstrT4SettingID
    End Function

    ''' <summary>
    ''' MemberwiseClone copies every field. Because all fields are immutable strings, setting a
    ''' property on the copy leaves the original unchanged.
    ''' </summary>
    Public Function Clone() As clsGXT4Settings
        Return CType(Me.MemberwiseClone, clsGXT4Settings)
    End Function

    ''' <summary>
    ''' The arguments are stored without the setters' trimming and Nothing handling, so " A" stays "
    ''' A" and counts as 2 characters. The eleven passed fields overwrite their String.Empty starts,
    ''' while RowID and T4SettingID stay empty until set through their properties.
    ''' </summary>
    Public Sub New(strSubmissionReferenceID As String, strTransmitterNumber As String, strLanguageOfCommunication As String, strContactName As String, strContactAreaCode As String, strContactTelephoneNumber As String, strContactExtensionNumber As String, strContactEmailAddress As String, strProprietor1SIN As String, strProprietor2SIN As String, strAccountNumber As String)

        mstrRowID = String.Empty
        mstrT4SettingID = String.Empty
        mstrSubmissionReferenceID = String.Empty
        mstrTransmitterNumber = String.Empty
        mstrLanguageOfCommunication = String.Empty
        mstrContactName = String.Empty
        mstrContactAreaCode = String.Empty
        mstrContactTelephoneNumber = String.Empty
        mstrContactExtensionNumber = String.Empty
        mstrContactEmailAddress = String.Empty
        mstrProprietor1SIN = String.Empty
        mstrProprietor2SIN = String.Empty
        mstrAccountNumber = String.Empty
        mstrSubmissionReferenceID = strSubmissionReferenceID
        mstrTransmitterNumber = strTransmitterNumber
        mstrLanguageOfCommunication = strLanguageOfCommunication
        mstrContactName = strContactName
        mstrContactAreaCode = strContactAreaCode
        mstrContactTelephoneNumber = strContactTelephoneNumber
        mstrContactExtensionNumber = strContactExtensionNumber
        mstrContactEmailAddress = strContactEmailAddress
        mstrProprietor1SIN = strProprietor1SIN
        mstrProprietor2SIN = strProprietor2SIN
        mstrAccountNumber = strAccountNumber
    End Sub

    ''' <summary>
    ''' Starts every field at String.Empty, so validation and comparisons never see Nothing from
    ''' this constructor.
    ''' </summary>
    Public Sub New()
        mstrRowID = String.Empty
        mstrT4SettingID = String.Empty
        mstrSubmissionReferenceID = String.Empty
        mstrTransmitterNumber = String.Empty
        mstrLanguageOfCommunication = String.Empty
        mstrContactName = String.Empty
        mstrContactAreaCode = String.Empty
        mstrContactTelephoneNumber = String.Empty
        mstrContactExtensionNumber = String.Empty
        mstrContactEmailAddress = String.Empty
        mstrProprietor1SIN = String.Empty
        mstrProprietor2SIN = String.Empty
        mstrAccountNumber = String.Empty
    End Sub

    ''' <summary>
    ''' Order matters here. Length checks run before CheckAccountNumber, and CheckRequired runs
    ''' before CheckSin, so a missing required SIN reports 1635 rather than 3152.
    ''' </summary>
    Public Function IsValidForInsert() As Boolean

        If Not IsValidForInsertUpdateGen() Then
            Return False
        End If
        If Not CheckRequired() Then
            Return False
        End If
        If Not CheckSin() Then
            Return False
        End If
        If Not CheckAccountNumber() Then
            Return False
        End If
        Return True
    End Function

    ''' <summary>
    ''' Runs the same four checks in the same order as IsValidForInsert, so a record valid for one
    ''' is valid for the other.
    ''' </summary>
    Public Function IsValidForUpdate() As Boolean

        If Not IsValidForInsertUpdateGen() Then
            Return False
        End If
        If Not CheckRequired() Then
            Return False
        End If
        If Not CheckSin() Then
            Return False
        End If
        If Not CheckAccountNumber() Then
            Return False
        End If
        Return True
    End Function

    ''' <summary>
    ''' Only the existence check applies, and field contents are not validated before a delete.
    ''' </summary>
    Public Function IsValidForDelete() As Boolean

        If Not IsValidForDeleteGen() Then
            Return False
        End If
        Return True
    End Function

    ''' <summary>
    ''' Values are read through the properties. In Visual Basic a Nothing string compares equal to
    ''' String.Empty, so a field left Nothing by the argument constructor counts as missing here.
    ''' Checks run in the order written, and only the first missing field is reported, with code
    ''' 1635.
    ''' </summary>
    Private Function CheckRequired() As Boolean

        If LanguageOfCommunication = String.Empty Then
            glbError.SetError(1635, menmFields.LanguageOfCommunication, "", "", "")
            Return False
        End If
        If ContactName = String.Empty Then
            glbError.SetError(1635, menmFields.ContactName, "", "", "")
            Return False
        End If
        If ContactAreaCode = String.Empty Then
            glbError.SetError(1635, menmFields.ContactAreaCode, "", "", "")
            Return False
        End If
        If ContactTelephoneNumber = String.Empty Then
            glbError.SetError(1635, menmFields.ContactTelephoneNumber, "", "", "")
            Return False
        End If
        ' When TypeOfBusiness is "P", both Proprietor1SIN and Proprietor2SIN are required. For any
        ' other value, including an empty one, only Proprietor1SIN is required.
        Select Case mgrGXBusinessInformation.Settings.TypeOfBusiness
            Case "P"
                If Proprietor1SIN = String.Empty Then
                    glbError.SetError(1635, menmFields.Proprietor1SIN, "", "", "")
                    Return False
                End If
                If Proprietor2SIN = String.Empty Then
                    glbError.SetError(1635, menmFields.Proprietor2SIN, "", "", "")
                    Return False
                End If
            Case Else
                If Proprietor1SIN = String.Empty Then
                    glbError.SetError(1635, menmFields.Proprietor1SIN, "", "", "")
                    Return False
                End If
        End Select
        Return True
    End Function

    Private Function CheckSin() As Boolean
        ' AndAlso keeps mgrGXEmployees.CheckSIN from being called on an empty SIN, so a blank
        ' Proprietor2SIN passes when CheckRequired did not demand it. A non-empty value that
        ' CheckSIN rejects records 3152.
        If (Proprietor1SIN <> String.Empty AndAlso mgrGXEmployees.CheckSIN(Proprietor1SIN) = False) Then
            glbError.SetError(3152, menmFields.Proprietor1SIN, "", "", "")
            Return False
        End If
        If (Proprietor2SIN <> String.Empty AndAlso mgrGXEmployees.CheckSIN(Proprietor2SIN) = False) Then
            glbError.SetError(3152, menmFields.Proprietor2SIN, "", "", "")
            Return False
        End If
        Return True
    End Function

    Private Function CheckAccountNumber() As Boolean
        ' An empty account number is allowed; any other value must pass all four format tests,
        ' each failing with code 3173. For example, "123456789RP0001" passes every test, while
        ' "123456789RC0001" fails at the "RP" test. The length test comes first because
        ' Substring(11, 4) needs at least 15 characters and would throw on a shorter string.
        If AccountNumber <> String.Empty Then
            ' If length is not 15 return error
            If AccountNumber.Length <> 15 Then
                glbError.SetError(3173, menmFields.AccountNumber, "", "", "")
                Return False
            End If
            ' If first 9 are not numeric return error
            If System.Text.RegularExpressions.Regex.IsMatch(AccountNumber.Substring(0, 9), "^[0-9]{9}$") = False Then
                glbError.SetError(3173, menmFields.AccountNumber, "", "", "")
                Return False
            End If
            ' If next 2 are not RP return error
            If AccountNumber.Substring(9, 2) <> "RP" Then
                glbError.SetError(3173, menmFields.AccountNumber, "", "", "")
                Return False
            End If
            ' If next 4 are not numeric return error
            If System.Text.RegularExpressions.Regex.IsMatch(AccountNumber.Substring(11, 4), "^[0-9]{4}$") = False Then
                glbError.SetError(3173, menmFields.AccountNumber, "", "", "")
                Return False
            End If
        End If
        Return True
    End Function

End Class
End Namespace

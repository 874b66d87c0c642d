''' <summary>
''' Holds one set of T4 settings as strings and decides whether it may be inserted, updated or
''' deleted. Values arrive through the property setters, which trim them and turn Nothing into
''' empty, or through the parameterised constructor, which stores them as given. IsValidForInsert
''' and IsValidForUpdate run the same three stages in order: length and ID format limits, then
''' required fields, then proprietor SIN checks. They stop at the first failure after recording it
''' through glbError.SetError, with a menmFields value naming the field. IsValidForDelete only asks
''' prvGXT4Settings whether the T4SettingID exists.
''' </summary>
Friend Class clsGXT4Settings

#Region " Private/Internal Member Variables "

    ''' <summary>
    ''' Each field starts as an empty string, so a default-constructed object reads back as empty on
    ''' every property rather than Nothing.
    ''' </summary>
    Protected mstrRowID As String = String.Empty
    Protected mstrT4SettingID As String = String.Empty
    Protected mstrSubmissionReferenceID As String = String.Empty
    Protected mstrTransmitterNumber As String = String.Empty
    Protected mstrLanguageOfCommunication As String = String.Empty
    Protected mstrContactName As String = String.Empty
    Protected mstrContactAreaCode As String = String.Empty
    Protected mstrContactTelephoneNumber As String = String.Empty
    Protected mstrContactExtensionNumber As String = String.Empty
    Protected mstrContactEmailAddress As String = String.Empty
    Protected mstrProprietor1SIN As String = String.Empty
    Protected mstrProprietor2SIN As String = String.Empty

    ''' <summary>
    ''' Length limits are counted in characters with Len on the stored values, after any trimming
    ''' the setters did. IsValidForInsertUpdateGen compares against them, and they are Friend so
    ''' other code in the assembly can read the same limits.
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

#End Region 'Private/Internal Member Variables

    ''' <summary>
    ''' These field identifiers are passed to glbError.SetError so a recorded failure points at the
    ''' field that caused it.
    ''' </summary>
    Friend Enum menmFields
		RowID = 697
		T4SettingID = 698
		SubmissionReferenceID = 699
		TransmitterNumber = 700
		LanguageOfCommunication = 701
		ContactName = 702
		ContactAreaCode = 703
		ContactTelephoneNumber = 704
		ContactExtensionNumber = 705
		ContactEmailAddress = 706
		Proprietor1SIN = 707
		Proprietor2SIN = 708
	End Enum

#Region " Public Properties "

    Public Property RowID() As String
        Get
            Return mstrRowID
        End Get
        Set(ByVal Value As String)
            ' Every setter in this class follows this pattern: Nothing becomes an empty string and
            ' anything else is stored without leading and trailing white space, so "  ABC " reads
            ' back as "ABC" and has length 3 for validation.
            If Value Is Nothing Then
                mstrRowID = String.Empty
            Else
                mstrRowID = Value.Trim
            End If
        End Set 'Value
    End Property 'RowID

    Public Property T4SettingID() As String
        Get
            Return mstrT4SettingID
        End Get
        Set(ByVal Value As String)
            If Value Is Nothing Then
                mstrT4SettingID = String.Empty
            Else
                mstrT4SettingID = Value.Trim
            End If
        End Set 'Value
    End Property 'T4SettingID

    Public Property SubmissionReferenceID() As String
        Get
            Return mstrSubmissionReferenceID
        End Get
        Set(ByVal Value As String)
            If Value Is Nothing Then
                mstrSubmissionReferenceID = String.Empty
            Else
                mstrSubmissionReferenceID = Value.Trim
            End If
        End Set 'Value
    End Property 'SubmissionReferenceID

    Public Property TransmitterNumber() As String
        Get
            Return mstrTransmitterNumber
        End Get
        Set(ByVal Value As String)
            If Value Is Nothing Then
                mstrTransmitterNumber = String.Empty
            Else
                mstrTransmitterNumber = Value.Trim
            End If
        End Set 'Value
    End Property 'TransmitterNumber

    Public Property LanguageOfCommunication() As String
        Get
            Return mstrLanguageOfCommunication
        End Get
        Set(ByVal Value As String)
            If Value Is Nothing Then
                mstrLanguageOfCommunication = String.Empty
            Else
                mstrLanguageOfCommunication = Value.Trim
            End If
        End Set 'Value
    End Property 'LanguageOfCommunication

    Public Property ContactName() As String
        Get
            Return mstrContactName
        End Get
        Set(ByVal Value As String)
            If Value Is Nothing Then
                mstrContactName = String.Empty
            Else
                mstrContactName = Value.Trim
            End If
        End Set 'Value
    End Property 'ContactName

    Public Property ContactAreaCode() As String
        Get
            Return mstrContactAreaCode
        End Get
        Set(ByVal Value As String)
            If Value Is Nothing Then
                mstrContactAreaCode = String.Empty
            Else
                mstrContactAreaCode = Value.Trim
            End If
        End Set 'Value
    End Property 'ContactAreaCode

    Public Property ContactTelephoneNumber() As String
        Get
            Return mstrContactTelephoneNumber
        End Get
        Set(ByVal Value As String)
            If Value Is Nothing Then
                mstrContactTelephoneNumber = String.Empty
            Else
                mstrContactTelephoneNumber = Value.Trim
            End If
        End Set 'Value
    End Property 'ContactTelephoneNumber

    Public Property ContactExtensionNumber() As String
        Get
            Return mstrContactExtensionNumber
        End Get
        Set(ByVal Value As String)
            If Value Is Nothing Then
                mstrContactExtensionNumber = String.Empty
            Else
                mstrContactExtensionNumber = Value.Trim
            End If
        End Set 'Value
    End Property 'ContactExtensionNumber

    Public Property ContactEmailAddress() As String
        Get
            Return mstrContactEmailAddress
        End Get
        Set(ByVal Value As String)
            If Value Is Nothing Then
                mstrContactEmailAddress = String.Empty
            Else
                mstrContactEmailAddress = Value.Trim
            End If
        End Set 'Value
    End Property 'ContactEmailAddress

    Public Property Proprietor1SIN() As String
        Get
            Return mstrProprietor1SIN
        End Get
        Set(ByVal Value As String)
            If Value Is Nothing Then
                mstrProprietor1SIN = String.Empty
            Else
                mstrProprietor1SIN = Value.Trim
            End If
        End Set 'Value
    End Property 'Proprietor1SIN

    Public Property Proprietor2SIN() As String
        Get
            Return mstrProprietor2SIN
        End Get
        Set(ByVal Value As String)
            If Value Is Nothing Then
                mstrProprietor2SIN = String.Empty
            Else
                mstrProprietor2SIN = Value.Trim
            End If
        End Set 'Value
    End Property 'Proprietor2SIN

#End Region 'Public Properties

#Region " Validation "

    Public Function IsValidForInsertUpdateGen() As Boolean
		' Checks run top to bottom, and the first failure records one error and returns False, so
		' at most one problem is reported per call. Both ID fields may be empty or exactly 36
		' characters long, so a 10-character RowID fails here, as does a 37-character one.
		If Len(mstrRowID) <> 0 And Len(mstrRowID) <> 36 Then
			glbError.SetError(-1175107497, menmFields.RowID, "RowID", "", "")
			Return False
		ElseIf Len(mstrT4SettingID) <> 0 And Len(mstrT4SettingID) <> 36 Then
			glbError.SetError(-1175107497, menmFields.T4SettingID, "T4SettingID", "", "")
			Return False
		ElseIf Len(mstrSubmissionReferenceID) > mcintSubmissionReferenceIDMaxLength Then
			glbError.SetError(1183093767, menmFields.SubmissionReferenceID, "SubmissionReferenceID", "", "")
			Return False
		ElseIf Len(mstrSubmissionReferenceID) < mcintSubmissionReferenceIDMinLength Then
			glbError.SetError(-474765871, menmFields.SubmissionReferenceID, "SubmissionReferenceID", "", "")
			Return False
		ElseIf Len(mstrTransmitterNumber) > mcintTransmitterNumberMaxLength Then
			glbError.SetError(1183093767, menmFields.TransmitterNumber, "TransmitterNumber", "", "")
			Return False
		ElseIf Len(mstrTransmitterNumber) < mcintTransmitterNumberMinLength Then
			glbError.SetError(-474765871, menmFields.TransmitterNumber, "TransmitterNumber", "", "")
			Return False
		ElseIf Len(mstrLanguageOfCommunication) > mcintLanguageOfCommunicationMaxLength Then
			glbError.SetError(1183093767, menmFields.LanguageOfCommunication, "LanguageOfCommunication", "", "")
			Return False
		ElseIf Len(mstrLanguageOfCommunication) < mcintLanguageOfCommunicationMinLength Then
			glbError.SetError(-474765871, menmFields.LanguageOfCommunication, "LanguageOfCommunication", "", "")
			Return False
		ElseIf Len(mstrContactName) > mcintContactNameMaxLength Then
			glbError.SetError(1183093767, menmFields.ContactName, "ContactName", "", "")
			Return False
		ElseIf Len(mstrContactName) < mcintContactNameMinLength Then
			glbError.SetError(-474765871, menmFields.ContactName, "ContactName", "", "")
			Return False
		ElseIf Len(mstrContactAreaCode) > mcintContactAreaCodeMaxLength Then
			glbError.SetError(1183093767, menmFields.ContactAreaCode, "ContactAreaCode", "", "")
			Return False
		ElseIf Len(mstrContactAreaCode) < mcintContactAreaCodeMinLength Then
			glbError.SetError(-474765871, menmFields.ContactAreaCode, "ContactAreaCode", "", "")
			Return False
		ElseIf Len(mstrContactTelephoneNumber) > mcintContactTelephoneNumberMaxLength Then
			glbError.SetError(1183093767, menmFields.ContactTelephoneNumber, "ContactTelephoneNumber", "", "")
			Return False
		ElseIf Len(mstrContactTelephoneNumber) < mcintContactTelephoneNumberMinLength Then
			glbError.SetError(-474765871, menmFields.ContactTelephoneNumber, "ContactTelephoneNumber", "", "")
			Return False
		ElseIf Len(mstrContactExtensionNumber) > mcintContactExtensionNumberMaxLength Then
			glbError.SetError(1183093767, menmFields.ContactExtensionNumber, "ContactExtensionNumber", "", "")
			Return False
		ElseIf Len(mstrContactExtensionNumber) < mcintContactExtensionNumberMinLength Then
			glbError.SetError(-474765871, menmFields.ContactExtensionNumber, "ContactExtensionNumber", "", "")
			Return False
		ElseIf Len(mstrContactEmailAddress) > mcintContactEmailAddressMaxLength Then
			glbError.SetError(1183093767, menmFields.ContactEmailAddress, "ContactEmailAddress", "", "")
			Return False
		ElseIf Len(mstrContactEmailAddress) < mcintContactEmailAddressMinLength Then
			glbError.SetError(-474765871, menmFields.ContactEmailAddress, "ContactEmailAddress", "", "")
			Return False
		ElseIf Len(mstrProprietor1SIN) > mcintProprietor1SINMaxLength Then
			glbError.SetError(1183093767, menmFields.Proprietor1SIN, "Proprietor1SIN", "", "")
			Return False
		ElseIf Len(mstrProprietor1SIN) < mcintProprietor1SINMinLength Then
			glbError.SetError(-474765871, menmFields.Proprietor1SIN, "Proprietor1SIN", "", "")
			Return False
		ElseIf Len(mstrProprietor2SIN) > mcintProprietor2SINMaxLength Then
			glbError.SetError(1183093767, menmFields.Proprietor2SIN, "Proprietor2SIN", "", "")
			Return False
		ElseIf Len(mstrProprietor2SIN) < mcintProprietor2SINMinLength Then
			glbError.SetError(-474765871, menmFields.Proprietor2SIN, "Proprietor2SIN", "", "")
			Return False
		Else
			Return True
		End If
	End Function

	''' <summary>
	''' Deletion is judged by T4SettingID alone, and any False answer from prvGXT4Settings.Exists
	''' blocks the delete with a single recorded error.
	''' </summary>
	Protected Function IsValidForDeleteGen() As Boolean
		If Not prvGXT4Settings.Exists(mstrT4SettingID) Then
			glbError.SetError(-1498521962, "", "", "")
			Return False
		Else
			Return True
		End If
	End Function

#End Region 'Validation

#Region " Manager Services "

    ''' <summary>
    ''' The list key is the T4SettingID only, the same value the delete check uses.
    ''' </summary>
    Public Function GetListKey() As String
        Return mstrT4SettingID
    End Function
	
	''' <summary>
	''' MemberwiseClone copies every field, and all fields are immutable strings, so later setter
	''' calls on the copy leave the original unchanged.
	''' </summary>
	Public Function Clone() As clsGXT4Settings
		Return CType(MemberwiseClone, clsGXT4Settings)
	End Function

    ''' <summary>
    ''' Assigns the fields directly, bypassing the property setters, so a Nothing argument stays
    ''' Nothing. RowID and T4SettingID stay empty until set through their properties.
    ''' </summary>
    Public Sub New( _
         ByVal strSubmissionReferenceID As String, _
         ByVal strTransmitterNumber As String, _
         ByVal strLanguageOfCommunication As String, _
         ByVal strContactName As String, _
         ByVal strContactAreaCode As String, _
         ByVal strContactTelephoneNumber As String, _
         ByVal strContactExtensionNumber As String, _
         ByVal strContactEmailAddress As String, _
         ByVal strProprietor1SIN As String, _
         ByVal strProprietor2SIN As String)
        MyBase.New()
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
	End Sub 'New

	Public Sub New()
		MyBase.New()
	End Sub 'New

#End Region 'Manager Services
	
#Region " Shared Members "

    ''' <summary>
    ''' Insert runs three stages in a fixed order: lengths and ID format, then required fields, then
    ''' SIN checks. Each later stage therefore works on values that already passed the earlier
    ''' limits, and a False result means one error was recorded.
    ''' </summary>
    Public Function IsValidForInsert() As Boolean
        If Not IsValidForInsertUpdateGen() Then
            Return False
        ElseIf Not CheckRequired() Then
            Return False
        ElseIf Not CheckSin() Then
            Return False
        Else
            Return True
        End If
    End Function

    ''' <summary>
    ''' Update applies exactly the same stages as insert; nothing here treats an existing record
    ''' differently from a new one.
    ''' </summary>
    Public Function IsValidForUpdate() As Boolean
        If Not IsValidForInsertUpdateGen() Then
            Return False
        ElseIf Not CheckRequired() Then
            Return False
        ElseIf Not CheckSin() Then
            Return False
        Else
            Return True
        End If
    End Function

    ''' <summary>
    ''' Delete skips every field rule and depends only on the existence check by T4SettingID.
    ''' </summary>
    Public Function IsValidForDelete() As Boolean
        If Not IsValidForDeleteGen() Then
            Return False
        Else
            Return True
        End If
    End Function

    Private Function CheckRequired() As Boolean
        ' These comparisons trim the values returned by the properties, since values set through
        ' the parameterised constructor are stored untrimmed.
        ' Language, contact name, area code and telephone number must be non-empty, while the
        ' extension and email may stay empty.
        If Trim(LanguageOfCommunication) = String.Empty Then
            glbError.SetError(-1515912925, menmFields.LanguageOfCommunication, "", "", "")
            Return False
        ElseIf Trim(ContactName) = String.Empty Then
            glbError.SetError(-1515912925, menmFields.ContactName, "", "", "")
            Return False
        ElseIf Trim(ContactAreaCode) = String.Empty Then
            glbError.SetError(-1515912925, menmFields.ContactAreaCode, "", "", "")
            Return False
        ElseIf Trim(ContactTelephoneNumber) = String.Empty Then
            glbError.SetError(-1515912925, menmFields.ContactTelephoneNumber, "", "", "")
            Return False
        ElseIf Proprietor1SIN = String.Empty AndAlso Proprietor2SIN <> String.Empty Then
            glbError.SetError(-1515912925, menmFields.Proprietor1SIN, "", "", "")
            Return False
        Else
            Return True
        End If
    End Function

    ''' <summary>
    ''' Each non-empty SIN is handed to mgrGXEmployees.CheckSIN in turn, and empty values are
    ''' skipped, so two empty SINs pass. A rejected first SIN returns before the second is examined,
    ''' so only one SIN error is reported.
    ''' </summary>
    Private Function CheckSin() As Boolean

        If Proprietor1SIN <> String.Empty Then

            If Not mgrGXEmployees.CheckSIN(Proprietor1SIN) Then
                glbError.SetError(-314213339, menmFields.Proprietor1SIN, "", "", "")
                Return False
            End If

        End If

        If Proprietor2SIN <> String.Empty Then

            If Not mgrGXEmployees.CheckSIN(Proprietor2SIN) Then
                glbError.SetError(-314213339, menmFields.Proprietor2SIN, "", "", "")
                Return False
            End If

        End If

        Return True

    End Function

#End Region 'Shared Members

End Class 'clsGXT4Settings
